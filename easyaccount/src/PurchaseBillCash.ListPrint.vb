' Turns the purchase-bill listing in DataGridView3 into a paged, 80-column text report with a
' heading on each page and running totals, which it can preview in TextBox1, print, save to a text
' file or export to an Excel sheet. PrintLedgerBook builds the pages by calling DayBookHeader and
' DayBookFooter in turn. Whether it previews or prints depends on GroupControl6's visibility,
' which SimpleButton3 clears again. The remaining handlers serve the bill-entry grid
' DataGridView1: deleting rows with renumbering, description and godown pickers that fill the
' current row and move to the next cell, Enter/Tab focus chains, and a panel click that resets the
' bill state and the date limits.
Imports easyaccount.CurBalance

Imports easyaccount.LedgerModule
Imports easyaccount.StockModule
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule


Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report as one string, one page at a time, from the rows of DataGridView3.
    ''' The grid's last row is not printed, since the page count and the stop test both use RowCount
    ''' - 1 and RowCount - 2.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim sl, PgLnCnt As Integer
        Dim BookReport As String
        Dim DrTot, CrTot As Decimal

        DrTot = 0
        CrTot = 0
        Dim PgNo As Integer = 0

        BookReport = ""
        ' 47 body lines make a page. For example, RowCount 101 gives 100 printable rows; 100 Mod
        ' 47 is 6, so PgNo = 100 \ 47 + 1 = 3. With only one grid row PgNo is 0, no page is built
        ' and TextBox1 ends up empty.
        PgLnCnt = 47
        'Get No Of Pages
        If (DataGridView3.RowCount - 1) Mod PgLnCnt = 0 Then
            PgNo = (DataGridView3.RowCount - 1) \ PgLnCnt
        Else
            PgNo = ((DataGridView3.RowCount - 1) \ PgLnCnt) + 1
        End If
        ' sl is the grid row index and carries on across pages. DrTot and CrTot are never reset,
        ' so each page footer shows the cumulative totals up to that page.
        sl = 0
        For pp = 1 To PgNo
            BookReport = BookReport & DayBookHeader(pp)

            With DataGridView3
                ' Column widths 11 + 10 + 29 + 15 + 15 add up to the 80-character line. An empty
                ' cell is replaced by FT with only the width, so the later columns keep their
                ' positions.
                For i = 0 To PgLnCnt - 1
                    'Print DayBook
                    If Trim(.Item(0, sl).Value) <> "" Then
                        BookReport = BookReport & FT(1, Trim(.Item(0, sl).Value), 11)
                    Else
                        BookReport = BookReport & FT(11)
                    End If

                    If Trim(.Item(1, sl).Value) <> "" Then
                        BookReport = BookReport & FT(2, Trim(.Item(1, sl).Value), 10)
                    Else
                        BookReport = BookReport & FT(10)
                    End If

                    If Trim(.Item(2, sl).Value) <> "" Then
                        BookReport = BookReport & FT(1, Trim(.Item(2, sl).Value), 29)
                    Else
                        BookReport = BookReport & FT(29)
                    End If

                    If Trim(.Item(3, sl).Value) <> "" Then
                        BookReport = BookReport & FT(3, Format(.Item(3, sl).Value, CSGenDecNos), 15)
                        ' The printed value is formatted with CSGenDecNos, but the total adds the
                        ' raw cell value through CDec. Column 3 feeds DrTot and column 4 feeds
                        ' CrTot, which match the SUB TOTAL and BILL AMOUNT headings.
                        DrTot = DrTot + CDec(.Item(3, sl).Value)
                    Else
                        BookReport = BookReport & FT(15)
                    End If

                    If Trim(.Item(4, sl).Value) <> "" Then
                        BookReport = BookReport & FT(3, Format(.Item(4, sl).Value, CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, sl).Value)
                    Else
                        BookReport = BookReport & FT(15)
                    End If

                    BookReport = BookReport & vbCrLf


                    ' Leaves the page early once the last printable row (RowCount - 2) is written.
                    ' Otherwise sl moves on, so the next page continues where this one stopped.
                    If sl = .RowCount - 2 Then
                        Exit For
                    Else
                        sl = sl + 1
                    End If
                Next
            End With
            ' Only the final page gets the "Total..." footer; every earlier page gets "Carried
            ' down...".
            If pp = PgNo Then
                BookReport = BookReport & DayBookFooter(True, DrTot, CrTot)
            Else
                BookReport = BookReport & DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = BookReport
        ' The first call only shows the report in the GroupControl6 panel. A call made while the
        ' panel is already visible writes the text to LBText.txt in the temp folder and prints it.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            Using writer As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
                writer.WriteLine(TextBox1.Text)
            End Using
            Dim MyProcess As New Process
            MyProcess.StartInfo.FileName = "cmd.exe"
            ' Runs the Windows print command through cmd /c in a hidden window, without waiting
            ' for it to finish. The path is wrapped in quotes so that spaces in the temp path
            ' survive.
            MyProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"

            MyProcess.StartInfo.UseShellExecute = False
            MyProcess.StartInfo.ErrorDialog = False
            MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            MyProcess.Start()
        End If
    End Sub

    ''' <summary>
    ''' Returns the page heading: company name, company address, a bold-style title line with the
    ''' date range from DateEdit3 to DateEdit4 and the page number, and the column captions between
    ''' two dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Heading As String
        Dim BillDetails As String

        Dim PageNumberInfo As String

        Heading = ""
        ' Chr(14) and Chr(18) are control characters placed around the upper-cased company name
        ' and sent through to the printer as they are.
        Dim pg80a As String = Chr(14) + UCase(MyCompanyName) + Chr(18)
        Heading = Heading & vbCrLf
        Heading = Heading & FT(2, pg80a, 80) & vbCrLf
        Heading = Heading & FT(2, CurBalance.GetCompanyAddress, 80) & vbCrLf
        Heading = Heading & vbCrLf


        BillDetails = "PURCHASE BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        PageNumberInfo = "Page No : " & PgNumber

        ' The spaces push the page number to the right edge. For example, a 50-character title and
        ' "Page No : 3" (11 characters) get 80 - 61 = 19 spaces between them. The Chr(27)
        ' sequences are not counted, so only visible text fills the 80 columns.
        Heading = Heading & Chr(27) & "E" & BillDetails & CurBalance.Replicate(" ", 80 - (BillDetails.Length + PageNumberInfo.Length)) & PageNumberInfo & Chr(27) & "F" & vbCrLf
        Heading = Heading & CurBalance.Replicate("-", 80) & vbCrLf

        ' The captions and the spaces between them come to 79 characters in all.
        Heading = Heading + CurBalance.Replicate(" ", 4) + "DATE" + CurBalance.Replicate(" ", 4) + "BILL NO" + CurBalance.Replicate(" ", 12) + _
        "DETAILS" + CurBalance.Replicate(" ", 16) + "SUB TOTAL" + CurBalance.Replicate(" ", 5) + "BILL AMOUNT" + vbCrLf

        Heading = Heading & CurBalance.Replicate("-", 80) & vbCrLf
        Return Heading
    End Function

    ''' <summary>
    ''' Returns a rule line, a totals line and a second rule line: dashes with "Carried down..." on
    ''' inner pages, equals signs with "Total..." on the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Footer As String

        Footer = ""
        If IsLastPage = False Then
            Footer = Footer & CurBalance.Replicate("-", 80) & vbCrLf

            ' 31 spaces plus "Carried down..." (15 characters) and 38 spaces plus "Total..." (8
            ' characters) both end at column 46. The two amount fields (18 and 15 wide) therefore
            ' line up on every page.
            Footer = Footer & CurBalance.Replicate(" ", 31) + "Carried down..." + FT(3, Format(DrTot, CSGenDecNos), 18) + FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Footer = Footer & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            Footer = Footer & CurBalance.Replicate("=", 80) & vbCrLf

            Footer = Footer & CurBalance.Replicate(" ", 38) + "Total..." + FT(3, Format(DrTot, CSGenDecNos), 18) + FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Footer = Footer & CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return Footer
    End Function
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The export runs only when the user holds the "RExcel" right for this form; otherwise the
        ' handler stops after the message.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim xlRange As Microsoft.Office.Interop.Excel.Range
        Dim RowExcel As Integer = 1

        ' Opens a visible Excel instance with a new workbook and fills its active sheet. Row 1
        ' holds the company name, row 3 the date-range title, row 5 the column captions and row 6
        ' onward the data.
        xlApp = New Microsoft.Office.Interop.Excel.Application()
        xlApp.Visible = True
        xlWorkBook = xlApp.Workbooks.Add()
        xlWorkSheet = xlWorkBook.ActiveSheet()
        RowExcel = 1
        With xlWorkSheet
            ' Starting from column A, Resize widens the range to ColumnCount - 1 columns. For
            ' example, 6 grid columns give A to E, which are then merged into one title cell. The
            ' grid's last column is left out here and in the data.
            xlRange = .Range("A" & RowExcel, "A" & RowExcel).Resize(ColumnSize:=(DataGridView3.ColumnCount - 1))
            xlRange.Font.Bold = True
            xlRange.Font.Size = 16
            xlRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            xlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            xlRange.Merge()
            xlRange.Value = MyCompanyName
            xlRange = Nothing

            RowExcel = RowExcel + 2
            xlRange = .Range("A" & RowExcel, "A" & RowExcel).Resize(ColumnSize:=(DataGridView3.ColumnCount - 1))
            xlRange.Font.Bold = True
            xlRange.Font.Size = 12
            xlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            xlRange.Merge()
            xlRange.Value = "PURCHASE BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
            xlRange = Nothing

            RowExcel = RowExcel + 2
            xlRange = .Range("A" & RowExcel, "A" & RowExcel).Resize(ColumnSize:=(DataGridView3.ColumnCount - 1))
            xlRange.Font.Bold = True
            xlRange.Interior.ColorIndex = 36
            xlRange = Nothing

            ' Captions come from the grid's HeaderText for every column except the last.
            For j = 0 To DataGridView3.ColumnCount - 2
                .Cells(RowExcel, j + 1).value = DataGridView3.Columns(j).HeaderText
            Next

            RowExcel = RowExcel + 1
            With DataGridView3
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 2
                        ' Every grid row, 0 to RowCount - 1, is written as trimmed text starting
                        ' at sheet row RowExcel (6).
                        xlWorkSheet.Cells(i + RowExcel, j + 1).value = Trim(.Item(j, i).Value)
                    Next
                Next
            End With
            ' After the loop, i equals RowCount, so the bordered block is the caption row plus
            ' RowCount data rows. Columns A to E and D to E are fixed, so these formats assume
            ' five exported columns with the amounts in the fourth and fifth.
            xlRange = .Range("A" & RowExcel - 1, "E" & RowExcel - 1).Resize(RowSize:=i + 1)
            xlRange.Borders.Weight = 2

            ' Applies two-decimal number format to the amount columns over exactly the RowCount
            ' data rows.
            xlRange = .Range("D" & RowExcel, "E" & RowExcel + i - 1)
            xlRange.NumberFormat = "0.00"

            xlRange = .Range("A1", "A1").Resize(ColumnSize:=(DataGridView3.ColumnCount - 1))
            xlRange.EntireColumn.AutoFit()
        End With
        ' Gives control of Excel to the user and minimises it; the workbook stays open and
        ' unsaved, and only the local references are cleared.
        xlApp.UserControl = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        xlRange = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim xFileNameStrin As String
        Dim FSr As System.IO.StreamWriter = Nothing

        xFileNameStrin = ""
        Try
            'Write File
            With SaveFileDialog1
                ' The suggested file name is the form name followed by today's date as ddMMyyyy.
                ' If the dialog is cancelled, nothing is written.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    xFileNameStrin = .FileName
                    FSr = New System.IO.StreamWriter(.FileName)
                    FSr.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file is released even when writing fails;
            ' the failure itself is only shown in a message box.
            If Not FSr Is Nothing Then
                FSr.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Hiding the preview panel means the next PrintLedgerBook call shows the preview again
        ' instead of printing.
        GroupControl6.Visible = False
        DataGridView3.Focus()
    End Sub
    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marks the key as handled so the grid does not move to another row. The bill whose
            ' billidcol is on the current row is then loaded through DataReload, and the list
            ' panel is closed.
            e.Handled = True
            DataReload(CInt(DataGridView3("billidcol", DataGridView3.CurrentRow.Index).Value), 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo ErrPart
        Dim xDG As DataGridView = DataGridView1
        With xDG
            ' Deletion is allowed only while the grid has more than one row, so at least one row
            ' always remains. After removal the totals are recalculated and the serial numbers
            ' rewritten.
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    TotalCalc()

                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
' Any runtime error in the deletion steps ends up here and is shown with its number and
' description.
ErrPart:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Renumbers slnocol from 1 in row order. For example, after deleting row 2 of 4, the three
    ''' remaining rows read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim i As Integer

        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab copies the picked description into the current item row, moves the
            ' cursor to its quantity cell and closes the picker panel.
            DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' The typed character is replaced by whatever TCase returns for it, given the text already
        ' in the box; the same applies to TextEdit3, 4 and 5 below.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    Private Sub ComboBoxEdit21_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        ' The godown list is shown whenever the box gets focus. It is refilled for MyCompanyID:
        ' all godowns when the box is blank, otherwise only those matching the typed text. Fill
        ' errors are shown and the list keeps its old rows.
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down hands focus to the godown list only when it has rows; otherwise focus stays
        ' in the box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ' Copies the selected godown's id and name into the current item row. The
                    ' cursor then moves to the unit-quantity cell for "Multiple" unit items, or
                    ' for "Single" items to price or free quantity depending on CSInvUseDealerOpt.
                    ' Any other unit type leaves the current cell as it was, but the panels still
                    ' close.
                    ComboBoxEdit21.Text = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CBool(CSInvUseDealerOpt) = False Then
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns, the message goes both to the status bar (with Timer1
                    ' started) and to a message box, and focus stays in the box.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With

        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Leaving the godown box is cancelled while the list is empty, so the user cannot move on
        ' until a godown exists.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves focus along TextEdit3, TextEdit4, TextEdit5, TextEdit6 and then
            ' TextEdit26; the handlers below form the earlier links of this chain.
            TextEdit26.Focus()
        End If
    End Sub
    Private Sub TextEdit3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit4.Focus()
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit6.Focus()
        End If
    End Sub

    Private Sub PanelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl1.Click
        ' Resets the form for a new cash purchase bill. It loads the grid column setup, vouchers
        ' and ledger balances, and points three table adapters at the MyConnectionString app
        ' setting.
        Me.Text = FText("Cash Purchase Bill")
        LoadPurGridColsType()

        FindVouchers("Purchase")
        CurBalance.GetAllLedgerBalanceUpdated()


        ReleasePurDC() '09-AUG-2016
        With TAItemMaster
            .Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        End With
        With TALedMastQuery
            .Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        End With
        With TAPartyMastQuery
            .Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        End With

        ' The ComboBoxEdit11 selector is enabled only when it offers more than one item.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If
        LedgerID = 0 '9-10-2013
        SupplierID = 0 '21-10-2013
        ItemMasterGridIDX = 0 '13-11-2013
        PriceGrp = ""
        PurchaseBillID = 0
        SupDisPer = 0
        DisType = "LESS"
        PurChaseLedgerID = 0
        TransID = 0
        TransRefNumber = 0
        CashLedgerID = 0 '18-02-2015
        CashLedgerName = "" '18-02-2015
        IsUsePurchaseItems = False '10-08-2015
        UpdatePrice = False '29-03-2016
        UsePurItemDesc = IsPurDescFound() '18-08-2016
        UseSalesDescFrPurchase = IsSalesDescFromPurchase() '21-08-2016
        UseCustSupList = CheckIfSupCustListTogether() '16-11-2017
        ' A new bill starts with a dummy number from NextDummyBillNo. IsDummyBill is set to True
        ' and the number is shown in Label3.
        PurBillNumber = NextDummyBillNo()
        IsDummyBill = True
        ToolStripButton5.Visible = True
        Label3.Text = PurBillNumber
        'TDSStuffs 30-04-2017
        IsTDSLedger = False
        TDSPercent = 0 : TDSJournalNo = 0 : PartyTDSID = 0 : TDSLedgerName = "" : TDSLedgerID = 0 : TDSLedgerType = ""
        TDSLowerAmount = 0


        PreBillAmt = 0
        PreTDSDedAmount = 0
        ' Each of the four date editors is limited to the CSFromDate to CSToDate range and starts
        ' at CSLastDate. The limits are assigned as strings formatted with CSDateFormat.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit1.Focus()
        ' Shows the purchase total for the month of DateEdit1's date. A missing purchase ledger
        ' only raises a warning and does not stop the form.
        LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)
        If LedgerModule.IsPurchaseLedgerFound() = False Then
            MsgBox("Purchase Ledger Not Found..! Please Create NEW PURCHASE LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If
    End Sub

    Private Sub TextEdit3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit3.Text)
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit5.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit5.Text)
    End Sub
End Class
