' Handles the printing, export and navigation actions of the contra-entry form. Printing and Excel
' export first check HaveRight for the form and command, and stop with a message when the right is
' missing. ExportExcel copies DataGridView3 into a new Excel workbook as a title, a date-range
' heading, a header row and one row per grid row, leaving out the grid's last column. Enter or Tab
' on a grid row loads that entry through ExDataLoad and hides the list panel.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        ExportExcel()
    End Sub

    Private Sub ExportExcel()
        Dim col As Integer = 0
        Dim row As Integer = 0
        Dim Rng As Microsoft.Office.Interop.Excel.Range

        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
        ExcelApp = CreateObject("Excel.Application")
        ExcelApp.Visible = True
        Dim ExcelBook As Microsoft.Office.Interop.Excel.Workbook
        Dim ExcelSheet As Microsoft.Office.Interop.Excel.Worksheet
        ExcelBook = ExcelApp.Workbooks.Add
        ExcelSheet = ExcelBook.ActiveSheet

        Dim CR As Integer = 1
        ' The width is ColumnCount - 1 because the loops below stop at ColumnCount - 2, so the
        ' merge spans exactly the exported columns. For example, a 7-column grid gives a title
        ' merged over A to F and six exported columns.
        With ExcelSheet.Range("A" & CR, "A" & CR).Resize(ColumnSize:=DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        ' The title is on row 1 and the heading on row 3. The header row then falls on row 5 and
        ' data starts on row 6.
        CR = CR + 2
        With ExcelSheet.Range("A" & CR, "A" & CR).Resize(ColumnSize:=DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "Contra Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        End With
        CR = CR + 2
        With ExcelSheet.Range("A" & CR, "A" & CR).Resize(ColumnSize:=DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        ' The grid's last column is left out of both the header row and the data rows.
        For col = 0 To Me.DataGridView3.ColumnCount - 2
            ExcelSheet.Cells(CR, col + 1).value = Me.DataGridView3.Columns(col).HeaderText
        Next
        CR = CR + 1
        With Me.DataGridView3
            For row = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 2
                    ' CR now points at the first data row, so grid row 0 lands on sheet row CR and
                    ' the rest follow in order.
                    ExcelSheet.Cells(row + CR, col + 1).value = Trim(.Item(col, row).Value)
                Next
            Next
        End With
        ' After the loop, row equals RowCount, so the border block starts at the header row and
        ' spans RowCount + 1 rows. Its columns are fixed at A to F whatever the grid width.
        Rng = ExcelSheet.Range("A" & CR - 1, "F" & CR - 1).Resize(RowSize:=row + 1)
        Rng.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        ' Columns D and E of the data rows get two decimal places. With three grid rows and data
        ' starting on row 6, row ends at 3 and the range is D6:E8.
        Rng = ExcelSheet.Range("D" & CR, "E" & (CR + row - 1))
        Rng.NumberFormat = "0.00"
        ' AutoFit is applied to every exported column, not just the first.
        Rng = ExcelSheet.Range("A1", "A1").Resize(ColumnSize:=DataGridView3.ColumnCount - 1)
        Rng.EntireColumn.AutoFit()

        ' Handing control to the user keeps Excel open once the references below are released.
        ExcelApp.UserControl = True
        ExcelApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        Rng = Nothing
        ExcelSheet = Nothing
        ExcelBook = Nothing
        ExcelApp = Nothing
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim LogFile As String = ""

        Try
            With SaveFileDialog1
                ' The suggested name is the form's name followed by today's date in ddMMyyyy form.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = DialogResult.OK Then
                    LogFile = .FileName
                    ' The writer is created only when the user confirms the dialog, so cancelling
                    ' leaves sw as Nothing and writes nothing.
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed whether the write succeeded or raised an error, and any error
            ' text is shown in a message box.
            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.GroupControl7.Visible = False
        Me.DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' The key is marked as handled, and nothing else happens if no row is current.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            If DataGridView3.CurrentRow Is Nothing Then Exit Sub
            ' The current row's billnocol cell value identifies the entry that ExDataLoad loads.
            ExDataLoad(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)
            Me.GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' The data is reloaded before the panel is hidden.
        LoadGroupData()
        Me.GroupControl4.Visible = False
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' The label shows the weekday name of the chosen date and updates on every change.
        Me.Label6.Text = Me.DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves focus to the date field, but unlike the grid handler the key is
            ' not marked as handled.
            Me.DateEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

    End Sub

End Class
