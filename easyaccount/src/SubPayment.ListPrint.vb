' Turns the contractor payment list in DataGridView3 into fixed-width text pages for a printer or
' a .txt file, or into an Excel workbook, and handles several toolbar, grid and lookup events of
' the form. PrintLedgerBook walks the grid 47 rows per page, wraps each page in DayBookHeader and
' DayBookFooter, and leaves the result in TextBox1, which the save button writes out unchanged.
' Printing takes two presses: the first shows the preview panel GroupControl6 and the next hands
' the text to the Windows print command. Hiding that panel through SimpleButton5 or
' ToolStripButton6 starts the cycle again. TextEdit24's focus handler picks one of the
' TALedMastQuery methods from the Add/Less type of the current DataGridView2 row and from the
' configured include or exclude group rules.
Imports System.IO
Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds every page into one string, then either shows the preview or prints. drTotal and
    ''' crTotal are never reset between pages, so each footer gets the running totals of all rows
    ''' printed so far, not just that page's.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim cntRowsInGroup, cntGroupColumns As Integer
        Dim PgPrint As String
        Dim drTotal, crTotal, SubTotal As Decimal
        Dim PageNo As Integer

        drTotal = 0
        crTotal = 0
        PageNo = 0
        PgPrint = ""
        ' The grid count minus one is used as the number of data rows. With 100 data rows
        ' (RowCount 101), 100 Mod 47 is 6, so PageNo = 100 \ 47 + 1 = 3. RowCount 1 gives PageNo 0
        ' and an empty text.
        cntRowsInGroup = 47

        ' Exact multiples take this branch: 94 data rows give 94 / 47 = 2 pages, with no partly
        ' filled page.
        If (Me.DataGridView3.RowCount - 1) Mod cntRowsInGroup = 0 Then
            PageNo = (Me.DataGridView3.RowCount - 1) / cntRowsInGroup
        Else
            PageNo = (Me.DataGridView3.RowCount - 1) \ cntRowsInGroup + 1
        End If

        ' cntGroupColumns is the grid row index. It is carried across pages rather than reset, so
        ' page 2 starts at row 47.
        cntGroupColumns = 0
        For cntPg = 1 To PageNo

            PgPrint = PgPrint & DayBookHeader(cntPg)

            With DataGridView3
                ' The five fields are given widths 11, 10, 29, 15 and 15, which add up to 80, the
                ' width of the header rules. An empty cell passes only that same width to FT.
                For cntRow = 0 To cntRowsInGroup - 1
                    If Trim(.Item(0, cntGroupColumns).Value) <> "" Then
                        PgPrint = PgPrint & FT(1, Trim(.Item(0, cntGroupColumns).Value), 11)
                    Else
                        PgPrint = PgPrint & FT(11)
                    End If
                    If Trim(.Item(1, cntGroupColumns).Value) <> "" Then
                        PgPrint = PgPrint & FT(2, Trim(.Item(1, cntGroupColumns).Value), 10)
                    Else
                        PgPrint = PgPrint & FT(10)
                    End If
                    If Trim(.Item(2, cntGroupColumns).Value) <> "" Then
                        PgPrint = PgPrint & FT(1, Trim(.Item(2, cntGroupColumns).Value), 29)
                    Else
                        PgPrint = PgPrint & FT(29)
                    End If
                    If Trim(.Item(3, cntGroupColumns).Value) <> "" Then
                        ' Column 3 is the SUB TOTAL heading and feeds drTotal; column 4 is BILL
                        ' AMOUNT and feeds crTotal. CDec throws if a non-blank cell does not
                        ' convert to a number.
                        PgPrint = PgPrint & FT(3, Format(.Item(3, cntGroupColumns).Value, CSGenDecNos), 15)
                        drTotal = drTotal + CDec(.Item(3, cntGroupColumns).Value)
                    Else
                        PgPrint = PgPrint & FT(15)
                    End If
                    If Trim(.Item(4, cntGroupColumns).Value) <> "" Then
                        PgPrint = PgPrint & FT(3, Format(.Item(4, cntGroupColumns).Value, CSGenDecNos), 15)
                        crTotal = crTotal + CDec(.Item(4, cntGroupColumns).Value)
                    Else
                        PgPrint = PgPrint & FT(15)
                    End If

                    PgPrint = PgPrint & vbCrLf
                    ' Stops at the last data row (index RowCount - 2) without advancing, so the
                    ' final page may hold fewer than 47 lines. On a full page the index still
                    ' moves past its 47th row, ready for the next page.
                    If cntGroupColumns = .RowCount - 2 Then
                        Exit For
                    End If
                    cntGroupColumns = cntGroupColumns + 1
                Next
            End With
            ' Only the last page gets the grand-total footer. Earlier pages get the carried-down
            ' footer with the totals so far.
            If cntPg = PageNo Then
                PgPrint = PgPrint & DayBookFooter(True, drTotal, crTotal)
            Else
                PgPrint = PgPrint & DayBookFooter(False, drTotal, crTotal)
            End If
        Next

        TextBox1.Text = PgPrint

        ' The first call only reveals the preview panel holding TextBox1. A call made while the
        ' panel is visible prints. The text is rebuilt from the grid on both calls.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            ' The same temp file name is used every time, so each print overwrites the last file.
            ' cmd.exe runs the print command on it in a hidden window; the process is started but
            ' not waited on, and its result is not checked.
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim writer As New System.IO.StreamWriter(PrintFile)
            writer.WriteLine(TextBox1.Text)
            writer.Close()
            Dim Prc As New Process()
            Prc.StartInfo.FileName = "cmd.exe"
            Prc.StartInfo.Arguments = "/c print """ & PrintFile & """"
            Prc.StartInfo.UseShellExecute = False
            Prc.StartInfo.ErrorDialog = False
            Prc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Prc.Start()
        End If

    End Sub

    ''' <summary>
    ''' Returns the text that opens each page: a blank line, the company name and address, a blank
    ''' line, the title line with the DateEdit3 to DateEdit4 range and page number, and the column
    ''' heading between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim PgHead, Tit1, Tit2 As String
        PgHead = ""
        ' Chr(14) and Chr(18) are control characters placed around the company name and sent to
        ' the printer inside the text.
        Tit1 = Chr(14) & UCase(MyCompanyName) & Chr(18)
        PgHead = PgHead & vbCrLf
        PgHead = PgHead & FT(2, Tit1, 80) & vbCrLf
        PgHead = PgHead & FT(2, GetCompanyAddress, 80) & vbCrLf
        PgHead = PgHead & vbCrLf
        Dim pageNumber As String
        Tit1 = "CONTRACTOR PAYMENT Details" & " From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        pageNumber = "Page No : " & PgNumber
        ' The padding counts only the visible title and page text, not the Chr(27) sequences, so
        ' the visible line fills 80 columns. For example, a 60-character title with "Page No : 3"
        ' (11 characters) gets 80 - 71 = 9 spaces.
        DayBookHeader = PgHead & Chr(27) & "E" & Tit1 & Replicate(" ", 80 - (Tit1.Length + pageNumber.Length)) & pageNumber & Chr(27) & "F" & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
        ' The heading labels are spaced by hand to sit roughly over the 11, 10, 29, 15 and 15
        ' character fields of the data lines.
        DayBookHeader = DayBookHeader & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) _
                  & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
    End Function

    ''' <summary>
    ''' DrTot and CrTot are the running totals passed in by PrintLedgerBook. Both labels end at
    ''' column 46: 31 spaces plus "Carried down..." (15 characters), or 38 spaces plus "Total..."
    ''' (8). The amounts therefore land in the same place on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If IsLastPage = False Then
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) _
                        & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
        Else
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) _
                        & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
        End If

    End Function

    ''' <summary>
    ''' Opens a new visible Excel workbook through late-bound automation and writes the company name
    ''' on row 1, the period title on row 3, the grid headings on row 5 and the grid rows from row 6
    ''' down. The last grid column is left out, because every column loop and merged span covers
    ''' only ColumnCount - 1 columns.
    ''' </summary>
    Private Sub ExportExcel()
        Dim j, cnt As Integer
        j = 0
        cnt = 0

        Dim avApp As Object = CreateObject("Excel.Application")
        avApp.visible = True
        Dim wBook As Microsoft.Office.Interop.Excel.Workbook
        Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim xlrange As Microsoft.Office.Interop.Excel.Range

        wBook = avApp.Workbooks.Add
        wSheet = wBook.ActiveSheet

        Dim RowCount As Integer = 1

        ' TO ADD CLUMN HEADER

        xlrange = wSheet.Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 1)
        ' The title is merged across the exported column span. With 5 grid columns, Resize(, 4)
        ' gives A1:D1.
        xlrange.Font.Bold = True
        xlrange.Font.Size = 16
        xlrange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        xlrange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        xlrange.Merge()
        xlrange.Value = MyCompanyName
        xlrange = Nothing
        ' Advancing by 2 leaves a blank row between blocks: the title lands on row 3 and the
        ' headings on row 5.
        RowCount = RowCount + 2

        xlrange = wSheet.Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 1)
        xlrange.Font.Bold = True
        xlrange.Font.Size = 12
        xlrange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        xlrange.Merge()
        xlrange.Value = "CONTRACTOR PAYMENT Details" & " From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat)
        xlrange = Nothing
        RowCount = RowCount + 2

        xlrange = wSheet.Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 1)
        xlrange.Font.Bold = True
        ' The heading row gets bold text and palette index 36 across the exported column span.
        xlrange.Interior.ColorIndex = 36
        xlrange = Nothing

        For j = 0 To DataGridView3.ColumnCount - 2
            wSheet.Cells(RowCount, j + 1).value = DataGridView3.Columns(j).HeaderText
        Next
        ' RowCount now points at the first data row (6), and the heading row is RowCount - 1.
        RowCount = RowCount + 1

        ' TO ADD ROWS
        With DataGridView3
            ' All .RowCount grid rows are written, unlike the printout, which stops at index
            ' RowCount - 2. Each value goes through Trim, so the cells receive strings.
            For j = 0 To .RowCount - 1
                For cnt = 0 To .ColumnCount - 2
                    wSheet.Cells(j + RowCount, cnt + 1).value = Trim(.Item(cnt, j).Value)
                Next
            Next
        End With

        ' After the loop, j equals the grid row count. The bordered block starts on the header row
        ' and is j + 1 rows tall. Its width is fixed at columns A to F, not taken from the grid.
        xlrange = wSheet.Range("A" & RowCount - 1, "F" & RowCount - 1).Resize(j + 1)
        xlrange.Borders.Weight = 2

        ' Only column C, over the data rows, gets the two-decimal format. With 10 grid rows this
        ' is C6:C15.
        xlrange = wSheet.Range("C" & RowCount, "C" & RowCount + j - 1)
        xlrange.NumberFormat = "0.00"

        ' AutoFit sizes the entire columns from A through the last exported column.
        xlrange = wSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        xlrange.EntireColumn.AutoFit()

        ' UserControl = True leaves Excel open for the user after the references below are
        ' dropped.
        avApp.UserControl = True
        avApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        xlrange = Nothing
        wSheet = Nothing
        wBook = Nothing
        avApp = Nothing
    End Sub

    ''' <summary>
    ''' Saves TextBox1, the last built printout, to a .txt file the user chooses. The default name
    ''' is the form name plus today's date as ddMMyyyy. Nothing is written on Cancel, and the
    ''' Finally block closes the writer even when writing fails.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim SelctedFile As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    SelctedFile = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not sw Is Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Hiding the preview resets the two-step print, so the next print press shows the preview
    ''' again.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the data and also resets the two-step print by hiding the preview.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the RPrint right for this form. Without it, the command stops after a
        ' message.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The Excel export likewise needs the RExcel right.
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
    ''' Enter or Tab on the list passes the receiptidcol value of the current row to LoadExData with
    ''' 1 and hides the list panel GroupControl7. Nothing happens when no row is current.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            If DataGridView3.CurrentRow Is Nothing Then Exit Sub
            LoadExData(CInt(Me.DataGridView3.Item("receiptidcol", DataGridView3.CurrentRow.Index).Value), 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' PerformClick runs ToolStripButton5's own Click handler, so the menu item and the button
        ' do the same thing.
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' Once a value is chosen, Enter or Tab moves DataGridView2's current cell to the detailscol
    ''' column of the same row. Blank text moves nothing.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows LedMastQueryDataGridView and sets the query side from column 0 of DataGridView2's
    ''' current row. Less gives Credit, DrOrCr False, IsBilled True. Add gives Debit, DrOrCr True,
    ''' IsBilled False. Any other value leaves both flags False and AccYType empty.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True

        Dim DrOrCr As Boolean = False
        Dim IsBilled As Boolean = False
        Dim AccYType As String = ""

        If Me.DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            DrOrCr = False
            IsBilled = True
            AccYType = "Credit"
        ElseIf Me.DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            DrOrCr = True
            IsBilled = False
            AccYType = "Debit"
        End If

        ' Blank text selects the plain query methods. Typed text selects the Like methods, which
        ' also receive TextEdit24.Text.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim SubGrpQ As Boolean = False
                Dim GrpQ As Boolean = False
                ' Include rules are checked first, and exclude rules only when no include rule is
                ' found. The sub-group and group flags pick one of three methods. When both flags
                ' are False, or neither rule kind is found, no query method is called.
                If IsInQueryFound("Sub Payment", "Sub Payment") Then
                    SubGrpQ = GetInSubGrpQuery(AccYType, "Sub Payment", "Sub Payment")
                    GrpQ = GetInGrpQuery(AccYType, "Sub Payment", "Sub Payment")
                    If SubGrpQ = True And GrpQ = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = True And GrpQ = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = False And GrpQ = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    End If
                ElseIf IsExQueryFound("Sub Payment", "Sub Payment") Then
                    SubGrpQ = GetExSubGrpQuery(AccYType, "Sub Payment")
                    GrpQ = GetExGrpQuery(AccYType, "Sub Payment")
                    If SubGrpQ = True And GrpQ = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = True And GrpQ = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = False And GrpQ = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Makes the same choice of method as the blank-text branch, using the Like variants.
            Try
                Dim SubGrpQ As Boolean = False
                Dim GrpQ As Boolean = False
                If IsInQueryFound("Sub Payment", "Sub Payment") Then
                    SubGrpQ = GetInSubGrpQuery(AccYType, "Sub Payment", "Sub Payment")
                    GrpQ = GetInGrpQuery(AccYType, "Sub Payment", "Sub Payment")
                    If SubGrpQ = True And GrpQ = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = True And GrpQ = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = False And GrpQ = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    End If
                ElseIf IsExQueryFound("Sub Payment", "Sub Payment") Then
                    SubGrpQ = GetExSubGrpQuery(AccYType, "Sub Payment")
                    GrpQ = GetExGrpQuery(AccYType, "Sub Payment")
                    If SubGrpQ = True And GrpQ = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = True And GrpQ = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    ElseIf SubGrpQ = False And GrpQ = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, DrOrCr, "Sub Payment", "Sub Payment", IsBilled)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
