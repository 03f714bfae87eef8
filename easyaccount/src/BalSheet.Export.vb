' Produces the balance sheet outside the form in three ways: text page headers and footers for an
' 80-column printout, a saved or printed text copy, and an Excel workbook built through Office
' interop. Which side goes first is decided by GroupControl2.Left: 0 puts liabilities first, and
' 496 puts assets first in the Excel export. The two grid key handlers let the user drill from a
' row into a LedgerView or GroupView covering CSFromDate up to the date in DateEdit1.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the text block that starts each printed page: a blank line, the company name and
    ''' address, a bold title line with the page number right-aligned, and a column caption row
    ''' between "=" rules. The company name is wrapped in printer control characters. The caption
    ''' row follows the same column order as the on-screen grids.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal LDrTot As Decimal, ByVal LCrTot As Decimal, ByVal ADrTot As Decimal, ByVal ACrTot As Decimal) As String
        Dim REt As String = ""
        Dim Cname As String = Chr(14) + UCase(MyCompanyName) + Chr(18)
        '..First Line
        REt &= vbCrLf
        REt &= FT(2, Cname, 80) + vbCrLf
        REt &= FT(2, GetCompanyAddress, 80) + vbCrLf
        REt &= vbCrLf

        Dim PgStr, MidStr As String
        Const LineSep As Char = "|"
        MidStr = "BALANCE SHEET AS ON DATE OF " + Format(DateEdit1.DateTime, CSDateFormat)
        PgStr = "Page No : " & PgNumber

        ' The padding width is 80 minus both strings' lengths, so the page number ends at column
        ' 80. For example, a 38-character title and "Page No : 3" (11 characters) get 31 spaces
        ' between them. The title sits between escape sequences.
        REt &= Chr(27) + "E" + MidStr + Replicate(" ", 80 - (MidStr.Length + PgStr.Length)) + PgStr + Chr(27) + "F" + vbCrLf

        '..Generate Var Separator Line
        REt &= Replicate("=", 80) + vbCrLf

        '..Generate 2nd Line having Column Captions Alone
        If GroupControl2.Left = 0 Then
            ' The caption strings for the money columns are exactly 17 characters, so their
            ' padding works out to zero. "LEDGER NAME" (11 characters) gets 15 spaces before it
            ' inside the 41-wide name column.
            REt &= LineSep & Replicate(" ", (41 - "LEDGER NAME".Length) / 2) & "LEDGER NAME" & Replicate(" ", (42 - "LEDGER NAME".Length) / 2) & LineSep & _
                 Replicate(" ", (17 - "LIABILITIES    Cr".Length) / 2) + "LIABILITIES    Cr" + Replicate(" ", (17 - "LIABILITIES    Cr".Length) / 2) & _
                 LineSep & Replicate(" ", (17 - "ASSETS         Dr".Length) / 2) + "ASSETS         Dr" + Replicate(" ", (17 - "ASSETS         Dr".Length) / 2) & LineSep & vbCrLf
            REt &= Replicate("=", 80) + vbCrLf
        Else
            REt &= LineSep & Replicate(" ", (41 - "LEDGER NAME".Length) / 2) & "LEDGER NAME" & Replicate(" ", (42 - "LEDGER NAME".Length) / 2) & _
            LineSep & Replicate(" ", (17 - "ASSETS         Dr".Length) / 2) + "ASSETS         Dr" + Replicate(" ", (17 - "ASSETS         Dr".Length) / 2) & LineSep & _
            Replicate(" ", (17 - "LIABILITIES    Cr".Length) / 2) + "LIABILITIES    Cr" + Replicate(" ", (17 - "LIABILITIES    Cr".Length) / 2) & LineSep & vbCrLf
            REt &= Replicate("=", 80) + vbCrLf
        End If
        Return REt
    End Function

    ''' <summary>
    ''' On every page except the last, this returns a dashed rule to close the page. On the last
    ''' page it returns an empty string.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal LDrTot As Decimal, ByVal LCrTot As Decimal, ByVal ADrTot As Decimal, ByVal ACrTot As Decimal) As String
        Dim REt As String = ""
        If Not IsLastPage Then
            REt &= Replicate("-", 80) + vbCrLf
        End If
        Return REt
    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Hides GroupControl1, the panel that holds the text preview.
        GroupControl1.Visible = False
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim p As New System.Diagnostics.Process()
        p.StartInfo.FileName = "cmd.exe"
        ' Prints BLSheet.txt in the temp folder, which must already exist; this handler does not write it. Start
        ' returns without waiting for printing to finish.
        p.StartInfo.Arguments = "/c print """ & Path.Combine(Path.GetTempPath(), "BLSheet.txt") & """"
        p.StartInfo.UseShellExecute = False
        p.StartInfo.ErrorDialog = False
        p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        p.Start()
    End Sub

    ''' <summary>
    ''' Writes the preview text in TextBox1 to a .txt file the user picks. If the dialog is
    ''' cancelled, nothing is written.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        Dim File1 As System.IO.StreamWriter = Nothing
        Dim strFilePath As String = ""
        Try
            With SaveFileDialog1
                .FileName = "BalSheetPrint"
                .Filter = "Text files (*.txt)|*.txt"

                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    strFilePath = SaveFileDialog1.FileName
                    File1 = New System.IO.StreamWriter(SaveFileDialog1.FileName)
                    File1.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            ' Any failure while creating or writing the file is shown to the user and not
            ' rethrown. The Finally block then closes the writer if it was opened.
            MessageBox.Show(ex.Message)
        Finally
            If Not (File1 Is Nothing) Then
                File1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The export needs the "RExcel" right for this form.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        '........For Rights
        If Not HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' The grid shown on the left goes to sheet columns A to D, and the other grid goes to E to
        ' H. If GroupControl2.Left is neither 0 nor 496, nothing is exported.
        If GroupControl2.Left = 0 Then
            ExportExcel(DGVLiabilities, DGVAssets, 1)
        ElseIf GroupControl2.Left = 496 Then
            ExportExcel(DGVAssets, DGVLiabilities, 2)
        End If
    End Sub

    ''' <summary>
    ''' Starts a visible Excel instance with a new workbook. The sheet layout is: row 1 holds the
    ''' company name and row 3 the title, each merged across A to H. Row 5 holds the two section
    ''' captions. Row 6 holds the column headers, and data starts at row 7. From = 1 means DGV1
    ''' holds liabilities; any other value means it holds assets.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV1 As DataGridView, ByVal DGV2 As DataGridView, ByVal From As Byte)
        Dim i, j As Integer
        i = 0
        j = 0
        '.........................

        Dim xlApp As Excel.Application = CreateObject("Excel.Application")
        xlApp.Visible = True
        Dim xlBook As Excel.Workbook
        Dim xlsheet As Excel.Worksheet

        xlBook = xlApp.Workbooks.Add
        xlsheet = xlBook.ActiveSheet
        Dim myrange As Excel.Range
        Dim srow As Integer = 1

        myrange = xlsheet.Range("A" & srow, "A" & srow).Resize(, 8)
        myrange.Font.Bold = True
        myrange.Font.Size = 16
        myrange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        myrange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        myrange.Merge()
        myrange.Value = MyCompanyName
        myrange = Nothing
        srow = srow + 2
        myrange = xlsheet.Range("A" & srow, "A" & srow).Resize(, 8)
        myrange.Font.Bold = True
        myrange.Font.Size = 12
        myrange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        myrange.Merge()
        myrange.Value = "BALANCE SHEET AS ON DATE OF " + Format(DateEdit1.DateTime, CSDateFormat)
        myrange = Nothing

        srow = srow + 2
        myrange = xlsheet.Range("A" & srow, "A" & srow).Resize(, 4)
        myrange.Font.Bold = True
        myrange.Font.Size = 12
        myrange.Merge()
        myrange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        myrange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        myrange.Interior.ColorIndex = 36
        ' The section captions are set in opposite order in the two blocks, so each From value
        ' labels both halves.
        If From = 1 Then
            myrange.Value = "LIABILITIES"
        Else
            myrange.Value = "ASSETS"
        End If
        myrange = Nothing
        Dim myrange1 As Excel.Range
        myrange1 = xlsheet.Range("E" & srow, "E" & srow).Resize(, 4)
        myrange1.Font.Bold = True
        myrange1.Font.Size = 12
        myrange1.Merge()
        myrange1.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        myrange1.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        myrange1.Interior.ColorIndex = 36
        If From = 2 Then
            myrange1.Value = "LIABILITIES"
        Else
            myrange1.Value = "ASSETS"
        End If
        myrange1 = Nothing
        srow = srow + 1
        ' Only the first ColumnCount - 5 columns of each grid are exported; the last five are left
        ' out. A 9-column grid gives 4 sheet columns, filling A to D. The right-hand block is
        ' offset by 4, so it starts at E.
        For j = 0 To DGV1.ColumnCount - 6
            xlsheet.Cells(srow, j + 1).value = DGV1.Columns(j).HeaderText
            xlsheet.Cells(srow, j + 1).font.bold = True
            xlsheet.Cells(srow, j + 1).Interior.ColorIndex = 36
        Next
        For j = 0 To DGV2.ColumnCount - 6
            xlsheet.Cells(srow, j + 5).value = DGV2.Columns(j).HeaderText
            xlsheet.Cells(srow, j + 5).font.bold = True
            xlsheet.Cells(srow, j + 5).Interior.ColorIndex = 36
        Next
        srow = srow + 1
        With DGV1
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 6
                    ' Each cell is written as trimmed text.
                    xlsheet.Cells(i + srow, j + 1).value = Trim(CStr(.Item(j, i).Value))
                    ' The last row of each grid is bolded and shaded with the same colour index as
                    ' the captions.
                    If i = .RowCount - 1 Then
                        xlsheet.Cells(i + srow, j + 1).font.bold = True
                        xlsheet.Cells(i + srow, j + 1).Interior.ColorIndex = 36
                    End If
                Next
            Next
        End With

        With DGV2
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 6
                    xlsheet.Cells(i + srow, j + 5).value = Trim(CStr(.Item(j, i).Value))
                    If i = .RowCount - 1 Then
                        xlsheet.Cells(i + srow, j + 5).font.bold = True
                        xlsheet.Cells(i + srow, j + 5).Interior.ColorIndex = 36
                    End If
                Next
            Next
        End With

        ' i is set to the larger grid row count, so the block starts at the caption row and
        ' spans i + 1 rows. With 10 rows that is rows 6 to 16.
        i = Math.Max(DGV1.RowCount, DGV2.RowCount)
        ' The border block spans the header row plus i data rows. B to D and F to H get the
        ' two-decimal format over one row more than that.
        myrange = xlsheet.Range("A" & srow - 1, "H" & srow - 1).Resize(i + 1)
        myrange.Borders.Weight = Excel.XlBorderWeight.xlThin
        myrange = xlsheet.Range("B" & srow - 1, "D" & srow - 1).Resize(i + 2)
        myrange.NumberFormat = "0.00"
        myrange = xlsheet.Range("F" & srow - 1, "H" & srow - 1).Resize(i + 2)
        myrange.NumberFormat = "0.00"
        ' Autofitting the entire columns A to H sizes them to the longest text in each column,
        ' including the merged title rows.
        myrange = xlsheet.Range("A1", "A1").Resize(, 8)

        myrange.EntireColumn.AutoFit()
        ' UserControl leaves the Excel instance open for the user after this method ends. It is
        ' shown minimized.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMinimized


        ' Only the local references are cleared here. The workbook stays open in Excel.
        myrange = Nothing
        xlsheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
    End Sub

    ''' <summary>
    ''' Enter or Tab on a liabilities row opens a drill-down form. A ledger row (lisledgerrowcol
    ''' true) opens a LedgerView for lledgeridcol. Any other row opens a GroupView for its group ID.
    ''' </summary>
    Private Sub DGVLiabilities_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVLiabilities.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVLiabilities
                Dim lvLedger As easyaccount.LedgerView
                Dim lvGroup As easyaccount.GroupView
                If .CurrentRow Is Nothing Then Exit Sub
                ' A ledger row whose ID is 0 or less still marks the key handled but opens
                ' nothing.
                If CBool(.Item("lisledgerrowcol", .CurrentRow.Index).Value) = True Then
                    e.Handled = True
                    If CInt(.Item("lledgeridcol", .CurrentRow.Index).Value) > 0 Then
                        lvLedger = New LedgerView
                        ' The drill-down covers the same span as the balance sheet: from
                        ' CSFromDate to the date in DateEdit1.
                        lvLedger.LoadFromBLPL(CInt(.Item("lledgeridcol", .CurrentRow.Index).Value), CSFromDate, DateEdit1.DateTime)
                        lvLedger.Show()
                    End If
                ElseIf CInt(.Item("LGroupIDCol", .CurrentRow.Index).Value) > 0 Then
                    e.Handled = True
                    lvGroup = New GroupView
                    lvGroup.LoadFromBLPL(CInt(.Item("lGroupIDCol", .CurrentRow.Index).Value), CSFromDate, DateEdit1.DateTime)
                    lvGroup.Show()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the liabilities handler but reads the "a"-prefixed columns of DGVAssets.
    ''' </summary>
    Private Sub DGVAssets_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVAssets.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVAssets
                Dim lvLedger As easyaccount.LedgerView
                Dim lvGroup As easyaccount.GroupView
                If .CurrentRow Is Nothing Then Exit Sub
                If CBool(.Item("aisledgerrowcol", .CurrentRow.Index).Value) = True Then
                    e.Handled = True
                    ' As with liabilities, a ledger row with a non-positive ID consumes the key
                    ' without opening a view.
                    If CInt(.Item("aledgeridcol", .CurrentRow.Index).Value) > 0 Then
                        lvLedger = New LedgerView
                        lvLedger.LoadFromBLPL(CInt(.Item("aledgeridcol", .CurrentRow.Index).Value), CSFromDate, DateEdit1.DateTime)
                        lvLedger.Show()
                    End If
                ElseIf CInt(.Item("aGroupIDCol", .CurrentRow.Index).Value) > 0 Then
                    e.Handled = True
                    lvGroup = New GroupView
                    lvGroup.LoadFromBLPL(CInt(.Item("aGroupIDCol", .CurrentRow.Index).Value), CSFromDate, DateEdit1.DateTime)
                    lvGroup.Show()
                End If
            End With
        End If
    End Sub
End Class
