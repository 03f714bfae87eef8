' Exports the sales entry grid to a new, visible Excel workbook through COM interop, and handles a
' few small editor events on the same form. ExportExcel writes a merged company-name row, a
' date-range title row and a highlighted header row, then the grid cells. It then adds borders,
' two-decimal formats and column autofit, and leaves the workbook to the user, minimized. The
' other handlers show the weekday, alter typed characters, move focus and refresh the sales
' reference number.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports Microsoft.Office.Interop
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    Private Sub ExportExcel()
        Dim i As Integer
        Dim j As Integer

        Dim ExcelApp As Excel.Application
        Dim XlWb As Excel.Workbook
        Dim xlWS As Excel.Worksheet
        Dim rg As Excel.Range
        ExcelApp = CreateObject("Excel.Application")
        ExcelApp.Visible = True
        XlWb = ExcelApp.Workbooks.Add
        xlWS = XlWb.ActiveSheet
        Dim RowCount As Integer = 1
        With xlWS
            'HEADER

            'Company name
            With .Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                .Merge()
                .Value = GeneralSetting.MyCompanyName
            End With
            ' Skipping two rows leaves a blank row after each heading: company name on row 1,
            ' title on row 3, column titles on row 5, data from row 6.
            RowCount = RowCount + 2

            'Report title
            With .Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Excel.Constants.xlCenter
                .Merge()
                .Value = "SALES Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
            End With
            RowCount = RowCount + 2

            'Table title  
            With .Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Interior.ColorIndex = 36
            End With

            'Column title
            For i = 0 To DataGridView3.ColumnCount - 2
                ' The loop stops at ColumnCount - 2, so the grid's last column is never exported,
                ' in either the header or the values.
                .Cells(RowCount, i + 1).value = DataGridView3.Columns(i).HeaderText

            Next
            RowCount = RowCount + 1

            'Table value
            With DataGridView3
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 2
                        ' Grid row i lands on sheet row i + RowCount, so grid row 0 is written to
                        ' row 6, directly under the column titles.
                        xlWS.Cells(i + RowCount, j + 1).value = Trim(.Item(j, i).Value)
                    Next

                Next
            End With

            ' After the loop i equals the grid's row count, so with 10 rows the bordered block
            ' starts at the column-title row and is 11 rows tall, always columns A to F.
            rg = .Range("A" & RowCount - 1, "F" & RowCount - 1).Resize(i + 1)
            rg.Borders.Weight = Excel.XlBorderWeight.xlThin

            'SET NUMBER FORMAT
            rg = .Range("D" & RowCount, "E" & RowCount + i - 1)
            rg.NumberFormat = "0.00"
            rg = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            rg.EntireColumn.AutoFit()
        End With
        ' Hands the Excel instance to the user, so it stays open after this method drops its
        ' references below.
        ExcelApp.UserControl = True
        ExcelApp.WindowState = Excel.XlWindowState.xlMinimized
        rg = Nothing
        xlWS = Nothing
        XlWb = Nothing
        ExcelApp = Nothing
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Shows the English enum name of the chosen date's weekday, such as "Monday".
        Label22.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Replaces each typed character with the one CurBalance.TCase returns for it, given the
        ' text already entered.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If

    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' A new selection reloads the sales reference number and shows it in Label3.
        SalesEntryRefNo = LoadSalesNo()
        Label3.Text = SalesEntryRefNo
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged

    End Sub

    End Class
