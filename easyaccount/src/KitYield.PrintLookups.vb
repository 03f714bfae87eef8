' Builds a fixed-width text report of the kit production grid and puts it in TextBox1. It also
' runs the keyboard-driven lookups for employee, input DC and godown. Each lookup works the same
' way: the editor's GotFocus and TextChanged handlers refill a typed dataset table for
' MyCompanyID, using the full list when the text is blank and a Like query otherwise, and show a
' popup grid. Up or Down moves focus into that grid. Return or Tab copies the selected row's
' values into the form and hides the grid. Validating handlers keep focus in the DC and godown
' editors until a usable selection exists. Failed selections write to ToolStripStatusLabel1 and
' enable Timer1.
Imports DevExpress.XtraEditors
Imports System.io
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Walks DataGridView1 from row 0 with one pointer, ptr, that carries across pages. Each page
    ''' is a DayBookHeader, then up to NoOfRow (47) fixed-width lines, then a DayBookFooter. The
    ''' pages are concatenated into one string.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        Dim pages As Integer = 0

        ' From here on, any runtime error, such as a failing cell read, skips only the failing
        ' statement. The report is still produced, possibly with gaps or misaligned lines.
        On Error Resume Next
        Dim ps As String = ""
        Dim NoOfRow As Integer
        NoOfRow = 47
        Dim PgLoop As Integer
        ' The page count uses RowCount - 1 and rounds up. For example, 95 rows gives 94 Mod 47 =
        ' 0, so 2 pages. 96 rows gives 95 \ 47 + 1, so 3 pages.
        If (((DataGridView1.RowCount - 1) Mod NoOfRow) = 0) Then
            pages = (DataGridView1.RowCount - 1) \ NoOfRow
        Else
            pages = (DataGridView1.RowCount - 1) \ NoOfRow + 1
        End If

        Dim ptr As Integer = 0
        For PgLoop = 1 To pages
            ' Every page starts with the company heading and the column titles, and the page
            ' number is passed in.
            ps = ps & DayBookHeader(PgLoop)
            With DataGridView1
                For rwNo = 0 To NoOfRow - 1
                    If (Trim(.Rows(ptr).Cells(0).Value)) <> "" Then
                        ' Each cell is trimmed and checked for blank. The blank branch calls FT
                        ' with only a width, so the line keeps its column positions when a cell is
                        ' empty.
                        ps = ps & GeneralSetting.FT(1, Trim(.Rows(ptr).Cells(0).Value), 6)
                    Else
                        ps = ps & GeneralSetting.FT(6)
                    End If

                    If (Trim(.Rows(ptr).Cells(1).Value)) <> "" Then
                        ps = ps & GeneralSetting.FT(1, Trim(.Rows(ptr).Cells(1).Value), 15)
                    Else
                        ps = ps & GeneralSetting.FT(15)
                    End If

                    If (Trim(.Rows(ptr).Cells(2).Value)) <> "" Then
                        ps = ps & GeneralSetting.FT(1, Trim(.Rows(ptr).Cells(2).Value), 25)
                    Else
                        ps = ps & GeneralSetting.FT(25)
                    End If

                    If (Trim(.Rows(ptr).Cells(3).Value)) <> "" Then
                        ps = ps & GeneralSetting.FT(3, Trim(.Rows(ptr).Cells(3).Value), 5)
                    Else
                        ps = ps & GeneralSetting.FT(5)
                    End If


                    If (Trim(.Rows(ptr).Cells(4).Value)) <> "" Then
                        ' For this column, and for the columns at cells 6 and 8, a leading space
                        ' is added before the value. The filled width is one less than the blank
                        ' width (8 against 9), so both branches span the same characters.
                        ps = ps & " " & GeneralSetting.FT(1, Trim(.Rows(ptr).Cells(4).Value), 8)
                    Else
                        ps = ps & GeneralSetting.FT(9)
                    End If


                    If (Trim(.Rows(ptr).Cells(5).Value)) <> "" Then
                        ps = ps & GeneralSetting.FT(3, Trim(.Rows(ptr).Cells(5).Value), 5)
                    Else
                        ps = ps & GeneralSetting.FT(5)
                    End If


                    If (Trim(.Rows(ptr).Cells(6).Value)) <> "" Then
                        ps = ps & " " & GeneralSetting.FT(1, Trim(.Rows(ptr).Cells(6).Value), 7)
                    Else
                        ps = ps & GeneralSetting.FT(8)
                    End If


                    If (Trim(.Rows(ptr).Cells(7).Value)) <> "" Then
                        ps = ps & GeneralSetting.FT(3, Trim(.Rows(ptr).Cells(7).Value), 5)
                    Else
                        ps = ps & GeneralSetting.FT(5)
                    End If


                    If (Trim(.Rows(ptr).Cells(8).Value)) <> "" Then
                        ps = ps & " " & GeneralSetting.FT(1, Trim(.Rows(ptr).Cells(8).Value), 7)
                    Else
                        ps = ps & GeneralSetting.FT(8)
                    End If

                    ps = ps & vbCrLf
                    ' Leaving the inner loop on the grid's last row stops ptr from indexing past
                    ' the end of the rows.
                    If ptr = .RowCount - 1 Then Exit For
                    ptr += 1
                Next
            End With
            ' Only the final page is closed with an "=" rule. Every earlier page gets a "-" rule.
            If PgLoop = pages Then
                ps = ps & DayBookFooter(True, DrTot, CrTot)
            Else
                ps = ps & DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        ' The whole report is assigned in one go, after all pages are built.
        TextBox1.Text = ps
    End Sub

    ''' <summary>
    ''' Builds the heading block: a blank line, the company name and address each passed to FT with
    ''' width 80, a blank line, the date and page line, and a dashed box around the column titles.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim ps As String
        ps = ""
        Dim compName As String
        ' Control characters are placed around the upper-cased company name.
        compName = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)

        ps = ps & vbCrLf
        ps = ps & GeneralSetting.FT(2, compName, 80) & vbCrLf
        ps = ps & GeneralSetting.FT(2, CurBalance.GetCompanyAddress, 80) & vbCrLf
        ps = ps & vbCrLf
        Dim text1 As String
        Dim text2 As String
        text1 = Format(DateEdit1.DateTime, CSDateFormat) & " PRODUCTION DETAILS..."
        text2 = "Page No : " & PgNumber
        ' The page text is pushed to column 80 by padding with 80 - (Len(text1) + Len(text2))
        ' spaces. For example, a 30-character text1 and "Page No : 2" (11 characters) give 39
        ' spaces. The line is also wrapped in escape sequences.
        ps = ps & Chr(27) & "E" & text1 & CurBalance.Replicate(" ", 80 - (Len(text1) + Len(text2))) & text2 & Chr(27) & "F" & vbCrLf
        ps = ps & CurBalance.Replicate("-", 0 + 80) & vbCrLf
        ' The title spacing is fixed by hand, so any change to column widths in PrintLedgerBook
        ' must be mirrored here.
        ps = ps & "SL.NO" & CurBalance.Replicate(" ", 1) & "ITEM GROUP" & CurBalance.Replicate(" ", 5) & "ITEM NAME" & CurBalance.Replicate(" ", 13) & "PRO.QTY/UNIT" & CurBalance.Replicate(" ", 2) & "REJ.QTY/UNIT" & CurBalance.Replicate(" ", 2) & "OK.QTY/UNIT" & vbCrLf

        ps = ps & CurBalance.Replicate("-", 0 + 80) & vbCrLf
        DayBookHeader = ps
    End Function
    ''' <summary>
    ''' Returns a single 80-character rule line: "=" when IsLastPage is True, "-" otherwise.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim ps As String
        ps = ""
        If (IsLastPage = False) Then
            ps = ps & CurBalance.Replicate("-", 0 + 80) & vbCrLf
        Else
            ps = ps & CurBalance.Replicate("=", 0 + 80) & vbCrLf
        End If

        DayBookFooter = ps
    End Function

    ''' <summary>
    ''' Shows the employee list on entry. The list is filtered to the "Cooli" employee kind for the
    ''' current company, and matched on the typed name when there is one.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        DGVEmployee.Visible = True
        If (Trim(TextEdit4.Text)) = "" Then
            Try
                TAEmpMaster.FillBySalCooliEmpName(EasyaccountDataSet1.EmpMaster, MyCompanyID, "Cooli")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAEmpMaster.FillBySalCooliEmpNameLike(EasyaccountDataSet1.EmpMaster, MyCompanyID, TextEdit4.Text, "Cooli")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        ' Arrow keys hand focus to the employee grid only when it has rows. Otherwise focus stays
        ' in the editor.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVEmployee.RowCount > 0 Then
                DGVEmployee.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' A blank name on Return or Tab means the user wants to stop entering lines. This is
            ' offered only when the grid holds more than one row, so the sole row is never
            ' removed.
            If (Trim(TextEdit4.Text)) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim result As MsgBoxResult = MsgBox("Are You FINISH KIT PRODUCTION ENTRY..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If result = MsgBoxResult.Yes Then
                        ' On Yes, the current, unfinished row is deleted and no cell is left
                        ' selected. Focus then moves on to CheckEdit1.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        CheckEdit1.Focus()
                        DGVEmployee.Visible = False
                    Else
                        TextEdit4.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit4.Focus()
                    Exit Sub
                End If
            Else
                If DGVEmployee.RowCount > 0 Then
                    With DataGridView1
                        ' Writing the name back raises TextChanged, which makes the list visible
                        ' again and refills it, so the worker's id is read first. The hide on the
                        ' following lines must come after this assignment.
                        .Item("employeeidcol", .CurrentRow.Index).Value = DGVEmployee.Item("empidcol", DGVEmployee.CurrentRow.Index).Value
                        TextEdit4.Text = DGVEmployee.Item("EmpNameCol", DGVEmployee.CurrentRow.Index).Value
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index)
                        DGVEmployee.Visible = False
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' No employee matched the typed text. The text is cleared, which raises
                    ' TextChanged and refills the full list, and focus returns here.
                    ToolStripStatusLabel1.Text = "Please Select EMPLOYEE NAME..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select EMPLOYEE NAME..!!", "EMPLOYEE NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit4.Text = ""
                    TextEdit4.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Every typed character is replaced with what CurBalance.TCase returns for that character
        ' and the current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' Re-runs the employee query on every edit, so the popup list follows the typed prefix.
    ''' Writing a name into the editor from code triggers this as well.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        DGVEmployee.Visible = True
        If (Trim(TextEdit4.Text)) = "" Then
            Try
                TAEmpMaster.FillBySalCooliEmpName(EasyaccountDataSet1.EmpMaster, MyCompanyID, "Cooli")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAEmpMaster.FillBySalCooliEmpNameLike(EasyaccountDataSet1.EmpMaster, MyCompanyID, TextEdit4.Text, "Cooli")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit6_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.GotFocus
        ' The DC lookup runs only when ComboBoxEdit4 shows "Input DC". In any other mode the
        ' editor is left alone.
        If ComboBoxEdit4.Text = "Input DC" Then
            DGVSubInDCMain.Visible = True
            If (Trim(TextEdit6.Text)) = "" Then
                Try
                    TASubInDCMain.FillBySubInDCMainRefno(EasyaccountDataSet11.SubInDCMain, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TASubInDCMain.FillBySubInDCMainRefnoLike(EasyaccountDataSet11.SubInDCMain, MyCompanyID, TextEdit6.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If ComboBoxEdit4.Text = "Input DC" Then
            If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                If DGVSubInDCMain.RowCount > 0 Then
                    DGVSubInDCMain.Focus()
                Else
                    TextEdit6.Focus()
                End If
            End If
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit4.Text = "Input DC" Then
                ' Val returns 0 for blank or non-numeric text, so anything not starting with a
                ' positive number is rejected. Setting the text back to 0 raises TextChanged and
                ' re-queries.
                If Val(TextEdit6.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Select INPUT DC..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select INPUT DC..!!", "INPUT DC..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit6.Text = 0
                    TextEdit6.Focus()
                    Exit Sub
                Else
                    With DGVSubInDCMain
                        If .RowCount > 0 Then
                            ' The row is read before the text is set: setting it raises TextChanged,
                            ' which refills the list and shows it again. It is hidden at the end
                            ' of this branch.
                            InputDCID = .Item("subdcidcol2", .CurrentRow.Index).Value
                            LabelControl8.Text = .Item("contractornamecol2", .CurrentRow.Index).Value
                            LabelControl9.Text = .Item("itemcodecol2", .CurrentRow.Index).Value
                            LabelControl10.Text = .Item("itemnamecol2", .CurrentRow.Index).Value
                            LabelControl11.Text = .Item("qtycol2", .CurrentRow.Index).Value & " " & .Item("qtyunitcol2", .CurrentRow.Index).Value
                            TextEdit6.Text = .Item("dcrefnocol2", .CurrentRow.Index).Value
                            ' After LoadData, the grid is given at least one row with an empty
                            ' godown name and zero ids. The cursor goes to its name cell, and the
                            ' current row is numbered with its index plus one.
                            LoadData()
                            With DataGridView1
                                If .RowCount <= 0 Then
                                    .Rows.Add()
                                    .Item("godnamecol", 0).Value = ""
                                    .Item("godidcol", 0).Value = 0
                                    .Item("olditemidcol", 0).Value = 0
                                End If
                                .CurrentCell = .Item("namecol", 0)
                                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                            End With
                        End If
                    End With
                    DGVSubInDCMain.Visible = False
                End If
            Else
                ' Outside "Input DC" mode no DC is chosen. The grid is loaded and prepared the
                ' same way.
                LoadData()
                With DataGridView1
                    If .RowCount <= 0 Then
                        .Rows.Add()
                        .Item("godnamecol", 0).Value = ""

                        .Item("godidcol", 0).Value = 0
                        .Item("olditemidcol", 0).Value = 0
                    End If
                    .CurrentCell = .Item("namecol", 0)
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' Opens the dropdown as soon as the mode selector gets focus.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Moving on from the mode selector always goes to the DC reference editor.
            TextEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the DC list on each edit in "Input DC" mode. This mirrors TextEdit6_GotFocus and
    ''' needs the same query arguments.
    ''' </summary>
    Private Sub TextEdit6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit6.TextChanged
        If ComboBoxEdit4.Text = "Input DC" Then
            DGVSubInDCMain.Visible = True
            If (Trim(TextEdit6.Text)) = "" Then
                Try
                    TASubInDCMain.FillBySubInDCMainRefno(EasyaccountDataSet11.SubInDCMain, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TASubInDCMain.FillBySubInDCMainRefnoLike(EasyaccountDataSet11.SubInDCMain, MyCompanyID, TextEdit6.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        ' In "Input DC" mode focus cannot leave while the list is empty or the text is blank.
        ' Other modes are never blocked.
        If ComboBoxEdit4.Text = "Input DC" AndAlso (DGVSubInDCMain.RowCount <= 0 Or (Trim(TextEdit6.Text)) = "") Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selecting a DC directly from the popup grid does the same as the Return branch of
    ''' TextEdit6_KeyDown, without the Val check. The two must be changed together.
    ''' </summary>
    Private Sub DGVSubInDCMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVSubInDCMain.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DGVSubInDCMain
                InputDCID = .Item("subdcidcol2", .CurrentRow.Index).Value
                LabelControl8.Text = .Item("contractornamecol2", .CurrentRow.Index).Value
                LabelControl9.Text = .Item("itemcodecol2", .CurrentRow.Index).Value
                LabelControl10.Text = .Item("itemnamecol2", .CurrentRow.Index).Value
                LabelControl11.Text = .Item("qtycol2", .CurrentRow.Index).Value & " " & .Item("qtyunitcol2", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("dcrefnocol2", .CurrentRow.Index).Value
                LoadData()
                With DataGridView1
                    If .RowCount <= 0 Then
                        .Rows.Add()
                        .Item("godnamecol", 0).Value = ""
                        .Item("godidcol", 0).Value = 0
                        .Item("olditemidcol", 0).Value = 0
                    End If
                    .CurrentCell = .Item("namecol", 0)

                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                End With
            End With
            DGVSubInDCMain.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Picking an employee in the popup grid stores the id in the current line and shows the name.
    ''' Focus then jumps to the item code cell, the same as TextEdit4_KeyDown.
    ''' </summary>
    Private Sub DGVEmployee_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVEmployee.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("employeeidcol", .CurrentRow.Index).Value = DGVEmployee.Item("empidcol", DGVEmployee.CurrentRow.Index).Value
                TextEdit4.Text = DGVEmployee.Item("empnamecol", DGVEmployee.CurrentRow.Index).Value
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index)
                DGVEmployee.Visible = False
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The box cannot stay checked unless TextEdit6 holds a positive number. Otherwise the check is
    ''' reverted straight away.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If Val(TextEdit6.Text) <= 0 Then
            CheckEdit1.Checked = False
        End If
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Return or Tab reveals GroupControl3 and sends focus to SimpleButton1.
            GroupControl3.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the godown list for the company, filtered by the typed name when there is one.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If (Trim(ComboBoxEdit21.Text)) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet11.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet11.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown

        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' The highlighted godown's id and name are written into the current grid line as
                ' well as the editor.
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' Lines with unit type "Multiple" go on to the unit cell of the same row.
                    ' Others move to the next row's name cell.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    Else
                        ' A new row is added only when the cursor is on the last row, and its
                        ' olditemidcol starts at 0.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("namecol", .CurrentRow.Index + 1)
                        ' By now CurrentCell has moved down, so this numbers the new row. For
                        ' example, leaving index 2 gives index 3 a serial number of 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    GroupControl9.Visible = False
                    GodownMastDataGridView.Visible = False
                    Exit Sub
                Else
                    ' An empty godown list means nothing matched, so the entry cannot continue.
                    ' The message tells the user to create a godown or turn off the multi-godown
                    ' option.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Focus cannot leave the godown editor while the lookup list is empty.
        If GodownMastDataGridView.RowCount = 0 Then

            e.Cancel = True
            ComboBoxEdit21.Focus()
            Exit Sub

        End If
    End Sub

    Private Sub ComboBoxEdit21_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.EditValueChanged
    End Sub
End Class
