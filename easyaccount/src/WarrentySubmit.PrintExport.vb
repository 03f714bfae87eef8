' Builds and outputs the supplier claim report for a warranty claim form, and handles its keyboard
' navigation and claim lookup. LoadGroupData fills DataGridView3 with one row per claim line
' between the two report dates. PrintLedgerBook turns that grid into fixed-width text pages, using
' DayBookHeader and DayBookFooter, and places the text in TextBox1. From there it can be saved to
' a file, printed through the shell, or replaced by a reload. ExportExcel copies the same grid
' into a new visible Excel workbook. A TextEdit11 overlay edits column 0 of DGVBills in place and
' writes the text back when the cell is left.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the claim reference list for the supplier chosen in ComboBoxEdit2, limited to the
    ''' current accounting year and company, each time the list is clicked.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click

        If ComboBoxEdit2.Text = "" Then Exit Sub

        Try

            Dim ConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlClient.SqlConnection(ConnectionString)
            conn.Open()
            ' GROUP BY ClaimRefNo returns each reference once, even when several claim rows share
            ' it.
            Dim cmd As New SqlClient.SqlCommand("SELECT ClaimRefNo FROM claimsubmitmain WHERE suppliername=@suppliername and year=@year and compid=@compid group by ClaimRefNo", conn)
            cmd.Parameters.AddWithValue("@suppliername", ComboBoxEdit2.Text)
            ' A Nothing CurAcYear is sent as an empty string, so it matches only rows whose year
            ' is empty.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' The list is cleared before reading, so a supplier with no claims leaves it empty.
            ComboBoxEdit3.Properties.Items.Clear()
            If dr.HasRows Then
                While dr.Read
                    ComboBoxEdit3.Properties.Items.Add(dr.Item("ClaimRefNo"))
                End While
            End If
            dr.Close()
            conn.Close()
            End Using
        Catch ex As Exception
            ' Any failure, including a connection or query error, is reported with the Err
            ' description and number, and the list keeps whatever it held.
            MsgBox(Err.Description & " - " & CStr(Err.Number))
        End Try

    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Only a claim reference that parses as an integer loads.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit3.Text, SelRefno) Then DataReload(SelRefno, 0)
        ' Focus moves to DateEdit1 even when the text does not parse and nothing is loaded.
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus along a fixed chain: TextEdit8, TextEdit9, TextEdit7,
    ''' ComboBoxEdit7, TextEdit1, TextEdit10. ProcessDialogKey suppresses the form's own Tab
    ''' handling, so these handlers decide the order.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit10.Focus()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Runs before the focused control handles dialog keys, so it can change Tab and Escape for the
    ''' whole form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Replacing Tab with Keys.None stops the base class from moving focus by tab order, which
        ' leaves movement to the KeyDown handlers.
        If (keyData = Keys.Tab) Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation. Answering No leaves the form open.
            Dim Ans As MsgBoxResult
            Ans = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Ans = MsgBoxResult.Yes Then
                ' The form is disposed before FlushMemory runs. Escape is still passed to the base
                ' call below afterwards.
                Me.Dispose()
                FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Opening the dropdown on focus lets a user who arrives through the KeyDown chain pick a value
    ''' without clicking.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Toggles the report panel. Showing it places it at the form's origin at a fixed size and
    ''' reloads the grid every time, so the date range in force at that moment is used.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 586)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Fills DataGridView3 with one row per claim line, so a claim with three items appears three
    ''' times, each with the same reference and ClaimID.
    ''' </summary>
    Private Sub LoadGroupData()

        ' Clearing first makes the counter i equal the index of the row just added, which the Item
        ' calls below depend on.
        DataGridView3.Rows.Clear()

        Dim i As Integer = 0
        Dim ConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(ConnectionString)
            conn.Open()
            ' Both dates are inclusive, and only their date parts are sent. Rows are ordered
            ' newest first.
            Dim cmd As New SqlClient.SqlCommand("SELECT claimsubmitmain.date, claimsubmitmain.ClaimRefNo, claimsubmitmain.suppliername, claimsubmitmain.ClaimID, claimsubmitsub.itemname, claimsubmitsub.description FROM claimsubmitmain INNER JOIN claimSubmitsub ON claimsubmitmain.claimid=claimsubmitsub.claimid WHERE claimsubmitmain.date>=@fromdate and claimsubmitmain.date<=@todate and claimsubmitmain.year=@year and claimsubmitmain.compid=@compid ORDER BY claimsubmitmain.date DESC", conn)
            cmd.Parameters.AddWithValue("@fromdate", DateEdit4.DateTime.Date)
            cmd.Parameters.AddWithValue("@todate", DateEdit5.DateTime.Date)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' CloseConnection closes the connection together with the reader. The Using block
            ' disposes it either way.
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If (.HasRows) Then
                    While (.Read)
                        With DataGridView3
                            .Rows.Add()
                            ' The date is formatted as text here, so the printer and Excel receive
                            ' the formatted string rather than a date value.
                            .Item("datecol", i).Value = Format(dr("date"), CSDateFormat)
                            .Item("BillNoCol", i).Value = dr("ClaimRefNo")
                            .Item("BillNameCol", i).Value = dr("suppliername")
                            .Item("materialnamecol", i).Value = dr("itemname")
                            .Item("descriptionCol1", i).Value = dr("description")
                            .Item("billidcol", i).Value = dr("claimid")
                            i += 1
                        End With
                    End While
                End If
            End With
            DataGridView3.Focus()
        End Using

    End Sub

    ''' <summary>
    ''' Saves the report text currently in TextBox1, which PrintLedgerBook fills, to a chosen text
    ''' file. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim Fnamewpath As String = ""
        Try
            With SaveFileDialog1
                ' The suggested file name is the form's name followed by today's date as ddMMyyyy,
                ' so saves on the same day suggest the same name.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Fnamewpath = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The Finally block closes the writer even when Write throws, and only when the file
            ' was actually opened.
            If Not sw Is Nothing Then sw.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the paged text report from the first five columns of DataGridView3 and shows it in
    ''' TextBox1. The first call only reveals the preview panel. A call made while the preview is
    ''' visible also sends the text to the printer.
    ''' </summary>
    Private Sub PrintLedgerBook()

        Dim Pg, LineNo, RowNum, PrintRow As Integer
        Dim StrToPrint As String
        Dim DebitTot As Decimal = Decimal.Zero
        Dim CreditTot As Decimal = Decimal.Zero
        Dim TotPages As Integer = 0
        StrToPrint = ""
        RowNum = 47
        ' The page count covers every row of the grid, which has no new row. Whole pages are
        ' counted with \ and one added: 100 rows gives 100 \ 47 + 1 = 3 pages; 94 rows divides
        ' evenly, so 2 pages.
        If DataGridView3.RowCount Mod RowNum = 0 Then TotPages = DataGridView3.RowCount \ RowNum Else TotPages = DataGridView3.RowCount \ RowNum + 1
        ' PrintRow is the grid row to print next. It carries across pages, so page 2 starts where
        ' page 1 stopped.
        PrintRow = 0
        ' An empty grid gives zero pages. Forcing one page means a header and a total footer are
        ' still built.
        If TotPages = 0 Then TotPages = 1
        For Pg = 1 To TotPages
            ' Each page starts with its own header, which carries the page number.
            StrToPrint = StrToPrint & DayBookHeader(Pg)
            With DataGridView3
                ' LineNo runs from 0 to RowNum - 1, so a page holds up to 47 rows, as the page count
                ' above divides by 47.
                For LineNo = 0 To RowNum - 1
                    ' Columns 0 to 2 are trimmed and printed as text, using field widths 11, 10
                    ' and 28. A blank cell is given the width argument alone.
                    If Trim(.Item(0, PrintRow).Value) <> "" Then StrToPrint = StrToPrint & FT(1, Trim(.Item(0, PrintRow).Value), 11) Else StrToPrint = StrToPrint & FT(11)
                    If Trim(.Item(1, PrintRow).Value) <> "" Then StrToPrint = StrToPrint & FT(2, Trim(.Item(1, PrintRow).Value), 10) Else StrToPrint = StrToPrint & FT(10)
                    If Trim(.Item(2, PrintRow).Value) <> "" Then StrToPrint = StrToPrint & FT(1, Trim(.Item(2, PrintRow).Value), 28) Else StrToPrint = StrToPrint & FT(28)
                    ' Columns 3 and 4 are formatted and summed only when the value is numeric;
                    ' other text, such as the item name and description, is printed as it is.
                    If Trim(.Item(3, PrintRow).Value) <> "" Then
                        StrToPrint = StrToPrint & FT(3, If(IsNumeric(.Item(3, PrintRow).Value), Format(.Item(3, PrintRow).Value, CSGenDecNos), Trim(.Item(3, PrintRow).Value)), 15)
                        If IsNumeric(.Item(3, PrintRow).Value) Then DebitTot = DebitTot + CDec(.Item(3, PrintRow).Value)
                    Else
                        StrToPrint = StrToPrint & FT(15)
                    End If
                    If Trim(.Item(4, PrintRow).Value) <> "" Then
                        StrToPrint = StrToPrint & FT(3, If(IsNumeric(.Item(4, PrintRow).Value), Format(.Item(4, PrintRow).Value, CSGenDecNos), Trim(.Item(4, PrintRow).Value)), 15)
                        If IsNumeric(.Item(4, PrintRow).Value) Then CreditTot += CDec(.Item(4, PrintRow).Value)
                    Else
                        StrToPrint = StrToPrint & FT(15)
                    End If
                    StrToPrint = StrToPrint & vbNewLine
                    ' Stopping at the last grid row ends the final page early without moving
                    ' PrintRow past the end.
                    If PrintRow = .RowCount - 1 Then Exit For
                    PrintRow = PrintRow + 1
                Next
            End With
            ' The totals are never reset between pages, so each footer shows a running sum. With
            ' 40.00 of column 3 on page 1 and 60.00 on page 2, page 1 carries down 40.00 and the
            ' final footer shows 100.00.
            If Pg = TotPages Then
                StrToPrint = StrToPrint & DayBookFooter(True, DebitTot, CreditTot)
            Else
                StrToPrint = StrToPrint & DayBookFooter(False, DebitTot, CreditTot)
            End If
        Next
        ' TextBox1 keeps this text, and ToolStripButton9 saves it to a file.
        TextBox1.Text = StrToPrint

        ' While the preview is hidden, a call only shows it. ToolStripButton6 hides it again, so
        ' the next Print shows a fresh preview before anything is printed.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
            Exit Sub
        End If

        ' The report is written to a fixed name in the temp folder, so each print overwrites the
        ' previous file.
        Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
        Dim fs As New StreamWriter(PrintFile)
        fs.WriteLine(TextBox1.Text)
        fs.Close()
        Dim sh As New Process
        sh.StartInfo.FileName = "cmd.exe"
        ' The path is quoted so that a temp folder containing spaces reaches the shell print
        ' command as one argument.
        sh.StartInfo.Arguments = "/c print """ & PrintFile & """"
        sh.StartInfo.UseShellExecute = False
        sh.StartInfo.ErrorDialog = False
        sh.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        sh.Start()

    End Sub

    ''' <summary>
    ''' Returns the top of one printed page: company name and address, the report title with the
    ''' date range and page number on one line, and column headings between dashed rules 80
    ''' characters wide.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim StrLine, AcHead1, AcHead2 As String
        StrLine = ""

        ' The company name is wrapped in control characters, which go to the printer as part of
        ' the text.
        AcHead1 = Chr(14) & UCase(MyCompanyName) & Chr(18)
        StrLine = StrLine & vbNewLine

        StrLine = StrLine & FT(2, AcHead1, 80) & vbNewLine
        StrLine = StrLine & FT(2, GetCompanyAddress, 80) & vbNewLine

        StrLine = StrLine & vbNewLine

        AcHead1 = "SUPPLIER CLAIM Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        AcHead2 = "Page No : " & PgNumber
        ' The space count is 80 minus both lengths, so the page label ends at column 80. For
        ' example, a 50-character title and the 11-character "Page No : 3" leave 19 spaces.
        StrLine = StrLine & Chr(27) & "E" & AcHead1 & Replicate(" ", (80 - (AcHead1.Length + AcHead2.Length))) & AcHead2 & Chr(27) & "F" & vbNewLine
        StrLine = StrLine & Replicate("-", 80) & vbNewLine
        ' The heading words are spaced to sit over the printed fields of 11, 10, 28, 15 and 15
        ' characters.
        StrLine = StrLine & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbNewLine
        StrLine = StrLine & Replicate("-", 80) & vbNewLine

        DayBookHeader = StrLine
    End Function

    ''' <summary>
    ''' Returns the bottom of a page. Inner pages show the running totals as "Carried down..."
    ''' between dashed rules. The last page shows them as "Total..." between double rules.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim StrLine As String
        StrLine = ""
        If IsLastPage = False Then
            StrLine = StrLine & Replicate("-", 80) & vbNewLine
            ' 31 spaces plus the 15-character label and 38 spaces plus the 8-character label both
            ' come to 46, so the totals line up the same way on every page.
            StrLine = StrLine & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbNewLine
            StrLine = StrLine & Replicate("-", 80) & vbNewLine
        Else
            StrLine = StrLine & Replicate("=", 80) & vbNewLine
            StrLine = StrLine & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbNewLine
            StrLine = StrLine & Replicate("=", 80) & vbNewLine
        End If
        DayBookFooter = StrLine
    End Function

    ''' <summary>
    ''' Copies DataGridView3 into a new Excel workbook. It writes a merged company title in row 1,
    ''' the report range in row 3, column headers in row 5 and data from row 6, then adds borders
    ''' and fits the column widths.
    ''' </summary>
    Private Sub ExportExcel()

        Dim rownum As Integer = 0
        Dim colnum As Integer = 0

        Dim CoRange As Excel.Range
        Dim Ex2 As New Excel.Application
        ' Excel is made visible at once and left open for the user. The workbook is never saved
        ' here.
        Ex2.Visible = True
        Dim Eclsh As Excel._Workbook = Ex2.Workbooks.Add
        Dim E2Ch As Excel._Worksheet = Eclsh.ActiveSheet

        'To Put The Title

        Dim i As Integer = 1
        ' Resize spans ColumnCount - 1 columns, which matches the columns exported below, where
        ' the last grid column is left out.
        With E2Ch.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        i = i + 2
        With E2Ch.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "SUPPLIER CLAIM Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        End With

        i = i + 2
        With E2Ch.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        ' Header cells take each exported column's HeaderText, in grid column order.
        For colnum = 0 To DataGridView3.ColumnCount - 2
            E2Ch.Cells(i, colnum + 1).value = DataGridView3.Columns(colnum).HeaderText
        Next
        i = i + 1

        'To Put The Column's Datas
        With DataGridView3
            ' After this loop rownum equals RowCount, and the border range below uses that value
            ' for its height.
            For rownum = 0 To .RowCount - 1
                For colnum = 0 To .ColumnCount - 2
                    E2Ch.Cells(rownum + i, colnum + 1).value = Trim(.Item(colnum, rownum).Value)
                Next
            Next
        End With

        ' The range starts at the header row. With 10 rows and data from row 6, A5:E5 resized to
        ' 11 rows covers A5:E15.
        CoRange = E2Ch.Range("A" & i - 1, "E" & i - 1).Resize(rownum + 1)
        ' Only columns A to E receive borders, whatever the number of exported columns.
        CoRange.Borders.Weight = Excel.XlBorderWeight.xlThin
        CoRange = E2Ch.Range("E2", "D2")
        CoRange.NumberFormat = "0.00"

        ' AutoFit is applied to the whole of every exported column, so the merged title row is
        ' part of the measured content.
        CoRange = E2Ch.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        CoRange.EntireColumn.AutoFit()
        ' UserControl keeps Excel running under the user's control after the references below are
        ' released.
        Ex2.UserControl = True

        Ex2.WindowState = Excel.XlWindowState.xlMinimized
        CoRange = Nothing
        E2Ch = Nothing
        Eclsh = Nothing
        Ex2 = Nothing
    End Sub

    ''' <summary>
    ''' Hiding the preview before the reload means the next Print shows a new preview of the
    ''' reloaded data instead of printing straight away.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        GroupControl8.Visible = False
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing and Excel export are each gated by their own right, checked against this form's
        ' name.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Clicking a column 0 cell places TextEdit11 over it to edit the value. DGVBillLoad suppresses
    ''' this while the grid is being filled.
    ''' </summary>
    Private Sub DGVBills_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellClick
        If DGVBillLoad Then Exit Sub

        With DGVBills
            ' Only column 0 opens the overlay. The header row, index -1, is skipped.
            If e.ColumnIndex <> 0 And e.ColumnIndex <> 3 Then
            ElseIf e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the editor in the grid's parent. Its size comes from CurrentCell.
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
            End If
        End With

    End Sub

    Private Sub DGVBills_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellEnter
        If DGVBillLoad Then Exit Sub

        With DGVBills
            If e.ColumnIndex <> 0 And e.ColumnIndex <> 3 Then
            ElseIf e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving column 0 copies the overlay text back into the cell and hides it. This is how edits
    ''' made in TextEdit11 reach the grid.
    ''' </summary>
    Private Sub DGVBills_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellLeave
        With DGVBills
            If e.ColumnIndex = 0 Then
                ' When no overlay is showing, the cell keeps its value and is not overwritten with
                ' stale text.
                If TextEdit11.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                TextEdit11.Visible = False
            End If
        End With
    End Sub

End Class
