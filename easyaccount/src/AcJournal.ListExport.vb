' Exports the DataGridView3 grid to a new Excel workbook and saves TextBox1's text to a chosen
' text file. It also wires toolbar buttons and editors on the journal form to loading, printing,
' panel visibility and focus. ExportExcel lays the sheet out top-down, moving TRow down past the
' title, the date-range line and the header row before writing the data. The Excel export and the
' print command run only after HaveRight grants the matching right for this form's name.
Imports easyaccount.CurBalance
Partial Public Class AcJournal
    Inherits System.Windows.Forms.Form

    Private Sub ExportExcel()
        ' row is read again after the data loop to size the border and number-format ranges, so it
        ' must not be reused in between.
        Dim col, row As Integer
        col = 0
        row = 0

        '@---EXCEL
        Dim XlSheetRange As Microsoft.Office.Interop.Excel.Range
        Dim Sh As Microsoft.Office.Interop.Excel.Worksheet
        Dim XlWb As Microsoft.Office.Interop.Excel.Workbook
        Dim XlObj As Microsoft.Office.Interop.Excel.Application = CreateObject("Excel.Application")

        XlObj.Visible = True
        XlWb = XlObj.Workbooks.Add
        Sh = XlWb.ActiveSheet


        Dim TRow As Integer
        TRow = 1

        '@---- Company Name
        XlSheetRange = Sh.Range("A" & TRow, "A" & TRow).Resize(, DataGridView3.ColumnCount - 1)
        XlSheetRange.Font.Bold = True
        XlSheetRange.Font.Size = 16
        XlSheetRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        XlSheetRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        XlSheetRange.Merge()
        XlSheetRange.Value = MyCompanyName


        ' The title block uses rows 1 and 3, the header row lands on row 5 and the data starts on
        ' row 6.
        TRow = TRow + 2
        XlSheetRange = Sh.Range("A" & TRow, "A" & TRow).Resize(, DataGridView3.ColumnCount - 1)
        XlSheetRange.Font.Bold = True
        XlSheetRange.Font.Size = 12
        XlSheetRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        XlSheetRange.Merge()
        XlSheetRange.Value = "JOURNAL Entry Details " & "From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."

        TRow = TRow + 2
        XlSheetRange = Sh.Range("A" & TRow, "A" & TRow).Resize(, DataGridView3.ColumnCount - 1)
        XlSheetRange.Font.Bold = True
        ' Only the header row gets bold text and a fill colour.
        XlSheetRange.Interior.ColorIndex = 36

        For col = 0 To DataGridView3.ColumnCount - 2
            Sh.Cells(TRow, col + 1).value = DataGridView3.Columns(col).HeaderText
        Next

        TRow = TRow + 1

        With DataGridView3
            For row = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 2
                    ' Each cell is written as trimmed text taken from the grid. The sheet row is
                    ' offset by TRow, so grid row 0 goes to sheet row 6.
                    Sh.Cells(row + TRow, col + 1).value = Trim(CStr(.Item(col, row).Value))
                Next
            Next
        End With

        '@--- BORDER THE DATA 
        XlSheetRange = Sh.Range("A" & TRow - 1, "F" & TRow - 1).Resize(row + 1)
        ' row equals RowCount here because the For loop leaves its counter one past its last
        ' value. With 3 grid rows the border covers A5:F8, starting at the header row; the columns
        ' are fixed at A to F whatever the grid's column count.
        XlSheetRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' Columns D and E of the data rows only get a two-decimal format. With 3 grid rows this is
        ' D6:E8.
        XlSheetRange = Sh.Range("D" & TRow, "E" & (TRow + row - 1))
        XlSheetRange.NumberFormat = "0.00"

        ' Autofit runs on whole columns, so the column widths follow the header and data text
        ' below the merged title cells.
        XlSheetRange = Sh.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        XlSheetRange.EntireColumn.AutoFit()

        ' Setting UserControl hands the Excel instance to the user, so it stays open after the
        ' references below are dropped. The workbook is not saved or closed here.
        XlObj.UserControl = True
        XlObj.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized


        XlSheetRange = Nothing
        Sh = Nothing
        XlWb = Nothing
        XlObj = Nothing
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        Dim SW As System.IO.StreamWriter = Nothing
        Dim FN As String = ""

        Try
            With SaveFileDialog1
                ' The suggested name is the form's name followed by today's date as ddMMyyyy
                ' digits.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FN = .FileName
                    ' The StreamWriter is created only after the user confirms, so SW stays
                    ' Nothing when the dialog is cancelled.
                    SW = New System.IO.StreamWriter(.FileName)
                    SW.Write(TextBox1.Text)
                End If
            End With
        Catch ex As exception
            ' Any failure from the dialog, file creation or write is shown to the user and not
            ' rethrown.
            MessageBox.show(ex.message)
        Finally
            ' The Finally block closes the writer even when Write throws.
            If Not IsNothing(SW) Then
                SW.Close()
            End If

        End Try
    End Sub


    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter or Tab opens the current row's bill number through ExDataLoad and hides the
        ' GroupControl7 panel. Marking the key handled stops the grid's default Enter or Tab
        ' navigation.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)
            Me.GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' This reloads the same "Journal" group data as ToolStripButton11 and also hides the
        ' GroupControl4 panel.
        LoadGroupData("Journal")
        Me.GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Journal")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The "RPrint" right is checked against this form's name before anything is printed.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The "RExcel" right must be granted before ExportExcel starts Excel.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Hiding the panel sends focus back to the first date editor for new input.
        Me.GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.GroupControl4.Visible = False
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' The weekday appears as the enum name, for example "Monday".
        Label6.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        ' The key is not marked handled here; only focus moves to DateEdit1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub
End Class
