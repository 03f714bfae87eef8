' Builds the job-work inward DC listing two ways, as fixed-width printer text and as an Excel
' sheet, and handles row removal, numbering and godown selection in the item grid. DayBookHeader
' and DayBookFooter return text blocks for an 80-column page, and ExportExcel copies DataGridView3
' into a new workbook; both show the period taken from DateEdit2 and DateEdit6. Godown picking
' runs through ComboBoxEdit21 and GodownMastDataGridView. Focusing or typing refills the godown
' table for MyCompanyID, and Enter or Tab writes the chosen godown into the current DataGridView1
' row and moves editing on by the row's unit type. Printing, Excel export and the master screens
' are gated by HaveRight checks.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class JobInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the page header for an 80-column printout: the company name and address centred
    ''' through FT, the report period on the left with the page number pushed to the right edge,
    ''' then the column captions between two dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim HeadTitle As String
        DayBookHeader = ""
        ' The upper-cased company name is wrapped in the printer control characters Chr(14) and
        ' Chr(18), which are part of the string handed to FT for centring.
        HeadTitle = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DayBookHeader = DayBookHeader & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, HeadTitle, 80) & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, GetCompanyAddress(), 80) & vbCrLf

        DayBookHeader = DayBookHeader & vbCrLf
        Dim Center, HeadTitle1 As String
        HeadTitle1 = "JOB WORK INWARD DC Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        Center = "Page No : " & PgNumber
        ' The gap is 80 minus both text lengths, so the page label ends at column 80. A
        ' 60-character title and "Page No : 3" (11 characters) leave 9 spaces. ESC E and ESC F
        ' around the line switch emphasized printing on and off and are added outside that count.
        DayBookHeader = DayBookHeader & Chr(27) & "E" & HeadTitle1 & Replicate(" ", 80 - (HeadTitle1.Length + Center.Length)) & Center & Chr(27) & "F" & vbCrLf

        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf

        DayBookHeader = DayBookHeader & "DC.DATE" & Replicate(" ", 4) & "DC NO" & Replicate(" ", 3) & "Customer NAME" & Replicate(" ", 17) & "IS BILLED" & Replicate(" ", 2) & "BILL NO" & Replicate(" ", 2) & "BILL DATE" & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf

    End Function

    ''' <summary>
    ''' Returns one rule closing a page: dashes while more pages follow and equals signs on the last
    ''' page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If IsLastPage = False Then
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
        Else
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
        End If
    End Function

    ''' <summary>
    ''' Copies DataGridView3 into a new Excel workbook, with the company name on row 1, the period
    ''' title on row 3, the column captions on row 5 and one sheet row per grid row from row 6. The
    ''' grid's last column is not exported, so a 7-column grid fills columns A to F.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim setcel As Microsoft.Office.Interop.Excel.Range
        Dim XlVAlign As Excel.XlVAlign
        Dim XlWindowState As Excel.XlWindowState
        'Start Excel and get Application object 
        Dim oXL As Excel.Application

        ' Excel is started through late binding and made visible at once, so the user sees the
        ' sheet being filled.
        oXL = CreateObject("Excel.Application")
        oXL.Visible = True

        'Get a new workbook. 
        Dim oWB As Excel.Workbook
        oWB = oXL.Workbooks.Add

        'Create heading() 

        Dim oSheet As Excel.Worksheet
        Dim row As Integer = 1
        oSheet = CType(oWB.ActiveSheet, Excel.Worksheet)

        Dim oRangeTitle5 As Excel.Range
        ' Resize keeps row 1 and widens the range to ColumnCount - 1 columns, the number of
        ' exported columns, so the merged title spans the data width.
        oRangeTitle5 = oSheet.Range("A" & row.ToString, "A" & row.ToString).Resize(, DataGridView3.ColumnCount - 1)
        oRangeTitle5.Font.Bold = True
        oRangeTitle5.Font.Size = 16
        XlVAlign = Excel.XlHAlign.xlHAlignCenter
        oRangeTitle5.HorizontalAlignment = XlVAlign
        XlVAlign = Excel.XlVAlign.xlVAlignCenter
        oRangeTitle5.VerticalAlignment = XlVAlign
        oRangeTitle5.Merge()

        oRangeTitle5.Value = MyCompanyName
        oRangeTitle5 = Nothing
        ' Steps of two leave a blank row between the title blocks.
        row = row + 2

        Dim oRangeTitle3 As Excel.Range
        oRangeTitle3 = oSheet.Range("A" & row.ToString, "A" & row.ToString).Resize(, DataGridView3.ColumnCount - 1)
        oRangeTitle3.Font.Bold = True
        oRangeTitle3.Font.Size = 12
        XlVAlign = Excel.XlVAlign.xlVAlignCenter
        oRangeTitle3.VerticalAlignment = XlVAlign
        oRangeTitle3.Merge()
        oRangeTitle3.Value = "JOB WORK INWARD DC Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        oRangeTitle3 = Nothing
        row = row + 2

        Dim oRangeTitle As Excel.Range
        oRangeTitle = oSheet.Range("A" & row.ToString, "A" & row.ToString).Resize(, DataGridView3.ColumnCount - 1)
        oRangeTitle.Font.Bold = True
        ' Bold and a fill colour index mark the caption row. The range reference is dropped before
        ' the captions are written because the formatting stays on the cells.
        oRangeTitle.Interior.ColorIndex = 36
        oRangeTitle = Nothing

        For i = 0 To DataGridView3.ColumnCount - 2
            oSheet.Cells(row, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next
        row = row + 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Grid row 0 lands on sheet row 6, the row after the captions. Trim turns each
                    ' cell value into a string without surrounding spaces before it is written.
                    oSheet.Cells(i + row, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With

        ' After the loop i equals RowCount. With 5 data rows, the bordered block runs from the
        ' heading row through the next 5 rows, in columns A to F only.
        setcel = oSheet.Range("A" & (row - 1), "F" & (row - 1)).Resize(i + 1)
        setcel.Borders.Weight = 2
        setcel = oSheet.Range("E2", "D2")
        setcel.NumberFormat = "0.00"
        setcel = oSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)

        setcel.EntireColumn.AutoFit()
        ' UserControl hands the instance to the user so Excel stays open after the references
        ' below are released; the window is then minimized.
        oXL.UserControl = True
        oXL.WindowState = XlWindowState.xlMinimized

        setcel = Nothing
        oSheet = Nothing
        oWB = Nothing
        oXL = Nothing
    End Sub

    ''' <summary>
    ''' Saves the text of TextBox1 to a .txt file the user picks. The default name is the form name
    ''' followed by today's date as ddMMyyyy. Errors are shown in a message box, and Finally closes
    ''' the writer whether or not Write succeeded.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim MyFile As StreamWriter = Nothing
        'Open SaveFileDialog.
        Dim sFilename As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    sFilename = .FileName
                    MyFile = New StreamWriter(.FileName)
                    MyFile.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If (MyFile IsNot Nothing) Then MyFile.Close()
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Hides GroupControl4 before reloading through LoadGroupData; ToolStripButton11 reloads
        ' without hiding it.
        GroupControl4.Visible = False
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the RPrint right on this form; without it only a message is shown.
        If HaveRight(Me.Name, "RPrint") Then
            PrintLedgerBook()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Export needs the RExcel right on this form.
        If HaveRight(Me.Name, "RExcel") Then
            ExportExcel()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()

    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the selected item row only when more than one row exists, so the grid is never
    ''' emptied, then renumbers the serial column. Any runtime error jumps to L0 and is reported
    ''' with its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo L0
        With DataGridView1
            If .RowCount > 1 AndAlso .CurrentRow.Index >= 0 Then
                .Rows.RemoveAt(.CurrentRow.Index)
                ArrangeGridSlNo()
            End If
        End With
        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Writes 1-based serial numbers into slnocol in row order; after the second of three rows is
    ''' deleted, the remaining two read 1 and 2.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab stores the combo text as the current row's description, moves to the quantity
    ''' cell and hides GroupControl10.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the current combo
        ' text.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab on the DC list loads the entry whose reference sits in dcrefnocol of the
    ''' current row and closes GroupControl7. Marking the key handled keeps the grid from processing
    ''' it further. The null check covers an empty list.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            If DataGridView3.CurrentRow IsNot Nothing Then
                DataReload(DataGridView3.Item("dcrefnocol", DataGridView3.CurrentRow.Index).Value)
            End If
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the godown list and refills EasyaccountDataSet1.GodownMast for the current company. A
    ''' blank combo lists all godowns; otherwise the list holds those matched by the typed text.
    ''' Fill errors are only reported.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down moves focus into the godown list when it has rows; with an empty list focus
        ' stays on the combo.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ' The highlighted list row supplies the godown id and name for the current
                    ' item row, and its name replaces the combo text.
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' Multiple-unit items go on to the unit quantity cell. Single-unit items take
                    ' their quantity from TextEdit20. On the last row a new row is added with
                    ' olditemidcol set to 0 before editing moves to the next row's item code.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .Item("qtycol", .CurrentRow.Index).Value = TextEdit20.Text
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentCell has already moved, so CurrentRow here is the next row.
                        ' Leaving row index 2 as the last of three rows adds a fourth row and
                        ' numbers it 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns, the user is told to create one or turn off multiple
                    ' godowns. The message appears in the status bar, with Timer1 started, and in
                    ' a message box, and focus returns to the combo.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                End If

            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Focus cannot leave the combo while the godown list is empty.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Each master form opens modally and is gated by the RView right of that master form, not
        ' of this one.
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' Same refill as on focus, so the list follows every edit of the combo text.
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub GodownMastDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GodownMastDataGridView.CellContentClick

    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        ' Enter or Tab in the godown list applies the highlighted godown the same way as Enter or
        ' Tab in the combo, but nothing is shown when the list has no rows.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .Item("qtycol", .CurrentRow.Index).Value = TextEdit20.Text
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False

                End If
            End With
        End If
    End Sub

    Private Sub TextEdit20_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.EditValueChanged

    End Sub
End Class
