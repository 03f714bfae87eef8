' Lists the cash receipt vouchers posted to the cash ledger over a date range and lets the user
' print, save or export that list, or open a voucher from it. LoadGroupData fills DataGridView3
' from transdata with two grid rows per voucher and one totals row at the end. PrintLedgerBook
' reads that grid back by column position and builds a fixed-width text report from DayBookHeader,
' FT and DayBookFooter. The report goes into TextBox1, which is also the text the save button
' writes. CashLedgerName must be set by FindCashLedgerID before LoadGroupData runs; otherwise the
' query filters on an empty ledger name.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' text already in the box; TextEdit4 uses the same rule.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Runs before the base form's own dialog-key handling, so it can stop Tab and intercept Escape
    ''' for every control on the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Passing Keys.None means the base class does no Tab focus navigation; the KeyDown
            ' handlers below decide where Enter and Tab move focus.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim response As DialogResult
            response = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' vbYes and DialogResult.Yes both have the value 6, so the converted constant compares
            ' correctly with the message box result.
            If response = CType(vbYes, DialogResult) Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim mycombo As LedList
        ' SelectedIndex is -1 when nothing is selected, so the Items lookup would fail without
        ' this guard.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        mycombo = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        ' The combo items are LedList objects; the ledger id is taken from ItemData, not from the
        ' displayed text.
        SelLedID = mycombo.ItemData
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Toggles the voucher list panel; each time it is shown it is placed at the top-left,
        ' sized over the form, and its data is reloaded.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            Me.GroupControl7.Location = New Point(0, 0)
            Me.GroupControl7.Size = New System.Drawing.Size(784, 483)
            LoadGroupData("Cash Receipt")
        Else
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The grid is rebuilt from scratch on each call. Each matching voucher adds a main row and
    ''' then a row holding only its narration, and a totals row is always appended, even when
    ''' nothing matches. For example, 3 vouchers fill rows 0 to 5 and put the totals in row 6; i
    ''' tracks the next row index because each Rows.Add goes to the end.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        DataGridView3.Rows.Clear()
        Dim CurConString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlClient.SqlCommand
        Dim oRead As SqlClient.SqlDataReader
        Dim SqlStr As String
        Dim i As Integer = 0
        Dim DrTot As Decimal = 0.00
        Dim CrTot As Decimal = 0.00
        Using cn As New SqlClient.SqlConnection(CurConString)
            cn.Open()
            ' Rows are sorted by date ascending, and within a date by entry number descending.
            SqlStr = "SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE ledgername=@LedgerName and date>=@FromDate and date<=@ToDate and vouchertype = @VType and year=@AcYear and compid=@CompID ORDER BY date, entryrefno DESC"
            cmd = New SqlClient.SqlCommand(SqlStr, cn)
            ' If(x, "") sends an empty string instead of Nothing when the cash ledger name,
            ' voucher type or year is unset.
            cmd.Parameters.AddWithValue("@LedgerName", If(CashLedgerName, ""))
            ' The date range is sent as MM/dd/yyyy text, not as a date value; both ends are
            ' inclusive.
            cmd.Parameters.AddWithValue("@FromDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ToDate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@VType", If(Vtype, ""))
            cmd.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection closes the connection when the reader is closed, and the Using block
            ' disposes it either way.
            oRead = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With oRead
                If oRead.HasRows Then
                    With DataGridView3
                        While oRead.Read
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(oRead("date"), CSDateFormat)
                            .Item("BillNoCol", i).Value = oRead("entryrefno")
                            .Item("BillNameCol", i).Value = oRead("ledgername")
                            .Item("refnocol", i).Value = oRead("refno")
                            .Item("subtotalcol", i).Value = Format(oRead("debit"), CSGenDecNos)
                            ' The totals are summed from the raw database values, not from the
                            ' formatted cell text.
                            DrTot += CDec(oRead("debit"))
                            .Item("billamountcol", i).Value = Format(oRead("credit"), CSGenDecNos)
                            CrTot += CDec(oRead("credit"))
                            .Item("billidcol", i).Value = oRead("transid")
                            i += 1
                            .Rows.Add()
                            ' The narration row leaves the date, number and amount cells empty;
                            ' PrintLedgerBook relies on those blanks to skip it when summing.
                            .Item("BillNameCol", i).Value = oRead("narration")
                            i += 1
                        End While
                    End With

                End If
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", i).Value = "Total..."
                    .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                    .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    ' DataGridView column-name lookup ignores case, so "billnamecol" reaches the
                    ' same column as "BillNameCol".
                    .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", i).Value = Format(DrTot, CSGenDecNos)
                    .Item("billamountcol", i).Value = Format(CrTot, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Renders the grid as 80-column text pages of up to 47 rows each. The final grid row is left
    ''' out, so the totals row is not printed and totals are summed again from the cells. Page count
    ''' is (RowCount - 1) / 47 rounded up. For example, RowCount 101 gives 100 rows and 3 pages,
    ''' covering rows 0–46, 47–93 and 94–99. Calling it once shows the text in the preview panel;
    ''' calling it while the preview is visible sends the text to the printer.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim LnCnt As Integer
        Dim TotDbAmt As Decimal = 0.00
        Dim TotCrAmt As Decimal = 0.00
        Dim PgCnt As Integer = 0
        Dim PRN As String = ""
        Dim RecCount As Integer = 47
        Dim StRoNo As Integer = 0
        ' An exact multiple needs no extra page; 94 rows gives 2 pages, not 3.
        If (DataGridView3.RowCount - 1) Mod RecCount = 0 Then
            PgCnt = (DataGridView3.RowCount - 1) / RecCount
        Else
            PgCnt = (DataGridView3.RowCount - 1) \ RecCount + 1
        End If
        LnCnt = 0
        For K As Integer = 1 To PgCnt
            PRN &= (DayBookHeader(K))
            With DataGridView3
                ' The loop stops one short of RecCount, so a page takes up to 47 lines. LnCnt is not reset per
                ' page, so each page continues from the row where the previous one stopped.
                For I As Integer = 0 To RecCount - 1
                    ' Columns are read by position, not by name, so the grid's column order sets
                    ' the printed layout. The field widths 11, 10, 29, 15 and 15 add up to the
                    ' 80-column page.
                    If Trim(.Item(0, LnCnt).Value) <> "" Then
                        PRN &= (FT(FI.Left, Trim(.Item(0, LnCnt).Value), 11))
                    Else
                        PRN &= (FT(FI.EMPT, , 11))
                    End If
                    If Trim(.Item(1, LnCnt).Value) <> "" Then
                        PRN &= (FT(FI.CentAdj, Trim(.Item(1, LnCnt).Value), 10))
                    Else
                        PRN &= (FT(FI.EMPT, , 10))
                    End If
                    If Trim(.Item(2, LnCnt).Value) <> "" Then
                        PRN &= (FT(FI.Left, Trim(.Item(2, LnCnt).Value), 29))
                    Else
                        PRN &= (FT(FI.EMPT, , 29))
                    End If
                    If Trim(.Item(3, LnCnt).Value) <> "" Then
                        PRN &= (FT(FI.RightAdj, Format(.Item(3, LnCnt).Value, CSGenDecNos), 15))
                        ' CDec parses the formatted cell text back into a number. Blank narration
                        ' cells never reach it because of the check above.
                        TotDbAmt += CDec(.Item(3, LnCnt).Value)
                    Else
                        PRN &= (FT(FI.EMPT, , 15))
                    End If
                    If Trim(.Item(4, LnCnt).Value) <> "" Then
                        PRN &= (FT(FI.RightAdj, Format(.Item(4, LnCnt).Value, CSGenDecNos), 15))
                        TotCrAmt += CDec(.Item(4, LnCnt).Value)
                    Else
                        PRN &= (FT(FI.EMPT, , 15))
                    End If
                    PRN &= vbCrLf
                    ' Stops after the second-to-last grid row, which ends the last page early and
                    ' leaves out the totals row.
                    If LnCnt = .RowCount - 2 Then
                        Exit For
                    End If
                    LnCnt += 1
                Next
            End With
            'Call the footer
            If K = PgCnt Then ' This is for total
                ' Every page but the last ends with the running totals as "Carried down"; the last
                ' page shows the same running totals as the grand total.
                PRN &= (DayBookFooter(True, TotDbAmt, TotCrAmt))
            Else
                PRN &= (DayBookFooter(False, TotDbAmt, TotCrAmt))
            End If
        Next

        TextBox1.Text = PRN
        ' The first press only shows the preview. A press while the preview is open overwrites
        ' LBText.txt in the temp folder and passes it to the shell print command in a hidden
        ' window.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            Dim LBPath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim ts As New System.IO.StreamWriter(LBPath)
            ts.WriteLine(TextBox1.Text)
            ts.Close()
            Dim prc As New Process()
            prc.StartInfo.FileName = "cmd.exe"
            prc.StartInfo.Arguments = "/c print """ & LBPath & """"
            prc.StartInfo.UseShellExecute = False
            prc.StartInfo.ErrorDialog = False
            prc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            prc.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds each page's heading: the company name wrapped in printer control characters, the
    ''' address, a title line carrying the page number, and the column captions.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Header As String = ""
        Dim T6, pgn As String
        Dim MyFont1 As String = Chr(&HE)
        Dim MyFont2 As String = Chr(&H12)
        Header = ""
        Header &= vbCrLf
        T6 = MyFont1 & UCase(MyCompanyName) & MyFont2
        Header &= (FT(FI.CentAdj, T6, 80)) & vbCrLf
        Header &= (FT(FI.CentAdj, GetCompanyAddress, 80)) & vbCrLf
        Header &= vbCrLf
        T6 = "CASH RECEIPT Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        pgn = "Page No : " & PgNumber
        ' Pads the title so the page number ends at column 80. For example, a 60-character title
        ' and "Page No : 2" (11 characters) get 9 spaces between them. The control characters on
        ' either side are not counted in that width.
        Header &= (Chr(27) & "E" & T6 & Replicate(" ", 80 - (T6.Length + pgn.Length)) & pgn & Chr(27) & "F" & vbCrLf)
        Header &= (Replicate("-", 80)) & vbCrLf
        ' Caption spacing is fixed by hand to sit over the 11/10/29/15/15 body fields, so a change
        ' to a field width in PrintLedgerBook needs a matching change here.
        Header &= Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "DB NOTE NO" & Replicate(" ", 12)
        Header &= ("DETAILS") & Replicate(" ", 18) & ("DEBIT") & Replicate(" ", 9) & "CREDIT" & vbCrLf
        Header &= (Replicate("-", 80)) & vbCrLf
        Return Header
    End Function

    ''' <summary>
    ''' Both label lines are padded to 46 characters (31 + 15 for "Carried down...", 38 + 8 for
    ''' "Total..."), so the two amount fields line up the same way in either footer.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Footer As String = ""
        If IsLastPage = False Then
            Footer &= (Replicate("-", 80)) & vbCrLf
            Footer &= Replicate(" ", 31) & "Carried down..." & FT(FI.RightAdj, Format(DrTot, CSGenDecNos), 18) & FT(FI.RightAdj, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Footer &= (Replicate("-", 80)) & vbCrLf
        Else
            Footer &= (Replicate("=", 80)) & vbCrLf
            Footer &= Replicate(" ", 38) & "Total..." & FT(FI.RightAdj, Format(DrTot, CSGenDecNos), 18) & FT(FI.RightAdj, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Footer &= (Replicate("=", 80)) & vbCrLf
        End If
        Return Footer
    End Function


    ''' <summary>
    ''' Opens a new visible Excel workbook. It writes the company name in row 1, the report title in
    ''' row 3 and shaded column headers in row 5, with grid rows from row 6. Every grid column
    ''' except the last is written, so a 7-column grid fills columns A to F.
    ''' </summary>
    Private Sub ExportExcel()
        Dim RwIndex As Integer = 0
        Dim CellIndex As Integer = 0
        'Create object of Excel
        Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application()
        Dim ExlWkSht As Microsoft.Office.Interop.Excel.Worksheet
        Dim ExlWkBk As Microsoft.Office.Interop.Excel.Workbook
        Dim ExlRange As Microsoft.Office.Interop.Excel.Range

        'Make the Excel application Visible to the User
        ExcelApp.Visible = True

        'Add WorkBook (File) 
        ExlWkBk = ExcelApp.Workbooks.Add

        'Add WorkSheet with default name Sheet1
        ExlWkSht = CType(ExlWkBk.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)

        '************* THIS WILL WRITE COMPANY NAME IN THE EXCEL SHEET ***************
        Dim i As Integer = 1
        ' Resize spans ColumnCount - 1 columns, so the merged title covers exactly the exported
        ' columns.
        ExlRange = ExlWkSht.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        ExlRange.Font.Bold = True
        ExlRange.Font.Size = 16
        ExlRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        ExlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        ExlRange.Merge()
        ExlRange.Value = MyCompanyName
        ExlRange = Nothing

        i += 2
        ExlRange = ExlWkSht.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        ExlRange.Font.Bold = True
        ExlRange.Font.Size = 12
        ExlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        ExlRange.Merge()
        ExlRange.Value = "CASH RECEIPT Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        ExlRange = Nothing

        i += 2
        ExlRange = ExlWkSht.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        ExlRange.Font.Bold = True
        ExlRange.Interior.ColorIndex = 36
        ExlRange = Nothing

        'This is for inserting the HEADER of the datagrid
        For RwIndex = 0 To DataGridView3.ColumnCount - 2
            ' RwIndex is reused here as a column counter; it is reassigned by the row loop below.
            ExlWkSht.Cells(i, RwIndex + 1).value = DataGridView3.Columns(RwIndex).HeaderText
        Next
        i += 1

        'This is for addding the dataGridVIew TO Excel SHeet
        With DataGridView3
            For RwIndex = 0 To .RowCount - 1
                For CellIndex = 0 To .ColumnCount - 2
                    ' Cell values are written as trimmed text; blank narration and total cells
                    ' become empty strings.
                    ExlWkSht.Cells(RwIndex + i, CellIndex + 1).value = Trim(.Item(CellIndex, RwIndex).Value)
                Next
            Next
        End With
        ' After the loop RwIndex equals RowCount, so the bordered block starts at the header row
        ' and runs RowCount + 1 rows down columns A to F.
        ExlRange = ExlWkSht.Range("A" & i - 1, "F" & i - 1).Resize(RwIndex + 1)
        ExlRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        ' Applies two-decimal number format to columns D and E from the first data row to the last
        ' exported grid row.
        ExlRange = ExlWkSht.Range("D" & i, "E" & i + RwIndex - 1)
        ExlRange.NumberFormat = "0.00"
        ExlRange = ExlWkSht.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        ExlRange.EntireColumn.AutoFit()

        'RELEASE THE EXCEL CORRECTLY
        ExcelApp.UserControl = True
        ExcelApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        ExlRange = Nothing
        ExlWkSht = Nothing
        ExlWkBk = Nothing
        ExcelApp = Nothing
    End Sub
    ''' <summary>
    ''' Saves the current report text, not the grid, so the file is empty unless the report was
    ''' built first. The default file name is the form name plus today's date as ddMMyyyy.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim SaveStr As System.IO.StreamWriter = Nothing
        Dim Txt As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Txt = .FileName
                    SaveStr = New System.IO.StreamWriter(.FileName)
                    SaveStr.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file handle is released even if writing
            ' fails.
            If SaveStr IsNot Nothing Then SaveStr.Close()
        End Try
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Marks the key as handled, then opens the voucher whose number is in the current row and
        ' closes the list. Narration and totals rows have no value in that cell.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Reloads the list and also closes any open print preview, since its text may no longer
        ' match the grid.
        LoadGroupData("Cash Receipt")
        GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Cash Receipt")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the form's RPrint right; exporting below needs RExcel.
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

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub
    '*****************************THIS IS FUNCTION TO FIND THE CASH LEDGER****************************
    '*****************************THIS IS FUNCTION TO FIND THE CASH LEDGER****************************
    Private Function FindCashLedgerID() As Integer
        ' Finds the first active ledger, by name order, in the 'Cash on Hand' subgroup of the
        ' current company. The result is stored in CashLedgerID and CashLedgerName rather than
        ' returned; the return value is 0 in every case. If no ledger matches, both fields keep
        ' their previous values.
        Dim CurConString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlClient.SqlCommand
        Dim oRead As SqlClient.SqlDataReader
        Dim SqlStr As String
        Using cn As New SqlClient.SqlConnection(CurConString)
            cn.Open()
            SqlStr = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            cmd = New SqlClient.SqlCommand(SqlStr, cn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            oRead = cmd.ExecuteReader
            If oRead.HasRows = True Then
                oRead.Read()
                With oRead
                    CashLedgerID = oRead!ledgerid
                    CashLedgerName = oRead!ledgername
                End With
            End If
        End Using
        Return 0
    End Function


    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Shows the weekday as the English DayOfWeek enum name, whatever the culture.
        Label11.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab here jumps back to DateEdit1. Together with ComboBoxEdit5 moving to
            ' TextEdit3, this makes a fixed keyboard path through the entry fields.
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged

    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    ''' <summary>
    ''' EMPT has the same value as Left, so FT cannot tell them apart; an empty field is just a
    ''' blank left-aligned field of the given width.
    ''' </summary>
    Private Enum FI As Byte
        Left = 1
        CentAdj = 2
        RightAdj = 3
        EMPT = 1
    End Enum

    ''' <summary>
    ''' Every fixed-width piece of the printed report goes through this wrapper, which passes the
    ''' alignment, text and width to GeneralSetting.FT unchanged.
    ''' </summary>
    Private Function FT(ByVal Align As FI, Optional ByVal Data As String = "", Optional ByVal DataFormatWidth As Integer = 0) As String
        Return GeneralSetting.FT(Align, Data, DataFormatWidth)
    End Function
End Class
