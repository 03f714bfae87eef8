' Drives a line-by-line production entry grid, DataGridView1, and exports a grid to a new Excel
' workbook. Each line is filled in a fixed order: TextEdit1 picks a party reference, TextEdit2
' picks a lot under that reference and loads the item's unit details from Itemmaster,
' ComboBoxEdit21 picks a godown, and CheckEdit1 advances to the next line. Each lookup editor
' shows a shared list grid, JobCardInfoDataGridView or GodownMastDataGridView, and refills it on
' focus or on every keystroke. Enter or Tab copies the list's current row into the current line of
' DataGridView1. Missing selections show a status message with Timer1 enabled, and a message box.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class DailyPro
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes a title block, column headers and every row of DGV into a new visible Excel sheet,
    ''' leaving out the last seven columns. With 12 columns and 10 rows, the title is merged over
    ''' A1:E1 and the date heading over A3:E3. Headers go on row 5 and data on rows 6 to 15.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        ' R doubles as the row counter. After the data loop it equals DGV.RowCount, and the border
        ' and number-format ranges below are sized from it.
        Dim R As Integer = 7
        Dim C As Integer = 0

        'Starting Excel and get Application object
        Dim oXL As New Microsoft.Office.Interop.Excel.ApplicationClass()
        oXL.Visible = True

        'Get a new workbook
        Dim oWb As Microsoft.Office.Interop.Excel.Workbook = oXL.Workbooks.Add
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = oWb.ActiveSheet

        Dim RowNo As Integer = 1
        'Add table headers going cell by cell
        Dim Headrange As Microsoft.Office.Interop.Excel.Range = _
        oSheet.Range("A" & RowNo, "A" & RowNo).Resize(, DGV.ColumnCount - 7)
        Headrange.Font.Bold = True
        Headrange.Font.Size = 16
        Headrange.HorizontalAlignment = -4108 'Constants.xlCenter
        Headrange.VerticalAlignment = -4108 'Constants.xlCenter
        Headrange.Merge()
        ' The merged range takes the value into its top-left cell.
        Headrange.Value = GeneralSetting.MyCompanyName
        Headrange = Nothing
        RowNo += 2


        Dim HeadingRange As Microsoft.Office.Interop.Excel.Range = _
        oSheet.Range("A" & RowNo, "A" & RowNo).Resize(, DGV.ColumnCount - 7)
        HeadingRange.Font.Bold = True
        HeadingRange.Font.Size = 12
        HeadingRange.VerticalAlignment = -4108 'Constants.xlCenter
        HeadingRange.Merge()
        HeadingRange.Value = Format(DateEdit1.DateTime, CSDateFormat) & " PRODUCTION DETAILS..."
        HeadingRange = Nothing
        RowNo += 2


        'Add all column headers across
        For C = 0 To DGV.ColumnCount - 8
            oSheet.Cells(RowNo, C + 1).value = DGV.Columns(C).HeaderText
            oSheet.Cells(RowNo, C + 1).font.bold = True
            oSheet.Cells(RowNo, C + 1).Interior.ColorIndex = 36
        Next

        'Write out all data on this page.
        RowNo += 1
        With DGV
            For R = 0 To .RowCount - 1
                For C = 0 To .ColumnCount - 8
                    ' Sheet rows are offset by RowNo, so grid row 0 lands on the first row below
                    ' the headers.
                    oSheet.Cells(R + RowNo, C + 1).value = Trim(CStr(DGV.Item(C, R).Value()))
                Next
            Next
        End With

        Dim UpRange As Microsoft.Office.Interop.Excel.Range = _
        oSheet.Range("A" & RowNo - 1, "F" & RowNo - 1).Resize(R + 1)
        UpRange.Borders.Weight = 2 'Constants.xlThin
        ' The columns F to H get two decimals, over R + 2 rows from the header row, which is
        ' A5-based rows 5 to 16 in the 10-row example.
        UpRange = oSheet.Range("F" & RowNo - 1, "H" & RowNo - 1).Resize(R + 2)
        UpRange.NumberFormat = "0.00"

        'Apply some predefined styles for data look
        Dim oRange As Microsoft.Office.Interop.Excel.Range
        ' AutoFit is applied to ColumnCount - 1 columns from A, which is wider than the exported
        ' block.
        oRange = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        oRange.EntireColumn.AutoFit()

        ' Hands the Excel window over to the user before the local references are released, so the
        ' workbook stays open after this method returns.
        oXL.UserControl = True
        oXL.WindowState = -4140
        oRange = Nothing
        oSheet = Nothing
        oWb = Nothing
        oXL = Nothing

    End Sub

    ''' <summary>
    ''' Opens the godown list each time the editor gets focus. A blank editor loads every godown of
    ''' the company, and typed text loads only the matching ones. A failed fill is shown as a
    ''' message, and the list keeps its previous rows.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up and Down move focus into the godown list only when it has rows to pick from.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If

        ' Enter or Tab accepts the list's current godown. It sets the editor text and the godown
        ' id and name columns of the current entry line.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Rows(GodownMastDataGridView.CurrentRow.Index).Cells("godownnamecol").Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' Items whose unit type is "Multiple" go on to the quantity-unit column, and
                    ' all other items go straight to the job-complete column.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    Else
                        .CurrentCell = .Item("jobcompletecol", .CurrentRow.Index)
                    End If
                    GroupControl5.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub


    ''' <summary>
    ''' Blocks leaving the editor while the godown list is empty, so no line is left without a
    ''' godown choice.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each change of the party reference text refreshes the job-card list for the company and
    ''' current accounting year. A blank text lists every reference, and typed text filters them.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        JobCardInfoDataGridView.Visible = True

        ' The list is placed at one of two fixed heights, chosen by where the editor currently
        ' sits on the form.
        If TextEdit1.Top >= 225 Then
            JobCardInfoDataGridView.Top = 3
        Else
            JobCardInfoDataGridView.Top = 250
        End If

        If Trim(TextEdit1.Text) = "" Then
            Try
                TAJobCardInfo.FillByPartyRefNo(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAJobCardInfo.FillByPartyRefNoLike(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If JobCardInfoDataGridView.RowCount > 0 Then
                JobCardInfoDataGridView.Focus()
                ' GridPos records which editor sent focus into the shared job-card list. It is 1
                ' here, and TextEdit2 uses 2.
                GridPos = 1
            Else
                TextEdit1.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank reference on Enter is taken as a possible end of entry. It is only offered
            ' when the grid has more than the current line.
            If Trim(TextEdit1.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim rst As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If rst = MsgBoxResult.Yes Then
                        ' On Yes, the current, still-empty line is removed, and the form moves on
                        ' to GroupControl3 and SimpleButton1.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        JobCardInfoDataGridView.Visible = False
                        GroupControl3.Visible = True
                        SimpleButton1.Focus()
                        Exit Sub
                    Else
                        TextEdit1.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit1.Focus()
                    Exit Sub
                End If
            Else
                ' A typed reference must match a listed row. The current list row's party
                ' reference number becomes both the editor text and the line's partyrefnocol, and
                ' focus moves to the lot column.
                If JobCardInfoDataGridView.RowCount > 0 Then
                    With DataGridView1

                        TextEdit1.Text = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                        .Item("partyrefnocol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                        .CurrentCell = .Item("lotcol", .CurrentRow.Index)

                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select PARTY REFERENCE NUMBER..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select PARTY REFERENCE NUMBER..!!", "PARTY REFERENCE NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    TextEdit1.Focus()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Refills the job-card list with lots that belong to the party reference already stored on the
    ''' current line. This relies on TextEdit1 having set partyrefnocol first, and a blank text
    ''' lists all lots of that reference.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        JobCardInfoDataGridView.Visible = True

        If TextEdit2.Top >= 225 Then
            JobCardInfoDataGridView.Top = 3
        Else
            JobCardInfoDataGridView.Top = 250
        End If

        With DataGridView1

            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAJobCardInfo.FillByPartyLot(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAJobCardInfo.FillByLotLike(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value, TextEdit2.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Up and Down move into the job-card list and set GridPos to 2, so the list knows the lot
    ''' editor sent it focus.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If JobCardInfoDataGridView.RowCount > 0 Then
                JobCardInfoDataGridView.Focus()
                GridPos = 2
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If JobCardInfoDataGridView.RowCount > 0 Then
                With DataGridView1
                    ' Accepting a lot copies the lot, item name, code, id and job card id from the
                    ' list row into the current entry line.
                    TextEdit2.Text = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("lotcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemnamecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemnamecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemcodecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemcodecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("jobcardidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("jobcardidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    ' The stock label uses GetCurStock up to CSToDate, or SingleStock when the
                    ' single-stock setting is on.
                    If IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(.Item("itemidcol", .CurrentRow.Index).Value, .Item("itemnamecol", .CurrentRow.Index).Value, CSToDate, False)
                    Else
                        LabelControl29.Text = SingleStock.GetSingleItemStock(.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    JobCardInfoDataGridView.Visible = False
                    Dim strConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Dim cn As New SqlConnection(strConnString)

                    Dim Sel As String
                    Try
                        cn.Open()
                        ' Re-reads the item by id, code, name and company through parameters. This
                        ' confirms the item still exists and loads its unit settings.
                        Sel = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim ItemMastCmd As New SqlCommand(Sel, cn)
                        ItemMastCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        ItemMastCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                        ItemMastCmd.Parameters.AddWithValue("@itemname", DataGridView1.CurrentRow.Cells("itemnamecol").Value)
                        ItemMastCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim ItemMastDs As SqlDataReader
                        ItemMastDs = ItemMastCmd.ExecuteReader
                        If ItemMastDs.HasRows Then
                            ItemMastDs.Read()
                            ' When the line's item differs from olditemidcol and no godown id is
                            ' set yet, the godown id becomes 0 and the name blank.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                            End If
                            .Item("qtyunitcol", .CurrentRow.Index).Value = ItemMastDs.Item("purper")
                            .Item("mainunitcol", .CurrentRow.Index).Value = ItemMastDs.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = ItemMastDs.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = ItemMastDs.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = ItemMastDs.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = ItemMastDs.Item("unittype")
                            ' The quantity editor's mask follows the item's decimal places, so
                            ' quantity entry matches the item's precision.
                            TextEdit3.Properties.Mask.EditMask = CurBalance.TextMask(ItemMastDs.Item("decimal"))
                        Else
                            ' If no Itemmaster row matches, the line is sent back to its item-name
                            ' cell and the method exits. The Finally block still disposes the
                            ' connection.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    Finally
                        If cn IsNot Nothing Then
                            cn.Dispose()
                        End If
                    End Try
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ' On success the cursor moves to the quantity column of the same line.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Select PARTY REFERENCE LOT NUMBER..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select PARTY REFERENCE LOT NUMBER..!!", "PARTY REFERENCE LOT NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' With no matching lot, focus returns to the party reference editor rather than
                ' the lot editor.
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on the check editor moves to the party reference cell of the next line. On the
    ''' last line it first appends a row.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .CurrentRow.Index = (.RowCount - 1) Then
                    .Rows.Add()
                    ' The serial number is one-based. If the current row index is 3, the new row
                    ' at index 4 gets serial 5.
                    .Item("slnocol", .CurrentRow.Index + 1).Value = .CurrentRow.Index + 2
                End If
                .CurrentCell = .Item("partyrefnocol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

End Class
