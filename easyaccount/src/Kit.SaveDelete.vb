' Handles editing and storage of a kit's component list. The KeyDown handlers on the quantity,
' unit and price editors recompute the current grid row's amount through AmountCalc, refresh the
' total with CalcTotal and move focus along the row, appending a new row when the last one is
' finished. The kit picker reloads the company's kits on focus and, on selection, sets the shared
' KitID before calling DataLoad. Save and delete each run in one SQL transaction keyed on KitID
' and MyCompanyID, also set or clear the iskit flag in itemmaster, and finish by clicking
' ToolStripButton1. The item-code box fills DataGridView2 from the ItemMaster table adapter as it
' gains focus or changes.
Imports System.Configuration
Partial Public Class Kit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextEdit7 takes the current row's quantity. Enter or Tab commits it. Any text that Val reads
    ''' as zero or less is rejected: "abc" gives 0 and "-2" gives -2. The box is then reset to 0 and
    ''' refocused, and Timer1 starts so the status label blinks the warning.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If Val(TextEdit7.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & .Item("itemnamecol", .CurrentRow.Index).Value & " QUANTITY For this KIT..!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & .Item("itemnamecol", .CurrentRow.Index).Value & " QUANTITY For this KIT..!", MsgBoxStyle.Information, "QUANTITY..?!")
                    TextEdit7.Text = 0
                    TextEdit7.Focus()
                    Exit Sub
                End If
                ' The typed text goes to AmountCalc as the third argument in place of qtycol, so
                ' the amount follows the entry; the unit, price and unit-setup fields come from
                ' the same row.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit7.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decimalcol", .CurrentRow.Index).Value, "LESS")
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                CalcTotal()
                ' Multiple-unit items go on to the quantity-unit cell so a unit can be chosen;
                ' single-unit items skip straight to the price.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
                ' Timer1_Tick keeps toggling the label while the timer runs, so the timer must
                ' stop and the label be hidden for the warning to disappear.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' The list is rebuilt on every focus, so kits saved since the form opened show up before the
    ''' dropdown opens.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        Call FindKitList()
        Me.ComboBoxEdit3.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' A negative index means nothing is selected, so there is no LedList to cast and no kit to
        ' load.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim selectedLed As LedList = CType(ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex), LedList)
        ' KitID is set before DataLoad runs, so the loaded rows and any later save or delete all
        ' use this id.
        KitID = selectedLed.ItemData
        Call DataLoad(ComboBoxEdit3.Text, KitID)
    End Sub
    ''' <summary>
    ''' Each item is a LedList holding the kit name and id, which lets SelectedIndexChanged cast the
    ''' selection back to get the id. The GROUP BY folds the many component rows stored per kit into
    ''' one entry per name and id pair. The function returns Nothing and is called only for this
    ''' side effect.
    ''' </summary>
    Private Function FindKitList()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim strConnString As [String] = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New System.Data.SqlClient.SqlConnection(strConnString)
            con.Open()
            Dim strCmd As String
            strCmd = "SELECT KitName, KitID FROM kitmaster WHERE compid=@compid GROUP BY KitName, KitID"
            Dim Dr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand(strCmd, con)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dr = cmd.ExecuteReader()
            ' With no kits for the company, the list stays empty after the Clear above.
            If Dr.HasRows Then
                Do While Dr.Read
                    ComboBoxEdit3.Properties.Items.Add( _
                  New LedList _
                  (Dr.Item("kitname"), CInt(Dr.Item("kitid"))))
                Loop
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' ComboBoxEdit1 picks the quantity unit for the current row. When the chosen unit equals the
    ''' row's inner unit, the quantity is cut to a whole number by Int, so 2.75 becomes 2, before
    ''' the amount is recomputed.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If ComboBoxEdit1.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' The combo's text replaces qtyunitcol as the first AmountCalc argument; the
                ' quantity used is qtycol after any truncation above.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit1.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decimalcol", .CurrentRow.Index).Value, "LESS")
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                CalcTotal()
                .CurrentCell = .Item("pricecol", .CurrentRow.Index)
            End With
        End If
    End Sub
    ''' <summary>
    ''' TextEdit8 takes the purchase price. It has the same zero-or-less check as the quantity box,
    ''' but on rejection it resets to "0.00".
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit8.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PURCHASE PRICE For " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & "..!!"
                Timer1.Enabled = True
                MsgBox("Please Type PURCHASE PRICE For " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & "..!!", MsgBoxStyle.Information, "PURCHASE PRICE..!?")
                TextEdit8.Text = "0.00"
                TextEdit8.Focus()
                Exit Sub
            End If
            ' The price is normalised to two decimals, so "12.5" becomes "12.50". This formatted
            ' text is passed to AmountCalc here and is reused as the price by
            ' ComboBoxEdit2_KeyDown.
            TextEdit8.Text = FormatNumber(TextEdit8.Text, 2)
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit8.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decimalcol", .CurrentRow.Index).Value, "LESS")
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                CalcTotal()
                ' Multiple-unit rows still need a price unit; single-unit rows are complete, so
                ' focus moves to the next row.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                Else
                    ' Only on the last row is a new row appended; its olditemidcol is seeded with
                    ' 0 so the fresh row starts with a defined value.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    ' After CurrentCell moves down, CurrentRow.Index already refers to the new
                    ' row, which therefore gets its 1-based serial. For example, finishing row
                    ' index 2 moves to index 3, which gets slno 4.
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                End If
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ComboBoxEdit2 picks the price unit, the last step for multiple-unit rows. It recomputes the
    ''' amount with TextEdit8's price and then always advances to the next row, appending one at the
    ''' end of the grid.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit2.Text, .Item("qtycol", .CurrentRow.Index).Value, TextEdit8.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decimalcol", .CurrentRow.Index).Value, "LESS")
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                CalcTotal()
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub
    ''' <summary>
    ''' Closes GroupControl5 and returns focus to the kit name box.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        GroupControl5.Visible = False
    End Sub
    ''' <summary>
    ''' The save replaces the kit's whole composition in one transaction. The old component rows are
    ''' deleted, then every grid row that holds an item is inserted again. Any error jumps to the rollback, so no
    ''' partial composition is kept.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to err_Renamed. For example, CDec on an empty grid cell raises
        ' an error, which sends the whole save to the rollback.
        On Error GoTo err_Renamed
        Dim strConnString As [String] = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New System.Data.SqlClient.SqlConnection(strConnString)
        con.Open()
        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.Connection = con
        Dim sqltran As SqlClient.SqlTransaction
        sqltran = con.BeginTransaction
        ' Every statement below runs on cmd, which is bound to this transaction, so the delete,
        ' the inserts and the flag update commit or fail together.
        cmd.Transaction = sqltran
        ' When the user lacks the save right, the connection is disposed before any command runs.
        ' Disposing it also ends the open transaction without committing.
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            con.Dispose()
            Exit Sub
        End If
        ' The delete matches on id and company, so the old rows go even if the kit name in
        ' TextEdit1 was edited.
        cmd.CommandText = "DELETE from kitmaster WHERE kitid=@kitid and compid=@compid"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@kitid", KitID)
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
        cmd.ExecuteNonQuery()
        Dim mcst As Integer = 0
        ' The counter is an Integer, so it covers every row of the grid.
        For mcst = 0 To DataGridView1.RowCount - 1
            With DataGridView1
                ' Rows whose itemidcol is Nothing, such as the trailing blank row added by the key
                ' handlers, are not stored.
                If .Item("itemidcol", mcst).Value Is Nothing Then Continue For
                cmd.CommandText = "INSERT INTO [dbo].[KitMaster] ([KitID], [KitName], [KitCode], [date], [costqty], [costunit], [slno], [itemname], [itemcode], [qty], [qtyunit], " & _
                "[price], [priceunit], [amount], [mainunit], [innerunit], [unitnos], [decimal], [unittype], [purper], [compid], [itemid]) " & _
                "VALUES(@KitID, @KitName, @KitCode, @date, @costqty, @costunit, @slno, @itemname, @itemcode, @qty, @qtyunit, " & _
                "@price, @priceunit, @amount, @mainunit, @innerunit, @unitnos, @decimal, @unittype, @purper, @compid, @itemid);"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@KitID", KitID)
                cmd.Parameters.AddWithValue("@KitName", Trim(TextEdit1.Text))
                cmd.Parameters.AddWithValue("@KitCode", Trim(TextEdit2.Text))
                ' The date is sent as month/day/year text of today's date, so the server converts
                ' it to the column type.
                cmd.Parameters.AddWithValue("@date", Format(Today, "MM/dd/yyyy"))
                ' The cost quantity and unit come from form-level controls and are repeated on
                ' every component row.
                cmd.Parameters.AddWithValue("@costqty", CDec(TextEdit3.Text))
                cmd.Parameters.AddWithValue("@costunit", Label7.Text)
                ' The serial comes from the grid position, not from a count of stored rows. If row
                ' index 1 is blank, the stored items are numbered 1 and 3.
                cmd.Parameters.AddWithValue("@slno", mcst + 1)
                cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", mcst).Value))
                cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", mcst).Value))
                cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", mcst).Value))
                cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", mcst).Value))
                cmd.Parameters.AddWithValue("@price", CDec(.Item("pricecol", mcst).Value))
                cmd.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", mcst).Value))
                cmd.Parameters.AddWithValue("@amount", CDec(.Item("amountcol", mcst).Value))
                cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", mcst).Value))
                cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", mcst).Value))
                cmd.Parameters.AddWithValue("@unitnos", Trim(.Item("unitnoscol", mcst).Value))
                cmd.Parameters.AddWithValue("@decimal", .Item("decimalcol", mcst).Value)
                cmd.Parameters.AddWithValue("@unittype", .Item("unittypecol", mcst).Value)
                cmd.Parameters.AddWithValue("@purper", Trim(.Item("purpercol", mcst).Value))
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", mcst).Value)
                cmd.ExecuteNonQuery()
            End With
        Next
        ' The kit's own item is flagged only where its itemid equals KitID and its name equals the
        ' trimmed kit name. If none matches, nothing is updated and no error is raised.
        cmd.CommandText = "UPDATE itemmaster SET iskit='True' WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@itemid", KitID)
        cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit1.Text))
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
        cmd.ExecuteNonQuery()
        sqltran.Commit()
        ' sqltran is cleared right after Commit, so an error later, for example in Close, skips
        ' Rollback in the handler; a rollback on a committed transaction would raise a new error.
        sqltran = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        MsgBox("Saved Successfully..!!")
        Me.ToolStripButton1.PerformClick()
        Exit Sub
