' Lists supplier payments for a chosen date range in a grid and turns that grid into a paged
' fixed-width text report for preview and printing, or into an Excel workbook. It also fills the
' ledger lookup used while entering payment detail rows. LoadGroupData fills DataGridView3 and
' ends it with a total row. PrintLedgerBook and ExportExcel read only what that grid currently
' holds, so the list must be loaded before either one for the output to match the dates. Printing
' takes two calls: the first shows the preview panel, and a later call sends the text to the
' printer.
Imports easyaccount.CurBalance
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule

Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Group Voucher Related"
    ''' <summary>
    ''' Clears DataGridView3 and refills it from supplierpayment rows between DateEdit3 and
    ''' DateEdit4 for the current year and company, newest first, then appends one total row.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim MyConnectionString As String
        Dim TotRows As Integer, Tot, DrTot As Decimal
        Tot = 0 : DrTot = 0 : TotRows = 0
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(MyConnectionString)
            conn.Open()
            Dim cmd As SqlCommand
            Dim rdr As SqlDataReader
            cmd = New SqlCommand("SELECT date, suppliername, amount, bankcashledgername, chqddno, chqdddate, paymentid, narration FROM supplierpayment WHERE date>=@fromdate and date<=@todate and year=@year and compid=@compid ORDER BY date DESC", conn)
            ' Both bounds are inclusive because the query uses >= and <=. The dates are sent as
            ' MM/dd/yyyy strings, not as date values.
            cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@todate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' With CloseConnection, closing the reader also closes the connection; the Using block
            ' disposes the connection in any case.
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rdr
                If rdr.HasRows Then
                    While rdr.Read
                        With DataGridView3
                            .Rows.Add()
                            ' TotRows is always the index of the row just added, because the grid
                            ' was cleared first. Note that narration is written into banknamecol.
                            .Item("datecol", TotRows).Value = Format(rdr.Item("date"), CSDateFormat)
                            .Item("customernamecol", TotRows).Value = rdr.Item("suppliername")
                            .Item("banknamecol", TotRows).Value = (rdr.Item("narration"))
                            .Item("amountcol", TotRows).Value = Format(rdr.Item("amount"), CSGenDecNos)
                            ' The total is summed from the raw amount, not the formatted text, so
                            ' display formatting cannot change it. For example, amounts 1200.50
                            ' and 300 give a Tot of 1500.50.
                            Tot = Tot + CDec(rdr.Item("amount"))
                            .Item("chqdatecol", TotRows).Value = Format(rdr.Item("chqdddate"), CSDateFormat)
                            .Item("chqnocol", TotRows).Value = (rdr.Item("chqddno"))
                            .Item("receiptidcol", TotRows).Value = rdr.Item("paymentid")
                            TotRows = TotRows + 1
                        End With
                    End While
                End If
                'total row
                With DataGridView3
                    ' The total row is added even when no rows match. In that case it becomes row
                    ' 0 with an amount of 0. PrintLedgerBook depends on this row always being
                    ' last.
                    .Rows.Add()
                    .Item("customernamecol", TotRows).Value = "Total..."
                    .Item("amountcol", TotRows).Style.BackColor = Color.Yellow
                    .Item("customernamecol", TotRows).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("amountcol", TotRows).Value = Format(Tot, CSGenDecNos)
                End With
                DataGridView3.Focus()
            End With
        End Using
    End Sub


#End Region
#Region "Print Group"

    ''' <summary>
    ''' Builds the report text from the grid at 47 lines per page and keeps running totals of grid
    ''' columns 3 and 4 for the page footers. It then either previews or prints the text.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim LastLedid As Integer, CurLedID As Integer
        Dim PrintStr As String
        Dim DrTot, CrTot As Decimal
        DrTot = 0 : CrTot = 0
        Dim PgNumber As Integer = 0
        PrintStr = ""
        ' LastLedid holds lines per page. The page count leaves out the total row: 95 grid rows
        ' give 94 data rows, 94 mod 47 = 0, so 2 pages; 96 rows give 95 \ 47 + 1 = 3 pages. With
        ' only the total row, PgNumber is 0 and the text stays empty.
        LastLedid = 47
        If (DataGridView3.RowCount - 1) Mod LastLedid = 0 Then
            PgNumber = (DataGridView3.RowCount - 1) / LastLedid
        Else
            PgNumber = (DataGridView3.RowCount - 1) \ LastLedid + 1
        End If

        ' CurLedID is not reset for each page, so every page carries on from the row where the
        ' previous page stopped.
        CurLedID = 0

        For i As Integer = 1 To PgNumber
            PrintStr = PrintStr & DayBookHeader(i) 'Print Header
            With DataGridView3
                ' The five field widths, 11 + 10 + 29 + 15 + 15, add up to the 80 columns of the
                ' header rules. An empty cell is filled with a blank of the same width so later
                ' fields stay aligned.
                For lop As Integer = 0 To LastLedid - 1
                    If Trim(.Item(0, CurLedID).Value) <> "" Then
                        PrintStr = PrintStr & FT(1, Trim(.Item(0, CurLedID).Value), 11)
                    Else
                        PrintStr = PrintStr & FT(11)
                    End If

                    If Trim(.Item(1, CurLedID).Value) <> "" Then
                        PrintStr = PrintStr & FT(2, Trim(.Item(1, CurLedID).Value), 10)
                    Else
                        PrintStr = PrintStr & FT(10)
                    End If

                    If Trim(.Item(2, CurLedID).Value) <> "" Then
                        PrintStr = PrintStr & FT(1, Trim(.Item(2, CurLedID).Value), 29)
                    Else
                        PrintStr = PrintStr & FT(29)
                    End If

                    If Trim(.Item(3, CurLedID).Value) <> "" Then
                        PrintStr = PrintStr & FT(3, Format(.Item(3, CurLedID).Value, CSGenDecNos), 15)
                        ' DrTot and CrTot are never reset between pages. Each "Carried down"
                        ' footer therefore shows the total so far, not a per-page sum. CDec parses
                        ' the grid text back into a number.
                        DrTot = DrTot + CDec(.Item(3, CurLedID).Value)
                    Else
                        PrintStr = PrintStr & FT(15)
                    End If

                    If Trim(.Item(4, CurLedID).Value) <> "" Then
                        PrintStr = PrintStr & FT(3, Format(.Item(4, CurLedID).Value, CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, CurLedID).Value)
                    Else
                        PrintStr = PrintStr & FT(15)
                    End If
                    PrintStr = PrintStr & vbCrLf
                    ' Stops after row RowCount - 2, the last data row, so the total row is never
                    ' printed as a line. On a short final page this ends the inner loop early.
                    If CurLedID = .RowCount - 2 Then Exit For
                    CurLedID = CurLedID + 1
                Next
            End With

            ' Only the last page gets the "Total..." footer; every earlier page gets "Carried
            ' down...".
            If i = PgNumber Then
                PrintStr = PrintStr & DayBookFooter(True, DrTot, CrTot) 'Print Footer
            Else
                PrintStr = PrintStr & DayBookFooter(False, DrTot, CrTot) 'Print Footer
            End If
        Next

        TextBox1.Text = PrintStr
        ' The first call only shows the text in the preview panel. A call made while the preview
        ' is already showing writes the text to LBText.txt in the temp folder and sends that file to the print
        ' command in a hidden window.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            ' The temp file name is fixed, so each print overwrites the previous file. The print
            ' process is started without waiting for it to finish.
            Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            objWriter.WriteLine(TextBox1.Text)
            objWriter.Close()
            Dim p As New Process
            p.StartInfo.FileName = "cmd.exe"
            ' The path is quoted so a temp folder whose path contains spaces is still passed as
            ' one argument.
            p.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            p.StartInfo.UseShellExecute = False
            p.StartInfo.ErrorDialog = False
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            p.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds one page header. The padding is worked out from the visible title and page-number
    ''' text only, since the control characters are added outside that count. For example, a
    ''' 57-character title and "Page No : 3" (11 characters) get 12 spaces, so the line fills
    ''' exactly 80 columns.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim PStr As String = ""
        Dim CmpName As String = Chr(14) & UCase(MyCompanyName) & Chr(18)

        PStr = PStr & vbCrLf
        PStr = PStr & FT(2, CmpName, 80) & vbCrLf
        PStr = PStr & FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        PStr = PStr & vbCrLf
        Dim strPgNo As String
        Dim RptHead As String
        Dim strTit As String
        strTit = "SUPPLIER PAYMENT Details From" & " " & Format(DateEdit3.DateTime, CSDateFormat) & " " & "To" & " " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        RptHead = strTit
        strPgNo = "Page No : " & PgNumber
        PStr = PStr & Chr(27) & "E" & RptHead & Replicate(" ", 80 - (RptHead.Length + strPgNo.Length)) & strPgNo & Chr(27) & "F" & vbCrLf
        PStr = PStr & Replicate("-", 80) & vbCrLf
        PStr = PStr & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        PStr = PStr & Replicate("-", 80) & vbCrLf

        Return PStr
    End Function

    ''' <summary>
    ''' Both footer kinds place their label so it ends at column 46: 31 + 15 for "Carried down..."
    ''' and 38 + 8 for "Total...". This keeps the two amount fields, 18 and 15 wide, in the same
    ''' place on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PStr As String = ""
        If IsLastPage = False Then
            PStr = PStr & Replicate("-", 80) & vbCrLf
            PStr = PStr & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            PStr = PStr & Replicate("-", 80) & vbCrLf
        Else
            PStr = PStr & Replicate("=", 80) & vbCrLf
            PStr = PStr & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            PStr = PStr & Replicate("=", 80) & vbCrLf
        End If

        Return PStr
    End Function
#End Region
    ''' <summary>
    ''' Opens a visible new Excel workbook through interop. It writes the company name in row 1 and
    ''' the title in row 3, both merged across the exported columns, then the grid headings in row 5
    ''' and every grid row, including the total row, from row 6. The last grid column is not
    ''' exported.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i, j, startRow As Integer
        i = 0 : j = 0
        Dim oRange1 As Microsoft.Office.Interop.Excel.Range
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim zBooks As Microsoft.Office.Interop.Excel.Workbook
        Dim ex As New Microsoft.Office.Interop.Excel.Application
        ex.Visible = True      ' Make the object visible.
        zBooks = ex.Workbooks.Add()
        oSheet = zBooks.ActiveSheet
        '1st hdg
        startRow = 1
        With oSheet
            With .Range("A" & startRow, "A" & startRow).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .Merge()

                .Value = MyCompanyName
            End With
        End With
        startRow += 2
        '2nd hdg
        With oSheet
            With .Range("A" & startRow, "A" & startRow).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                .Merge()
                .Value = "SUPPLIER PAYMENT Details From" & " " & Format(DateEdit3.DateTime, CSDateFormat) & " " & "To" & " " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
            End With
        End With
        startRow += 2
        With oSheet
            With .Range("A" & startRow, "A" & startRow).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Interior.ColorIndex = 36
            End With
        End With
        ' Stops at ColumnCount - 2, which leaves out the last grid column; the Resize calls above
        ' span the same ColumnCount - 1 columns.
        For i = 0 To DataGridView3.ColumnCount - 2
            oSheet.Cells(startRow, i + 1).value = DataGridView3.Columns(i).HeaderText.ToString
        Next
        startRow += 1

        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Cells receive the trimmed text of each grid value, so amounts arrive in
                    ' Excel as the already formatted strings.
                    oSheet.Cells(i + startRow, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With

        'outline
        oRange1 = oSheet.Range("A" & startRow - 1, "F" & startRow - 1).Resize(i + 1)
        ' After the row loop, i equals RowCount, so the border range runs from the heading row
        ' through the last data row. For example, 10 grid rows give i = 10 and bordered rows 5 to
        ' 15, always in columns A to F.
        oRange1.Borders.Weight = 2

        ' Gives two decimals to column C for the data rows only; with i = 10 that is C6:C15.
        oRange1 = oSheet.Range("C" & startRow, "C" & startRow + i - 1)
        oRange1.NumberFormat = "0.00"

        oRange1 = oSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        ' Autofits every column covered by the headings.
        oRange1.EntireColumn.AutoFit()

        ' Hands the Excel window over to the user before the references are dropped, so the
        ' workbook stays open after this method returns.
        ex.UserControl = True
        ex.WindowState = -4140
        oRange1 = Nothing
        oSheet = Nothing
        zBooks = Nothing
        ex = Nothing

    End Sub
#Region "Toolbar Button Click Events"
    ''' <summary>
    ''' Saves the current preview text to a .txt file the user picks. The suggested name is the form
    ''' name followed by today's date in ddMMyyyy form. If the dialog is cancelled, nothing is
    ''' written. Errors are shown in a message box, and Finally closes the writer even after a
    ''' failed write.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim filename As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")

                .Filter = "Text files (*.txt)|*.txt"

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    filename = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If sw IsNot Nothing Then sw.Close()
        End Try
    End Sub


    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the list and hides the preview, so the next print call shows a fresh preview instead
    ''' of printing straight away.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the list only. If the preview panel is still visible, the next print call rebuilds
    ''' the text from the new grid and prints it at once.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The empty Then branch lets the call fall through when HaveRight approves "RPrint";
        ' otherwise a message is shown and nothing is printed.
        If HaveRight(Me.Name, "RPrint") = True Then
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The same rights check as for printing, using "RExcel".
        If HaveRight(Me.Name, "RExcel") = True Then
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Hides GroupControl7 and returns focus to DateEdit1.
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter or Tab opens the selected payment: the paymentid stored in receiptidcol is passed
        ' to LoadExData. Setting Handled stops the grid from moving to another cell. On the total
        ' row the id cell is empty, so i becomes 0.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            Dim i As Integer
            i = DataGridView3.Item("receiptidcol", DataGridView3.CurrentRow.Index).Value
            LoadExData(i, 1)
            GroupControl7.Visible = False
        End If
    End Sub

#End Region
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Runs whatever ToolStripButton5's Click handler does.
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ' Opens the drop-down list as soon as the combo box gets focus.
        ComboBoxEdit6.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        ' Enter or Tab with a non-empty choice moves DataGridView2 to detailscol in the same row;
        ' an empty choice leaves focus where it is.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then
                Exit Sub
            Else
                With DataGridView2
                    .CurrentCell = .Item("detailscol", .CurrentRow.Index)
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the ledger lookup grid and fills LedMastQuery through TALedMastQuery. The entry type
    ''' in column 0 of the current DataGridView2 row sets the flags: "Less" gives Credit with Exc,
    ''' "Add" gives Debit with Ino, and any other value leaves both False and AcTy empty.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim Ino As Boolean = False
        Dim Exc As Boolean = False
        Dim AcTy As String = ""
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            Ino = False : Exc = True : AcTy = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            Ino = True : Exc = False : AcTy = "Debit"
        End If
        ' Empty text uses the unfiltered queries, while typed text uses the Like variants with
        ' that text. Inclusion rules are checked before exclusion rules. Within each, the
        ' sub-group and group flags choose one of three queries. When both flags are False, or
        ' neither rule set is found, nothing is filled and the lookup keeps its previous rows.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InBsg As Boolean = False
                Dim InBg As Boolean = False
                If (IsInQueryFound("Payment", "Payment")) Then
                    InBsg = GetInSubGrpQuery(AcTy, "Payment", "Payment")
                    InBg = GetInGrpQuery(AcTy, "Payment", "Payment")
                    If (InBsg And InBg) Then 'In Bs Bg Query
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, Ino, "Payment", "Payment", Exc)
                    ElseIf (InBsg And (Not InBg)) Then 'In Bs Ex Bg Query 
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, Ino, "Payment", "Payment", Exc)
                    ElseIf ((Not InBsg) And InBg) Then 'In Bg Ex Bs Query
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, Ino, "Payment", "Payment", Exc)
                    End If
                ElseIf (IsExQueryFound("Payment", "Payment")) Then
                    InBsg = GetExSubGrpQuery(AcTy, "Payment")
                    InBg = GetExGrpQuery(AcTy, "Payment")
                    If (InBsg And InBg) Then 'Ex Bs Bg Query
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Ino, "Payment", "Payment", Exc)
                    ElseIf (InBsg And (Not InBg)) Then 'Ex Bs In Bg Query 
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Ino, "Payment", "Payment", Exc)
                    ElseIf ((Not InBsg) And InBg) Then 'Ex Bg In Bs Query
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Ino, "Payment", "Payment", Exc)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Mirrors the branch above with each call replaced by its Like variant, which also
            ' takes the typed TextEdit24 text; the group and sub-group choice is the same.
            Try
                Dim InBsg As Boolean = False
                Dim InBg As Boolean = False
                If (IsInQueryFound("Payment", "Payment")) Then
                    InBsg = GetInSubGrpQuery(AcTy, "Payment", "Payment")
                    InBg = GetInGrpQuery(AcTy, "Payment", "Payment")
                    If (InBsg And InBg) Then 'In Bs Bg Query
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, Ino, "Payment", "Payment", Exc)
                    ElseIf (InBsg And (Not InBg)) Then 'In Bs Ex Bg Query 
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, Ino, "Payment", "Payment", Exc)
                    ElseIf ((Not InBsg) And InBg) Then 'In Bg Ex Bs Query
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, Ino, "Payment", "Payment", Exc)
                    End If
                ElseIf (IsExQueryFound("Payment", "Payment")) Then
                    InBsg = GetExSubGrpQuery(AcTy, "Payment")
                    InBg = GetExGrpQuery(AcTy, "Payment")
                    If (InBsg And InBg) Then 'Ex Bs Bg Query
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, Ino, "Payment", "Payment", Exc)
                    ElseIf (InBsg And (Not InBg)) Then 'Ex Bs In Bg Query 
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, Ino, "Payment", "Payment", Exc)
                    ElseIf ((Not InBsg) And InBg) Then 'Ex Bg In Bs Query
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, Ino, "Payment", "Payment", Exc)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub


End Class
