' Holds the sale bill form's list-panel features: opening a bill picked from the list grid,
' building an 80-column printout of that grid, exporting it to Excel, and loading and flagging a
' customer's open delivery challans or sales orders. PrintLedgerBook builds the print text from
' DayBookHeader, the grid rows and DayBookFooter. It shows the text in a preview panel on its
' first call and sends it to the printer on the next call. The bill-type combo picks which checked
' list LoadPartyDCs or LoadPartyPos fills. SetDCSelectedState and SetPOSelectedState later read
' the checked items from those lists and write Isselected flags inside one transaction.
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter or Tab opens the bill in the current row. Setting Handled stops the grid from also
        ' moving to the next cell. The bill id and the salesvnamecol value are passed to
        ' DataReload with 1 as its second argument, and then the list panel is hidden.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            With DataGridView3
                DataReload(.Item("billidcol", .CurrentRow.Index).Value, 1, .Item("salesvnamecol", .CurrentRow.Index).Value)
            End With
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Pages hold 47 lines each. The last grid row is left out as the blank new row, so there are
    ''' RowCount - 1 data rows. Worked example: a RowCount of 95 gives 94 rows, 94 Mod 47 = 0, so 2
    ''' pages. A RowCount of 100 gives 99 rows, 99 \ 47 + 1 = 3 pages. With no data rows PageNo is 0
    ''' and the output is empty.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim LinesPerPage As Integer, LineNo As Integer, CurPgNo As Integer, i As Integer
        Dim StrData As String

        Dim DrTotal As Decimal = 0
        Dim CrTotal As Decimal = 0
        Dim PageNo As Integer = 0
        StrData = ""

        LinesPerPage = 47
        If (DataGridView3.RowCount - 1) Mod LinesPerPage = 0 Then
            PageNo = CInt((DataGridView3.RowCount - 1) / LinesPerPage)
        Else
            PageNo = (DataGridView3.RowCount - 1) \ LinesPerPage + 1
        End If
        ' LineNo runs over the whole grid, not per page, so each page resumes where the last one
        ' stopped.
        LineNo = 0
        For CurPgNo = 1 To PageNo
            StrData = StrData & DayBookHeader(CurPgNo)
            With DataGridView3
                For i = 0 To LinesPerPage - 1
                    ' Each column is padded to a fixed width: 11, 10, 29, 15 and 15, which adds up
                    ' to 80 characters per line. An empty cell still gets its width of blanks,
                    ' which keeps the later columns aligned.
                    If Trim(.Item(0, LineNo).Value) <> "" Then
                        StrData = StrData & FT(1, Trim(.Item(0, LineNo).Value), 11)
                    Else
                        StrData = StrData & FT(11)
                    End If
                    If Trim(.Item(1, LineNo).Value) <> "" Then
                        StrData = StrData & FT(2, Trim(.Item(1, LineNo).Value), 10)
                    Else
                        StrData = StrData & FT(10)
                    End If
                    If Trim(.Item(2, LineNo).Value) <> "" Then
                        StrData = StrData & FT(1, Trim(.Item(2, LineNo).Value), 29)
                    Else
                        StrData = StrData & FT(29)
                    End If
                    If Trim(.Item(3, LineNo).Value) <> "" Then
                        StrData = StrData & FT(3, Format(.Item(3, LineNo).Value, CSGenDecNos), 15)
                        ' The totals are never reset between pages. The footer of each page
                        ' therefore shows the running total up to that page, and the last page
                        ' shows the grand total.
                        DrTotal = DrTotal + CDec(.Item(3, LineNo).Value)
                    Else
                        StrData = StrData & FT(15)
                    End If
                    If Trim(.Item(4, LineNo).Value) <> "" Then
                        StrData = StrData & FT(3, Format(.Item(4, LineNo).Value, CSGenDecNos), 15)
                        CrTotal = CrTotal + CDec(.Item(4, LineNo).Value)
                    Else
                        StrData = StrData & FT(15)
                    End If
                    StrData = StrData & vbNewLine
                    ' Stops at index RowCount - 2, the last data row, so a short final page ends
                    ' early instead of reading the new row.
                    If LineNo = .RowCount - 2 Then Exit For
                    LineNo = LineNo + 1
                Next
            End With

            If CurPgNo = PageNo Then
                StrData = StrData & DayBookFooter(True, DrTotal, CrTotal)
            Else
                StrData = StrData & DayBookFooter(False, DrTotal, CrTotal)
            End If
        Next
        ' TextBox1 is overwritten on every call, so any edits made in the preview are replaced
        ' before printing. The first call only opens the preview panel. A call made while the
        ' panel is open writes the text to a temp file and prints it.
        TextBox1.Text = StrData
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim objWriter As New System.IO.StreamWriter(PrintFile)

            objWriter.WriteLine(TextBox1.Text)

            objWriter.Close()
            Dim P As New Process
            P.StartInfo.FileName = "cmd.exe"
            ' The file path is quoted so a temp folder whose path contains spaces still reaches
            ' the print command as one argument.
            P.StartInfo.Arguments = "/c print """ & PrintFile & """"
            P.StartInfo.UseShellExecute = False
            P.StartInfo.ErrorDialog = False
            P.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            P.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds the page heading: the company name, the address, the report period taken from
    ''' DateEdit4 and DateEdit5, the page number, and the column captions between dashed rules 80
    ''' characters wide.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim strD As String, sDtTd As String, sPgNo As String, strCompName As String = ""

        strD = ""
        strCompName = Chr(14) & UCase(MyCompanyName) & Chr(18)
        strD = strD & vbNewLine
        strD = strD & FT(2, strCompName, 80) & vbNewLine                                              'Use ShiftOut and DeviceControl2 chars
        strD = strD & FT(2, CurBalance.GetCompanyAddress, 80) & vbNewLine
        strD = strD & vbNewLine
        sDtTd = "SALES BILL" & " Details" & " From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        sPgNo = "Page No : " & PgNumber
        ' Pads with spaces so the page number ends at column 80. For example, a 60-character title
        ' plus the 11-character "Page No : 3" gets 9 spaces between them. The line is wrapped in
        ' escape sequences that go to the printer.
        strD = strD & Chr(27) & "E" & sDtTd & CurBalance.Replicate(" ", 80 - (sDtTd.Length + sPgNo.Length)) & sPgNo & Chr(27) & "F" & vbNewLine

        strD = strD & CurBalance.Replicate("-", 80) & vbNewLine
        ' The caption spacing is fixed by hand to sit over the 11/10/29/15/15 column widths used
        ' in PrintLedgerBook.
        strD = strD & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 4) & "BILL NO" & CurBalance.Replicate(" ", 12) & "DETAILS" & CurBalance.Replicate(" ", 16) & "SUB TOTAL" & CurBalance.Replicate(" ", 5) & "BILL AMOUNT" & vbNewLine
        strD = strD & CurBalance.Replicate("-", 80) & vbNewLine
        Return strD
    End Function

    ''' <summary>
    ''' Returns a three-line block. Pages before the last get dashed rules and "Carried down..."
    ''' with the running totals. The last page gets double rules and "Total...". The label indents
    ''' differ (31 versus 38 spaces), so the two amounts land in the same columns in both cases.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim sCrryFrwd As String
        DayBookFooter = ""
        If Not IsLastPage Then
            DayBookFooter = DayBookFooter & CurBalance.Replicate("-", 80) & vbNewLine
            sCrryFrwd = "Carried down..."
            DayBookFooter = DayBookFooter & CurBalance.Replicate(" ", 31) & sCrryFrwd & FT(3, Format(DrTot, CSGenDecNos), 19) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbNewLine
            DayBookFooter = DayBookFooter & CurBalance.Replicate("-", 80) & vbNewLine
        Else
            DayBookFooter = DayBookFooter & CurBalance.Replicate("=", 80) & vbNewLine
            sCrryFrwd = "Total..."
            DayBookFooter = DayBookFooter & CurBalance.Replicate(" ", 38) & sCrryFrwd & FT(3, Format(DrTot, CSGenDecNos), 19) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbNewLine
            DayBookFooter = DayBookFooter & CurBalance.Replicate("=", 80) & vbNewLine
        End If
    End Function

    ''' <summary>
    ''' Opens a new visible Excel workbook. Rows 1 and 3 hold the company name and the report
    ''' period. Row 5 holds the column headers, and the data starts at row 6. Every grid column
    ''' except the last is exported.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim rng As Microsoft.Office.Interop.Excel.Range
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        xlApp = CreateObject("Excel.Application")
        xlApp.Visible = True
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.ActiveSheet
        Dim rowno As Integer = 1
        ' Resize widens the single cell to ColumnCount - 1 columns before merging, so the title
        ' spans exactly the exported columns.
        With xlSheet.Range("A" & rowno, "A" & rowno).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True : .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter : .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter : .Merge()
            .Value = MyCompanyName
        End With
        rowno = rowno + 2
        With xlSheet.Range("A" & rowno, "A" & rowno).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True : .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter : .Merge()
            .Value = "SALES BILL" & " Details" & " From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        End With
        rowno = rowno + 2
        With xlSheet.Range("A" & rowno, "A" & rowno).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        For i = 0 To DataGridView3.ColumnCount - 2
            xlSheet.Cells(rowno, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next
        rowno = rowno + 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Trim turns each value into text before it is written, so empty cells arrive
                    ' as empty strings rather than as Nothing.
                    xlSheet.Cells(i + rowno, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With
        ' After the loop, i equals RowCount. The bordered block is the header row plus RowCount
        ' rows. For example, 10 rows give borders on A5:E15 and the 0.00 format on D6:E15. The A
        ' to E letters are fixed, so this assumes five exported columns.
        rng = xlSheet.Range("A" & rowno - 1, "E" & rowno - 1).Resize(i + 1)
        rng.Borders.Weight = 2

        rng = xlSheet.Range("D" & rowno, "E" & rowno + i - 1)
        rng.NumberFormat = "0.00"

        rng = xlSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        rng.EntireColumn.AutoFit()

        ' UserControl leaves Excel open and owned by the user after the references are dropped.
        xlApp.UserControl = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        rng = Nothing : xlSheet = Nothing : xlBook = Nothing : xlApp = Nothing
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Hiding the preview panel means the next PrintLedgerBook call shows the preview again
        ' instead of printing.
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Only one list is filled at a time. Choosing DC Bill loads challans into CheckedComboBoxEdit2
    ''' and empties the order list. Choosing PO Bill does the reverse. Choosing Direct Bill opens
    ''' the manual panel instead.
    ''' </summary>
    Private Sub ComboBoxEdit10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.SelectedIndexChanged
        If ComboBoxEdit10.Text = "DC Bill" Then
            LoadPartyDCs()
            CheckedComboBoxEdit1.Properties.Items.Clear()
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            LoadPartyPos()
            CheckedComboBoxEdit2.Properties.Items.Clear()
        ElseIf ComboBoxEdit10.Text = "Direct Bill" Then
            PanelManPODC.Visible = True
            ComboBoxEdit19.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists the current customer's challans whose isdcused is False, ordered by reference number.
    ''' Each entry is a LedList built from the reference number and the challan id, and
    ''' SetDCSelectedState later reads those values back. The Using block disposes the connection
    ''' even if the read fails.
    ''' </summary>
    Private Sub LoadPartyDCs()
        Dim sCmd As String
        CheckedComboBoxEdit2.Properties.Items.Clear()
        Dim strConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using objConn As New SqlClient.SqlConnection(strConnString)
            objConn.Open()
            sCmd = "SELECT DCRefNo, SalesDCID FROM SalesDCMain " & _
            "WHERE isdcused='False' and customerid=@customerid" & _
            " ORDER BY DCRefNo"
            Dim objCommand As New SqlClient.SqlCommand(sCmd, objConn)
            objCommand.Parameters.AddWithValue("@customerid", CustomerID)
            Dim objReader As SqlClient.SqlDataReader = objCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With objReader
                If .HasRows() Then
                    While .Read()
                        CheckedComboBoxEdit2.Properties.Items.Add(New LedList(.Item("dcrefno"), .Item("salesdcid")))
                    End While
                End If
            End With
        End Using
    End Sub

    Private Sub SetDCSelectedState()
        Dim sCmd As String

        ' trnTrans is only assigned after the connection opens. If Open fails, the handler skips
        ' the rollback and only disposes the connection and shows the error.
        On Error GoTo RollbackTrans

        Dim strConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim ObjCommand As SqlClient.SqlCommand
        Dim ObjConn As New SqlClient.SqlConnection(strConnString)

        ObjConn.Open()
        ObjCommand = New SqlClient.SqlCommand
        ObjCommand.Connection = ObjConn

        Dim trnTrans As SqlClient.SqlTransaction
        trnTrans = ObjConn.BeginTransaction()
        ObjCommand.Transaction = trnTrans
        'Release earlier selection state of all DCs
        ReleaseSalesDC()

        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            ' The counter is an Integer, so it covers every item.
            For i As Integer = 0 To (CheckedComboBoxEdit2.Properties.Items.Count - 1)
                If CheckedComboBoxEdit2.Properties.Items(i).CheckState = CheckState.Checked Then
                    'mark only the checked items of the checkedcombobox as selected
                    Dim myListData As LedList = Nothing
                    myListData = CType(CheckedComboBoxEdit2.Properties.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                    ' The update repeats the IsDCUsed, customer and company filters. A challan
                    ' that was marked used after the list was loaded is therefore left unflagged
                    ' instead of raising an error.
                    sCmd = "Update salesDcMain SET Isselected = 'True' " & _
                    "WHERE IsDCUsed='False' and customerid=@customerid" & _
                    " and compid=@compid" & _
                    " and salesdcid=@salesdcid" & _
                    " and dcrefno=@dcrefno"
                    ObjCommand.CommandText = sCmd
                    ' The same command object is reused for every checked item, so the parameters
                    ' from the previous item must be cleared first. Otherwise adding them again
                    ' would fail.
                    ObjCommand.Parameters.Clear()
                    ObjCommand.Parameters.AddWithValue("@customerid", CustomerID)
                    ObjCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                    ObjCommand.Parameters.AddWithValue("@salesdcid", myListData.ItemData)
                    ObjCommand.Parameters.AddWithValue("@dcrefno", myListData.Name)
                    ObjCommand.ExecuteNonQuery()
                End If
            Next
        End If

        ' The commit happens only after every checked item has been updated. Any error jumps to
        ' the handler, so none of the flags set in this call are kept.
        trnTrans.Commit()
        trnTrans = Nothing
        ObjCommand = Nothing
        ObjConn.Close()
        ObjConn.Dispose()

        Exit Sub
RollbackTrans:
        If trnTrans IsNot Nothing Then trnTrans.Rollback()
        If ObjConn IsNot Nothing Then ObjConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Works the same way as LoadPartyDCs, but reads sales orders whose isorderfinished is False.
    ''' It fills CheckedComboBoxEdit1 with the order number and order id that SetPOSelectedState
    ''' reads later.
    ''' </summary>
    Private Sub LoadPartyPos()
        Dim sCmd As String
        CheckedComboBoxEdit1.Properties.Items.Clear()
        Dim strConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using objConn As New SqlClient.SqlConnection(strConnString)
            objConn.Open()
            sCmd = "SELECT salesOrderNo, SalesOrdID FROM SalesOrderMain " & _
            "WHERE isorderfinished='False' and customerid=@customerid" & _
            " ORDER BY SalesOrderNo"
            Dim objCommand As New SqlClient.SqlCommand(sCmd, objConn)
            objCommand.Parameters.AddWithValue("@customerid", CustomerID)
            Dim objReader As SqlClient.SqlDataReader = objCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With objReader
                If .HasRows() Then
                    While .Read()
                        CheckedComboBoxEdit1.Properties.Items.Add(New LedList(.Item("salesorderno"), .Item("salesordid")))
                    End While
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Works the same way as SetDCSelectedState, for the order list. It runs ReleaseSalesPOs and
    ''' then, inside one transaction, sets Isselected on each checked order that is still unfinished
    ''' for this customer and company.
    ''' </summary>
    Private Sub SetPOSelectedState()
        Dim sCmd As String

        On Error GoTo RollbackTrans

        Dim strConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim ObjCommand As SqlClient.SqlCommand
        Dim ObjConn As New SqlClient.SqlConnection(strConnString)

        ObjConn.Open()
        ObjCommand = New SqlClient.SqlCommand
        ObjCommand.Connection = ObjConn

        Dim trnTrans As SqlClient.SqlTransaction
        trnTrans = ObjConn.BeginTransaction()
        ObjCommand.Transaction = trnTrans
        'Release earlier selection state of all POs
        ReleaseSalesPOs()

        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            ' An Integer counter, as in the challan loop.
            For i As Integer = 0 To (CheckedComboBoxEdit1.Properties.Items.Count - 1)
                If CheckedComboBoxEdit1.Properties.Items(i).CheckState = CheckState.Checked Then
                    'mark only the checked items of the checkedcombobox as selected
                    Dim myListData As LedList = Nothing
                    myListData = CType(CheckedComboBoxEdit1.Properties.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                    ' The order is matched on both its id and its number, so both values stored in
                    ' the LedList must still agree with the row.
                    sCmd = "Update salesOrderMain SET Isselected = 'True' " & _
                    "WHERE IsOrderFinished='False' and customerid=@customerid" & _
                    " and compid=@compid" & _
                    " and salesordid=@salesordid" & _
                    " and salesorderno=@salesorderno"
                    ObjCommand.CommandText = sCmd
                    ObjCommand.Parameters.Clear()
                    ObjCommand.Parameters.AddWithValue("@customerid", CustomerID)
                    ObjCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                    ObjCommand.Parameters.AddWithValue("@salesordid", myListData.ItemData)
                    ObjCommand.Parameters.AddWithValue("@salesorderno", myListData.Name)
                    ObjCommand.ExecuteNonQuery()
                End If
            Next
        End If

        trnTrans.Commit()
        trnTrans = Nothing
        ObjCommand = Nothing
        ObjConn.Close()
        ObjConn.Dispose()

        Exit Sub
' A failure at any step rolls back the updates made so far, disposes the connection and reports
' the error number and text. The procedure does not rethrow, so the caller carries on as normal.
RollbackTrans:
        If trnTrans IsNot Nothing Then trnTrans.Rollback()
        If ObjConn IsNot Nothing Then ObjConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
    End Sub
End Class
