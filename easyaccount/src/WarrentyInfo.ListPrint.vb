' Drives the claim list side of the warranty form. It fills the claim reference dropdown for a
' chosen customer, loads claim lines within a date range into DataGridView3, and turns that grid
' into a fixed-width text report or an Excel sheet. LoadGroupData is what fills that grid, so
' printing and export use whatever it last loaded. Printing takes two steps: the first call fills
' TextBox1 and shows GroupControl8 as a preview, and a later call with the preview open sends the
' same text to the printer. ToolStripButton9 can save that text instead, and a text overlay edits
' the first column of DGVBills.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports easydll32

Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click rebuilds the reference list from the database, filtered by customer name, the
    ''' current accounting year and the company. GROUP BY leaves one entry per reference even when
    ''' claimmain holds several rows for it. The list is cleared only when rows come back, so with
    ''' no match the earlier entries stay. Nothing happens until a customer is chosen.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub

        Dim MyConn2 As SqlConnection = Nothing
        Dim MyCmd2 As SqlCommand
        Dim MyData2 As SqlDataReader = Nothing
        Dim local_mydbtable As String
        Try
            local_mydbtable = ConfigurationManager.AppSettings("MyConnectionString")
            MyConn2 = New SqlConnection(local_mydbtable)
            MyConn2.Open()

            MyCmd2 = New SqlClient.SqlCommand("SELECT ClaimRefNo FROM claimmain WHERE customername=@customername and year=@year and compid=@compid group by ClaimRefNo", MyConn2)
            MyCmd2.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            ' If CurAcYear is Nothing, the empty string is bound instead.
            MyCmd2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCmd2.Parameters.AddWithValue("@compid", MyCompanyID)
            MyData2 = MyCmd2.ExecuteReader
            If MyData2.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While MyData2.Read = True
                    ComboBoxEdit3.Properties.Items.Add(MyData2.Item("ClaimRefNo"))
                Loop
            End If
        Catch ex As Exception
            ' Err is filled from the caught exception, so this shows its message and number.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' Either object may still be Nothing if opening the connection or running the query
            ' failed, hence the checks.
            If MyData2 IsNot Nothing Then MyData2.Close()
            If MyConn2 IsNot Nothing Then MyConn2.Close()
        End Try
    End Sub
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Only a numeric selection triggers DataReload; other text is ignored, yet focus still
        ' moves to DateEdit1.
        If Integer.TryParse(ComboBoxEdit3.Text, SelRefno) Then DataReload(SelRefno, 0)
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Ends the Enter/Tab chain by moving on to TextEdit10.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit10.Focus()
        End If
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub
    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so the form's default Tab navigation does
    ''' not move focus and the KeyDown handlers set the order. Escape asks for confirmation; on Yes
    ''' the form is disposed and FlushMemory is called, and on No nothing else happens.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim reply As MsgBoxResult
            reply = (DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If reply = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Opening the popup on focus lets a keyboard user pick a customer without clicking.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub
    ''' <summary>
    ''' Enter and Tab step focus along a fixed chain: TextEdit8, TextEdit9, TextEdit7,
    ''' ComboBoxEdit7, TextEdit1, then TextEdit10.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub
    Private Sub TextEdit9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub
    Private Sub TextEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed with the box's current text through TCase, and the returned
    ''' character replaces it, so the same rule applies in all four boxes.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub
    Private Sub TextEdit7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub
    Private Sub TextEdit9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Reuses the toolbar button's click so the menu item and the button behave the same.
    ''' </summary>
    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Toggles the list panel. When shown, it is placed at the form origin at 915 by 586 and
    ''' reloaded from the database each time.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New System.Drawing.Size(915, 586)
            GroupControl7.Location = New System.Drawing.Point(0, 0)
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
    ''' Rebuilds DataGridView3 from scratch with one row per claimsub line joined to its claimmain
    ''' header, newest date first. A claim with three items therefore shows as three rows with the
    ''' same reference. The filter is DateEdit4 to DateEdit5 inclusive, plus the current year and
    ''' company.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim RowCtr As Integer = 0

        Dim local_mydbtable As String
        local_mydbtable = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(local_mydbtable)
            MyConn.Open()
            Dim MyData As SqlDataReader
            Dim MyCmd As SqlCommand

            MyCmd = New SqlCommand("SELECT claimmain.date, claimmain.ClaimRefNo, claimmain.customerName, claimmain.ClaimID, claimsub.itemname, claimsub.description FROM claimmain INNER JOIN claimSub ON claimmain.claimid=claimsub.claimid WHERE claimmain.date>=@fromdate and claimmain.date<=@todate and claimmain.year=@year and claimmain.compid=@compid ORDER BY claimmain.date DESC", MyConn)
            ' Dates are bound as MM/dd/yyyy strings rather than DateTime values.
            MyCmd.Parameters.AddWithValue("@fromdate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            MyCmd.Parameters.AddWithValue("@todate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection closes the connection when the reader closes; the Using block also
            ' closes it on exit.
            MyData = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyData
                If .HasRows = True Then
                    While MyData.Read = True
                        With DataGridView3
                            ' Rows.Add appends after the Clear above, so RowCtr always matches the
                            ' new row's index.
                            .Rows.Add()
                            .Item("datecol", RowCtr).Value = Format(MyData.Item("date"), CSDateFormat)
                            .Item("BillNoCol", RowCtr).Value = MyData.Item("ClaimRefNo")
                            .Item("BillNameCol", RowCtr).Value = MyData.Item("customername")
                            .Item("materialnamecol", RowCtr).Value = MyData.Item("itemname")
                            .Item("descriptionCol1", RowCtr).Value = MyData.Item("description")
                            .Item("billidcol", RowCtr).Value = MyData.Item("claimid")
                            RowCtr = RowCtr + 1
                        End With
                    End While
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Writes the preview text in TextBox1 to a chosen .txt file. The suggested name is the form
    ''' name plus today's date as ddMMyyyy. Cancelling writes nothing, and the writer is closed even
    ''' when writing fails.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim s As StreamWriter = Nothing
        Dim FName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FName = .FileName
                    s = New StreamWriter(.FileName)
                    s.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If s IsNot Nothing Then
                s.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds the whole report as one string, 47 grid rows per page, with a header before each page
    ''' and a footer after it. Columns 0 to 2 go through FT with widths 11, 10 and 28. Columns 3 and
    ''' 4 are formatted with CSGenDecNos at width 15 and added into DrTot and CrTot. The totals are
    ''' never reset between pages, so each footer shows the running sum up to that page.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim j, i As Integer
        Dim sn As String
        Dim DrTot, CrTot As Decimal 'dr total,cr
        DrTot = 0 'total dr
        CrTot = 0 'total cr
        Dim PageCount As Integer = 0
        sn = "" 'temp string
        j = 47
        'Check multiply or not
        If (DataGridView3.RowCount - 1) Mod j = 0 Then
            PageCount = (DataGridView3.RowCount - 1) / j
        Else
            PageCount = ((DataGridView3.RowCount - 1) \ j) + 1
        End If
        Dim CurRowCount As Integer = 0
        If PageCount = 0 Then PageCount = 1 'if page count=0 then make it 1 page...
        For i = 1 To PageCount
            sn = sn & DayBookHeader(i) 'fetch header and add in sn
            With DataGridView3
                ' CurRowCount carries over from page to page. On reaching the grid's last index
                ' the loop exits early, so a short final page ends without blank lines.
                For j = 0 To 46
                    If Trim(.Item(0, CurRowCount).Value) <> "" Then
                        sn = sn & FT(1, Trim(.Item(0, CurRowCount).Value), 11)
                    Else
                        sn = sn & FT(11)
                    End If
                    If Trim(.Item(1, CurRowCount).Value) <> "" Then
                        sn = sn & FT(2, Trim(.Item(1, CurRowCount).Value), 10)
                    Else
                        sn = sn & FT(10)
                    End If
                    If Trim(.Item(2, CurRowCount).Value) <> "" Then
                        sn = sn & FT(1, Trim(.Item(2, CurRowCount).Value), 28)
                    Else
                        sn = sn & FT(28)
                    End If
                    If Trim(.Item(3, CurRowCount).Value) <> "" Then
                        sn = sn & FT(3, Format(.Item(3, CurRowCount).Value, CSGenDecNos), 15)
                        DrTot = DrTot + CDec(.Item(3, CurRowCount).Value)
                    Else
                        sn = sn & FT(15)
                    End If
                    If Trim(.Item(4, CurRowCount).Value) <> "" Then
                        sn = sn & FT(3, Format(.Item(4, CurRowCount).Value, CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, CurRowCount).Value)
                    Else
                        sn = sn & FT(15)
                    End If
                    sn = sn & vbCrLf
                    If CurRowCount = (.RowCount - 1) Then
                        Exit For
                    Else
                        CurRowCount = CurRowCount + 1
                    End If
                Next
            End With
            'print Footer
            If i = PageCount Then
                sn = sn & DayBookFooter(True, DrTot, CrTot)
            Else
                sn = sn & DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = sn
        ' The first call only shows the preview panel. With the preview already open, the same
        ' text is written to LBText.txt in the temp folder and passed to the Windows print command
        ' through a hidden cmd.exe, without waiting for it to finish.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim s As New StreamWriter(PrintFile)
            s.WriteLine(TextBox1.Text)
            s.Close()
            Dim newProc As New Process()
            newProc.StartInfo.FileName = "cmd.exe"
            newProc.StartInfo.Arguments = "/c print """ & PrintFile & """"
            newProc.StartInfo.UseShellExecute = False
            newProc.StartInfo.ErrorDialog = False
            newProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            newProc.Start()
        End If
    End Sub
    ''' <summary>
    ''' Each page header is 80 columns wide. It holds the company name and address, then the report
    ''' title and date range with the page number pushed to the right edge, then column captions
    ''' between dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim sn As String
        sn = ""
        Dim ComName As String
        ComName = Chr(14) & UCase(MyCompanyName) & Chr(18)
        sn = sn & vbCrLf
        sn = sn & FT(2, ComName, 80) & vbCrLf
        sn = sn & FT(2, GetCompanyAddress(), 80) & vbCrLf
        sn = sn & vbCrLf
        Dim Mid As String, LF As String
        Mid = "CUSTOMER CLAIM Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        LF = "Page No : " & PgNumber
        ' The padding is 80 minus both text lengths, so the page label ends at column 80. A
        ' 60-character title with "Page No : 3" (11 characters) leaves 9 spaces.
        sn = sn & Chr(27) & "E" & Mid & Replicate(" ", 80 - (Mid.Length + LF.Length)) & LF & Chr(27) & "F" & vbCrLf
        sn = sn & Replicate("-", 80) & vbCrLf
        sn = sn & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        sn = sn & Replicate("-", 80) & vbCrLf
        Return sn
    End Function
    ''' <summary>
    ''' The indents make both footer labels end at the same column. 31 spaces plus "Carried down..."
    ''' (15 characters) and 38 spaces plus "Total..." (8 characters) each come to 46, so the two
    ''' amounts line up on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim sn As String
        sn = ""
        If Not IsLastPage Then
            sn = sn & Replicate("-", 80) & vbCrLf
            sn = sn & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            sn = sn & Replicate("-", 80) & vbCrLf
        Else
            sn = sn & Replicate("=", 80) & vbCrLf
            sn = sn & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            sn = sn & Replicate("=", 80) & vbCrLf
        End If
        Return sn
    End Function
    ''' <summary>
    ''' Starts a visible Excel instance through late binding and lays out the sheet in rows. The
    ''' merged company title goes in row 1, the merged report title in row 3, bold header captions
    ''' in row 5, and grid rows from row 6. Every grid column but the last is exported as trimmed
    ''' text. The workbook stays open for the user; clearing the variables at the end only drops the
    ''' .NET references.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim xlapp As Microsoft.Office.Interop.Excel.Application
        Dim xlworkbook As Microsoft.Office.Interop.Excel.Workbook
        Dim xl As Microsoft.Office.Interop.Excel.Worksheet
        Dim rng As Microsoft.Office.Interop.Excel.Range

        xlapp = CreateObject("Excel.Application")
        xlapp.Visible = True
        xlworkbook = xlapp.Workbooks.Add
        xl = xlworkbook.ActiveSheet
        Dim ColAlpha As String, ColExcel As String, currow As Integer, CurColAlpha As String
        ColAlpha = "A"
        ColExcel = "A"
        currow = 1
        CurColAlpha = ColAlpha & currow

        ' Resize widens the single cell to ColumnCount - 1 columns, matching the number of
        ' exported columns, before merging.
        rng = xl.Range(ColAlpha & currow, CurColAlpha).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Font.Size = 16
        rng.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        rng.Merge()
        rng.Value = MyCompanyName
        currow = currow + 2

        rng = xl.Range("A" & currow, "A" & currow).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Font.Size = 12
        rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        rng.Merge()
        rng.Value = "CUSTOMER CLAIM Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        currow = currow + 2

        rng = xl.Range("A" & currow, "A" & currow).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Interior.ColorIndex = 36
        ColExcel = "A"
        ' Stops at ColumnCount - 2, so the grid's last column is left out.
        For i = 0 To DataGridView3.ColumnCount - 2
            xl.Cells(currow, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next


        currow = currow + 1
        For i = 0 To DataGridView3.RowCount - 1
            For j = 0 To DataGridView3.ColumnCount - 2
                xl.Cells(i + currow, j + 1).value = Trim(DataGridView3(j, i).Value)
            Next
        Next
        'set outer boarder
        rng = xl.Range("A" & currow - 1, "E" & currow - 1).Resize(i + 1)
        ' After the row loop, i equals RowCount, so the range covers the header row plus one row
        ' per grid row across columns A to E.
        rng.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        'set NumberFormat
        rng = xl.Range("E2", "D2")
        rng.NumberFormat = "0.00"
        'set autowidth
        rng = xl.Range("A" & 1, "A" & 1).Resize(, DataGridView3.ColumnCount - 1)
        rng.EntireColumn.AutoFit()
        ' UserControl keeps Excel running after the references are released below.
        xlapp.UserControl = True
        xlapp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

        rng = Nothing
        xl = Nothing
        xlworkbook = Nothing
        xlapp = Nothing
    End Sub
    ''' <summary>
    ''' Hides the preview and reloads, so the next print starts again with the preview step.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        GroupControl8.Visible = False
        LoadGroupData()
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub
    ''' <summary>
    ''' Printing needs the RPrint right for this form; the Excel export below needs RExcel.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        Else
            PrintLedgerBook()
        End If
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        Else
            ExportExcel()
        End If
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

#Region "DGVBills"
    ''' <summary>
    ''' While DGVBillLoad is set, no overlay is shown. A click in column 0 places TextEdit11 over
    ''' the cell, showing the cell's value. It uses the cell's display rectangle shifted by the
    ''' grid's Left and Top into the parent's coordinates. Column 3 passes the filter, but nothing
    ''' further is done for it.
    ''' </summary>
    Private Sub DGVBills_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellClick
        If DGVBillLoad = True Then Exit Sub
        With DGVBills
            If e.ColumnIndex <> 0 And e.ColumnIndex <> 3 Then Exit Sub
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same overlay as on click, so reaching column 0 by keyboard also opens the editor.
    ''' </summary>
    Private Sub DGVBills_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellEnter
        If DGVBillLoad = True Then Exit Sub
        With DGVBills
            If e.ColumnIndex <> 0 And e.ColumnIndex <> 3 Then Exit Sub
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the overlay text back into the column 0 cell being left and hides the overlay. If the
    ''' overlay was not shown, the cell keeps its value.
    ''' </summary>
    Private Sub DGVBills_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellLeave
        With DGVBills
            If e.ColumnIndex = 0 Then
                If Not TextEdit11.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                TextEdit11.Visible = False
            End If
        End With
    End Sub
#End Region

End Class
