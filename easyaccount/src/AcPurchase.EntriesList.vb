' Builds the purchase-entry report from the rows of DataGridView3 and sends it to a text preview,
' a printer, a text file or a new Excel workbook. PrintLedgerBook assembles paged text from
' DayBookHeader, the grid rows and DayBookFooter, and leaves the result in TextBox1. The save
' button writes whatever TextBox1 holds, so it saves the last report built by the print button.
' Toolbar handlers first check HaveRight with the form name and a right key, and grid or editor
' key handlers move focus or load a chosen entry.
Imports System.IO
Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    Private Sub PrintLedgerBook()
        Dim DrTotal As Decimal = 0
        Dim CrTotal As Decimal = 0
        Dim PgCount As Integer = 0
        Dim PgNumber As Integer = 0
        Dim rcount As Integer = 0
        Dim Template As String = ""
        Dim LineNo As Integer
        Dim RowNo As Integer
        ' Each page holds 47 body lines. The page count covers RowCount - 1 rows: with RowCount
        ' 95, 94 rows give 94 Mod 47 = 0 and exactly 2 pages, while RowCount 96 gives 95 \ 47 + 1
        ' = 3 pages. With RowCount 1 the count is 0, so the report stays empty.
        LineNo = 47
        If ((DataGridView3.RowCount - 1) Mod LineNo) = 0 Then
            PgCount = (DataGridView3.RowCount - 1) \ LineNo
        Else
            PgCount = (DataGridView3.RowCount - 1) \ LineNo + 1
        End If
        ' rcount runs across all pages and is not reset per page, so each page continues where the
        ' previous page stopped.
        rcount = 0
        For PgNumber = 1 To PgCount
            Template = Template + DayBookHeader(PgNumber)
            With DataGridView3
                ' The width arguments 11, 10, 29, 15 and 15 add up to 80, the same width as the
                ' dashed rules in the header.
                For RowNo = 0 To LineNo - 1
                    If Trim(.Item(0, rcount).Value) <> "" Then
                        Template = Template + FT(1, Trim(.Item(0, rcount).Value), 11)
                    Else
                        Template = Template + FT(11)
                    End If
                    If Trim(.Item(1, rcount).Value) <> "" Then
                        Template = Template + FT(2, Trim(.Item(1, rcount).Value), 10)
                    Else
                        Template = Template + FT(10)
                    End If
                    If Trim(.Item(2, rcount).Value) <> "" Then
                        Template = Template + FT(1, Trim(.Item(2, rcount).Value), 29)
                    Else
                        Template = Template + FT(29)
                    End If
                    If Trim(.Item(3, rcount).Value) <> "" Then
                        Template = Template + FT(3, Format(.Item(3, rcount).Value, CSGenDecNos), 15)
                        ' DrTotal and CrTotal accumulate over every page printed so far, so each
                        ' non-final footer shows a running total rather than a per-page total.
                        DrTotal = DrTotal + CDec(.Item(3, rcount).Value)
                    Else
                        Template = Template + FT(15)
                    End If
                    If Trim(.Item(4, rcount).Value) <> "" Then
                        Template = Template + FT(3, Format(.Item(4, rcount).Value, CSGenDecNos), 15)
                        CrTotal = CrTotal + CDec(.Item(4, rcount).Value)
                    Else
                        Template = Template + FT(15)
                    End If
                    Template = Template + vbCrLf
                    ' Stops the line loop after the row at index RowCount - 2, the last of the
                    ' counted rows, so a short final page gets only as many lines as there are
                    ' rows left.
                    If rcount = .RowCount - 2 Then Exit For
                    rcount = rcount + 1
                Next
            End With
            If PgNumber = PgCount Then
                Template = Template + DayBookFooter(True, DrTotal, CrTotal)
            Else
                Template = Template + DayBookFooter(False, DrTotal, CrTotal)
            End If
        Next
        TextBox1.Text = Template
        ' The first press only reveals the preview panel. Printing happens only when the panel is
        ' already visible, so printing needs two presses.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            ' The report is written to a fixed name in the temp folder, replacing any earlier
            ' copy, and then passed to a hidden cmd.exe running the print command.
            Dim LBFile As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
            Dim objWriter As New System.IO.StreamWriter(LBFile)
            objWriter.WriteLine(TextBox1.Text)
            objWriter.Close()
            Dim myProcess As New Process()
            myProcess.StartInfo.FileName = "cmd.exe"
            myProcess.StartInfo.Arguments = "/c print """ & LBFile & """"
            myProcess.StartInfo.UseShellExecute = False
            myProcess.StartInfo.ErrorDialog = False
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myProcess.Start()
        End If
    End Sub
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim HdrTemplate As String = ""
        Dim FromTo As String
        Dim PgNo As String
        ' The company name is upper-cased and placed between the control characters Chr(14) and
        ' Chr(18) before it is placed in an 80-wide field.
        Dim CompanyNameText As String = Chr(14) + UCase(MyCompanyName) + Chr(18)
        HdrTemplate = HdrTemplate + vbCrLf
        HdrTemplate = HdrTemplate + FT(2, CompanyNameText, 80) + vbCrLf
        HdrTemplate = HdrTemplate + FT(2, GetCompanyAddress, 80) + vbCrLf
        HdrTemplate = HdrTemplate + vbCrLf
        FromTo = "PURCHASE Entry Details From " + Format(DateEdit2.DateTime, CSDateFormat) + " To " + Format(DateEdit3.DateTime, CSDateFormat) + "..."
        PgNo = "Page No : " & PgNumber
        ' The page number is right-aligned by filling 80 minus the combined lengths with spaces.
        ' For example, "Page No : 3" is 11 characters, so a 50-character range line gets 19
        ' spaces. The whole line sits between the Chr(27) "E" and Chr(27) "F" sequences.
        HdrTemplate = HdrTemplate + Chr(27) + "E" + FromTo + Replicate(" ", 80 - (FromTo.Length + PgNo.Length)) + PgNo + Chr(27) + "F" + vbCrLf
        HdrTemplate = HdrTemplate + Replicate("-", 80) + vbCrLf
        HdrTemplate = HdrTemplate + Replicate(" ", 4) + "DATE" + Replicate(" ", 4) + "DB NOTE NO" + Replicate(" ", 12) + "DETAILS" + Replicate(" ", 18) + "DEBIT" + Replicate(" ", 9) + "CREDIT" + vbCrLf
        HdrTemplate = HdrTemplate + Replicate("-", 80) + vbCrLf
        Return HdrTemplate
    End Function
    ''' <summary>
    ''' Pages other than the last get a dashed "Carried down..." block, and the last page gets a
    ''' double-ruled "Total..." block. Both show the cumulative totals passed in.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim FtrTemplate As String = ""
        If IsLastPage = False Then
            FtrTemplate = FtrTemplate + Replicate("-", 80) + vbCrLf
            FtrTemplate = FtrTemplate + Replicate(" ", 31) + "Carried down..." + FT(3, Format(DrTot, CSGenDecNos), 18) + FT(3, Format(CrTot, CSGenDecNos), 15) + vbCrLf
            FtrTemplate = FtrTemplate + Replicate("-", 80) + vbCrLf
        Else
            FtrTemplate = FtrTemplate + Replicate("=", 80) + vbCrLf
            FtrTemplate = FtrTemplate + Replicate(" ", 38) + "Total..." + FT(3, Format(DrTot, CSGenDecNos), 18) + FT(3, Format(CrTot, CSGenDecNos), 15) + vbCrLf
            FtrTemplate = FtrTemplate + Replicate("=", 80) + vbCrLf
        End If
        Return FtrTemplate
    End Function
    Private Sub ExportExcel()
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        Dim xlapp As Microsoft.Office.Interop.Excel.Application
        Dim xlrange As Microsoft.Office.Interop.Excel.Range
        Dim rowno As Integer = 0
        Dim colno As Integer = 0
        ' Excel is started through late-bound COM and shown at once. The workbook is left open for
        ' the user, and the final lines only release the local references.
        xlapp = CreateObject("Excel.Application")
        xlapp.Visible = True
        wb = xlapp.Workbooks.Add
        ws = wb.ActiveSheet
        Dim p As Integer = 1
        ' Titles are merged across ColumnCount - 1 columns, so the grid's last column is left out
        ' here as it is in the header and data loops. -4108 is Excel's centre alignment constant.
        With ws.Range("A" & p, "A" & p).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4108
            .Merge()
            .Value = MyCompanyName
        End With
        p = p + 2
        With ws.Range("A" & p, "A" & p).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = -4108
            .Merge()
            .Value = "PURCHASE Entry Details From " + Format(DateEdit2.DateTime, CSDateFormat) + " To " + Format(DateEdit3.DateTime, CSDateFormat) + "..."
        End With
        ' Layout: title on row 1, date range on row 3, column headers on row 5 (p = 5), and data
        ' starting on row 6.
        p = p + 2
        With ws.Range("A" & p, "A" & p).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        For colno = 0 To DataGridView3.ColumnCount - 2
            ws.Cells(p, colno + 1).value = DataGridView3.Columns(colno).HeaderText
        Next
        p = p + 1
        With DataGridView3
            ' Unlike the printed report, this loop exports all RowCount rows. After the loop rowno
            ' equals RowCount, and the range arithmetic below depends on that.
            For rowno = 0 To .RowCount - 1
                For colno = 0 To .ColumnCount - 2
                    ws.Cells(rowno + p, colno + 1).value = Trim(.Item(colno, rowno).Value)
                Next
            Next
        End With
        ' Borders cover columns A to F from the header row down through every data row. For 10
        ' grid rows that is A5:F15, and the number format then applies to D6:E15.
        xlrange = ws.Range("A" & p - 1, "F" & p - 1).Resize(rowno + 1)
        xlrange.Borders.Weight = 2
        xlrange = ws.Range("D" & p, "E" & (p + rowno - 1))
        xlrange.NumberFormat = "0.00"
        xlrange = ws.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        xlrange.EntireColumn.AutoFit()
        xlapp.UserControl = True
        ' -4140 is Excel's minimised window state, so the workbook is left minimised under user
        ' control.
        xlapp.WindowState = -4140
        xlrange = Nothing
        ws = Nothing
        wb = Nothing
        xlapp = Nothing
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!") : Exit Sub
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim myfile As String = ""
        Try
            With Me.SaveFileDialog1
                ' The default file name is the form's name followed by today's date as ddMMyyyy.
                ' The text saved is the current content of TextBox1, which stays empty until a
                ' report has been built.
                .FileName = Me.Name + Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim file As String = SaveFileDialog1.FileName
                    myfile = file
                    sw = New StreamWriter(SaveFileDialog1.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        Finally
            ' The Finally block closes the writer even when writing throws. When the dialog is
            ' cancelled, sw stays Nothing and nothing is closed.
            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData("Purchase")
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Purchase")
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!") : Exit Sub
        ExportExcel()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Setting Handled keeps the grid from acting on Enter or Tab itself. The current row's
        ' billnocol value is converted with CInt and passed to ExDataLoad, and then the list panel
        ' is hidden.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(CInt(Me.DataGridView3.Item("billnocol", Me.DataGridView3.CurrentRow.Index).Value))
            GroupControl7.Visible = False
        End If
    End Sub
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl6.Visible = False
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Label22 shows the weekday name of the chosen date and updates on every change.
        Label22.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the box's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged

    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        ' Enter or Tab moves focus to the date editor.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then DateEdit1.Focus()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged

    End Sub

End Class
