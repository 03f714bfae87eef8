' Drives keyboard entry on the job card form: choosing raw items into the DGVRaw grid, plus a few
' header fields. Typing in TextEdit22 refills EasyaccountDataSet.ItemMaster through TAItemMaster,
' and DGVItemMaster lists the results. Enter or Tab then copies the lookup grid's current item
' into the current DGVRaw row, rejects a repeat, and loads that item's unit details from the
' Itemmaster table. Each later step (lot in TextEdit7, quantity in TextEdit23, unit in
' ComboBoxEdit6 for Multiple items) moves DGVRaw.CurrentCell on, and the last step opens the next
' row. Timer1 and ToolStripStatusLabel1 act as a shared status channel: a rejection sets the text
' and enables the timer, and a passed step disables the timer and hides the label.
Imports System.Data.SqlClient
Partial Public Class JobCard
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on every keystroke and picks one of eight fills. CSUseItemFilter chooses the plain
    ''' fills or the F fills. Within each, two tests decide: whether the current DGVRaw row already
    ''' holds an item code, and whether the typed text is blank. For example, with no filter, a
    ''' blank code and the text "bo", FillByItemNameLike is called with "bo". The lookup grid is
    ''' made visible before any fill runs.
    ''' </summary>
    Private Sub TextEdit22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.TextChanged
        DGVItemMaster.Visible = True

        If CSUseItemFilter = False Then
            With DGVRaw
                ' The code cell is trimmed, so a row whose code is only spaces is treated like a
                ' row with no code.
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            ' A failed fill is only reported in a message box, and the handler
                            ' then ends normally. The same holds for every fill below.
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            ' In the plain code fills the item code comes before CurAcYear. In the
                            ' F code fills below it comes after CurAcYear, so keep the order of
                            ' each call as it is.
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol2", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol2", .CurrentRow.Index).Value, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        Else
            With DGVRaw
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            ' The F fills take the literal "Sub Order" twice as their last two
                            ' arguments, whether or not text or a code is present.
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol2", .CurrentRow.Index).Value, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol2", .CurrentRow.Index).Value, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit22.KeyPress
        ' The typed character is replaced by whatever TCase returns for it, given the text already
        ' in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit22.Text)
    End Sub

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Up and Down hand focus to the lookup grid only when it has rows. Otherwise focus
            ' stays in the text box.
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 4
                DGVItemMaster.Focus()
            Else
                TextEdit22.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank item name on Enter or Tab is the finish signal, not a search.
            If Trim(TextEdit22.Text) = "" Then
                ' The finish prompt needs more than one row, so the last remaining row can never
                ' be removed here. With one row, focus simply stays.
                If DGVRaw.RowCount > 1 Then
                    Dim msgres As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If msgres = MsgBoxResult.Yes Then
                        ' The current, blank row is removed, for example going from three rows to
                        ' two. The cell is then cleared and both editors are hidden, so entry
                        ' continues at TextEdit21.
                        DGVRaw.Rows.RemoveAt(DGVRaw.CurrentRow.Index)
                        DGVRaw.CurrentCell = Nothing
                        TextEdit21.Focus()
                        TextEdit22.Visible = False
                        DGVItemMaster.Visible = False
                    Else
                        TextEdit22.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit22.Focus()
                    Exit Sub
                End If
            Else
                ' The item taken is the lookup grid's current row, whether or not it matches the
                ' typed text exactly. With an empty lookup grid, nothing happens.
                If DGVItemMaster.RowCount > 0 Then
                    TextEdit22.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value = TextEdit22.Text

                    'DUPLICATE CHECKING
                    Dim duprow As Integer
                    ' The check runs for every current row, the first row included, so a selection
                    ' made on row 0 is compared with the other rows too.
                    If DGVRaw.CurrentRow.Index >= 0 Then
                        ' duprow is an Integer, so the loop covers every row.
                        For duprow = 0 To DGVRaw.RowCount - 1
                            ' Item(1, duprow).RowIndex equals duprow, so this test only skips the
                            ' current row itself. With rows 0 to 2 and row 1 current, rows 0 and 2
                            ' are compared.
                            If DGVRaw.CurrentRow.Index <> DGVRaw.Item(1, duprow).RowIndex Then
                                ' A row counts as a duplicate only when both column 1 and column 2
                                ' equal the current row's values. A match on one column alone is
                                ' allowed.
                                If DGVRaw.Item(1, duprow).Value = DGVRaw.Item(1, DGVRaw.CurrentRow.Index).Value AndAlso DGVRaw.Item(2, duprow).Value = DGVRaw.Item(2, DGVRaw.CurrentRow.Index).Value Then
                                    ' A rejection is shown in the status label, on the error
                                    ' provider beside TextEdit19, and in a modal box.
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                    ' The code cell and column 2 of the current row are cleared so
                                    ' the rejected item is not kept.
                                    DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = ""
                                    DGVRaw.Item(2, DGVRaw.CurrentRow.Index).Value = ""
                                    TextEdit22.Text = ""
                                    TextEdit22.Focus()
                                    ' Leaving here skips the item id and unit lookups, so those
                                    ' cells keep whatever they held before.
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    'END OF DUPLICATE CHECKING

                    DGVRaw.Item("itemidcol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                    ' After an accepted item, entry moves on to the lot column of the same row.
                    DGVRaw.CurrentCell = DGVRaw.Item("lotCol2", DGVRaw.CurrentRow.Index)
                    ' The stock figure shown comes from GetCurStock, given the lookup row's item
                    ' id, the name, CSToDate and False.
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit22.Text, CSToDate, False)
                    DGVItemMaster.Visible = False

                    ' The Using block closes the connection on every path out of it, including the
                    ' Exit Sub taken when the item is not found.
                    Dim myConnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using MyConnection2 As SqlConnection = New SqlConnection(myConnection)
                        MyConnection2.Open()

                        With DGVRaw
                            Dim myReader As SqlDataReader
                            Dim Sql As String
                            ' The row must match id, code, name and company together, with values
                            ' passed as parameters. If any one of them differs, the item counts as
                            ' missing and the else branch runs.
                            Sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim myCommand2 As SqlCommand = New SqlCommand(Sql, MyConnection2)
                            myCommand2.Parameters.AddWithValue("@itemid", .Item("itemidcol2", .CurrentRow.Index).Value)
                            myCommand2.Parameters.AddWithValue("@itemcode", .Item("itemcodecol2", .CurrentRow.Index).Value)
                            myCommand2.Parameters.AddWithValue("@itemname", .Item("itemnamecol2", .CurrentRow.Index).Value)
                            myCommand2.Parameters.AddWithValue("@compid", MyCompanyID)
                            myReader = myCommand2.ExecuteReader()
                            If myReader.HasRows = True Then
                                myReader.Read()
                                ' The sales unit is only overwritten when the item differs from
                                ' olditemidcol. New rows start with olditemidcol 0, so they
                                ' receive it, while an edited row that keeps its item keeps its
                                ' chosen unit.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol2", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol2", .CurrentRow.Index).Value = myReader("Salesper")
                                End If
                                .Item("mainunitcol2", .CurrentRow.Index).Value = myReader("mainunit")
                                .Item("innerunitcol2", .CurrentRow.Index).Value = myReader("innerunit")
                                .Item("unitnoscol2", .CurrentRow.Index).Value = myReader("unitnos")
                                .Item("decplacecol2", .CurrentRow.Index).Value = myReader("decimal")
                                .Item("unittypecol2", .CurrentRow.Index).Value = myReader("unittype")
                                ' The quantity mask follows the item's decimal setting as soon as
                                ' the item is chosen.
                                TextEdit23.Properties.Mask.EditMask = TextMask(myReader("decimal"))
                            Else
                                ' On a missing item, the code, name and id cells stay filled but
                                ' the cursor returns to the name column for a fresh choice.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DGVRaw.CurrentCell = DGVRaw.Item("itemnameCol2", DGVRaw.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using
                    ' The status message is cleared only after the item and its units have loaded.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        With DGVRaw
            ' The mask is reapplied on each focus from the row's stored decimal places, so rows
            ' with different items each get their own precision.
            TextEdit23.Properties.Mask.EditMask = TextMask(.Item("decplacecol2", .CurrentRow.Index).Value)
        End With
    End Sub

    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for text that does not begin with a number, so "abc", blank, 0 and
            ' negative values are all rejected.
            If Val(TextEdit23.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit23.Focus()
            Else
                With DGVRaw
                    ' Multiple items go on to the unit column. Single items finish the row. For
                    ' any other unit type the cursor stays put, but the status is still cleared.
                    If .Item("unittypecol2", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol2", .CurrentRow.Index)
                    ElseIf .Item("unittypecol2", .CurrentRow.Index).Value = "Single" Then
                        ' A new row is added only when the current row is the last one, so editing
                        ' an earlier row just steps down to the next existing row.
                        If .CurrentRow.Index = (.RowCount - 1) Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol2", .CurrentRow.Index + 1)
                        ' CurrentCell has already moved, so CurrentRow is now the next row and
                        ' receives its own serial number. Finishing index 1 moves to index 2,
                        ' which gets 3.
                        .Item("slnocol2", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVRaw
                ' When the inner unit is chosen, the quantity is cut to a whole number with Int,
                ' for example 2.7 becomes 2.
                If ComboBoxEdit6.Text = .Item("innerunitcol2", .CurrentRow.Index).Value Then
                    .Item("qtycol2", .CurrentRow.Index).Value = Int(.Item("qtycol2", .CurrentRow.Index).Value)
                End If
                ' As in the quantity handler, a row is added only at the end of the grid, and the
                ' row being entered gets its serial number.
                If .CurrentRow.Index = (.RowCount - 1) Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol2", .CurrentRow.Index + 1)
                .Item("slnocol2", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marking the key handled stops the grid's own Enter or Tab move before the chosen job
            ' card is loaded.
            e.Handled = True

            ' The job card id from the current row is passed to DataReload with 1 as its second
            ' argument, and the selection panel is then hidden.
            DataReload(DataGridView3.Item("jobcardidcol", DataGridView3.CurrentRow.Index).Value, 1)

            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Opening the ledger form needs the RView right recorded under that form's name.
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A process type is required before any raw item can be entered.
            If Trim(ComboBoxEdit5.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type/Select ISSUED PROCESS TYPE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select ISSUED PROCESS TYPE..!!", "PROCESS TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ComboBoxEdit5.Focus()
            Else
                With DGVRaw
                    ' The first row is created only when the grid is empty, numbered 1, with
                    ' olditemidcol 0. Existing rows are kept, and the cursor goes to the item code
                    ' of row 0.
                    If .RowCount = 0 Then
                        .Rows.Add()
                        .Item("slnocol2", 0).Value = 1
                        .Item("olditemidcol", 0).Value = 0
                    End If
                    .CurrentCell = .Item("itemcodecol2", 0)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit5.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit5.Text)
    End Sub

    Private Sub TextEdit18_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit18.Validating
        ' Leaving TextEdit18 is cancelled while its text is blank or the lookup grid has no rows,
        ' so focus cannot move on without a possible selection.
        If DGVItemMaster.RowCount <= 0 Or Trim(TextEdit18.Text) = "" Then
            e.Cancel = True
            TextEdit18.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub ComboBoxEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit5.Validating
        ' Cancelling validation holds focus until a process type is present, matching the check in
        ' the KeyDown handler.
        If Trim(ComboBoxEdit5.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit5.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Printing is refused when the user lacks the RPrint right for this form.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub


    Private Sub DGVRaw_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellContentClick

    End Sub


    Private Sub TextEdit22_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit22.EditValueChanged

    End Sub

    Private Sub DGVItemMaster_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItemMaster.CellContentClick

    End Sub

    Private Sub TextEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit7.EditValueChanged

    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank lot is rejected before the duplicate check, so blank lots are never
            ' compared.
            If Trim(TextEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type LOT NUMBER..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type LOT NUMBER..!!", "LOT NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit7.Focus()
            Else
                'DUPLICATE CHECKING
                Dim duprow As Integer
                ' Lot numbers must be unique across all rows whatever the item. As with items, the
                ' check runs while the first row is current too.
                If DGVRaw.CurrentRow.Index >= 0 Then
                    For duprow = 0 To DGVRaw.RowCount - 1
                        If DGVRaw.CurrentRow.Index <> DGVRaw.Item(1, duprow).RowIndex Then
                            If DGVRaw.Item("lotcol2", duprow).Value = DGVRaw.Item("lotcol2", DGVRaw.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LOT NUMBER..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit19, "Already Selected this LOT NUMBER..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LOT NUMBER..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                ' Only the lot cell and the editor are cleared; the item and
                                ' quantity cells of the row are left as they are.
                                DGVRaw.Item("lotcol2", DGVRaw.CurrentRow.Index).Value = ""
                                TextEdit7.Text = ""
                                TextEdit7.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                'END OF DUPLICATE CHECKING
                With DGVRaw
                    ' An accepted lot moves entry to the quantity column of the same row.
                    .CurrentCell = .Item("qtycol2", .CurrentRow.Index)
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The party reference is required, and an accepted one moves focus to TextEdit18 and
            ' clears the status message.
            If Trim(TextEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type PARTY REFERENCE NUMBER FOR THIS JOB CARD..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type PARTY REFERENCE NUMBER FOR THIS JOB CARD..!!", "REF NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit1.Focus()
                Exit Sub
            Else
                TextEdit18.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Sub
            End If
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Validation is cancelled while the reference is blank, so focus cannot leave by mouse or
        ' Tab either.
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
            Exit Sub
        End If
    End Sub


End Class
