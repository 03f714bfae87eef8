' Builds Excel reports from the stock ledger grids and switches the form between its per-item and
' group views. SimpleButton2_Click loads item data and then fills either DataGridView1 or
' DataGridView2, depending on CheckEdit2. It places the group grid exactly where the item grid
' sits. ExportExcel and ExportGroupExcel each start a visible Excel instance and write a
' company-name title, a date-range line taken from DateEdit1 and DateEdit2, a header row and the
' visible grid rows. Both then hand the workbook over to the user.
Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Exports every grid column except the last, because the loops stop at ColumnCount - 2 and
    ''' every merge and width uses ColumnCount - 1. For a five-column grid with three visible rows,
    ''' the title spans A1:D1, headers fill A5:D5, data fills rows 6 to 8, and the border covers
    ''' A5:D8.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim RwIndx As Integer = 0, ClIndx As Integer
        Dim oRange As Microsoft.Office.Interop.Excel.Range
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim ExpRowIndx As Integer
        ' Excel is shown before it is filled, so the user sees cells appear as they are written.
        oExcel.Visible = True
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet()
        Dim HdrRowIndx As Integer = 1
        ' Resize keeps the one-row height and widens the range to the exported column count before
        ' merging, so the centred title sits across the whole table.
        With oSheet.Range("A" & HdrRowIndx, "A" & HdrRowIndx).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        HdrRowIndx += 2
        With oSheet.Range("A" & HdrRowIndx, "A" & HdrRowIndx).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "STOCK LEDGER DATE FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        End With
        HdrRowIndx += 2
        ' Headers go in row 5, one blank row below the date line. Excel columns are 1-based, hence
        ' ClIndx + 1.
        For ClIndx = 0 To DGV.ColumnCount - 2
            oSheet.Cells.Item(HdrRowIndx, ClIndx + 1).value = DGV.Columns(ClIndx).HeaderText
            oSheet.Cells.Item(HdrRowIndx, ClIndx + 1).font.bold = True
            oSheet.Cells.Item(HdrRowIndx, ClIndx + 1).Interior.ColorIndex = 36
        Next
        HdrRowIndx += 1
        Dim ColIndx As Integer = 0, GrandTotalIndex As Integer = 0
        With DGV
            For RwIndx = 0 To .RowCount - 1
                ' Only rows visible in the grid are written, and ColIndx advances just for those
                ' rows, so hidden rows leave no gaps in the sheet.
                If .Rows(RwIndx).Visible = True Then
                    For ClIndx = 0 To .ColumnCount - 2
                        ' Each grid value is turned into a trimmed string before it is written to
                        ' the cell.
                        oSheet.Cells(ColIndx + HdrRowIndx, ClIndx + 1).value = Trim(.Item(ClIndx, RwIndx).Value)
                    Next
                    ColIndx = ColIndx + 1
                End If
            Next
        End With
        ' ColIndx counts the written rows, so the border covers the header row and the rows below
        ' it that hold data, across the exported columns.
        oRange = oSheet.Range("A" & (HdrRowIndx - 1), "A" & (HdrRowIndx - 1)).Resize(ColIndx + 1, DGV.ColumnCount - 1)
        oRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' AutoFit runs on the entire columns of the exported width, so widths follow the longest
        ' content in each column.
        oRange = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        oRange.EntireColumn.AutoFit()
        ' UserControl = True leaves the Excel instance open under the user's control after the
        ' references below are released.
        oExcel.UserControl = True
        oExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        oRange = Nothing
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same layout as ExportExcel, but every grid column is exported, so titles, headers,
    ''' data and autofit all span ColumnCount columns.
    ''' </summary>
    Private Sub ExportGroupExcel(ByVal DGV As DataGridView)
        Dim RwIndx As Integer = 0, ClIndx As Integer
        Dim oRange As Microsoft.Office.Interop.Excel.Range
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim ExpRowIndx As Integer
        oExcel.Visible = True
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet()
        Dim HdrRowIndx As Integer = 1
        With oSheet.Range("A" & HdrRowIndx, "A" & HdrRowIndx).Resize(, DGV.ColumnCount)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        HdrRowIndx += 2
        With oSheet.Range("A" & HdrRowIndx, "A" & HdrRowIndx).Resize(, DGV.ColumnCount)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "STOCK LEDGER DATE FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        End With
        HdrRowIndx += 2
        For ClIndx = 0 To DGV.ColumnCount - 1
            oSheet.Cells.Item(HdrRowIndx, ClIndx + 1).value = DGV.Columns(ClIndx).HeaderText
            oSheet.Cells.Item(HdrRowIndx, ClIndx + 1).font.bold = True
            oSheet.Cells.Item(HdrRowIndx, ClIndx + 1).Interior.ColorIndex = 36
        Next
        HdrRowIndx += 1
        Dim ColIndx As Integer = 0, GrandTotalIndex As Integer = 0
        With DGV
            For RwIndx = 0 To .RowCount - 1
                If .Rows(RwIndx).Visible = True Then
                    For ClIndx = 0 To .ColumnCount - 1
                        oSheet.Cells(ColIndx + HdrRowIndx, ClIndx + 1).value = Trim(.Item(ClIndx, RwIndx).Value)
                    Next
                    ColIndx = ColIndx + 1
                End If
            Next
        End With
        ' The border is fixed at columns A to I, with the same ColIndx + 1 row count as the
        ' single-item export.
        oRange = oSheet.Range("A" & (HdrRowIndx - 1), "I" & (HdrRowIndx - 1)).Resize(ColIndx + 1)
        oRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        oRange = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount)
        oRange.EntireColumn.AutoFit()
        oExcel.UserControl = True
        oExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        oRange = Nothing
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        ' The ItemMaster dialog opens modally only when the current user holds the "RView" right
        ' for that form's name. Otherwise a message is shown and nothing opens.
        If GeneralSetting.HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' GetItemData runs before either branch, so both the per-item and group loaders see its
        ' result.
        GetItemData()
        If CheckEdit2.Checked = False Then
            ' With the checkbox cleared, the single-stock setting chooses between the two per-item
            ' loaders, and the result shows in DataGridView1.
            If GeneralSetting.IsSingleStkSystem = True Then
                Call LoadSingleItemTrack()
            Else
                Call LoadItemTrack()
            End If

            DataGridView2.Visible = False
            DataGridView1.Visible = True
        ElseIf CheckEdit2.Checked = True Then
            DataGridView2.Visible = True
            ' DataGridView2 takes DataGridView1's size and position before loading, so the group
            ' view replaces the item view in place.
            DataGridView2.Size = DataGridView1.Size
            DataGridView2.Location = DataGridView1.Location
            Call LoadGroupwiseItemTrack()
            DataGridView1.Visible = False
        End If
    End Sub
End Class
