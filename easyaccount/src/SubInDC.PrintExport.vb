' Builds printed and Excel reports of the job-work inward DC list in DataGridView3, and handles
' keyboard entry for the item lines of DataGridView1. Printing takes two steps. PrintLedgerBook
' joins DayBookHeader, the grid rows and DayBookFooter into fixed-width pages in TextBox1 and
' shows GroupControl4 as a preview. A second call while the preview is visible writes that text to
' a temp file and sends it to the print command. ExportExcel rebuilds the report as an Excel
' worksheet over COM, and the toolbar handlers check HaveRight before printing or exporting. The
' entry handlers fill cells of DataGridView1's current row from lookup grids and editors, then
' move focus to the next cell.
Imports easyaccount.EasyaccountDataSet
Imports easyaccount.EasyaccountDataSetTableAdapters
Imports DevExpress.XtraEditors
Imports easyaccount.CompSetModule
Imports System.IO

Partial Public Class SubInDC
    Inherits System.Windows.Forms.Form

    Private Sub PrintLedgerBook()
        ' Any runtime error is skipped and execution resumes at the next statement, so the
        ' explicit Err.Number checks further down are the only place errors surface.
        On Error Resume Next
        Dim TotRowNo, j As Integer
        Dim PgNumber As Integer
        Dim DayBook As String = ""
        Dim TotalDrAmount, TotalCrAmount As Decimal
        Dim i As Integer = 0
        TotalDrAmount = 0 : TotalCrAmount = 0
        ' With 48 grid rows the Else branch gives ((48 - 1) \ 47) + 1 = 2 pages: rows 0 to 46 on
        ' page 1 and row 47 alone on page 2.
        TotRowNo = 47
        ' Each page holds TotRowNo rows, so the count is rounded up. For example, 94 rows
        ' are an exact multiple of 47, so there are 2 pages.
        If DataGridView3.RowCount Mod TotRowNo = 0 Then
            i = DataGridView3.RowCount \ TotRowNo
        Else
            i = ((DataGridView3.RowCount - 1) \ TotRowNo) + 1
        End If
        j = 0

        ' With no grid rows the count comes out 0; forcing 1 still prints a header and a
        ' footer.
        If i = 0 Then i = 1
        For PgNumber = 1 To i
            DayBook = DayBook & DayBookHeader(PgNumber)
            With DataGridView3
                ' Each page takes up to 47 lines (0 to 46). j is not reset, so each page continues
                ' from the row where the previous page stopped.
                For RowIdx = 0 To TotRowNo - 1
                    ' Each of the six grid columns is passed to FT with its own number (11, 8, 30,
                    ' 8, 10, 12), and an empty cell calls FT with just that number. The column
                    ' order here matches the captions written by DayBookHeader.
                    If Trim(.Item(0, j).Value) <> "" Then
                        DayBook = DayBook & FT(1, Trim(.Item(0, j).Value), 11)
                    Else
                        DayBook = DayBook & FT(11)
                    End If
                    If Trim(.Item(1, j).Value) <> "" Then
                        DayBook = DayBook & FT(1, Trim(.Item(1, j).Value), 8)
                    Else
                        DayBook = DayBook & FT(8)
                    End If
                    If Trim(.Item(2, j).Value) <> "" Then
                        DayBook = DayBook & FT(1, Trim(.Item(2, j).Value), 30)
                    Else
                        DayBook = DayBook & FT(30)
                    End If
                    If Trim(.Item(3, j).Value) <> "" Then
                        DayBook = DayBook & FT(1, Trim(.Item(3, j).Value), 8)
                    Else
                        DayBook = DayBook & FT(8)
                    End If
                    If Trim(.Item(4, j).Value) <> "" Then
                        DayBook = DayBook & FT(1, Trim(.Item(4, j).Value), 10)
                    Else
                        DayBook = DayBook & FT(10)
                    End If
                    If Trim(.Item(5, j).Value) <> "" Then
                        DayBook = DayBook & FT(1, Trim(.Item(5, j).Value), 12)
                    Else
                        DayBook = DayBook & FT(12)
                    End If
                    DayBook = DayBook & vbNewLine
                    ' Reaching the last grid row ends the page early, so the final page can hold
                    ' fewer than 47 lines while j stays on that row.
                    If j = .RowCount - 1 Then
                        Exit For
                    Else
                        j = j + 1
                    End If
                Next RowIdx
            End With
            ' Only the last page gets DayBookFooter(True, ...). Every earlier page gets the False
            ' form, so the two footers differ in the character used for the closing line.
            If PgNumber = i Then
                DayBook = DayBook & DayBookFooter(True, TotalDrAmount, TotalCrAmount)
            Else
                DayBook = DayBook & DayBookFooter(False, TotalDrAmount, TotalCrAmount)
            End If
        Next PgNumber
        TextBox1.Text = DayBook
        ' The first call only shows the preview. Printing happens when the method runs again while
        ' GroupControl4 is still visible, and SimpleButton3 hides it to restart the cycle.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            ' Clearing first keeps an error swallowed earlier in the method from being reported as
            ' a failure to open the file.
            Err.Clear()
            Dim sw As New StreamWriter(PrintFile)
            If Err.Number <> 0 Then MsgBox(Err.Description) : Exit Sub
            sw.WriteLine(TextBox1.Text)
            sw.Close()
            ' This second check catches errors raised by WriteLine or Close, which Resume Next
            ' would otherwise pass over silently.
            If Err.Number <> 0 Then MsgBox(Err.Description) : Exit Sub
            ' cmd.exe runs the print command on the temp file in a hidden window. The process is
            ' started without waiting, so the method returns before printing finishes.
            Dim prc As New Process()
            prc.StartInfo.FileName = "cmd.exe"
            prc.StartInfo.Arguments = "/c print """ & PrintFile & """"
            prc.StartInfo.UseShellExecute = False
            prc.StartInfo.ErrorDialog = False
            prc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            prc.Start()

        End If
    End Sub
    ''' <summary>
    ''' Returns the page header text: a blank line, the upper-cased company name between control
    ''' characters, the company address, the report title with the date range from DateEdit2 to
    ''' DateEdit6, the page number, and the column captions between two Replicate lines.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Header As String = ""
        Dim PgStr As String
        Dim Heading As String

        Header = Header & vbNewLine
        Heading = Chr(14) & UCase(MyCompanyName) & Chr(18)
        Header = Header & FT(2, Heading, 80) & vbNewLine
        Header = Header & FT(2, CurBalance.GetCompanyAddress, 80) & vbNewLine
        Header = Header & vbNewLine
        Heading = "JOB WORK INWARD DC Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        PgStr = "Page No : " & PgNumber
        ' The space count is 80 minus the title and page-label lengths, so the page label ends at
        ' column 80. For example, a 69-character title with "Page No : 3" (11 characters) leaves 0
        ' spaces. The title line is wrapped in ESC "E" … ESC "F" sequences.
        Header = Header & Chr(27) & "E" & Heading & CurBalance.Replicate(" ", 80 - (Heading.Length + PgStr.Length)) & PgStr & Chr(27) & "F" & vbNewLine
        Header = Header & CurBalance.Replicate("-", 80) & vbNewLine
        ' Caption gaps of 4, 3, 17, 2 and 2 spaces are tuned by hand. If a column's number in
        ' PrintLedgerBook changes, these gaps must change with it.
        Header = Header & "DC.DATE" & CurBalance.Replicate(" ", 4) & "DC NO" & CurBalance.Replicate(" ", 3) & "CONTRACTOR NAME" & CurBalance.Replicate(" ", 17) & "IS BILLED" & CurBalance.Replicate(" ", 2) & "BILL NO" & CurBalance.Replicate(" ", 2) & "BILL DATE" & vbNewLine
        Header = Header & CurBalance.Replicate("-", 80) & vbNewLine
        Return Header
    End Function

    ''' <summary>
    ''' DrTot and CrTot are accepted but not read. The only output is the closing line: "-" after a
    ''' normal page, "=" after the last.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Footer As String = ""
        If IsLastPage = False Then
            Footer = Footer & CurBalance.Replicate("-", 80) & vbNewLine
        Else
            Footer = Footer & CurBalance.Replicate("=", 80) & vbNewLine
        End If
        Return Footer
    End Function

    ''' <summary>
    ''' Writes the company name on row 1, the title on row 3, captions on row 5 and grid data from
    ''' row 6. The last grid column is left out of the sheet throughout.
    ''' </summary>
    Private Sub ExportExcel()
        Dim RowIDX, ColIDX As Integer
        ColIDX = 0 : RowIDX = 0
        Dim Xlapp As Microsoft.Office.Interop.Excel.Application
        Dim Xlbook As Microsoft.Office.Interop.Excel.Workbook
        Dim XlSht As Microsoft.Office.Interop.Excel.Worksheet
        Dim Xlrange As Microsoft.Office.Interop.Excel.Range
        ' Excel is created late-bound and made visible right away, so the user watches the sheet
        ' being filled.
        Xlapp = CreateObject("Excel.Application")
        Xlapp.visible = True
        Xlbook = Xlapp.Workbooks.Add
        XlSht = Xlbook.ActiveSheet
        Dim i As Integer = 1 'For Statndart Customer Format
        With XlSht
            ' Resize(, ColumnCount - 1) widens the single cell to one column per exported grid
            ' column. For example, a 7-column grid gives A1:F1, which is then merged for the
            ' heading.
            Xlrange = .Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
            With Xlrange
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = MyCompanyName
            End With
            i = i + 2
            Xlrange = .Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
            With Xlrange
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = "JOB WORK INWARD DC Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
            End With
            i = i + 2
            Xlrange = .Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
            With Xlrange
                .Font.Bold = True
                .Interior.ColorIndex = 36
            End With
            ' Stops at ColumnCount - 2 to match the data loop below, so captions and data cover
            ' the same columns.
            For ColIDX = 0 To DataGridView3.ColumnCount - 2
                .Cells(i, ColIDX + 1).value = DataGridView3.Columns(ColIDX).HeaderText
            Next ColIDX
            i = i + 1
            With DataGridView3
                For RowIDX = 0 To .RowCount - 1
                    For ColIDX = 0 To .ColumnCount - 2
                        ' RowIDX + i places grid row 0 on sheet row 6 when i is 6 after the
                        ' caption row. Values are trimmed before being written.
                        XlSht.Cells(RowIDX + i, ColIDX + 1).value = Trim(DataGridView3.Item(ColIDX, RowIDX).Value)
                    Next ColIDX
                Next RowIDX
            End With
            ' After the loop RowIDX equals RowCount, so the border covers the header row and every
            ' data row. For example, 10 grid rows put the header on row 5 and
            ' data on rows 6–15, and the border spans rows 5–15. The border always spans columns A
            ' to F, whatever the column count.
            Xlrange = .Range("A" & i - 1, "F" & i - 1).Resize(RowIDX + 1)
            Xlrange.Borders.Weight = 2 'xlThin
            ' Applies the "0.00" number format to cells D2 and E2.
            Xlrange = .Range("E2", "D2")
            Xlrange.NumberFormat = "0.00"

            ' AutoFit is applied to every exported column, widths included, after all values are
            ' in place.
            Xlrange = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            Xlrange.EntireColumn.AutoFit()

            ' UserControl keeps Excel open under the user's control once these references are
            ' released below. The window is then minimized.
            Xlapp.UserControl = True
            Xlapp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        End With

        Xlrange = Nothing
        XlSht = Nothing
        Xlbook = Nothing
        Xlapp = Nothing
    End Sub

    ''' <summary>
    ''' Saves the preview text to a .txt file the user picks. The suggested name is the form name
    ''' plus today's date as ddMMyyyy. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim FileName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FileName = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file handle is released even when Write
            ' throws.
            If Not sw Is Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Hides the print preview before reloading, so the next print call builds a fresh preview
    ''' rather than printing.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        GroupControl4.Visible = False
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the "RPrint" right for this form. Without it the user gets a message and
        ' nothing is built.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Each click advances the two-step cycle in PrintLedgerBook: the first click previews, the
        ' next one prints.
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Excel export is gated separately by the "RExcel" right.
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

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the order lookup grid and fills it with finish-item orders for the current company,
    ''' year and ContractorID. When text is present, the fill is filtered by that text as an
    ''' integer. Non-numeric text makes CInt throw inside the Try, and the message box shows the
    ''' error.
    ''' </summary>
    Private Sub TextEdit15_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit15.GotFocus
        DGVItemMaster.Visible = True
        If Trim(TextEdit15.Text) = "" Then
            Try
                Me.TASubOrderFinishItem.FillByOrderNo(Me.EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TASubOrderFinishItem.FillByOrderNoLike(Me.EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID, CInt(TextEdit15.Text))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Repeats the GotFocus lookup on every keystroke, so the order list follows the typed order
    ''' number.
    ''' </summary>
    Private Sub TextEdit15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit15.TextChanged
        DGVItemMaster.Visible = True
        If Trim(TextEdit15.Text) = "" Then
            Try
                Me.TASubOrderFinishItem.FillByOrderNo(Me.EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TASubOrderFinishItem.FillByOrderNoLike(Me.EasyaccountDataSet1.SubOrderFinishItem, MyCompanyID, CurAcYear, ContractorID, CInt(TextEdit15.Text))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        ' Arrow keys move focus into the lookup list only when it has rows; otherwise focus stays
        ' in the text box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
                ItemMasterGridIDX = 1
            Else
                TextEdit15.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab with an empty box means the user may be finished. The question is asked
            ' only when DataGridView1 has more than one row.
            If Trim(TextEdit15.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Select Case MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                        Case MsgBoxResult.Yes
                            ' Yes removes the current row, which is the unfinished entry line,
                            ' then leaves the grid with no current cell and hides the lookup.
                            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                            DataGridView1.CurrentCell = Nothing
                            TextEdit10.Focus()
                            DGVItemMaster.Visible = False
                        Case Else
                            TextEdit15.Focus()
                            Exit Sub
                    End Select
                Else
                    TextEdit15.Focus()
                    Exit Sub
                End If
            Else
                ' A non-empty entry takes the selected lookup row's order number and order id into
                ' the current line of DataGridView1, then moves to that line's item code cell.
                If DGVItemMaster.RowCount > 0 Then
                    With DGVItemMaster
                        TextEdit15.Text = .Item("ordernocol1", .CurrentRow.Index).Value
                        DataGridView1.Item("ordernocol", DataGridView1.CurrentRow.Index).Value = .Item("ordernocol1", .CurrentRow.Index).Value
                        DataGridView1.Item("orderidcol", DataGridView1.CurrentRow.Index).Value = .Item("orderidcol1", .CurrentRow.Index).Value
                    End With
                    With DataGridView1
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index)
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no matching order the message stays in the status label and Timer1 is
                    ' enabled. Focus returns to the box until a valid order is chosen.
                    ToolStripStatusLabel1.Text = "Please Select JOB WORK ORDER NUMBER..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select JOB WORK ORDER NUMBER..!!", "ORDER NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    TextEdit15.Focus()
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current line only while more than one row exists, so at least one row always
    ''' remains. Serial numbers are then rebuilt.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo L0
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
' Any error in the delete or renumbering lands here and is shown as its number and description.
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    Private Sub ArrangeGridSlNo()
        Dim Idx As Integer
        With DataGridView1
            For Idx = 0 To .RowCount - 1
                .Item("slnocol", Idx).Value = Idx + 1
            Next Idx
        End With
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to an event with AddHandler. On an
    ''' empty grid it adds the first line with a zero old item id, a zero godown id and a blank
    ''' godown name, then goes to its order number cell.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .RowCount = 0 Then
                    .Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                    .Item("slnocol", 0).Value = .CurrentRow.Index + 1
                    .Item("godidcol", 0).Value = 0
                    .Item("godnamecol", 0).Value = ""

                End If
                .CurrentCell = .Item("ordernocol", 0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' A negative damage quantity is rejected and keeps focus here. Val turns non-numeric text into
    ''' 0, which passes the check.
    ''' </summary>
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit16.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DAMAGE QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DAMAGE QUANTITY..!!", MsgBoxStyle.Information, "OK QUANTITY..?!")
                TextEdit16.Focus()
            Else
                With DataGridView1
                    ' "Multiple" items go on to choose a damage unit without storing the quantity
                    ' here. "Single" items store the typed quantity and skip straight to the
                    ' completion cell. Any other unit type leaves the row unchanged.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("damageunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .Item("damageqtycol", .CurrentRow.Index).Value = TextEdit16.Text
                        .CurrentCell = .Item("ordcompcol", .CurrentRow.Index)
                    End If
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

        End If
    End Sub

    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the chosen unit is the inner unit, the stored damage quantity is cut to a
                ' whole number. Int rounds down, so 2.75 becomes 2.
                If ComboBoxEdit9.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    'convert to int
                    .Item("damageqtycol", .CurrentRow.Index).Value = Int(.Item("damageqtycol", .CurrentRow.Index).Value)

                End If
                .Item("damageunitcol", .CurrentRow.Index).Value = ComboBoxEdit9.Text
                .CurrentCell = .Item("ordcompcol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Stores the check box state in the row's completion cell, hides the check box and returns
    ''' focus to TextEdit10 for the next step.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("ordcompcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                CheckEdit1.Visible = False
                TextEdit10.Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen description into the row, moves to its quantity cell and hides the
    ''' description panel.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("descriptioncol", .CurrentRow.Index).Value = ComboBoxEdit18.Text
                .CurrentCell = .Item("qtyCol", .CurrentRow.Index)
                GroupControl10.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by CurBalance.TCase's result for that character and the
    ''' current text before it reaches the box.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' Shows the godown lookup grid, loading all godowns of the company when the box is empty or
    ''' those matching its text otherwise.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

End Class
