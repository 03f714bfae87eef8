' Lists, prints, exports and deletes cash payment vouchers for the cash payment form.
' LoadGroupData reads the cash ledger's Cash Payment rows for the chosen date range, current year
' and company into DataGridView3. Each entry becomes a detail line and a narration line, and a
' totals line closes the list. Printing, Excel export and the Enter/Tab jump to an entry all work
' from whatever the grid holds at that moment. FindCashLedgerID fills the shared CashLedgerName
' that the list query filters on, and PrintLedgerBook builds paged text in TextBox1 that the save
' button writes to a file.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors
Imports System.Configuration

Partial Public Class AcCashPayment
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The key typed into TextEdit1 is replaced by whatever CurBalance.TCase returns for that
        ' key and the field's current text, so the handler can alter or swallow keystrokes.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' This runs for every dialog key before the base form handles it. Tab is changed to Keys.None,
    ''' so the base processing never sees a Tab and focus movement is left to the KeyDown handlers
    ''' below. Escape asks for confirmation and then closes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Tab
                keyData = Keys.None
            Case Keys.Escape
                Dim rtn As MsgBoxResult
                rtn = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rtn = MsgBoxResult.Yes Then
                    ' The form is disposed first and FlushMemory is called after it, the same
                    ' order ExitToolStripMenuItem_Click and ToolStripButton2_Click use.
                    Me.Dispose()
                    FlushMemory()
                End If
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Each combo item is a LedList object, and its ItemData becomes the selected ledger id in
    ''' SelLedID.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim pp As LedList
        ' SelectedIndex is -1 when the selection is cleared, and indexing Items with it would
        ' throw, so that case leaves SelLedID unchanged.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        pp = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        SelLedID = pp.ItemData
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The rights check uses the ledger master form's own name, so the user needs view rights
        ' on that form rather than on this one.
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Toggles the list panel. When it is shown, the panel is moved to the form's top-left corner,
    ''' resized to 784 by 483 and refilled with fresh data, so the list always reflects the current
    ''' date range.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData("Cash Payment")
        Else
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Fills DataGridView3 with the vouchers of type Vtype posted to the cash ledger between
    ''' DateEdit2 and DateEdit3 for the current year and company. The grid is cleared first and the
    ''' running totals start at zero, so repeated calls never stack rows.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        Dim StartRowNo As Integer

        DataGridView3.Rows.Clear()
        Dim subtotal As Decimal = 0
        Dim billamount As Decimal = 0
        StartRowNo = 0

        Dim MyConStr As String
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using mcon As New SqlConnection(MyConStr)
            mcon.Open()
            Dim mcmd As SqlCommand
            Dim mdr As SqlDataReader
            ' Rows are sorted by date, and within a date by entry number from highest to lowest.
            mcmd = New SqlCommand("SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE ledgername=@ledgername and date>=@fromdate and date<=@todate and vouchertype = @vtype and year=@year and compid=@compid ORDER BY date, entryrefno DESC", mcon)
            mcmd.Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
            ' The dates are sent as MM/dd/yyyy strings, not DateTime values, so the server
            ' converts them when comparing with the date column. Both bounds are inclusive.
            mcmd.Parameters.AddWithValue("@fromdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            mcmd.Parameters.AddWithValue("@todate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            mcmd.Parameters.AddWithValue("@vtype", If(Vtype, ""))
            mcmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mcmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection makes closing the reader also close mcon, and the Using block
            ' disposes the connection in any case.
            mdr = mcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With mdr
                If .HasRows Then
                    ' StartRowNo tracks the grid row being filled and grows by two per record. For
                    ' example, the third record writes rows 4 and 5, and with three records the
                    ' totals line lands on row 6.
                    Do While .Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", StartRowNo).Value = Format(mdr.Item("date"), CSDateFormat)
                            .Item("BillNoCol", StartRowNo).Value = mdr.Item("entryrefno")
                            .Item("BillNameCol", StartRowNo).Value = mdr.Item("ledgername")
                            .Item("refnocol", StartRowNo).Value = mdr.Item("refno")

                            ' Debit goes to the subtotal column and credit to the bill amount
                            ' column. Each is shown formatted with CSGenDecNos and is also added
                            ' unformatted to its running total.
                            .Item("subtotalcol", StartRowNo).Value = Format(mdr.Item("debit"), CSGenDecNos)
                            subtotal = subtotal + CDec(mdr.Item("debit"))

                            .Item("billamountcol", StartRowNo).Value = Format(mdr.Item("credit"), CSGenDecNos)
                            billamount = billamount + CDec(mdr.Item("credit"))

                            .Item("billidcol", StartRowNo).Value = mdr.Item("transid")
                            StartRowNo = StartRowNo + 1
                            ' The narration gets its own row with only the name column set, so the
                            ' print and export loops see blank cells there.
                            .Rows.Add()
                            .Item("BillNameCol", StartRowNo).Value = mdr.Item("narration")
                            StartRowNo = StartRowNo + 1
                        End With
                    Loop
                End If
                ' The totals line is added even when no rows matched, so an empty range still
                ' shows a "Total..." row with both totals at zero.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", StartRowNo).Value = "Total..."
                    .Item("subtotalcol", StartRowNo).Style.BackColor = Color.Yellow
                    .Item("billamountcol", StartRowNo).Style.BackColor = Color.Yellow
                    .Item("billnamecol", StartRowNo).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", StartRowNo).Value = Format(subtotal, CSGenDecNos)
                    .Item("billamountcol", StartRowNo).Value = Format(billamount, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Turns the grid into page-sized blocks of text in TextBox1. Each page gets a header, then up
    ''' to 47 grid lines, then a footer carrying the running debit and credit totals.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim DRTotal, CRTotal As Decimal

        DRTotal = 0
        CRTotal = 0

        Dim NoOfPages As Integer = 0
        Dim OutStr As String = ""
        Dim Rowcount As Integer
        Rowcount = 47
        ' Page count is taken over RowCount - 1 rows. For example, RowCount 95 gives 94 rows, 94
        ' Mod 47 = 0, so 2 pages. RowCount 50 gives 49 rows, 49 \ 47 + 1 = 2 pages.
        If (DataGridView3.RowCount - 1) Mod (Rowcount) = 0 Then
            NoOfPages = CInt((DataGridView3.RowCount - 1) / (Rowcount))
        Else
            NoOfPages = CInt((DataGridView3.RowCount - 1) \ (Rowcount) + 1)
        End If
        Dim I, J As Integer

        I = 0
        For Pg As Integer = 1 To NoOfPages
            'add header here
            OutStr = OutStr & DayBookHeader(Pg)
            With DataGridView3
                For J = 0 To Rowcount - 1
                    ' Columns are read by position 0 to 4, and each blank cell is padded out so
                    ' the following columns stay aligned.
                    If Trim(.Item(0, I).Value) <> "" Then
                        OutStr = OutStr & FT(1, Trim(.Item(0, I).Value), 11)
                    Else
                        OutStr = OutStr & FT(11)
                    End If
                    If Trim(.Item(1, I).Value) <> "" Then
                        OutStr = OutStr & FT(2, Trim(.Item(1, I).Value), 10)
                    Else
                        OutStr = OutStr & FT(10)
                    End If
                    If Trim(.Item(2, I).Value) <> "" Then
                        OutStr = OutStr & FT(1, Trim(.Item(2, I).Value), 29)
                    Else
                        OutStr = OutStr & FT(29)
                    End If
                    If Trim(.Item(3, I).Value) <> "" Then
                        OutStr = OutStr & FT(3, Format(.Item(3, I).Value, CSGenDecNos), 15)
                        ' DRTotal and CRTotal are summed from the cell text itself, so they
                        ' include every printed row that has a value in that column, not only the
                        ' lines fetched from the database.
                        DRTotal = DRTotal + CDec(.Item(3, I).Value)
                    Else
                        OutStr = OutStr & FT(15)
                    End If
                    If Trim(.Item(4, I).Value) <> "" Then
                        OutStr = OutStr & FT(3, Format(.Item(4, I).Value, CSGenDecNos), 15)
                        CRTotal = CRTotal + CDec(.Item(4, I).Value)
                    Else
                        OutStr = OutStr & FT(15)
                    End If
                    OutStr = OutStr & vbCrLf
                    If I = .RowCount - 2 Then Exit For
                    I = I + 1
                Next
            End With
            ' Only the last page gets the grand total footer. Earlier pages get a carried-down
            ' footer with the totals so far.
            If Pg = NoOfPages Then
                OutStr = OutStr & DayBookFooter(True, DRTotal, CRTotal)
            Else
                OutStr = OutStr & DayBookFooter(False, DRTotal, CRTotal)
            End If

        Next Pg
        ' The text is rebuilt on every call, so the second call prints output regenerated from the
        ' current grid, not the text shown earlier.
        TextBox1.Text = OutStr
        ' The first call only shows the text in TextBox1. A call while that panel is open writes
        ' the text to LBText.txt in the temp folder and sends it to cmd's print command.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            Dim LBPath As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
            Dim objWriter As New System.IO.StreamWriter(LBPath)
            objWriter.WriteLine(TextBox1.Text)
            objWriter.Close()
            Dim myprocess As New Process
            myprocess.StartInfo.FileName = "cmd.exe"
            myprocess.StartInfo.Arguments = "/c print """ & LBPath & """"
            myprocess.StartInfo.UseShellExecute = False
            myprocess.StartInfo.ErrorDialog = False
            myprocess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myprocess.Start()
        End If

    End Sub

    ''' <summary>
    ''' Builds a page header of a blank line, the upper-cased company name, the company address, a
    ''' title line holding the date range and page number, and ruled column captions.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Header, ToDate, PgNo As String
        Header = ""
        Dim MyComp As String
        ' Control characters are put around the company name, and ESC sequences around the title
        ' line, so the printer receives them along with the text.
        MyComp = Chr(14) & UCase(MyCompanyName) & Chr(18)
        Header = Header & vbCrLf
        Header = Header & FT(2, MyComp, 80) & vbCrLf
        Header = Header & FT(2, GetCompanyAddress(), 80) & vbCrLf
        Header = Header & vbCrLf
        ToDate = "JOURNAL Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        PgNo = "Page No : " & CStr(PgNumber)
        ' The title is padded so the page number ends at column 80. For example, a 60-character
        ' title and "Page No : 3" (11 characters) get 80 - 71 = 9 spaces between them.
        Header = Header & Chr(27) & "E" & ToDate & Replicate(" ", 80 - (ToDate.Length + PgNo.Length)) & PgNo & Chr(27) & "F" & vbCrLf
        Header = Header & Replicate("-", 80) & vbCrLf
        Header = Header & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "DB NOTE NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 18) & "DEBIT" & Replicate(" ", 9) & "CREDIT" & vbCrLf
        Header = Header & Replicate("-", 80) & vbCrLf
        Return Header
    End Function
    ''' <summary>
    ''' The totals passed in are running totals from the first page up to the current one, not
    ''' per-page sums.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Fstr As String = ""
        If IsLastPage = False Then
            Fstr = Fstr & Replicate("-", 80) & vbCrLf
            ' The carried-down line starts after 31 spaces and the final line after 38. This
            ' offsets the 15-character "Carried down..." against the 8-character "Total...", so
            ' both amount pairs start at the same column.
            Fstr = Fstr & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Fstr = Fstr & Replicate("-", 80) & vbCrLf
            Return Fstr
        Else
            Fstr = Fstr & Replicate("=", 80) & vbCrLf
            Fstr = Fstr & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Fstr = Fstr & Replicate("=", 80) & vbCrLf
            Return Fstr
        End If
    End Function
    ''' <summary>
    ''' Opens a visible Excel workbook through late binding and writes a report into it. Row 1 holds
    ''' the company name, row 3 the title and row 5 the headers, and data starts at row 6. The last
    ''' grid column is left out throughout.
    ''' </summary>
    Private Sub ExportExcel()
        Dim myExcel As Excel.Application
        Dim myBooks As Excel.Workbooks
        Dim myBook As Excel.Workbook
        Dim mySheet As Excel.Worksheet
        Dim myCells As Excel.Range
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim rowno As Integer

        myExcel = CreateObject("Excel.Application")
        myExcel.Visible = True
        myBooks = myExcel.Workbooks
        myBook = myBooks.Add
        mySheet = myBook.ActiveSheet

        'Main Heading here
        rowno = 1
        With mySheet
            ' The heading is merged across ColumnCount - 1 cells, the same width as the exported
            ' columns.
            myCells = .Range("A" & CStr(rowno), "A" & CStr(rowno)).Resize(, DataGridView3.ColumnCount - 1)
            myCells.Font.Bold = True
            myCells.Font.Size = 16
            myCells.HorizontalAlignment = Excel.Constants.xlCenter
            myCells.VerticalAlignment = Excel.Constants.xlCenter
            myCells.Merge()
            myCells.Value = MyCompanyName
        End With
        rowno = rowno + 2
        With mySheet
            myCells = .Range("A" & CStr(rowno), "A" & CStr(rowno)).Resize(, DataGridView3.ColumnCount - 1)
            myCells.Font.Bold = True
            myCells.Font.Size = 12
            myCells.VerticalAlignment = Excel.Constants.xlCenter
            myCells.Merge()
            myCells.Value = "MULTI-CASH PAYMENT Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        End With

        'coloring headers here
        rowno = rowno + 2
        With mySheet
            myCells = .Range("A" & CStr(rowno), "A" & CStr(rowno)).Resize(, DataGridView3.ColumnCount - 1)
            myCells.Font.Bold = True
            ' Excel palette index 36 shades the header row.
            myCells.Interior.ColorIndex = 36
        End With
        'writing headers here
        For I = 0 To DataGridView3.ColumnCount - 2
            mySheet.Cells(rowno, I + 1).value = DataGridView3.Columns(I).HeaderText
        Next
        rowno = rowno + 1
        With DataGridView3
            For I = 0 To .RowCount - 1
                For J = 0 To .ColumnCount - 2
                    mySheet.Cells(I + rowno, J + 1).value = Trim(.Item(J, I).Value)
                Next
            Next
        End With
        ' With RowCount 5, the border range starts at A5:F5 and is resized to 6 rows, giving
        ' A5:F10: the header plus all five data rows. The column letters are fixed, so borders
        ' cover columns A to F whatever the grid width.
        myCells = mySheet.Range("A" & CStr(rowno - 1), "F" & CStr(rowno - 1)).Resize(I + 1)
        myCells.Borders.Weight = 2
        ' Columns D and E get two-decimal formatting over the data rows. With the example above
        ' that is D6:E10.
        myCells = mySheet.Range("D" & CStr(rowno), "E" & CStr(rowno + I - 1))
        myCells.NumberFormat = "0.00"
        myCells = mySheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        myCells.EntireColumn.AutoFit()
        ' UserControl leaves the Excel instance open under the user's control once these
        ' references are released, and the window is then minimised.
        myExcel.UserControl = True
        myExcel.WindowState = Excel.XlWindowState.xlMinimized
        myCells = Nothing
        mySheet = Nothing
        myBook = Nothing
        myExcel = Nothing
    End Sub

    ''' <summary>
    ''' Saves the report text from TextBox1 to a .txt file the user chooses. The suggested name is
    ''' the form name plus today's date as ddMMyyyy. The writer is closed in Finally, so the file is
    ''' released even when writing fails.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim txtstream2 As System.IO.StreamWriter = Nothing
        Dim filnam As String
        filnam = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    filnam = .FileName
                    txtstream2 = New System.IO.StreamWriter(.FileName)
                    txtstream2.Write(TextBox1.Text)
                End If
            End With
        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
        Finally
            If Not txtstream2 Is Nothing Then
                txtstream2.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Enter or Tab on a list row loads the entry whose number is in that row's bill number column,
    ''' then hides the list panel.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list and hides the print preview panel, so a later print call starts again with
    ''' the preview step.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData("Cash Payment")
        GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Cash Payment")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the RPrint right on this form and checks it before any text is built.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub

    ''' <summary>
    ''' Looks up the first active ledger, alphabetically, under the 'Cash on Hand' subgroup for the
    ''' current company. It stores that ledger's id and name in CashLedgerID and CashLedgerName.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim Cd As String
        Dim MyConStr As String
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCn As New SqlConnection(MyConStr)
            MyCn.Open()
            Cd = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid ORDER BY LedgerMast.LedgerName"
            Dim mycmd1 As SqlCommand
            mycmd1 = New SqlCommand(Cd, MyCn)
            mycmd1.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim mydr1 As SqlDataReader
            mydr1 = mycmd1.ExecuteReader
            ' When no such ledger exists, the shared values keep whatever they held before.
            If mydr1.HasRows = True Then
                mydr1.Read()
                With mydr1
                    CashLedgerID = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With

            End If
        End Using

        ' The result is reported only through the shared fields, and the function itself always
        ' returns 0.
        Return 0
    End Function

    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Label11 shows the weekday of the entry date. A Sunday only triggers a warning and is
        ' still accepted.
        Label11.Text = DateEdit1.DateTime.DayOfWeek.ToString
        If DateEdit1.DateTime.DayOfWeek = DayOfWeek.Sunday Then
            MsgBox("YOU HAVE SELECTED SUNDAY AS ENTRY DATE..!", MsgBoxStyle.Information, "SUNDAY..?!")
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' Deletes the currently loaded Cash Payment entry, identified by the entry number in Label3.
    ''' Both statements run in one transaction, so either both take effect or neither does.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo errhandler
        Dim rtn As MsgBoxResult
        rtn = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If rtn = MsgBoxResult.No Then Exit Sub
        Dim MyConStr As String
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCn As New SqlConnection(MyConStr)
        MyCn.Open()
        Dim mycmd As New SqlCommand
        mycmd.Connection = MyCn
        Dim MyTran As SqlTransaction
        MyTran = MyCn.BeginTransaction()
        mycmd.Transaction = MyTran
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Only entries posted directly on this form can be deleted here. Other entries just get a
        ' status-bar notice and a message box, and nothing is changed.
        If DirectEntry = True Then
            mycmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
            mycmd.Parameters.AddWithValue("@compid", MyCompanyID)
            mycmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' This update finds the affected ledgers by joining on the TransData rows, so it has
            ' to run before the DELETE removes those rows. Each ledger touched by the entry is
            ' flagged IsModified in LedgerMastYear.
            mycmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Cash Payment') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            mycmd.ExecuteNonQuery()
            mycmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Cash Payment' and compid=@compid and year=@year"
            mycmd.ExecuteNonQuery()
        Else
            ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' The commit also runs on the refused path, where it commits an empty transaction.
        MyTran.Commit()
        If DirectEntry = True Then MsgBox("Deleted Successfully..!!")
        MyTran = Nothing
        mycmd = Nothing
        MyCn.Close()
        MyCn.Dispose()
        ' Triggers the split button's own click handler once the connection is closed.
        ToolStripSplitButton1.PerformClick()
        Exit Sub
' Any runtime error jumps here. The open transaction is rolled back, the error number and text are
' shown, and the connection is disposed.
errhandler:
        If MyTran IsNot Nothing Then MyTran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If MyCn IsNot Nothing Then MyCn.Dispose()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Excel export requires the RExcel right on this form.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Menu items forward to controls or buttons, so keyboard shortcuts share the same code and
        ' rights checks as the toolbar.
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.ToolStripSplitButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Me.ToolStripButton3.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        ' Enter or Tab moves focus from ComboBoxEdit5 to TextEdit3, and TextEdit3_KeyDown
        ' continues the chain to DateEdit1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged

    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick

    End Sub

End Class
