' Drives the entry of a received warranty claim. It exports the DataGridView3 list to a new Excel
' workbook, checks user rights before printing or exporting, and fills the receive reference list.
' It also walks the user through the entry with Enter and Tab: TextEdit10 leads into the first
' item row of DataGridView1. Picking a claimed item from DGVClaimSubmitSub fills that row. When
' CSInvUseMultiGodown is set, a godown is then chosen through ComboBoxEdit21 and its
' GodownMastDataGridView lookup before moving to the next row. Separately, the service type in
' ComboBoxEdit9 and the charge in TextEdit12 are checked before focus goes on to TextEdit11.
' DataGridView1's current row, ItemMasterGridIDX, ToolStripStatusLabel1 and Timer1 are shared
' across these handlers.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Configuration

Partial Public Class WarrentyReceive
    Inherits Form

    ''' <summary>
    ''' Builds the sheet top down: the company name on row 1, the title on row 3, headers on row 5
    ''' and grid rows from row 6. RowIncrement tracks the next free row. The grid's last column is
    ''' never exported, because both loops stop at ColumnCount - 2.
    ''' </summary>
    Private Sub ExportExcel()

        Dim r As Integer = 0
        Dim c As Integer = 0
        Dim AppExcel As Microsoft.Office.Interop.Excel.Application
        Dim ExlWkBk As Microsoft.Office.Interop.Excel.Workbook
        Dim ExlWkSht As Microsoft.Office.Interop.Excel.Worksheet
        Dim cell As Microsoft.Office.Interop.Excel.Range

        ' Excel is started late bound through CreateObject and shown at once, so the user watches
        ' the sheet fill.
        AppExcel = CreateObject("Excel.Application")
        AppExcel.Visible = True
        ExlWkBk = AppExcel.Workbooks.Add
        ExlWkSht = ExlWkBk.ActiveSheet

        Dim RowIncrement As Integer = 1

        'Header Format of Report-----------------------------------------------------------
        cell = ExlWkSht.Range("A" & RowIncrement, "A" & RowIncrement).Resize(, DataGridView3.ColumnCount - 1)
        ' Resize(, ColumnCount - 1) widens column A to as many columns as are exported. With 6
        ' grid columns the merged title spans A1:E1.
        cell.Font.Bold = True
        cell.Font.Size = 16
        cell.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        cell.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        cell.Merge()
        cell.Value = GeneralSetting.MyCompanyName
        cell = Nothing
        ' Adding 2 leaves row 2 blank and puts the title on row 3.
        RowIncrement += 2

        'Header Format of Report-----------------------------------------------------------
        cell = ExlWkSht.Range("A" & RowIncrement, "A" & RowIncrement).Resize(, DataGridView3.ColumnCount - 1)
        cell.Font.Bold = True
        cell.Font.Size = 12
        cell.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        cell.Merge()
        ' Both dates are formatted with CSDateFormat, so the title follows the same date style as
        ' the rest of the program.
        cell.Value = "SUPPLIER CLAIM Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        cell = Nothing
        ' After this step RowIncrement is 5, which is where the bold, shaded header row goes.
        RowIncrement += 2
        ' Add Coloumn Headers 
        cell = ExlWkSht.Range("A" & RowIncrement, "A" & RowIncrement).Resize(, DataGridView3.ColumnCount - 1)
        cell.Font.Bold = True
        cell.Interior.ColorIndex = 36
        cell = Nothing
        ' Header text is written one cell at a time into the cells shaded above, in grid column
        ' order.
        For c = 0 To DataGridView3.ColumnCount - 2
            ExlWkSht.Cells(RowIncrement, c + 1).value = DataGridView3.Columns(c).HeaderText
        Next
        ' Data starts one row below the headers, on row 6.
        RowIncrement += 1
        'Format Column Data as Text-----------------

        With DataGridView3
            For r = 0 To .RowCount - 1
                For c = 0 To .ColumnCount - 2
                    ' Each cell value passes through Trim before it is written, so what lands in
                    ' Excel is the trimmed text of the grid value.
                    ExlWkSht.Cells(r + RowIncrement, c + 1).value = Trim(.Item(c, r).Value)
                Next
            Next
        End With

        ' After the For loop r equals RowCount, so the border block starts at the header row and
        ' spans RowCount + 1 rows, always in columns A to E. With headers on row 5 and 3 data rows
        ' that is A5:E8.
        cell = ExlWkSht.Range("A" & RowIncrement - 1, "E" & RowIncrement - 1).Resize(r + 1)
        cell.Borders.Weight = 2

        ' The corners E2 and D2 name the two-cell block D2:E2, so only those two cells get the
        ' two-decimal format.
        cell = ExlWkSht.Range("E2", "D2")
        cell.NumberFormat = "0.00"

        cell = ExlWkSht.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        ' Autofit works on whole columns, covering the same exported width as the header, title
        ' and data rows.
        cell.EntireColumn.AutoFit()

        ' Setting UserControl hands the Excel instance to the user, so it stays open after the
        ' references below are set to Nothing.
        AppExcel.UserControl = True
        AppExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        cell = Nothing
        ExlWkSht = Nothing
        ExlWkBk = Nothing
        AppExcel = Nothing

    End Sub

    ''' <summary>
    ''' Hides GroupControl8 before reloading through LoadGroupData. ToolStripButton11 reloads
    ''' without hiding anything.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        GroupControl8.Visible = False
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The right is looked up by this form's Name and the key "RPrint". A missing right stops
        ' here, before PrintLedgerBook runs.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        Else

            PrintLedgerBook()
        End If

    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Same gate as printing, but it checks the key "RExcel" before ExportExcel runs.
        If GeneralSetting.HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        Else
            ExportExcel()
        End If

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Closing GroupControl7 puts the user back on DateEdit1.
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Runs on every click, so the list is re-queried each time, scoped to CurAcYear and
    ''' MyCompanyID and sorted with the highest ReceiveRefno first. The list is cleared only when
    ''' rows come back, so an empty result leaves the earlier entries in place.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Dim ConString As String
        Dim Reader As SqlDataReader = Nothing
        Dim Cmd As SqlCommand
        Dim Con As SqlConnection = Nothing
        Try
            ConString = ConfigurationManager.AppSettings("MyConnectionString")
            Con = New SqlConnection(ConString)
            Con.Open()
            ' The year and company values go in as parameters rather than being joined into the
            ' SQL text.
            Cmd = New SqlCommand("SELECT ReceiveRefno FROM ClaimReceive WHERE year=@year and compid=@compid order by ReceiveRefno DESC", Con)
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Reader = Cmd.ExecuteReader()
            If Reader.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                While Reader.Read()
                    ComboBoxEdit1.Properties.Items.Add(Reader("ReceiveRefno"))
                End While
            End If
        Catch ex As Exception
            ' Any failure in opening, querying or reading ends up here as a message box. The
            ' Finally block still closes the reader and disposes the connection.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            If Con IsNot Nothing Then Con.Dispose()
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opening the dropdown on focus means ToolStripMenuItem3, which only sets focus here, also
        ' shows the list.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)

        ' Focus moves to DateEdit1 whether or not the text parsed and a reload happened.
        DateEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Enter or Tab loads the record whose billidcol is in the current row, passing 1 as the second
    ''' argument where the ComboBoxEdit1 path passes 0. e.Handled keeps the grid from also moving
    ''' its selection.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True

            DataReload(CInt(DataGridView3("billidcol", DataGridView3.CurrentRow.Index).Value), 1)
            GroupControl7.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' A row is removed only while DataGridView1 has more than one row, so the last row always
    ''' stays. The remaining rows are then renumbered.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        ' Any runtime error in this handler jumps to L0, which shows the error number and
        ' description.
        On Error GoTo L0

        With DataGridView1

            If .RowCount > 1 Then

                If Not .CurrentRow.Index < 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ArrangeGridSlNo()
                End If

            End If
        End With

        ' Exit Sub keeps the normal path from falling into the error message at L0.
        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Rewrites slnocol as 1 to RowCount in the grid's current row order. For example, after row 2
    ''' of 4 is deleted, the three rows left read 1, 2 and 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim LoopCount As Integer
        With DataGridView1
            For LoopCount = 0 To .RowCount - 1
                .Item("slnocol", LoopCount).Value = LoopCount + 1
            Next
        End With
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        ComboBoxEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Shows the lookup grid and refills the GodownMast table for MyCompanyID. Blank text loads
    ''' every godown through FillByGodown, while any other text filters through FillByGodownLike.
    ''' ComboBoxEdit21_TextChanged repeats the same logic.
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

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid only when it has rows. Enter or Tab takes the
    ''' lookup's current row as the chosen godown.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then

            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()

            End If

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1

                If GodownMastDataGridView.RowCount > 0 Then

                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    ' The id and name are copied into the current item row of DataGridView1, not
                    ' into the lookup.
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    ' A row is added only when the current row is the last one, so the next line
                    ' always has a row below to move to. The new row's olditemidcol starts at 0.
                    ' For example, with 3 rows and the current index at 2, row 3 is added.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If

                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    ' This runs after CurrentCell has moved, so CurrentRow is already the next
                    ' row. Moving from row 0 to row 1 sets row 1's slnocol to 2.
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns in the lookup, the text on the status label doubles as the
                    ' message box text, and focus stays on ComboBoxEdit21.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show(ToolStripStatusLabel1.Text, "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()

                    Exit Sub

                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' While the lookup holds no godowns, validation is cancelled, so focus cannot leave
    ''' ComboBoxEdit21 by mouse either.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating

        If GodownMastDataGridView.RowCount = 0 Then

            e.Cancel = True
            ComboBoxEdit21.Focus()

        End If

    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the box.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)

    End Sub

    ''' <summary>
    ''' Also fires when code sets ComboBoxEdit21.Text, as the godown and item handlers do, so those
    ''' assignments re-query GodownMast too.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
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

    ''' <summary>
    ''' Does the same as the Enter or Tab path of ComboBoxEdit21_KeyDown, copying the godown into
    ''' the item row and moving to the next row. It skips the empty-lookup message.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1

                ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If

                ' Setting CurrentCell first means the slnocol line below numbers the row just
                ' moved to.
                .CurrentCell = DataGridView1.Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                GroupControl6.Visible = False
                GodownMastDataGridView.Visible = False
            End With

        End If
    End Sub

    ''' <summary>
    ''' Makes sure DataGridView1 has at least one row, then starts item entry on row 0 and numbers
    ''' that row 1.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .RowCount = 0 Then
                    .Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                End If
                DataGridView1.CurrentCell = DataGridView1.Item("itemcodecol", 0)
                .Item("slnocol", 0).Value = 1
            End With

        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)

    End Sub

    ''' <summary>
    ''' ItemMasterGridIDX picks the mode. With 1, only the item code is copied into TextEdit18 and
    ''' focus moves to ItemNameCol. With 2, the whole item row is filled from the chosen claim line.
    ''' </summary>
    Private Sub DGVClaimSubmitSub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVClaimSubmitSub.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

            If ItemMasterGridIDX = 2 Then

                With DataGridView1
                    ' The handler is detached while TextEdit19.Text is set from code, so
                    ' TextEdit19_TextChanged does not run for this assignment. It is attached
                    ' again straight after.
                    RemoveHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                    TextEdit19.Text = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    AddHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged

                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    ' The duplicate check is skipped when the grid has a single row. It compares
                    ' columns 0 and 1 by position, so moving grid columns changes what counts as a
                    ' duplicate.
                    If DataGridView1.RowCount > 1 Then
                        For i As Integer = 0 To DataGridView1.RowCount - 1
                            ' DataGridView1(1, i).RowIndex is just i, so this test only skips the
                            ' current row.
                            If DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex Then
                                If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, ToolStripStatusLabel1.Text)
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' On a duplicate, only column 1 of the current row is
                                        ' cleared, along with TextEdit19. The handler then exits
                                        ' before any ids or quantities are copied.
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next

                    End If
                    ' The remaining values come from DGVClaimSubmitSub columns of the same name
                    ' with a 1 or 2 suffix, taken from its current row.
                    .Item("itemidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("itemidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("qtycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtycol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("qtyunitcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtyunitcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("descriptioncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("descriptioncol2", DGVClaimSubmitSub.CurrentRow.Index).Value

                    ' Trim of an unset godown cell gives "", so the row gets id 0 and a blank
                    ' name. That gives the CInt at the godown check a number to convert.
                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                        .Item("godidcol", .CurrentRow.Index).Value = 0
                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                    End If

                    .Item("returnidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("returnidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("isreturncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("isreturncol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("isdeliverycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("isdeliverycol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("deliveryidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("deliveryidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("claimidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("claimidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("claimrefnocol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("claimrefnocol1", DGVClaimSubmitSub.CurrentRow.Index).Value


                    ' With multiple godowns on, GroupControl6 is lined up with TextEdit19 and
                    ' ComboBoxEdit21 takes over. A row that already has a godown id above 0 shows
                    ' its name there. Otherwise the grid moves to the next row as the godown
                    ' handlers do.
                    If CSInvUseMultiGodown = True Then

                        GroupControl6.Visible = True
                        GroupControl6.Top = TextEdit19.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()

                    Else
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        ' As in the godown handlers, CurrentCell moves first, so the next line
                        ' numbers the new current row.
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                    End If

                End With
            End If
        End If

    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to the charge only when the service type is not blank. A blank type
    ''' shows a message and focus stays on ComboBoxEdit9.
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit9.Text) <> "" Then
                TextEdit12.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Type/Select SERVICE TYPE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show(ToolStripStatusLabel1.Text, "SERVICE TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit9.Focus()
            End If

        End If
    End Sub

    Private Sub ComboBoxEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit9.Text)
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank charge counts as zero. A charge of zero or less is accepted only
            ' for the exact service type text "Warrenty Without Charge".
            If Trim(TextEdit12.Text) = "" OrElse CDec(TextEdit12.Text) <= 0 Then
                ' A zero or blank charge passes only for this exact text. Any other type forces
                ' the user to enter a charge.
                If ComboBoxEdit9.Text = "Warrenty Without Charge" Then
                    TextEdit11.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Type SERVICE CHARGE..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show(ToolStripStatusLabel1.Text, "SERVICE CHARGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The box is reset to "0.00" so it holds a number for the next check.
                    TextEdit12.Text = "0.00"
                    TextEdit12.Focus()
                End If
            Else
                TextEdit11.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Repeats the KeyDown rule, so leaving the charge box by mouse is blocked under the same
    ''' conditions as pressing Enter or Tab.
    ''' </summary>
    Private Sub TextEdit12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit12.Validating
        If Trim(TextEdit12.Text) = "" OrElse CDec(TextEdit12.Text) <= 0 Then
            If ComboBoxEdit9.Text <> "Warrenty Without Charge" Then
                e.Cancel = True
                TextEdit12.Focus()
            End If
        End If

    End Sub
End Class
