' Exports the trial balance grid into a new, visible Excel workbook through COM interop: a company
' heading, a dated title, a shaded header row, every visible grid row, and then TOTAL and
' DIFFERENCE rows taken from four labels on the form. Only the first ColumnCount - 3 grid columns
' are written. XRW acts as a running row cursor and CNT counts the data rows actually written. The
' border, alignment and number-format ranges are all computed from those two values, so inserting
' or removing a row changes every later range.
Imports Microsoft.Office.Interop
Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim xlapp As Excel.Application = CreateObject("Excel.Application")
        Dim xlwor As Excel.Workbook
        Dim xlwos As Excel.Worksheet
        Dim xlRange As Excel.Range
        xlapp.Visible = True

        xlwor = xlapp.Workbooks.Add
        xlwos = xlwor.ActiveSheet


        Dim cnt As Integer
        Dim i As Integer
        Dim j As Integer


        'Company Name 

        Dim XRW As Integer
        XRW = 1

        ' The heading is merged across as many columns as are exported. For example, a grid with 8
        ' columns gives 5 columns, A to E.
        xlRange = xlwos.Range("A" & XRW, "A" & XRW).Resize(, DGV.ColumnCount - 3)
        With xlRange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        XRW = XRW + 2
        xlRange = xlwos.Range("A" & XRW, "A" & XRW).Resize(, DGV.ColumnCount - 3)
        With xlRange
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "TRIAL BALANCE AS ON DATE : " & Format(Me.DateEdit1.DateTime, CSDateFormat)
        End With

        XRW = XRW + 2
        xlRange = xlwos.Range("A" & XRW, "A" & XRW).Resize(, DGV.ColumnCount - 3)
        With xlRange
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        ' The header goes on row 5. The loop bound ColumnCount - 4 is inclusive, so it writes the
        ' same ColumnCount - 3 columns as the merged headings.
        For i = 0 To DGV.ColumnCount - 4
            xlwos.Cells(XRW, i + 1).value = DGV.Columns.Item(i).HeaderText
        Next

        XRW = XRW + 1
        CNT = 0

        With DGV
            For i = 0 To .RowCount - 1
                ' Hidden rows, such as those removed by a filter, are skipped without leaving a
                ' gap, because CNT advances only when a row is written.
                If .Rows.Item(i).Visible = True Then
                    For j = 0 To .ColumnCount - 4
                        xlwos.Cells(CNT + XRW, j + 1).value = Trim(CStr(.Item(j, i).Value))

                    Next
                    CNT = CNT + 1
                End If


            Next
        End With

        ' This range starts at the header row (XRW - 1) and runs CNT + 4 rows, ending on the
        ' DIFFERENCE row. For example, with CNT = 3, data sits in rows 6 to 8, row 9 stays blank,
        ' TOTAL is row 10 and DIFFERENCE is row 11, so the borders cover A5:E11.
        xlRange = xlwos.Range("A" & XRW - 1, "E" & XRW - 1).Resize(CNT + 4)
        xlRange.Borders.Weight = 2
        xlRange = xlwos.Range("B" & XRW - 1, "C" & XRW - 1).Resize(CNT + 2)
        xlRange.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


        ' This skips a row, leaving one blank row between the last data row and TOTAL.
        XRW = XRW + 1

        With xlwos.Cells(CNT + XRW, 1)
            .value = "TOTAL..."
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            .Font.Bold = True
        End With

        ' The mode flag decides which label fills column 4 and which fills column 5. The two
        ' columns are swapped when UseCrDrInEntries is set. Only positive values are written, so a
        ' zero or negative label leaves its cell blank. CDec throws if a label's text is not
        ' numeric.
        If UseCrDrInEntries = False Then
            If CDec(Label1.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 4).value = Format(CDec(Label1.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 4).font.bold = True
            End If
            If CDec(Label2.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 5).value = Format(CDec(Label2.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 5).font.bold = True
            End If
            XRW = XRW + 1
            With xlwos.Cells(CNT + XRW, 1)
                .value = "DIFFERENCE..."
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Font.Bold = True
            End With

            If CDec(Label3.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 4).value = Format(CDec(Label3.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 4).font.bold = True
            End If
            If CDec(Label4.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 5).value = Format(CDec(Label4.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 5).font.bold = True
            End If
        Else

            If CDec(Label2.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 4).value = Format(CDec(Label2.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 4).font.bold = True
            End If
            If CDec(Label1.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 5).value = Format(CDec(Label1.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 5).font.bold = True
            End If

            XRW = XRW + 1
            With xlwos.Cells(CNT + XRW, 1)
                .value = "DIFFERENCE..."
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Font.Bold = True
            End With

            If CDec(Label4.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 4).value = Format(CDec(Label4.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 4).font.bold = True
            End If
            If CDec(Label3.Text) > 0 Then
                xlwos.Cells(CNT + XRW, 5).value = Format(CDec(Label3.Text), CSGenDecNos)
                xlwos.Cells(CNT + XRW, 5).font.bold = True
            End If

        End If

        ' XRW now sits two rows past the first data row, so CNT + 3 rows from XRW - 2 end on the
        ' DIFFERENCE row.
        xlRange = xlwos.Range("B" & XRW - 2, "E" & XRW - 2).Resize(CNT + 3)
        xlRange.NumberFormat = "0.00"

        xlRange = xlwos.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        xlRange.EntireColumn.AutoFit()

        ' Handing control to the user keeps Excel open after the references below are dropped, and
        ' the workbook is left minimized.
        xlapp.UserControl = True
        xlapp.WindowState = Excel.XlWindowState.xlMinimized
        xlRange = Nothing
        xlwos = Nothing
        xlwor = Nothing
        xlapp = Nothing
    End Sub

End Class
