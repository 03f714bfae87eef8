' Drives in-grid editing and saving for a daily production grid. Entering an editable cell lays a
' floating editor over it: a text box, the unit combo or a check box. Leaving the cell copies the
' editor's value back and hides it. The party reference and lot editors refill a job card lookup
' grid from the table adapter when they get focus. The quantity editor rejects non-positive values
' before sending the cursor on to the godown panel, the unit column or the completion column.
' Saving replaces every stored row for the chosen date, company and year with the grid's rows
' inside one transaction, deleting removes that same set, and Tab is swallowed at form level so
' the editors' KeyDown handlers decide where focus goes.
Imports System.Data.SqlClient
Imports System.Configuration
imports System.ComponentModel

Partial Public Class DailyPro
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the overlay editor for the entered cell unless the grid is being loaded (DGVLoad).
    ''' Each editor is placed at the cell's display rectangle, which is relative to the grid,
    ''' shifted by the grid's Left and Top so it lands over the cell in the grid's container, and
    ''' sized to the current cell. Only columns 1, 2, 5, 6 and 7 get an editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad = True Then
            Exit Sub
        End If

        With DataGridView1
            If e.RowIndex >= 0 Then
                ' For a Single unit item the unit column (6) gets no combo, so CellLeave finds the
                ' combo hidden and the stored unit is left as it is.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 6 Then
                        Exit Sub
                    End If
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    ComboBoxEdit1.Properties.Items.Clear()
                    ' The combo offers only the row item's main unit and inner unit.
                    ComboBoxEdit1.Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                    ComboBoxEdit1.Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                    ' When itemid differs from olditemid the row's item has been changed, so the
                    ' main unit is proposed instead of the saved one; for example itemid 12 with
                    ' olditemid 12 keeps the value in qtyunitcol.
                    If CInt(.Item("itemidcol", e.RowIndex).Value) <> CInt(.Item("olditemidcol", e.RowIndex).Value) Then
                        ComboBoxEdit1.Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit1.Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                    End If
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 7 Then
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Mirrors CellEnter: copies the visible editor's value into the cell being left and hides the
    ''' editor. If that editor was never shown (for example during load, or the unit column of a
    ''' Single item), the cell keeps its value. Only one column branch can match, so each early Exit
    ''' Sub skips nothing else.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit1.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit2.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If

            If e.ColumnIndex = 5 Then
                If TextEdit3.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                TextEdit3.Visible = False
            End If

            If e.ColumnIndex = 6 Then
                If ComboBoxEdit1.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If

            If e.ColumnIndex = 7 Then
                If CheckEdit1.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                CheckEdit1.Visible = False
            End If
        End With
    End Sub
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' The date editor is disabled from the moment a party reference starts being edited.
        DateEdit1.Enabled = False
        Try
            JobCardInfoDataGridView.Visible = True
            ' The lookup grid is moved away from the editor: an editor at Top 300 puts the lookup
            ' at 3, and an editor at Top 100 puts it at 250.
            If TextEdit1.Top >= 225 Then
                JobCardInfoDataGridView.Top = 3
            Else
                JobCardInfoDataGridView.Top = 250
            End If
            ' Blank text lists every party reference for the company and year; otherwise
            ' FillByPartyRefNoLike narrows the list by the typed text. On an error the message is
            ' shown and the lookup stays visible.
            If Trim(TextEdit1.Text) = "" Then
                Try
                    TAJobCardInfo.FillByPartyRefNo(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAJobCardInfo.FillByPartyRefNoLike(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, TextEdit1.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the editor.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' The lot lookup is scoped to the current row's party reference, so that column needs a value
    ''' first for the list to be useful.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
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
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAJobCardInfo.FillByLotLike(EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value, TextEdit2.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub
    
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        ' On Enter or Tab the quantity is accepted only when Val gives more than zero. Val reads
        ' the leading number, so "abc" gives 0 and is rejected, while "12kg" gives 12 and is
        ' accepted.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1

                If Val(TextEdit3.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRODUCTION QUANTITY..!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRODUCTION QUANTITY..!", MsgBoxStyle.Information, "PRODUCTION QUANTITY..?!")
                    ' Resetting to 0 and refocusing keeps the user in the quantity editor until a
                    ' positive number is typed.
                    TextEdit3.Text = 0
                    TextEdit3.Focus()
                    Exit Sub
                End If

                ' The quantity is written here as well as in CellLeave, so the row has it even
                ' when focus moves to the godown panel rather than to another cell.
                .Item("qtycol", .CurrentRow.Index).Value = TextEdit3.Text

                ' Routing order: the godown panel when multiple godowns are in use, otherwise the
                ' unit column for Multiple items, otherwise straight to the completion flag,
                ' matching CellEnter's skip of the unit combo for Single items.
                If CSInvUseMultiGodown = True Then
                    GroupControl5.Visible = True
                    GroupControl5.Top = TextEdit3.Top
                    ' A godid above 0 means a godown was already chosen for this row, so its name
                    ' is preselected.
                    If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                        ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit21.Text = ""
                    End If
                    ComboBoxEdit21.Focus()
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("jobcompletecol", .CurrentRow.Index)
                End If


                ' A valid quantity clears the status-bar warning set by the rejection branch
                ' above.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation blocks any focus change away from the quantity editor while its value
    ''' is not positive, so a mouse click cannot get past the KeyDown check.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' The dropdown opens at once so both unit choices are visible.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Moving the current cell fires CellLeave on the unit column, which stores the
                ' combo text into the row.
                .CurrentCell = .Item("jobcompletecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Saving replaces the whole day: every dailypro row for the date, company and year is deleted,
    ''' then each grid row is inserted, all in one transaction. Rows removed from the grid therefore
    ''' disappear from the table. For example, saving 3 grid rows for a date that had 5 stored
    ''' deletes 5 and inserts 3 with slno 1, 2 and 3.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to err_handler, which rolls back the open transaction, so a
        ' failure midway through the loop leaves the previously stored rows intact.
        On Error GoTo err_handler
        Dim connectionString As [String] = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim cn = New SqlConnection(connectionString)
        cn.Open()
        cmd = New SqlCommand()
        cmd.Connection = cn
        Dim Trans As SqlTransaction
        Trans = cn.BeginTransaction()
        cmd.Transaction = Trans

        cmd.CommandText = "DELETE FROM dailypro WHERE date=@date and compid=@compid and year=@year"
        ' The date goes in as MM/dd/yyyy text, in the same form for the delete and the inserts, so
        ' both address the same rows.
        cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
        cmd.Parameters.AddWithValue("@year", "" & CurAcYear)
        cmd.ExecuteNonQuery()
        With DataGridView1
            Dim i As Integer
            For i = 0 To .RowCount - 1
                cmd.Parameters.Clear()
                cmd.CommandText = "INSERT INTO [dbo].[dailypro] ([date], [slno], [partyrefno], [lot], [itemcode], [itemname], [itemid], [proqty], [prounit], [mainunit], [innerunit], [unitnos], [unittype], [decplace], [compid], [year], [godname], [godid], [iscomplete], [jobcardid])" & _
                         "VALUES (@date, @slno, @partyrefno, @lot, @itemcode, @itemname, @itemid, @proqty, @prounit, @mainunit, @innerunit, @unitnos, @unittype, @decplace, @compid, @year, @godname, @godid, @iscomplete, @jobcardid);"
                cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                cmd.Parameters.AddWithValue("@slno", i + 1)
                ' Prefixing with "" turns a Nothing cell into an empty string instead of a null
                ' parameter.
                cmd.Parameters.AddWithValue("@partyrefno", "" & .Item("partyrefnocol", i).Value)
                cmd.Parameters.AddWithValue("@lot", "" & .Item("lotcol", i).Value)
                cmd.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", i).Value)
                cmd.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", i).Value)
                ' CInt and CSng raise an error for a blank or non-numeric item id or quantity,
                ' which sends control to err_handler and rolls back the whole save.
                cmd.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol", i).Value))
                cmd.Parameters.AddWithValue("@proqty", CSng(.Item("qtycol", i).Value))
                cmd.Parameters.AddWithValue("@prounit", "" & .Item("qtyunitcol", i).Value)
                cmd.Parameters.AddWithValue("@mainunit", "" & .Item("mainunitcol", i).Value)
                cmd.Parameters.AddWithValue("@innerunit", "" & .Item("innerunitcol", i).Value)
                cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                cmd.Parameters.AddWithValue("@unittype", "" & .Item("unittypecol", i).Value)
                cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@year", "" & CurAcYear)
                cmd.Parameters.AddWithValue("@godname", "" & .Item("godnamecol", i).Value)
                cmd.Parameters.AddWithValue("@godid", .Item("godidcol", i).Value)
                cmd.Parameters.AddWithValue("@iscomplete", "" & .Item("jobcompletecol", i).Value)
                cmd.Parameters.AddWithValue("@jobcardid", .Item("jobcardidcol", i).Value)
                cmd.ExecuteNonQuery()
            Next
        End With
        Trans.Commit()
        ' Clearing Trans after the commit stops err_handler from trying to roll back an already
        ' committed transaction if a later step fails.
        Trans = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        MsgBox("Saved Successfully..!!")
        ' After a successful save, ToolStripButton5's click handler runs.
        ToolStripButton5.PerformClick()
        Exit Sub
err_handler:
        ' Trans is still Nothing when the failure came before BeginTransaction, or after the
        ' commit cleared it.
        If Trans IsNot Nothing Then Trans.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Deleting needs the RDelete right and a Yes answer. It then removes, in a transaction, all
    ''' rows for the date, company and year, which is the same set a save would replace.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        On Error GoTo err_handler
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim ans As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If ans = MsgBoxResult.No Then Exit Sub
        Dim connectionString As [String] = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim cn = New SqlConnection(connectionString)
        cn.Open()
        cmd = New SqlCommand()
        cmd.Connection = cn
        Dim Trans As SqlTransaction
        Trans = cn.BeginTransaction()
        cmd.Transaction = Trans
        cmd.CommandText = "DELETE FROM dailypro WHERE date=@date and compid=@compid and year=@year"
        cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
        cmd.Parameters.AddWithValue("@year", "" & CurAcYear)
        cmd.ExecuteNonQuery()
        Trans.Commit()
        Trans = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        ToolStripButton5.PerformClick()
        Exit Sub
err_handler:
        If Trans IsNot Nothing Then Trans.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

   
    ''' <summary>
    ''' Returns the cursor to the first row's item code and hides GroupControl3. The grid needs at
    ''' least one row for the index 0 lookup.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        With DataGridView1
            .CurrentCell = .Item("itemcodecol", 0)
        End With
        GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so the form never moves focus on Tab and
    ''' the editors' KeyDown handlers do the navigation. Escape asks for confirmation; Yes disposes
    ''' the form and calls FlushMemory, and either way the key is still passed to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim ans As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ans = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Export needs the RExcel right and then hands the grid as shown to ExportExcel.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub
End Class
