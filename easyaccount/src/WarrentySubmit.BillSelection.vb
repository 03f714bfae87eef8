' Handles bill selection on a warranty-claim form. Purchase bills for the current supplier are
' listed in DGVPurBillMain and picked into the DGVBills grid one row at a time, and finishing
' marks them selected in the database. Items are then picked from DGVPurBillDetail into
' DataGridView1, with unit and VAT data taken from the Itemmaster table. Claim reference numbers
' and godowns have their own lookups. MyCompanyID, SupplierID, CurAcYear and ShowPreviousYrBill
' drive every query. Timer1 and ToolStripStatusLabel1 are turned on together to show a warning and
' off together once a valid pick is made.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the bill lookup each time the box gains focus. ShowPreviousYrBill False limits the
    ''' list to CurAcYear through the FillByYrBillNo pair, and True lists bills from all years.
    ''' Blank or all-space text loads the full list for the supplier. Any other text goes untrimmed
    ''' to the matching Like query.
    ''' </summary>
    Private Sub TextEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.GotFocus
        DGVPurBillMain.Visible = True
        If ShowPreviousYrBill = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    ' A failed fill is reported in a message box, and focus stays where it is.
                    Me.TAPurBillMain.FillByYrBillNo(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByYrBillNoLike(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID, TextEdit11.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TAPurBillMain.FillByPurBillNo(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByPurBillNoLike(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID, TextEdit11.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves into the lookup grid only when it has rows. Enter or Tab picks the
    ''' highlighted bill when the box has text, or finishes the selection when the box is empty.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Me.DGVPurBillMain.RowCount > 0 Then
                Me.DGVPurBillMain.Focus()
            Else
                Me.TextEdit11.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit11.Text) = "" Then
                ' When the text is empty, the Enter or Tab press is treated as a request to end
                ' bill selection.
                With DGVBills
                    ' DGVBills always keeps a blank row after the last pick (see the add below).
                    ' Example: one pick leaves row 0 filled and row 1 blank, so RowCount is 2 and
                    ' finishing is allowed. A single row means no bill has been picked yet, so
                    ' focus stays in the box.
                    If .RowCount > 1 Then
                        Dim p As MsgBoxResult = MsgBox("Are You FINISH BILL SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                        If p = MsgBoxResult.Yes Then
                            ' Removes the current row, which after a pick is the trailing blank
                            ' row. This must run before SetSalesBillSelectedState, which runs CDec
                            ' on every remaining bill id.
                            .Rows.RemoveAt(DGVBills.CurrentRow.Index)
                            .CurrentCell = Nothing
                            Me.DGVPurBillMain.Visible = False
                            Me.TextEdit11.Visible = False
                            SetSalesBillSelectedState()
                            ' Starts item entry by making sure DataGridView1 has at least one row,
                            ' then putting the cursor on its first item code with serial number 1.
                            With DataGridView1
                                If .RowCount = 0 Then
                                    .Rows.Add()
                                End If
                                .CurrentCell = .Item("itemcodecol", 0)
                                .Item("slnocol", 0).Value = "1"
                            End With
                        Else
                            TextEdit11.Focus()
                            Exit Sub
                        End If
                    Else
                        Me.TextEdit11.Focus()
                        Exit Sub
                    End If
                End With
            Else
                If DGVPurBillMain.RowCount > 0 Then
                    With DGVBills
                        ' Copies the highlighted lookup row into the current DGVBills row. The
                        ' date and amount are formatted for display, and the raw bill id is kept
                        ' for the database update.
                        .Item("billnocol1", .CurrentRow.Index).Value = DGVPurBillMain.Item("billnocol2", DGVPurBillMain.CurrentRow.Index).Value
                        .Item("Billdatecol1", .CurrentRow.Index).Value = Format(DGVPurBillMain.Item("Billdatecol2", DGVPurBillMain.CurrentRow.Index).Value, CSDateFormat)
                        .Item("Billamtcol1", .CurrentRow.Index).Value = Format(DGVPurBillMain.Item("Billamtcol2", DGVPurBillMain.CurrentRow.Index).Value, CSGenDecNos)
                        .Item("billidcol1", .CurrentRow.Index).Value = DGVPurBillMain.Item("billidcol2", DGVPurBillMain.CurrentRow.Index).Value
                        ' Setting the text raises TextChanged, which refills the lookup using this
                        ' bill number.
                        TextEdit11.Text = .Item("billnocol1", .CurrentRow.Index).Value
                        ' Adds a row only when the current row is the last one, so the move to
                        ' Index + 1 below always finds a row.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                        End If
                        .CurrentCell = .Item("billnocol1", .CurrentRow.Index + 1)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                Else
                    ' The lookup is empty, so nothing can be picked. A warning is shown and focus
                    ' stays in the box.
                    ToolStripStatusLabel1.Text = "Please Select SALES BILL NUMBER..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select SALES BILL NUMBER..!!", "BILL NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.TextEdit11.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks every bill in DGVBills as selected inside one transaction, after calling
    ''' ReleaseSalesBills. The commit comes only after all updates succeed. Any error jumps to the
    ''' handler, which rolls back, so bills are never left partly marked.
    ''' </summary>
    Private Sub SetSalesBillSelectedState()
        ' TrstmtGotApp is still Nothing if the failure happens before BeginTransaction, for
        ' example when con.Open fails. The handler checks for that case before it rolls back.
        On Error GoTo Errorhandler
        Dim j As Integer = 0
        Dim constr As String
        Dim response As String = ""
        constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(constr)
        con.Open()
        Dim sqlCmd8 As New SqlCommand
        sqlCmd8.Connection = con
        Dim TrstmtGotApp As SqlTransaction
        TrstmtGotApp = con.BeginTransaction
        sqlCmd8.Transaction = TrstmtGotApp
        ReleaseSalesBills()
        With DGVBills
            If .RowCount > 0 Then
                ' Runs one UPDATE per row, keyed on supplier, company and the bill id stored in
                ' billidcol1.
                For i As Integer = 0 To .RowCount - 1
                    sqlCmd8.CommandText = "Update PurBillMain SET Isselected = 'True' WHERE SupplierID=" & SupplierID & " and compid=" & MyCompanyID & " and PurBillID=" & CDec(.Item("billidcol1", i).Value)
                    sqlCmd8.ExecuteNonQuery()
                Next
            End If
        End With
        TrstmtGotApp.Commit()
        TrstmtGotApp = Nothing
        sqlCmd8 = Nothing
        con.Close()
        con.Dispose()
        Exit Sub
Errorhandler:
        ' Rolls back any updates already run, disposes the connection and shows the error number
        ' and text.
        If TrstmtGotApp IsNot Nothing Then TrstmtGotApp.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' The typed character is replaced by whatever TCase returns for it, given the current text.
    ''' ComboBoxEdit18 and ComboBoxEdit21 follow the same pattern.
    ''' </summary>
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub

    ''' <summary>
    ''' Uses the same four-way fill as the GotFocus handler, so the lookup list follows every
    ''' keystroke.
    ''' </summary>
    Private Sub TextEdit11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.TextChanged
        DGVPurBillMain.Visible = True
        If ShowPreviousYrBill = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TAPurBillMain.FillByYrBillNo(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByYrBillNoLike(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID, TextEdit11.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TAPurBillMain.FillByPurBillNo(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByPurBillNoLike(Me.EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID, TextEdit11.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles a pick in the item lookup. ItemMasterGridIDX tells which field opened the lookup.
    ''' With 1, only the code is copied and the cursor moves to the name cell. With 2, the code and
    ''' name go into the row, the row is checked for duplicates, and its item data is loaded.
    ''' </summary>
    Private Sub DGVPurBillDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetail.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                ' A single row has nothing to clash with, so the duplicate check runs only when
                ' the grid holds more than one row.
                If DataGridView1.RowCount > 1 Then
                    ' Compares the first two columns of every other row with the current row, and
                    ' a match needs both columns to agree. Example: if rows 0 and 2 hold the same
                    ' pair and row 2 is current, row 0 matches. Column 1 of row 2 is then cleared
                    ' and the method exits before itemidcol is set.
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        ' Item(1, i).RowIndex equals i, so this skips only the current row.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value AndAlso DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                TextEdit19.Text = ""
                                TextEdit19.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value
                ' Stock for the label is looked up by item id and name up to CSToDate, or by name
                ' and code when the single-stock option is on.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                DGVPurBillDetail.Visible = False
                Dim constr As String
                constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                ' The Using block closes the connection on every path, including the early Exit
                ' Sub for a missing item.
                Using Con As New SqlConnection(constr)
                    Con.Open()
                    Dim mySql As String
                    With DataGridView1
                        ' Id, code, name and company must all match. If the item master record was
                        ' changed or removed after the lookup was filled, no row comes back.
                        mySql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim cmd As New SqlCommand(mySql, Con)
                        cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim MyReader As SqlDataReader = cmd.ExecuteReader
                        If MyReader.HasRows Then
                            MyReader.Read()
                            ' Row defaults are reset only when the item differs from the one the
                            ' row held before. A row added in ComboBoxEdit18_KeyDown starts with
                            ' olditemidcol 0, so its first pick counts as a change when the item
                            ' id is non-zero. Re-picking the same item keeps the unit, godown,
                            ' return and delivery values.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = MyReader.Item("Salesper")
                                ' Trim turns an empty or Nothing cell into "", so a row with no
                                ' godown gets id 0 and an empty name.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("isreturncol", .CurrentRow.Index).Value = "False"
                                .Item("returnIDCol", .CurrentRow.Index).Value = 0
                                .Item("isdeliverycol", .CurrentRow.Index).Value = "False"
                                .Item("deliveryIDCol", .CurrentRow.Index).Value = 0

                            End If
                            ' Unit, decimal, VAT and duty data are refreshed on every pick, even
                            ' when the item has not changed.
                            .Item("mainunitcol", .CurrentRow.Index).Value = MyReader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = MyReader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = MyReader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = MyReader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = MyReader.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = MyReader.Item("Salesper")
                            .Item("vatpercol", .CurrentRow.Index).Value = MyReader.Item("vatper")
                            .Item("dutytypecol", .CurrentRow.Index).Value = MyReader.Item("dutytype")
                            ' The quantity editor's mask is rebuilt from the item's decimal places
                            ' through TextMask.
                            TextEdit20.Properties.Mask.EditMask = TextMask(MyReader.Item("decimal"))
                        Else
                            ' The item was not found, so the cursor goes back to the name cell and
                            ' item data is left as it was.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With

                End Using
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVPurBillDetail.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads claim reference numbers for the current year and company on each click, highest
    ''' first. The list is cleared only when rows come back, so an empty result keeps the previous
    ''' items.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim constr As String
            Dim MyReader As SqlDataReader
            constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using Con As New SqlConnection(constr)
            Con.Open()
            Dim cmd As New SqlCommand("SELECT ClaimRefNo FROM claimmain WHERE year=@year and compid=@compid order by ClaimRefNo DESC", Con)
            ' A Nothing year is sent as an empty string.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            MyReader = cmd.ExecuteReader
            If MyReader.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                Do While MyReader.Read
                    Me.ComboBoxEdit1.Properties.Items.Add(MyReader.Item("ClaimRefNo"))
                Loop
            End If
            MyReader.Close() : Con.Close()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opens the list as soon as the box gains focus, so ToolStripMenuItem3 also opens it.
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Loads the chosen claim through DataReload with the number converted by CInt and mode 0,
        ' then moves on to the date.
        DataReload(CInt(Me.ComboBoxEdit1.Text), 0)
        Me.DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marking the key handled stops the grid's own Enter or Tab move.
            e.Handled = True
            ' Loads the record whose billidcol is in the current row through DataReload with mode
            ' 1, then hides the lookup panel.
            DataReload(CInt(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value), 1)
            Me.GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo Errorhandler
        With DataGridView1
            ' Deletes only while more than one row remains, so the item grid is never left empty.
            ' After a delete the rows are renumbered: rows 1, 2, 3 with the second one removed
            ' become 1, 2.
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
Errorhandler:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rewrites slnocol as position + 1 for every row, so serial numbers stay in sequence after
    ''' deletions.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        'Arrange SlNo
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves to the next row's item code. A new row is added when the current row is
    ''' the last one, and its olditemidcol is set to 0 for the comparison in
    ''' DGVPurBillDetail_KeyDown.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                ' CurrentCell has already moved, so CurrentRow is the new row here. Example:
                ' leaving row index 2 gives row 3 the serial number 4.
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' Refills the godown lookup on focus. Blank text loads all godowns for the company, and other
    ''' text uses the Like query.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        Me.GodownMastDataGridView.Visible = True
        If Trim(Me.ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, Me.ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves into the godown grid when it has rows. Enter or Tab copies the highlighted
    ''' godown id and name into the current item row.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Me.GodownMastDataGridView.RowCount > 0 Then
                Me.GodownMastDataGridView.Focus()
            Else
                Me.ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    Me.ComboBoxEdit21.Text = Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' The next cell depends on the row's unit type. "Multiple" goes to the
                    ' quantity-unit cell and "Single" goes to the description. Any other value
                    ' leaves the current cell unchanged.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
                    End If
                    Me.GroupControl6.Visible = False
                    Me.GodownMastDataGridView.Visible = False
                Else
                    ' There are no godowns for the company, so a warning is shown and focus stays
                    ' in the box.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' With an empty godown list, leaving the box is cancelled, so the user cannot move on
        ' until godowns exist or the multi-godown setting is removed.
        If Me.GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            Me.ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.ComboBoxEdit21.Text)
    End Sub

End Class