' sqltran is still Nothing if the failure came before BeginTransaction, so Rollback runs only when
' a transaction exists.
err_Renamed:
        If sqltran IsNot Nothing Then sqltran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Both the rights check and the Yes/No confirmation come before any connection is opened, so a
    ''' refusal touches nothing.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo err_Renamed
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim myYN As MsgBoxResult
        myYN = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If myYN = vbNo Then Return
        Dim strConnString As [String] = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New System.Data.SqlClient.SqlConnection(strConnString)
        con.Open()
        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.Connection = con
        Dim sqltran As SqlClient.SqlTransaction
        sqltran = con.BeginTransaction
        cmd.Transaction = sqltran
        ' Nothing is deleted when KitID is 0 or less; the empty transaction still commits, and the
        ' success message is skipped below.
        If KitID > 0 Then
            ' Unlike the save, this delete also requires the kit name in TextEdit1 to match. A kit
            ' renamed in the box but not saved is therefore not deleted.
            cmd.CommandText = "DELETE from kitmaster WHERE kitid=@kitid and kitname=@kitname and compid=@compid"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@kitid", KitID)
            cmd.Parameters.AddWithValue("@kitname", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.ExecuteNonQuery()
            ' This clears the same itemmaster flag that the save sets, matched on the same id and
            ' name.
            cmd.CommandText = "UPDATE itemmaster SET iskit='False' WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@itemid", KitID)
            cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.ExecuteNonQuery()
        End If
        sqltran.Commit()
        sqltran = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        If KitID > 0 Then MsgBox("DELETED Successfully..!!")
        Me.ToolStripButton1.PerformClick()
        Exit Sub
err_Renamed:
        If sqltran IsNot Nothing Then sqltran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Sums amountcol over every grid row, the blank trailing row included. In this late-bound
    ''' addition, a cell value of Nothing counts as zero, so empty rows add nothing.
    ''' </summary>
    Private Function CalcTotal()
        Dim txt As Decimal = 0
        Dim mcst As Integer = 0
        For mcst = 0 To DataGridView1.RowCount - 1
            txt = txt + DataGridView1.Item("amountcol", mcst).Value
        Next
        ' The label's text and position are reset before GetLabelAlign receives it with its left
        ' and width, so each total starts from the same layout.
        Label5.Text = "0.00"
        Label5.Left = 774
        Label5.Text = GetLabelAlign(Label5, Label5.Left, Label5.Width, txt)
        Return Nothing
    End Function
    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so the form does not move focus on Tab.
    ''' The KeyDown handlers, which treat Tab like Enter, choose the next field instead.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim myYN As MsgBoxResult
            myYN = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only a Yes answer disposes the form and runs FlushMemory; No leaves the form open.
            If myYN = vbYes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Each tick flips the label's visibility, which makes the warning blink. The key handlers stop
    ''' Timer1 and hide the label once input is accepted.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The lookup grid is shown and filled for the current company and CurAcYear. An empty box
    ''' loads every item code, and any other text loads the matches from FillByItemCodeLike. Fill
    ''' errors are shown in a message box and not passed on.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        DataGridView2.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit2.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Up or Down moves into the lookup grid only when it has rows; otherwise focus stays in
        ' the code box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DataGridView2.RowCount > 0 Then
                DataGridView2.Focus()
                ItemGrid = 1
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView2
                If .RowCount > 0 Then
                    ' Writing TextEdit2.Text raises TextChanged, which refills DataGridView2 for
                    ' the chosen code.
                    TextEdit2.Text = .Item("itemcodecol2", .CurrentRow.Index).Value
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    TextEdit1.Focus()
                Else
                    ' With no matching codes, the user is warned but focus still moves on to the
                    ' kit name box.
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE For KIT..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE For KIT..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit1.Focus()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Runs the same fill as GotFocus on every edit, so the lookup list narrows as the code is
    ''' typed.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        DataGridView2.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit2.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Exporting the component grid needs the RExcel right for this form.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(Me.DataGridView1)
    End Sub
End Class
