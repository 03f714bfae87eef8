' Lets the user pick the item for the current row of DataGridView1 from a lookup grid that filters
' as the item name is typed, then fills that row from the item master and moves on to quantity
' entry. Typing in TextEdit2 refills ItemMasterQueryDataGridView through TextChanged. Up/Down
' moves into the lookup, and Enter or Tab, from either the text box or the lookup, commits the
' highlighted entry by the same steps. GridPos tells the lookup's Enter handler which field it is
' serving. The quantity and godown handlers then write the quantity and advance to a fresh row,
' numbering it as they go.
Imports easyaccount.CompSetModule
Imports easyaccount.CurBalance
Imports easyaccount.CurStockFunctions
Imports easyaccount.GeneralSetting

Partial Public Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles arrow keys, which hand focus to the lookup, and Enter/Tab, which commits the
    ''' highlighted lookup row to the current row of DataGridView1.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If Me.ItemMasterQueryDataGridView.RowCount > 0 Then
                Me.ItemMasterQueryDataGridView.Focus()
                ' GridPos 2 makes ItemMasterQueryDataGridView_KeyDown take its item-name branch
                ' when Enter is pressed inside the lookup.
                GridPos = 2
            Else
                TextEdit2.Focus()
            End If
        End If

        ' With an empty lookup nothing can be committed, so the user is warned and the name is
        ' cleared.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.ItemMasterQueryDataGridView.RowCount > 0 Then
                With DataGridView1
                    .Item("itemcodecol", .CurrentRow.Index).Value = Me.ItemMasterQueryDataGridView.Item("itemcodecol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value
                    ' Setting the name raises TextChanged, which reloads the lookup by the code
                    ' just written and shows the lookup again. So the item id is read before that
                    ' reload, and hiding the lookup must stay after the name is set.
                    .Item("itemidcol", .CurrentRow.Index).Value = Me.ItemMasterQueryDataGridView.Item("itemidcol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value
                    Me.TextEdit2.Text = Me.ItemMasterQueryDataGridView.Item("itemnamecol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value

                    ' The stock label is filled by one of two routines, chosen by
                    ' GeneralSetting.IsSingleStkSystem. One is keyed on the item id and CSToDate.
                    ' The other reads the name and code cells of the row.
                    If Not GeneralSetting.IsSingleStkSystem Then
                        LabelControl29.Text = GetCurStock(CInt(.Item("itemidcol", .CurrentRow.Index).Value), TextEdit2.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    Dim mySqlConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using SqlConnection1 As New SqlClient.SqlConnection(mySqlConnectionString)
                        SqlConnection1.Open()

                        Dim mySqlDataReader As SqlClient.SqlDataReader
                        Dim mySqlCommand As SqlClient.SqlCommand
                        Dim comString As String

                        ' The query matches on id, trimmed name and company together, so a name
                        ' that differs from the stored one returns no row. Then the unit columns
                        ' and masks keep their earlier values.
                        comString = "SELECT salesper, mainunit, innerunit, unitnos, unittype, decimal, itemid FROM itemmaster WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
                        mySqlCommand = New SqlClient.SqlCommand(comString, SqlConnection1)
                        mySqlCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        mySqlCommand.Parameters.AddWithValue("@itemname", Trim(Me.TextEdit2.Text))
                        mySqlCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        mySqlDataReader = mySqlCommand.ExecuteReader

                        If mySqlDataReader.HasRows Then
                            mySqlDataReader.Read()
                            .Item("mainunitcol", .CurrentRow.Index).Value = mySqlDataReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = mySqlDataReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = mySqlDataReader("unitnos")
                            .Item("unittypecol", .CurrentRow.Index).Value = mySqlDataReader("unittype")
                            .Item("decplacecol", .CurrentRow.Index).Value = mySqlDataReader("decimal")
                            ' Both quantity editors take an edit mask built from the item's
                            ' decimal places, so entry matches the precision stored in
                            ' decplacecol.
                            TextEdit3.Properties.Mask.EditMask = CurBalance.TextMask(mySqlDataReader("decimal"))
                            TextEdit4.Properties.Mask.EditMask = CurBalance.TextMask(mySqlDataReader("decimal"))

                            ' Quantity, quantity unit and godown are reset only when the chosen id
                            ' differs from olditemidcol. Example: olditemidcol 5 and a reselection
                            ' of item 5 keeps the typed quantity. Choosing item 7 sets qtycol to 0
                            ' and qtyunitcol to the item's salesper.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtycol", .CurrentRow.Index).Value = 0
                                .Item("qtyunitcol", .CurrentRow.Index).Value = mySqlDataReader("salesper")
                                ' A blank godown id is normalised to 0 with an empty name, which
                                ' the quantity handler reads as no godown chosen. An existing
                                ' godown is kept across an item change.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                            End If
                        End If
                    End Using

                    ' Focus moves to the quantity column. Timer1 goes off and the status text is
                    ' hidden, so the message raised by the empty-lookup branch stops once a valid
                    ' pick is made.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.ItemMasterQueryDataGridView.Visible = False
                End With
            Else
                ' Timer1 is switched on together with the status text whenever input is rejected
                ' in this file, and switched off when input is accepted.
                Me.ToolStripStatusLabel1.Text = "Please Select ITEM NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM NAME..!!", MsgBoxStyle.Information, "ITEM NAME..?!")
                ' Clearing the text raises TextChanged, which refills the lookup with the
                ' unfiltered list for the row's code state.
                Me.TextEdit2.Text = ""
                TextEdit2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already in the
    ''' box.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Shows the lookup and refills it whenever the name text changes, including changes made in
    ''' code. The fill used depends on whether the row already has an item code and whether the name
    ''' is blank.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        Me.ItemMasterQueryDataGridView.Visible = True

        With DataGridView1
            ' Blank code and blank name load every entry. A name alone filters by name. A code
            ' alone filters by that code. Both filter by code and name. Each call also passes the
            ' company id, True and the current account year.
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(Me.TextEdit2.Text) = "" Then
                    Try
                        Me.TAItemMasterQuery.FillByKitItemName(Me.EasyaccountDataSet.ItemMasterQuery, GeneralSetting.MyCompanyID, True, CompSetModule.CurAcYear)
                    Catch ex As System.Exception
                        ' A failed fill is only reported in a message box. The handler then
                        ' returns, leaving the lookup visible.
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMasterQuery.FillByKitItemnameLike(Me.EasyaccountDataSet.ItemMasterQuery, GeneralSetting.MyCompanyID, True, CompSetModule.CurAcYear, TextEdit2.Text)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(Me.TextEdit2.Text) = "" Then
                    Try
                        Me.TAItemMasterQuery.FillByKitItemCodeName(Me.EasyaccountDataSet.ItemMasterQuery, GeneralSetting.MyCompanyID, True, .Item("Itemcodecol", .CurrentRow.Index).Value, CompSetModule.CurAcYear)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMasterQuery.FillByKitItemCodeNameLike(Me.EasyaccountDataSet.ItemMasterQuery, GeneralSetting.MyCompanyID, True, .Item("itemcodecol", .CurrentRow.Index).Value, CompSetModule.CurAcYear, TextEdit2.Text)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the highlighted lookup row on Enter/Tab. The CurrentRow check stops an empty lookup
    ''' from being read. GridPos picks the target field.
    ''' </summary>
    Private Sub ItemMasterQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterQueryDataGridView.CurrentRow IsNot Nothing Then

            ' With GridPos 1 only the code is copied into TextEdit1 and focus moves to the name
            ' cell. The lookup stays visible, so the name can be chosen next.
            If GridPos = 1 Then
                With DataGridView1
                    Me.TextEdit1.Text = Me.ItemMasterQueryDataGridView.Item("itemcodecol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                End With
            End If

            ' Copies the Enter path of TextEdit2_KeyDown step for step, so a change to either must
            ' be made to both.
            If GridPos = 2 Then
                With DataGridView1
                    .Item("itemcodecol", .CurrentRow.Index).Value = Me.ItemMasterQueryDataGridView.Item("itemcodecol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value
                    ' Same order rule as the Enter path in TextEdit2_KeyDown. itemidcol1 is read
                    ' before the setting of the text reloads the lookup. Keep both paths in step.
                    .Item("itemidcol", .CurrentRow.Index).Value = Me.ItemMasterQueryDataGridView.Item("itemidcol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value
                    Me.TextEdit2.Text = Me.ItemMasterQueryDataGridView.Item("itemnamecol1", Me.ItemMasterQueryDataGridView.CurrentRow.Index).Value

                    If Not GeneralSetting.IsSingleStkSystem Then
                        LabelControl29.Text = GetCurStock(CInt(.Item("itemidcol", .CurrentRow.Index).Value), TextEdit2.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    Dim mySqlConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using SqlConnection1 As New SqlClient.SqlConnection(mySqlConnectionString)
                        SqlConnection1.Open()

                        Dim mySqlDataReader As SqlClient.SqlDataReader
                        Dim mySqlCommand As SqlClient.SqlCommand
                        Dim comString As String

                        comString = "SELECT salesper, mainunit, innerunit, unitnos, unittype, decimal, itemid FROM itemmaster WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
                        mySqlCommand = New SqlClient.SqlCommand(comString, SqlConnection1)
                        mySqlCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        mySqlCommand.Parameters.AddWithValue("@itemname", Trim(Me.TextEdit2.Text))
                        mySqlCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        mySqlDataReader = mySqlCommand.ExecuteReader

                        If mySqlDataReader.HasRows Then
                            mySqlDataReader.Read()
                            .Item("mainunitcol", .CurrentRow.Index).Value = mySqlDataReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = mySqlDataReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = mySqlDataReader("unitnos")
                            .Item("unittypecol", .CurrentRow.Index).Value = mySqlDataReader("unittype")
                            .Item("decplacecol", .CurrentRow.Index).Value = mySqlDataReader("decimal")
                            TextEdit3.Properties.Mask.EditMask = CurBalance.TextMask(mySqlDataReader("decimal"))
                            TextEdit4.Properties.Mask.EditMask = CurBalance.TextMask(mySqlDataReader("decimal"))

                            ' Same rule as the text box path. A new item resets quantity and unit,
                            ' and a reselected item keeps them.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtycol", .CurrentRow.Index).Value = 0
                                .Item("qtyunitcol", .CurrentRow.Index).Value = mySqlDataReader("salesper")
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                            End If
                        End If
                    End Using

                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.ItemMasterQueryDataGridView.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts the production quantity on Enter/Tab and decides where entry goes next: godown
    ''' choice, quantity unit, or the next row.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            With DataGridView1
                ' Val gives 0 for blank or non-numeric text. So "", "abc" and "-2" are all
                ' rejected, while "2.5" is accepted.
                If Val(TextEdit3.Text) <= 0 Then
                    Me.ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRODUCTION QUANTITY..!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRODUCTION QUANTITY..!", MsgBoxStyle.Information, "PRODUCTION QUANTITY..?!")
                    TextEdit3.Text = 0
                    TextEdit3.Focus()
                Else
                    ' The text is stored as typed. The mask set at item selection limits its
                    ' decimal places.
                    .Item("qtycol", .CurrentRow.Index).Value = Me.TextEdit3.Text

                    ' With multiple godowns the godown panel is aligned with the quantity editor.
                    ' The combo shows the row's godown name only when godidcol is above 0, which
                    ' is why selection normalises a blank id to 0.
                    If CSInvUseMultiGodown Then
                        GroupControl9.Visible = True
                        GroupControl9.Top = TextEdit3.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()

                    Else
                        ' Items whose unit type is "Multiple" go on to the quantity-unit cell
                        ' before the row is finished.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        Else
                            ' A row is added only when the user is on the last row. The new row's
                            ' olditemidcol is set to 0, which item selection compares against the
                            ' chosen id.
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            End If

                            ' Moving CurrentCell first means CurrentRow.Index already points at
                            ' the new row when slnocol is written. Example: on row 0 of 1, a row
                            ' is added, focus moves to row 1, and its slnocol becomes 2.
                            .CurrentCell = .Item("namecol", .CurrentRow.Index + 1)
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        End If
                    End If

                    Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Finishes the row after the combo entry the same way as the single-unit quantity path. It
    ''' adds a row when needed and numbers the row it moves to.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' The same order rule as in TextEdit3_KeyDown applies here. The cell moves before
                ' slnocol is written, so the serial number lands on the new current row.
                If .RowCount - 1 = .CurrentRow.Index Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If

                .CurrentCell = .Item("namecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

End Class
