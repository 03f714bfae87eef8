' Exports the trading and profit & loss statement shown in two grids to a new, visible Excel
' workbook. One grid goes in columns A–C and the other in D–F, under a company name and period
' heading. The toolbar handler checks the user's "RExcel" right and reads which side the expense
' grid is on from GroupControl3's left edge. It then passes the grids in screen order with a side
' flag. The menu handler swaps the two group boxes between x = 0 and x = 472, which is the state
' the export reads.
Imports Microsoft.Office.Interop
Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' From picks the block headings: 1 puts EXPENDITURE over DGV1's block in A–C and INCOME over
    ''' D–F, and 2 reverses them. Any other value labels both blocks INCOME.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV1 As System.Windows.Forms.DataGridView, ByVal DGV2 As System.Windows.Forms.DataGridView, ByVal From As Byte)
        Dim intI As Integer = 0
        Dim intJ As Integer = 0

        Dim rng As Excel.Range

        Dim XlsApp As Excel.Application = CreateObject("Excel.Application")
        XlsApp.Visible = True

        Dim myWb As Excel.Workbook = XlsApp.Workbooks.Add
        Dim myWs As Excel.Worksheet = myWb.ActiveSheet

        ' Line tracks the current sheet row: title on row 1, period on row 3, block headings on
        ' row 5, column headers on row 6 and data from row 7.
        Dim Line As Integer = 1
        With myWs.Range("A" & Line, "A" & Line).Resize(, 6)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        Line += 2
        With myWs.Range("A" & Line, "A" & Line).Resize(, 6)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = "TRADING and PROFIT & LOSS ACCOUNT FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        End With
        Line += 2


        '-------------------------------------------

        With myWs.Range("A" & Line, "A" & Line).Resize(, 3)
            .Font.Bold = True
            .Font.Size = 12
            .Merge()
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Borders.Weight = 2
            .Interior.ColorIndex = 36
            If From = 1 Then
                .Value = "EXPENDITURE"
            Else
                .Value = "INCOME"
            End If
        End With
        '-------------------------------------------
        With myWs.Range("D" & Line, "D" & Line).Resize(, 3)
            .Font.Bold = True
            .Font.Size = 12
            .Merge()
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Borders.Weight = 2
            .Interior.ColorIndex = 36
            If From = 2 Then
                .Value = "EXPENDITURE"
            Else
                .Value = "INCOME"
            End If
        End With
        Line += 1
        '-------------------------------------------
        For intI = 0 To DGV1.ColumnCount - 4
            myWs.Cells(Line, intI + 1).value = DGV1.Columns(intI).HeaderText
            myWs.Cells(Line, intI + 1).font.bold = True
            myWs.Cells(Line, intI + 1).Interior.ColorIndex = 36
        Next
        For intI = 0 To DGV2.ColumnCount - 4
            myWs.Cells(Line, intI + 4).value = DGV2.Columns(intI).HeaderText
            myWs.Cells(Line, intI + 4).font.bold = True
            myWs.Cells(Line, intI + 4).Interior.ColorIndex = 36
        Next

        '----------------------------------------------

        '-------------------------------------------
        Line += 1
        ' Both grids start on the same sheet row, so row i of DGV1 and row i of DGV2 share a line.
        ' Each cell value passes through Trim, so it is written as text.
        With DGV1
            For intI = 0 To .RowCount - 1
                For intJ = 0 To .ColumnCount - 4
                    myWs.Cells(intI + Line, intJ + 1).value = Trim(.Item(intJ, intI).Value)
                Next
            Next
        End With
        '-------------------------------------------
        With DGV2
            For intI = 0 To .RowCount - 1
                For intJ = 0 To .ColumnCount - 4
                    myWs.Cells(intI + Line, intJ + 4).value = Trim(.Item(intJ, intI).Value)
                Next
            Next
        End With
        '-------------------------------------------

        intI = Math.Max(DGV1.RowCount, DGV2.RowCount)
        ' The range starts at the header row and spans the longer list plus one row. For 10 and 7
        ' rows, that is rows 6-16.
        rng = myWs.Range("A" & Line - 1, "F" & Line - 1).Resize(intI + 1)
        rng.Borders.Weight = 2
        ' The number formats cover one row more than the bordered range. For 10 and 7 grid rows
        ' that is rows 6–17, against borders on rows 6–16.
        rng = myWs.Range("B" & Line - 1, "C" & Line - 1).Resize(intI + 2)
        rng.NumberFormat = "0.00"
        rng = myWs.Range("E" & Line - 1, "F" & Line - 1).Resize(intI + 2)
        rng.NumberFormat = "0.00"

        '-------------------------------------------
        rng = myWs.Range("A1", "A1").Resize(, 6)
        rng.EntireColumn.AutoFit()
        ' UserControl = True hands the instance to the user, so Excel stays open after the
        ' references below are released.
        XlsApp.UserControl = True
        XlsApp.WindowState = Excel.XlWindowState.xlMinimized
        '-----------------------------------------------------------------------------------------
        rng = Nothing
        myWs = Nothing
        myWb = Nothing
        XlsApp = Nothing
        '-----------------------------------------------------------------------------------------
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Users without the "RExcel" right on this form get a message, and no workbook is created.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If


        ' The expense grid's position decides the argument order. At x = 0 it is exported in A–C
        ' with From 1; at x = 472 the income grid goes first with From 2. Any other position
        ' exports nothing.
        If GroupControl3.Left = 0 Then
            ExportExcel(DGVExpense, DGVIncome, 1) 'Export DGV1
        ElseIf GroupControl3.Left = 472 Then
            ExportExcel(DGVIncome, DGVExpense, 2) 'Export DGV1
        End If
    End Sub
    ''' <summary>
    ''' Swaps the two group boxes between the left (x = 0) and right (x = 472) slots on row y = 49.
    ''' ToolStripButton5_Click depends on these exact offsets.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If GroupControl3.Left = 0 Then 'Exp Left
            GroupControl3.Location = New Point(472, 49)
            GroupControl4.Location = New Point(0, 49)
        ElseIf GroupControl3.Left = 472 Then
            GroupControl3.Location = New Point(0, 49)
            GroupControl4.Location = New Point(472, 49)
        End If
    End Sub

End Class
