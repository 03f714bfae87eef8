' The receipt-list side of the customer receipt form. LoadGroupData fills DataGridView3 with
' receipts for a date range, the current year and the company, and adds a closing Total row.
' PrintLedgerBook and ExportExcel both read that grid afterwards. PrintLedgerBook turns the grid
' into 80-column page text in TextBox1, using DayBookHeader and DayBookFooter, and the save button
' writes that text to a file. Pressing Enter or Tab on a grid row passes its receipt id to
' LoadExData and hides the list. TextEdit24 gaining focus fills the ledger lookup through a
' table-adapter query chosen by include or exclude group settings.
Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Tab is changed to Keys.None before the base call, so the form does not treat it as a dialog
    ''' key. Escape disposes the form and calls FlushMemory, and the key is still passed on to the
    ''' base class afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim SelRefno As Integer
        ' Only whole-number text in ComboBoxEdit4 reaches LoadExData, with 0 as the second
        ' argument; any other text does nothing. The grid key handler passes 1 instead.
        If Integer.TryParse(ComboBoxEdit4.Text, SelRefno) Then LoadExData(SelRefno, 0)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The button toggles the list. Showing it places the panel at the form's top-left at a
        ' fixed size and reloads the grid; hiding it returns focus to DateEdit1.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(797, 562)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub LoadGroupData()
        ' Rows are cleared first, so i can count from 0 and always points at the row that Rows.Add
        ' just appended to the end.
        DataGridView3.Rows.Clear()
        Dim ConSTR As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim GTotalCr As Decimal = 0
        Dim GTotalDr As Decimal = 0
        Dim i As Integer = 0
        Using mySqlConnection As New SqlClient.SqlConnection(ConSTR)
            mySqlConnection.Open()
            Dim mySqlCmd As SqlClient.SqlCommand
            Dim mysqlreader As SqlClient.SqlDataReader
            mySqlCmd = New SqlClient.SqlCommand("SELECT date, customername, amount, bankcashledgername, chqddno, chqdddate, receiptid, narration FROM custReceipt WHERE date>=@fromdate and date<=@todate and year=@year and compid=@compid ORDER BY date DESC", mySqlConnection)
            ' Both bounds are inclusive and are sent as month/day/year text, so the server
            ' converts them when comparing with the date column.
            mySqlCmd.Parameters.AddWithValue("@fromdate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            mySqlCmd.Parameters.AddWithValue("@todate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            ' If() turns a Nothing year into an empty string, so the parameter always carries a
            ' value.
            mySqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mySqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection closes the connection when the reader closes, and End Using disposes
            ' it in any case.
            mysqlreader = mySqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With mysqlreader
                If mysqlreader.HasRows = True Then
                    Do While mysqlreader.Read = True
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(mysqlreader("date"), CSDateFormat)
                            .Item("customernamecol", i).Value = mysqlreader("customername")
                            ' The banknamecol column receives the narration field.
                            .Item("banknamecol", i).Value = mysqlreader("narration")
                            .Item("amountcol", i).Value = Format(mysqlreader("amount"), CSGenDecNos)
                            ' The running total adds the raw amount rather than the formatted
                            ' text; for example, 1500 and 250.50 give a Total row of 1750.50.
                            GTotalCr += mysqlreader("amount")
                            .Item("chqdatecol", i).Value = Format(mysqlreader("chqdddate"), CSDateFormat)
                            .Item("chqnocol", i).Value = mysqlreader("chqddno")
                            .Item("receiptidcol", i).Value = mysqlreader("receiptid")
                            i = i + 1
                        End With
                    Loop
                End If

                ' The Total row is added even when nothing matches, so the grid always has at
                ' least one row. PrintLedgerBook leaves this last row out, while ExportExcel
                ' writes it like any other row.
                With DataGridView3
                    .Rows.Add()
                    .Item("customernamecol", i).Value = "Total..."
                    .Item("amountcol", i).Style.BackColor = Color.Yellow
                    .Item("customernamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("amountcol", i).Value = Format(GTotalCr, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Builds the report text page by page, 47 grid rows per page, with each page between a
    ''' DayBookHeader and a DayBookFooter. The five grid columns are taken by position, and the
    ''' totals from columns 3 and 4 run across all pages.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim CRTot As Decimal = 0
        Dim DrTot As Decimal = 0
        Dim PgTRCnt As Integer = 0
        Dim i As Integer
        Dim DBRecStr As String = ""
        Dim RowsInPage As Integer = 47

        ' RowCount - 1 leaves out the last grid row, which LoadGroupData fills as the Total row.
        ' With 100 receipt rows, 100 Mod 47 = 6, so 99 \ 47 + 1 gives 3 pages.
        ' With no receipts the count is 0 and no page is built.
        If (DataGridView3.RowCount - 1) Mod RowsInPage = 0 Then
            PgTRCnt = (DataGridView3.RowCount - 1) / RowsInPage
        Else
            PgTRCnt = (DataGridView3.RowCount - 1) \ RowsInPage + 1
        End If
        i = 0
        ' i is not reset per page, so each page carries on from the row where the previous page
        ' stopped.
        For j As Integer = 1 To PgTRCnt
            DBRecStr = DBRecStr + DayBookHeader(j)
            With DataGridView3
                For k As Integer = 0 To RowsInPage - 1
                    ' Each cell is padded to a fixed width of 11, 10, 29, 15 or 15 characters,
                    ' which adds up to 80. An empty cell is replaced by FT with only that width,
                    ' so the later columns stay aligned.
                    If Trim(.Item(0, i).Value) <> "" Then
                        DBRecStr = DBRecStr + FT(1, Trim(.Item(0, i).Value), 11)
                    Else
                        DBRecStr = DBRecStr + FT(11)
                    End If
                    If Trim(.Item(1, i).Value) <> "" Then
                        DBRecStr = DBRecStr + FT(2, Trim(.Item(1, i).Value), 10)
                    Else
                        DBRecStr = DBRecStr + FT(10)
                    End If
                    If Trim(.Item(2, i).Value) <> "" Then
                        DBRecStr = DBRecStr + FT(1, Trim(.Item(2, i).Value), 29)
                    Else
                        DBRecStr = DBRecStr + FT(29)
                    End If
                    If Trim(.Item(3, i).Value) <> "" Then
                        DBRecStr = DBRecStr + FT(3, Format(.Item(3, i).Value, CSGenDecNos), 15)
                        ' The totals grow as rows are printed, so each footer shows the sum up to
                        ' the end of that page rather than the page's own sum.
                        DrTot = DrTot + .Item(3, i).Value
                    Else
                        DBRecStr = DBRecStr + FT(15)
                    End If
                    If Trim(.Item(4, i).Value) <> "" Then
                        DBRecStr = DBRecStr + FT(3, Format(.Item(4, i).Value, CSGenDecNos), 15)
                        CRTot = CRTot + .Item(4, i).Value
                    Else
                        DBRecStr = DBRecStr + FT(15)
                    End If
                    DBRecStr = DBRecStr + vbCrLf
                    ' RowCount - 2 is the last receipt row, because the Total row sits at RowCount
                    ' - 1. With 100 receipts, RowCount is 101, page 3 covers rows 94 to 99, and it
                    ' stops after 6 lines.
                    If i = .RowCount - 2 Then
                        Exit For
                    Else
                        i = i + 1
                    End If
                Next
            End With
            ' Only the final page gets the Total footer; every earlier page gets the carried-down
            ' footer.
            If j = PgTRCnt Then
                DBRecStr = DBRecStr + DayBookFooter(True, DrTot, CRTot)
            Else
                DBRecStr = DBRecStr + DayBookFooter(False, DrTot, CRTot)
            End If
        Next
        TextBox1.Text = DBRecStr
        ' The first call only shows the report in the preview panel. Calling again while the panel
        ' is showing writes the report to LBText.txt in the temp folder and sends that file to the print command,
        ' so printing takes two presses.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            ' The same temp file name is used every time, so each print overwrites the previous
            ' report text.
            Dim sw As New IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            sw.WriteLine(TextBox1.Text)
            sw.Close()
            Dim Proc As New Process
            Proc.StartInfo.FileName = "cmd.exe"
            ' The quotes keep a temp path that contains spaces as one argument. The process is
            ' started and not waited on.
            Proc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            Proc.StartInfo.UseShellExecute = False
            Proc.StartInfo.ErrorDialog = False
            Proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Proc.Start()
        End If
    End Sub

    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Rvstr As String = ""
        Dim tStr, tStr1 As String
        Dim Det1 As String
        ' The company name is wrapped in printer control characters, which appear as raw
        ' characters in the text preview.
        tStr = Chr(14) + UCase(MyCompanyName) + Chr(18)
        Rvstr = Rvstr + vbCrLf
        Rvstr = Rvstr + FT(2, tStr, 80) + vbCrLf
        Rvstr = Rvstr + FT(2, GetCompanyAddress, 80) + vbCrLf
        Rvstr = Rvstr + vbCrLf
        Det1 = "CUSTOMER RECEIPT Details From " + Format(DateEdit3.DateTime, CSDateFormat) + " To " + Format(DateEdit4.DateTime, CSDateFormat) + "..."
        tStr1 = "Page No : " & PgNumber
        ' The page number is pushed to column 80 by padding with the remaining width. For example,
        ' a 58-character detail line plus "Page No : 3" (11 characters) gets 11 spaces between
        ' them.
        Rvstr = Rvstr + Chr(27) + "E" + Det1 + Replicate(" ", 80 - (Det1.Length + tStr1.Length)) + tStr1 + Chr(27) + "F" + vbCrLf
        Rvstr = Rvstr + Replicate("-", 80) + vbCrLf

        ' These heading labels are fixed text spaced to sit roughly over the five 80-column fields
        ' written by PrintLedgerBook.
        Rvstr = Rvstr + Replicate(" ", 4) + "DATE" + Replicate(" ", 4) + "BILL NO" + Replicate(" ", 12) + "DETAILS" + Replicate(" ", 16) + "SUB TOTAL" + Replicate(" ", 5) + "BILL AMOUNT" + vbCrLf

        Rvstr = Rvstr + Replicate("-", 80) + vbCrLf

        Return Rvstr
    End Function

    ''' <summary>
    ''' Both footer styles end their label at column 46: 31 spaces plus "Carried down..." (15
    ''' characters), or 38 spaces plus "Total..." (8 characters). The two totals then follow in
    ''' 18-wide and 15-wide fields, so they line up across pages.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Rvstr As String = ""
        If IsLastPage = False Then
            Rvstr = Rvstr + Replicate("-", 80) + vbCrLf
            Rvstr = Rvstr + Replicate(" ", 31) + "Carried down..." + FT(3, Format(DrTot, CSGenDecNos), 18) + FT(3, Format(CrTot, CSGenDecNos), 15) + vbCrLf
            Rvstr = Rvstr + Replicate("-", 80) + vbCrLf
        Else
            Rvstr = Rvstr + Replicate("=", 80) + vbCrLf
            Rvstr = Rvstr + Replicate(" ", 38) + "Total..." + FT(3, Format(DrTot, CSGenDecNos), 18) + FT(3, Format(CrTot, CSGenDecNos), 15) + vbCrLf
            Rvstr = Rvstr + Replicate("=", 80) + vbCrLf
        End If
        Return Rvstr
    End Function

    ''' <summary>
    ''' Starts Excel through late-bound CreateObject and shows it. It then writes a title, the
    ''' period line, a heading row and every grid row, including the Total row, for all columns
    ''' except the last one by position.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim objApp As Microsoft.Office.Interop.Excel.Application
        objApp = CreateObject("Excel.Application")
        objApp.Visible = True
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook
        Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim objRange As Microsoft.Office.Interop.Excel.Range
        objBook = objApp.Workbooks.Add
        objSheet = objBook.ActiveSheet()
        Dim cRowIndex As Integer = 1
        With objSheet
            ' Resize widens the single cell to the number of exported columns before merging. For
            ' example, a grid with 8 columns gives a merged title across A to G.
            objRange = .Range("A" & cRowIndex, "A" & cRowIndex).Resize(, DataGridView3.ColumnCount - 1)
            With objRange
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .Merge()
                .Value = MyCompanyName
            End With
            ' Skipping two rows leaves a blank row between blocks. The title is on row 1, the
            ' period on row 3, the headings on row 5, and the data starts at row 6.
            cRowIndex = cRowIndex + 2
            objRange = .Range("A" & cRowIndex, "A" & cRowIndex).Resize(, DataGridView3.ColumnCount - 1)
            With objRange
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .Merge()
                .Value = "CUSTOMER RECEIPT Details From " + Format(DateEdit3.EditValue, CSDateFormat) + " To " + Format(DateEdit4.EditValue, CSDateFormat) + "..."
            End With
            cRowIndex = cRowIndex + 2
            objRange = .Range("A" & cRowIndex, "A" & cRowIndex).Resize(, DataGridView3.ColumnCount - 1)
            objRange.Font.Bold = True
            objRange.Interior.ColorIndex = 36
            ' The loop stops at ColumnCount - 2, which matches the columns covered by the merged
            ' title ranges.
            For i = 0 To DataGridView3.ColumnCount - 2
                .Cells(cRowIndex, i + 1).value = DataGridView3.Columns(i).HeaderText
            Next
            cRowIndex = cRowIndex + 1
            With DataGridView3
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 2
                        ' Grid row i goes to sheet row i + cRowIndex, and each value is written as
                        ' trimmed text.
                        objSheet.Cells(i + cRowIndex, j + 1).value = Trim(.Item(j, i).Value)
                    Next
                Next
            End With
            ' Formatting 
            objRange = .Range("A" & cRowIndex - 1, "F" & cRowIndex - 1).Resize(i + 1)
            ' The range set just before starts at the heading row and spans i + 1 rows, where i
            ' equals RowCount after the loop.
            objRange.Borders.Weight = 2
            ' Change number format of cell C2  
            objRange = .Range("C2", "C2")
            objRange.NumberFormat = "0.00"
            ' Change the width of a range Auto fit the columns 
            objRange = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            objRange.EntireColumn.AutoFit()
        End With
        ' UserControl hands the workbook over to the user. Excel is not closed here, so it stays
        ' open after the references are released below.
        objApp.UserControl = True
        objApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        objRange = Nothing
        objSheet = Nothing
        objBook = Nothing
        objApp = Nothing
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim swr As IO.StreamWriter = Nothing
        Dim sFileName As String = ""
        Try
            With SaveFileDialog1
                ' The default file name is the form's Name followed by today's date as ddMMyyyy.
                ' TextBox1 holds report text only after PrintLedgerBook has run.
                .FileName = Name + Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    sFileName = .FileName
                    swr = New System.IO.StreamWriter(.FileName)
                    swr.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally closes the writer both after a successful write and after a failure reported
            ' by the message box. swr stays Nothing if the dialog was cancelled.
            If Not IsNothing(swr) Then
                swr.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' Hiding the preview means the next PrintLedgerBook call shows the report again instead of
        ' printing it.
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' The grid is reloaded and the preview is hidden, so the next print press starts again
        ' from the preview step.
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Export runs only when HaveRight grants the RExcel right for this form's name.
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        ExportExcel()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' e.Handled stops the grid from acting on the key itself. The current row's receipt id is
        ' passed to LoadExData with 1, and the list panel is then hidden.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            LoadExData(DataGridView3.Item("receiptidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The menu item reuses the toolbar toggle, so it shows or hides the list the same way.
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Blank text keeps focus here. Otherwise the current cell of DataGridView2 moves to
            ' the detailscol column of the same row.
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ' Opening the drop-down on focus shows the choices without an extra click.
        ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' Shows the ledger lookup grid and refills LedMastQuery for the current DataGridView2 row. The
    ''' row's first cell sets the arguments: "Add" gives the Credit group with LedgerFound True, and
    ''' "Less" gives the Debit group with Cbox True. Any other value leaves both flags False and the
    ''' group name empty.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim Cbox, LedgerFound As Boolean
        Dim grpName As String

        Cbox = False
        LedgerFound = False
        grpName = ""


        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            Cbox = False : LedgerFound = True : grpName = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            Cbox = True : LedgerFound = False : grpName = "Debit"
        End If

        ' Blank text runs the full-list queries; any other text runs the Like variants, which also
        ' pass TextEdit24's text.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InSubGrpQuery As Boolean = False
                Dim InGrpQuery As Boolean = False
                ' Include settings take precedence, and exclude settings are checked only when no
                ' include query exists. If both group and subgroup flags come back False, no query
                ' runs and LedMastQuery keeps its previous rows.
                If IsInQueryFound("Receipt", "Receipt") = True Then
                    InSubGrpQuery = GetInSubGrpQuery(grpName, "Receipt", "Receipt")
                    InGrpQuery = GetInGrpQuery(grpName, "Receipt", "Receipt")
                    If InSubGrpQuery = True And InGrpQuery = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, Cbox, "Receipt", "Receipt", LedgerFound)
                        Exit Sub
                    ElseIf InSubGrpQuery = True And InGrpQuery = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, Cbox, "Receipt", "Receipt", LedgerFound)
                        Exit Sub
                    ElseIf InSubGrpQuery = False And InGrpQuery = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, Cbox, "Receipt", "Receipt", LedgerFound)
                        Exit Sub
                    End If
                Else
                    ' The exclude lookups take only the group name and "Receipt", and the Not
                    ' queries take no True argument, unlike the include queries.
                    If IsExQueryFound("Receipt", "Receipt") = True Then
                        InSubGrpQuery = GetExSubGrpQuery(grpName, "Receipt")
                        InGrpQuery = GetExGrpQuery(grpName, "Receipt")
                        If InSubGrpQuery = True And InGrpQuery = True Then
                            Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Cbox, "Receipt", "Receipt", LedgerFound)
                        ElseIf InSubGrpQuery = True And InGrpQuery = False Then
                            Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Cbox, "Receipt", "Receipt", LedgerFound)
                        ElseIf InSubGrpQuery = False And InGrpQuery = True Then
                            Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Cbox, "Receipt", "Receipt", LedgerFound)
                        End If
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InSubGrpQuery As Boolean = False
                Dim InGrpQuery As Boolean = False

                ' Same choice of include or exclude query as the blank-text branch above, passing
                ' the typed text to the Like versions.
                If IsInQueryFound("Receipt", "Receipt") = True Then
                    InSubGrpQuery = GetInSubGrpQuery(grpName, "Receipt", "Receipt")
                    InGrpQuery = GetInGrpQuery(grpName, "Receipt", "Receipt")
                    If InSubGrpQuery = True And InGrpQuery = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, Cbox, "Receipt", "Receipt", LedgerFound)
                        Exit Sub
                    ElseIf InSubGrpQuery = True And InGrpQuery = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, Cbox, "Receipt", "Receipt", LedgerFound)
                        Exit Sub
                    ElseIf InSubGrpQuery = False And InGrpQuery = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, Cbox, "Receipt", "Receipt", LedgerFound)
                        Exit Sub
                    End If
                Else

                    If IsExQueryFound("Receipt", "Receipt") = True Then
                        InSubGrpQuery = GetExSubGrpQuery(grpName, "Receipt")
                        InGrpQuery = GetExGrpQuery(grpName, "Receipt")
                        If InSubGrpQuery = True And InGrpQuery = True Then
                            Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, Cbox, "Receipt", "Receipt", LedgerFound)
                        ElseIf InSubGrpQuery = True And InGrpQuery = False Then
                            Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, Cbox, "Receipt", "Receipt", LedgerFound)
                        ElseIf InSubGrpQuery = False And InGrpQuery = True Then
                            Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, Cbox, "Receipt", "Receipt", LedgerFound)
                        End If
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
