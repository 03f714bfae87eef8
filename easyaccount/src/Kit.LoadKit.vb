' Lets the user build a kit: pick a parent item from a lookup grid (DataGridView2), load its saved
' component lines from the kitmaster table into DataGridView1, then add or change lines by picking
' items from a second lookup grid (ItemMasterDataGridView). The lookup grids are filled through
' TAItemMaster, filtered by MyCompanyID and CurAcYear and by whatever the user has typed. Picking
' a kit runs DataLoad, and picking a component reads that item's units and purchase rate directly
' from itemmaster. The form-level values KitID, GridPos, ItemGrid and GridDataLoad carry state
' between the handlers. ToolStripButton1 resets all of it by rebuilding every control.
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Imports easyaccount.CurBalance
Imports easyaccount.MemoryManagement
Imports System.ComponentModel
Imports System.Configuration
Partial Public Class Kit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub Kit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form while it closes and then calls FlushMemory; the Exit menu item and
        ' ToolStripButton3 run the same pair.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub Kit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Kit Master")
        ' Points the table adapter at the "MyConnectionString" app setting, overriding whatever
        ' connection InitializeComponent gave it.
        Me.TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Starts a new kit by disposing every component and control and then building the form
        ' again from scratch.
        Me.components.Dispose()
        ' Index 0 is disposed over and over because disposing a control removes it from Controls,
        ' so the collection shrinks until it is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' The rebuilt adapter needs the configured connection string again, exactly as in
        ' Kit_Load.
        Me.TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("Kit Master")
        ' The form-level state goes back to its starting values so that no kit is selected (KitID
        ' 0) and neither lookup grid is marked as active.
        Me.GridDataLoad = False
        Me.KitID = 0
        Me.GridPos = 0
        Me.ItemGrid = 0
        TextEdit2.Focus()
    End Sub

    Private Sub NewKitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewKitToolStripMenuItem.Click
        ' The menu item reuses the reset done by ToolStripButton1 instead of repeating it.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit3.Focus()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Delete runs whatever ToolStripButton2's Click handler does.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' Shows the kit lookup. An empty TextEdit1 lists items for the code in TextEdit2, and
        ' typed text also goes to the Like query to narrow the list. Fill errors appear only as a
        ' message box.
        Me.DataGridView2.Visible = True

        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, Me.TextEdit2.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, TextEdit2.Text, CurAcYear, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by whatever TCase returns for that character and the
        ' text already in the box.
        e.KeyChar = (TCase(e.KeyChar, TextEdit1.Text))
    End Sub

    Private Sub TextEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit5.GotFocus
        ' Same pattern as TextEdit1 but for ItemMasterDataGridView: all items for the company and
        ' year, or only those matching the typed text.
        Me.ItemMasterDataGridView.Visible = True
        If Trim(TextEdit5.Text) = "" Then
            Try
                Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit5.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit5.KeyPress
        e.KeyChar = (TCase(e.KeyChar, TextEdit5.Text))
    End Sub

    Private Sub TextEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit6.GotFocus
        Me.ItemMasterDataGridView.Visible = True
        With Me.DataGridView1
            ' The query depends on the current line of DataGridView1, so a current row is
            ' required. A line with no item code searches by name alone, and a line with a code
            ' restricts the lookup to that code.
            If Trim(CStr(.Item("itemcodecol", .CurrentRow.Index).Value)) = "" Then
                If Trim(TextEdit6.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit6.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit6.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, CStr(.Item("Itemcodecol", .CurrentRow.Index).Value), CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CStr(.Item("itemcodecol", .CurrentRow.Index).Value), CurAcYear, TextEdit6.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        Dim MsgBoxResult As MsgBoxResult
        ' Up or Down moves focus into the component lookup only when it has rows. GridPos is set
        ' to 2 here and cleared to 0 by the reset.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterDataGridView.Focus()
                GridPos = 2
            Else
                TextEdit6.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab on an empty name means the user wants to end item entry.
            If Trim(TextEdit6.Text) = "" Then
                ' More than one row is required because the current, empty line is removed below,
                ' and at least one real line must remain.
                If DataGridView1.RowCount > 1 Then
                    MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If MsgBoxResult = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' Clearing the current cell leaves no line in edit mode after the empty
                        ' line is removed.
                        DataGridView1.CurrentCell = Nothing
                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                        ItemMasterDataGridView.Visible = False
                    Else
                        TextEdit6.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit6.Focus()
                    Exit Sub
                End If
            Else
                ' A typed name is accepted only if the lookup has rows, and then its highlighted
                ' row is copied into the current kit line.
                If ItemMasterDataGridView.RowCount > 0 Then
                    With Me.DataGridView1
                        .Item("itemcodecol", .CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemcodecol1", ItemMasterDataGridView.CurrentRow.Index).Value
                        TextEdit6.Text = CStr(ItemMasterDataGridView.Item("itemnamecol1", ItemMasterDataGridView.CurrentRow.Index).Value)
                        .Item("itemidcol", .CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using MyCon As New SqlClient.SqlConnection(ConString)
                            MyCon.Open()
                            ' Unit details are read by item id, company and the trimmed name just
                            ' copied from the lookup. If nothing matches, the unit columns keep
                            ' their old values, but the cursor still moves to quantity.
                            Dim QStr As String = "SELECT purchaserate, mainunit, innerunit, unitnos, unittype, decimal, purper FROM itemmaster WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
                            Dim MyCmd As New SqlClient.SqlCommand(QStr, MyCon)
                            MyCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            MyCmd.Parameters.AddWithValue("@itemname", Trim(TextEdit6.Text))
                            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim dr As SqlClient.SqlDataReader = MyCmd.ExecuteReader
                            If dr.HasRows Then
                                dr.Read()
                                .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                                .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")
                                .Item("decimalcol", .CurrentRow.Index).Value = dr.Item("decimal")
                                .Item("purpercol", .CurrentRow.Index).Value = dr.Item("purper")
                                ' The purchase unit (purper) becomes the default unit for both
                                ' quantity and price.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                ' CByte needs the item's decimal count to be between 0 and 255.
                                ' Outside that range the conversion throws, and no Try block here
                                ' catches it.
                                Me.TextEdit7.Properties.Mask.EditMask = TextMask(CByte(dr.Item("decimal")))
                                Me.TextEdit8.Properties.Mask.EditMask = TextMask(2)
                                ' olditemidcol holds the item the line had when it was loaded:
                                ' DataLoad sets it to the item id, and new lines get 0. Re-picking
                                ' item 12 on a line loaded with 12 keeps the entered qty and
                                ' price. Picking 15 instead sets qty and amount to 0 and price to
                                ' 15's purchase rate.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtycol", .CurrentRow.Index).Value = 0
                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                    .Item("amountcol", .CurrentRow.Index).Value = 0
                                End If
                            End If
                        End Using
                        ' Editing moves on to the quantity cell of the same line.
                        .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                        ' Timer1 is switched on only alongside a status-label prompt, so a
                        ' successful pick turns both off.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        ItemMasterDataGridView.Visible = False

                    End With
                Else
                    ' With no matching item, the prompt is shown both in the status bar and as a
                    ' message box, and the name is cleared for another try.
                    ToolStripStatusLabel1.Text = "Please Select ITEM NAME..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM NAME..!!", MsgBoxStyle.Information, "ITEM NAME..?!")
                    TextEdit6.Text = ""
                    TextEdit6.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit6.KeyPress
        e.KeyChar = (TCase(e.KeyChar, TextEdit6.Text))
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        ' Repeats the GotFocus fill on every change so the kit lookup narrows as the user types.
        Me.DataGridView2.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, Me.TextEdit2.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, TextEdit2.Text, CurAcYear, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Focus cannot leave TextEdit1 while it is empty or its lookup has no rows.
        If Me.DataGridView2.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DataGridView2.RowCount > 0 Then
                DataGridView2.Focus()
                ' ItemGrid 2 tells DataGridView2_KeyDown that a row picked there is a kit choice,
                ' the same as pressing Enter here.
                ItemGrid = 2
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab takes the highlighted lookup row as the kit: its name, its id (into
            ' KitID) and its unit. DataLoad then fills any saved lines.
            If DataGridView2.RowCount > 0 Then
                With DataGridView2
                    TextEdit1.Text = CStr(.Item("itemnamecol2", .CurrentRow.Index).Value)
                    KitID = CInt(.Item("itemidcol2", .CurrentRow.Index).Value)
                    Me.Label7.Text = CStr(.Item("unitcol2", .CurrentRow.Index).Value)
                    DataLoad(TextEdit1.Text, KitID)
                    DataGridView2.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

                With Me.DataGridView1
                    ' A kit with no saved lines gets one blank line. Its olditemidcol of 0 makes
                    ' the first item chosen count as a new item, so qty and price are reset at
                    ' selection.
                    If .RowCount <= 0 Then
                        .Rows.Add()
                        .Item("olditemidcol", 0).Value = 0
                    End If
                    ' The first line is always numbered 1, and the cursor is placed on its item
                    ' code.
                    .Item("slnocol", 0).Value = 1
                    .CurrentCell = .Item("itemcodecol", 0)
                End With
            Else
                ' Enter with an empty lookup re-prompts and keeps focus on TextEdit1.
                ToolStripStatusLabel1.Text = "Please Select ITEM NAME For KIT..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM NAME For KIT..!!", MsgBoxStyle.Information, "ITEM NAME..!?")
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the saved lines of one kit, matched by name, id and company and ordered by slno, into
    ''' DataGridView1 and the header fields. If nothing matches, the grid and fields are left
    ''' untouched. The result is always Nothing, and both callers ignore it.
    ''' </summary>
    Private Function DataLoad(ByVal KitName As String, ByVal ExKitID As Integer) As Object
        Try
            Dim AMount As Decimal = 0
            Dim GRowCtr As Integer = 0
            Dim QStr As String
            Dim dr As SqlClient.SqlDataReader
            Dim MyCmd As SqlClient.SqlCommand
            Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlClient.SqlConnection(ConString)
            MyCon.Open()
            QStr = "SELECT * FROM kitmaster WHERE kitname=@kitname and kitid =@kitid and compid=@compid order by slno"
            MyCmd = New SqlClient.SqlCommand(QStr, MyCon)
            MyCmd.Parameters.AddWithValue("@kitname", If(KitName, ""))
            MyCmd.Parameters.AddWithValue("@kitid", ExKitID)
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = MyCmd.ExecuteReader
            If dr.HasRows Then
                GRowCtr = 0
                ' Because the grid is cleared first and each Rows.Add appends, GRowCtr is always
                ' the index of the row just added.
                Me.DataGridView1.Rows.Clear()
                ' GridDataLoad is True only while this loop fills the grid.
                GridDataLoad = True
                While dr.Read()
                    ' Header values come from every kitmaster row, so each read overwrites them
                    ' and the last row's values remain.
                    TextEdit1.Text = CStr(dr.Item("kitname"))
                    Me.TextEdit2.Text = CStr(dr.Item("kitcode"))
                    Me.TextEdit3.Text = FormatNumber(dr.Item("costqty"), 0)
                    Me.Label7.Text = CStr(dr.Item("costunit"))
                    KitID = ExKitID
                    With Me.DataGridView1
                        .Rows.Add()
                        ' GRowCtr is an Integer, so every row of the kit is loaded.
                        .Item("slnocol", GRowCtr).Value = GRowCtr + 1
                        .Item("itemcodecol", GRowCtr).Value = dr.Item("itemcode")
                        .Item("itemnamecol", GRowCtr).Value = dr.Item("itemname")
                        ' Quantities in the main unit show the item's decimal places, and others
                        ' show none. With decimal 3, a qty of 4 shows "4.000" in the main unit and
                        ' "4" otherwise.
                        If dr.Item("qtyunit") = dr.Item("mainunit") Then
                            .Item("qtycol", GRowCtr).Value = FormatNumber(dr.Item("qty"), CInt(dr.Item("decimal")))
                        Else
                            .Item("qtycol", GRowCtr).Value = FormatNumber(dr.Item("qty"), 0)
                        End If
                        .Item("qtyunitcol", GRowCtr).Value = dr.Item("qtyunit")
                        .Item("pricecol", GRowCtr).Value = (Format(dr.Item("price"), CSGenDecNos))
                        .Item("priceunitcol", GRowCtr).Value = dr.Item("priceunit")
                        .Item("amountcol", GRowCtr).Value = (Format(dr.Item("amount"), CSGenDecNos))
                        ' The kit total adds the raw stored amounts, not the formatted text. Lines
                        ' of 100.50 and 20 give 120.50.
                        AMount += dr.Item("amount")

                        .Item("itemidcol", GRowCtr).Value = dr.Item("itemid")
                        .Item("mainunitcol", GRowCtr).Value = dr.Item("mainunit")
                        .Item("innerunitcol", GRowCtr).Value = dr.Item("innerunit")
                        .Item("unitnoscol", GRowCtr).Value = dr.Item("unitnos")
                        .Item("unittypecol", GRowCtr).Value = dr.Item("unittype")
                        .Item("decimalcol", GRowCtr).Value = dr.Item("decimal")
                        .Item("purpercol", GRowCtr).Value = dr.Item("purper")
                        ' Recording the loaded item id here lets TextEdit6_KeyDown keep a line's
                        ' qty and price when the same item is picked again.
                        .Item("olditemidcol", GRowCtr).Value = dr.Item("itemid")
                        GRowCtr += 1
                    End With
                End While
                ' The total label is reset to "0.00" and its Left to 774 before GetLabelAlign
                ' receives the label, its position, its width and the total.
                Label5.Text = "0.00"
                Me.Label5.Left = 774
                Label5.Text = GetLabelAlign(Label5, Label5.Left, Label5.Width, CStr(AMount))
                GridDataLoad = False
                DataGridView2.Visible = False

                With Me.DataGridView1
                    ' Row 0 is certain to exist here because HasRows guaranteed at least one line
                    ' was added.
                    .CurrentCell = .Item("itemcodecol", 0)
                End With
                ' Once a saved kit is loaded, its name can no longer be edited until the form is
                ' rebuilt by the reset.
                Me.TextEdit1.Enabled = False
            End If
            End Using
        Catch ex As Exception
            ' Any failure is reported by error number and text. Rows added before the failure stay
            ' in the grid, and GridDataLoad keeps its value at that point.
            MsgBox(Err.Number & "- " & Err.Description)
        End Try
        Return Nothing
    End Function

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Enter or Tab in the kit lookup acts according to ItemGrid. Neither branch changes
        ' ItemGrid, so at most one of them runs.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' ItemGrid 1 copies the row's code into TextEdit2 and returns focus to TextEdit1,
            ' whose GotFocus then refills the lookup for that code.
            If ItemGrid = 1 Then
                With DataGridView2
                    TextEdit2.Text = CStr(.Item("itemcodecol2", .CurrentRow.Index).Value)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    TextEdit1.Focus()
                End With
            End If
            ' ItemGrid 2 picks the kit and loads its lines exactly as Enter does in
            ' TextEdit1_KeyDown.
            If ItemGrid = 2 Then
                With DataGridView2
                    TextEdit1.Text = CStr(.Item("itemnamecol2", .CurrentRow.Index).Value)
                    KitID = CInt(.Item("itemidcol2", .CurrentRow.Index).Value)
                    Me.Label7.Text = CStr(.Item("unitcol2", .CurrentRow.Index).Value)
                    DataLoad(TextEdit1.Text, KitID)
                    DataGridView2.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

                With Me.DataGridView1
                    If .RowCount <= 0 Then
                        .Rows.Add()
                        .Item("olditemidcol", 0).Value = 0
                    End If
                    .Item("slnocol", 0).Value = 1
                    .CurrentCell = .Item("itemcodecol", 0)
                End With
            End If
        End If
    End Sub
End Class
