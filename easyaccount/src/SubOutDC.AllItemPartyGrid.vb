' Handles keyboard and mouse entry for the item picker grid and the party grid on this form. Enter
' or Tab in DGVAllItemMaster applies the highlighted item to a target chosen by AllItemGridIDX,
' then reads the item back from Itemmaster to set units and decimal masks. For DGVParty, editors
' are placed over the clicked or entered cell, and CellLeave copies their text back into the cell
' and hides them. TextEdit1 refills a party query adapter on every change and copies the chosen
' party into the current DGVParty row. Timer1 and ToolStripStatusLabel1 are shared by all
' handlers: a failed input enables the timer with a status text, and a successful step turns both
' off.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors


Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Enter or Tab commits the highlighted picker row. AllItemGridIDX picks the target: 1 fills
    ''' the TextEdit21/TextEdit22 pair and opens quantity and unit entry, 2 copies only the code
    ''' into TextEdit18, and 3 writes code, name and id into the current DataGridView1 row after a
    ''' duplicate check. Any other value does nothing. Every branch reads
    ''' DGVAllItemMaster.CurrentRow.Index, so the picker must have a current row.
    ''' </summary>
    Private Sub DGVAllItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVAllItemMaster.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If AllItemGridIDX = 1 Then
                TextEdit22.Text = DGVAllItemMaster.Item("itemnamecol2", DGVAllItemMaster.CurrentRow.Index).Value
                TextEdit21.Text = DGVAllItemMaster.Item("itemcodecol2", DGVAllItemMaster.CurrentRow.Index).Value
                TextEdit17.Enabled = True
                ComboBoxEdit9.Enabled = True
                ComboBoxEdit10.Enabled = True
                ' Label1 is reset to 0. Label2 takes the picked item id, which the query below
                ' reads back as its @itemid parameter.
                Label1.Text = 0
                Label2.Text = DGVAllItemMaster.Item("itemidcol2", DGVAllItemMaster.CurrentRow.Index).Value
                Dim OLEDbConnectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using OLSqlConnection As New SqlConnection(OLEDbConnectionstring)
                    OLSqlConnection.Open()
                    Dim SQlstring As String
                    ' The row must match id, code, name and company together. If the picker values
                    ' no longer agree with Itemmaster on any one of them, the error branch runs.
                    SQlstring = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@CompID"
                    Dim Sqlcmd As SqlCommand = New SqlCommand(SQlstring, OLSqlConnection)
                    Sqlcmd.Parameters.AddWithValue("@itemid", Label2.Text)
                    Sqlcmd.Parameters.AddWithValue("@itemcode", TextEdit21.Text)
                    Sqlcmd.Parameters.AddWithValue("@itemname", TextEdit22.Text)
                    Sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim Dr1 As SqlDataReader = Sqlcmd.ExecuteReader
                    If Dr1.HasRows = True Then
                        Dr1.Read()
                        ' Multiple offers both the main and inner unit and defaults to the main
                        ' unit. Single offers only unit. Any other unittype value adds nothing to
                        ' the combo, which is emptied first.
                        ComboBoxEdit9.Properties.Items.Clear()
                        If Dr1("Unittype") = "Multiple" Then
                            ComboBoxEdit9.Properties.Items.Add(Dr1("mainunit"))
                            ComboBoxEdit9.Properties.Items.Add(Dr1("innerunit"))
                            ComboBoxEdit9.Text = Dr1("mainunit")
                        ElseIf Dr1("unittype") = "Single" Then
                            ComboBoxEdit9.Properties.Items.Add(Dr1("unit"))
                            ComboBoxEdit9.Text = Dr1("unit")
                        End If
                        ' The quantity editor TextEdit17 and TextEdit12 get the same mask, built
                        ' from the item's decimal column, so both allow that item's number of
                        ' decimal places.
                        TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(Dr1("decimal"))
                        TextEdit12.Properties.Mask.EditMask = CurBalance.TextMask(Dr1("decimal"))
                    Else
                        ' When no row matches, TextEdit21, TextEdit22 and the enabled editors keep
                        ' what was written above. Exit Sub skips the hiding of the picker at the
                        ' end, so the picker stays visible.
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        If DataGridView1.CurrentRow IsNot Nothing Then DataGridView1.CurrentCell = Me.DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = 0
                        ToolStripStatusLabel1.Visible = 0
                        Exit Sub
                    End If
                End Using
                ' This point is reached only after a successful lookup. Focus moves to the
                ' quantity entry and the picker is hidden.
                TextEdit17.Focus()
                DGVAllItemMaster.Visible = 0
                ToolStripStatusLabel1.Visible = 0
                Timer1.Enabled = 0
            End If
            If AllItemGridIDX = 2 Then
                ' Mode 2 makes no database read. It copies the code and moves DataGridView1 to the
                ' item name cell of its current row.
                TextEdit18.Text = DGVAllItemMaster.Item("ItemCodeCol2", DGVAllItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = Me.DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = 0
                ToolStripStatusLabel1.Visible = 0
            End If
            If AllItemGridIDX = 3 Then
                ' Code and name are written into the row before the duplicate scan, so the scan
                ' compares the other rows with the newly picked values.
                TextEdit19.Text = DGVAllItemMaster.Item("ItemnameCol2", DGVAllItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVAllItemMaster.Item("ItemCodeCol2", DGVAllItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVAllItemMaster.Item("ItemnameCol2", DGVAllItemMaster.CurrentRow.Index).Value
                ' The duplicate scan runs for every row, including the first. A row counts
                ' as the same item when its code and name columns (1 and 2) match the current row.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        ' This check skips the current row itself. Example: current row 3 and row
                        ' 0 hold the same values in columns 2 and 1, so the pass with i = 0 shows
                        ' the warning.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text() = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a duplicate only column 1 is blanked, and column 2 keeps
                                    ' the name written above. The item id is not set, because that
                                    ' assignment comes after the loop. Timer1 stays enabled so the
                                    ' status text remains visible.
                                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' The id is written only once the scan has passed. The Itemmaster lookup below
                ' reads it back from the row.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVAllItemMaster.Item("itemidcol2", DGVAllItemMaster.CurrentRow.Index).Value
                ' The stock figure in LabelControl29 comes from one of two helpers.
                ' CurStockFunctions uses the item id and name up to CompSetModule.CSToDate.
                ' SingleStock uses the row's name and code.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = CurStockFunctions.GetCurStock(DGVAllItemMaster.Item("itemidcol2", DGVAllItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CompSetModule.CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' Without item descriptions, focus moves to the lot number cell and the
                ' description cell is cleared. With them, GroupControl10 is shown level with
                ' TextEdit19, and TextEdit29 is loaded with the row's current description.
                If CompSetModule.UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("lotnoCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If
                ' The picker is hidden before the lookup, so in mode 3 it stays hidden even when
                ' the lookup fails. In mode 1 it stays visible on failure.
                DGVAllItemMaster.Visible = False
                Dim OLEDbConnectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using OLSqlConnection As New SqlConnection(OLEDbConnectionstring)
                    OLSqlConnection.Open()
                    Dim SQlstring As String
                    SQlstring = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@CompID"
                    Dim Sqlcmd As SqlCommand = New SqlCommand(SQlstring, OLSqlConnection)
                    ' The parameters come from the row values written above, so the query checks
                    ' the same id, code and name the user just picked.
                    Sqlcmd.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                    Sqlcmd.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                    Sqlcmd.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                    Sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim Dr1 As SqlDataReader = Sqlcmd.ExecuteReader
                    If Dr1.HasRows = True Then
                        Dr1.Read()
                        ' The quantity unit, the godidcol default and the lot number reset apply
                        ' only when the row's item id differs from olditemidcol. Picking the same
                        ' item again on a row keeps those values.
                        If DataGridView1.Item("olditemidcol", DataGridView1.CurrentRow.Index).Value <> DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value Then
                            DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value = Dr1("Salesper")
                            ' A blank godidcol becomes 0 with an empty godnamecol. A non-blank
                            ' godidcol and its name are kept.
                            If Trim(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) = "" Then
                                DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value = 0
                                DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                            DataGridView1.Item("lotnocol", DataGridView1.CurrentRow.Index).Value = 0
                        End If
                        ' The unit columns are copied on every successful pick, so the row always
                        ' holds the unit settings of the item now in it.
                        DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value = Dr1("mainunit")
                        DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value = Dr1("innerunit")
                        DataGridView1.Item("unitnoscol", DataGridView1.CurrentRow.Index).Value = Dr1("unitnos")
                        DataGridView1.Item("decplacecol", DataGridView1.CurrentRow.Index).Value = Dr1("decimal")
                        DataGridView1.Item("unittypecol", DataGridView1.CurrentRow.Index).Value = Dr1("unittype")
                        ' TextEdit20's mask is rebuilt from the item's decimal places, the same
                        ' way mode 1 sets the masks of TextEdit17 and TextEdit12.
                        TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(Dr1("decimal"))
                    Else
                        ' On failure, focus returns to the item name cell. The row keeps the code,
                        ' name and id already written into it.
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        DataGridView1.CurrentCell = Me.DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = 0
                        ToolStripStatusLabel1.Visible = 0
                        Exit Sub
                    End If
                End Using
                Timer1.Enabled = 0
                ToolStripStatusLabel1.Visible = 0
                DGVAllItemMaster.Visible = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab accepts only a quantity that Val reads as above zero. Example: "abc" gives 0,
    ''' so it is rejected and reset to "0.00". "12kg" gives 12, so focus moves on to the unit combo.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit17.Text) <= 0 Then
                ToolStripStatusLabel1.Text() = "Please Type ORDER QTY..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type ORDER QTY..!!", "ORDER QTY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit17.Text = "0.00"
                TextEdit17.Focus()
            Else
                ComboBoxEdit9.Focus()
                Timer1.Enabled = 0
                ToolStripStatusLabel1.Visible = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' The user cannot leave TextEdit17 while Val of its text is zero or less. The "0.00" written
    ''' by the KeyDown handler therefore keeps focus here until a positive quantity is typed.
    ''' </summary>
    Private Sub TextEdit17_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit17.Validating
        If Val(TextEdit17.Text) <= 0 Then
            e.Cancel = True
            TextEdit17.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The unit combo passes focus to ComboBoxEdit10 without checking which unit is chosen.
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit10.Focus()
        End If
    End Sub


    ''' <summary>
    ''' ComboBoxEdit10 cannot lose focus while it is empty or holds only spaces.
    ''' </summary>
    Private Sub ComboBoxEdit10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit10.Validating
        If Trim(ComboBoxEdit10.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit10.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A click places an editor over the cell: column 0 gets TextEdit1, 1 gets ComboBoxEdit7, 2
    ''' gets TextEdit10 and 3 gets TextEdit12. The position is the cell's display rectangle shifted
    ''' by the grid's Left and Top. The size comes from CurrentCell rather than the clicked cell.
    ''' Clicks on the header row are ignored, and so is everything while DataLoad is True.
    ''' </summary>
    Private Sub DGVParty_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParty.CellClick
        If DataLoad = True Then
            Exit Sub
        Else

            With DGVParty

                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        TextEdit1.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit1.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If

                    If e.ColumnIndex = 1 Then
                        ' LoadProcess(2) runs for a zero or positive SubDCID, and a negative one
                        ' skips it. After either branch, the combo text is set from the clicked
                        ' cell.
                        If SubDCID = 0 Then
                            LoadProcess(2)
                        ElseIf SubDCID > 0 Then
                            LoadProcess(2)
                            ComboBoxEdit7.Text = DGVParty.Item("processcol1", DGVParty.CurrentRow.Index).Value
                        End If
                        ComboBoxEdit7.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit7.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        ComboBoxEdit7.Visible = True
                        ComboBoxEdit7.Focus()
                    End If

                    If e.ColumnIndex = 2 Then
                        TextEdit10.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit10.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        TextEdit10.Visible = True
                        TextEdit10.Focus()
                    End If

                    If e.ColumnIndex = 3 Then
                        ' TextEdit12 is the same editor whose mask mode 1 of the item picker sets
                        ' from the item's decimal places.
                        TextEdit12.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit12.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        TextEdit12.Visible = True
                        TextEdit12.Focus()

                    End If

                End If
            End With


        End If
    End Sub

    ''' <summary>
    ''' CellEnter repeats the placement from CellClick, so moving CurrentCell from code also opens
    ''' the editor. For example, CheckEdit1's handler sets the party name cell, which opens
    ''' TextEdit1 here.
    ''' </summary>
    Private Sub DGVParty_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParty.CellEnter
        If DataLoad = True Then
            Exit Sub
        Else

            With DGVParty

                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        TextEdit1.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit1.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If

                    If e.ColumnIndex = 1 Then
                        If SubDCID = 0 Then
                            LoadProcess(2)
                        ElseIf SubDCID > 0 Then
                            LoadProcess(2)
                            ComboBoxEdit7.Text = DGVParty.Item("processcol1", DGVParty.CurrentRow.Index).Value
                        End If
                        ComboBoxEdit7.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit7.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        ComboBoxEdit7.Visible = True
                        ComboBoxEdit7.Focus()
                    End If

                    If e.ColumnIndex = 2 Then
                        TextEdit10.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit10.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        TextEdit10.Visible = True
                        TextEdit10.Focus()
                    End If

                    If e.ColumnIndex = 3 Then
                        TextEdit12.Text = DGVParty.Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit12.SetBounds(DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DGVParty.Left, DGVParty.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DGVParty.Top, DGVParty.CurrentCell.Size.Width, DGVParty.CurrentCell.Size.Height)
                        TextEdit12.Visible = True
                        TextEdit12.Focus()

                    End If

                End If

            End With

        End If
    End Sub

    ''' <summary>
    ''' CellLeave copies the editor's text into the cell being left and hides the editor, but only
    ''' if the editor is visible. A cell left without an open editor keeps its value. This handler
    ''' does not check DataLoad.
    ''' </summary>
    Private Sub DGVParty_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParty.CellLeave

        With DGVParty

            If e.ColumnIndex = 0 Then
                If TextEdit1.Visible = True Then
                    DGVParty.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = 0
                End If
            End If

            If e.ColumnIndex = 1 Then
                If ComboBoxEdit7.Visible = True Then
                    DGVParty.Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = 0
                End If
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit10.Visible = True Then
                    DGVParty.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit10.Text
                    TextEdit10.Visible = 0
                End If
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit12.Visible = True Then
                    DGVParty.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit12.Text
                    TextEdit12.Visible = 0
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' When CheckEdit1 is checked, the handler makes sure DGVParty has at least one row and moves
    ''' to the first party name cell. CellEnter then opens TextEdit1 there. When it is unchecked,
    ''' focus skips to TextEdit8.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit1.Checked = True Then
                With DGVParty
                    If DGVParty.RowCount <= 0 Then
                        DGVParty.Rows.Add()
                    End If
                    DGVParty.CurrentCell = DGVParty.Item("partynamecol1", 0)
                End With

            Else
                TextEdit8.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every text change refills PartyMastQuery. Empty text loads all "Contractor" parties for the
    ''' company and CurAcYear, and any other text uses FillByPartyNameLike. A load error is shown in
    ''' a message box, and the result grid stays visible.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit1.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the result grid when it has rows, and sets PartyGridIDX to 2.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
                PartyGridIDX = 2
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter on an empty name finishes the party list only when DGVParty has more than one
            ' row. Example: with three rows, answering Yes removes the current blank row and
            ' leaves two parties. With a single row, focus stays in TextEdit1.
            If Trim(TextEdit1.Text) = "" Then
                If DGVParty.RowCount > 1 Then
                    Dim ReturnValue As MsgBoxResult
                    ReturnValue = MsgBox("Are You FINISH PARTY NAME SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If ReturnValue = MsgBoxResult.Yes Then
                        DGVParty.Rows.RemoveAt(DGVParty.CurrentRow.Index)
                        DGVParty.CurrentCell = Nothing
                        Me.PartyMastQueryDataGridView.Visible = 0
                        Me.TextEdit8.Focus()
                    Else
                        TextEdit1.Focus()
                    End If
                Else
                    TextEdit1.Focus()
                End If
            Else
                ' The current result row fills the name, ledger id and party id of the current
                ' DGVParty row. Moving to processcol1 then fires CellLeave, which writes
                ' TextEdit1's text, the same name, back and hides it. It also fires CellEnter,
                ' which opens ComboBoxEdit7.
                If Me.PartyMastQueryDataGridView.RowCount > 0 Then
                    With PartyMastQueryDataGridView
                        TextEdit1.Text = .Item("namecol", .CurrentRow.Index).Value
                        DGVParty.Item("partynamecol1", DGVParty.CurrentRow.Index).Value = .Item("namecol", .CurrentRow.Index).Value
                        DGVParty.Item("ledgeridcol1", DGVParty.CurrentRow.Index).Value = .Item("ledgeridcol", .CurrentRow.Index).Value
                        DGVParty.Item("partyidcol1", DGVParty.CurrentRow.Index).Value = .Item("partyidcol", .CurrentRow.Index).Value
                        DGVParty.CurrentCell = DGVParty.Item("processcol1", DGVParty.CurrentRow.Index)
                    End With
                    Timer1.Enabled = 0
                    ToolStripStatusLabel1.Visible = 0
                    PartyMastQueryDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text() = "Please Select PARTY NAME..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select PARTY NAME..!!", "PARTY NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dropdown opens whenever the combo gets focus, so the process list appears as soon as a
    ''' cell handler focuses it.
    ''' </summary>
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub
    ''' <summary>
    ''' A blank process is rejected and focus stays in the combo. Otherwise the text goes into
    ''' processcol1 and focus moves to pcscol1. Leaving the cell fires CellLeave, which writes the
    ''' combo text into column 1 and hides the combo.
    ''' </summary>
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text() = "Please Type PARTY PROCESS NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type PARTY PROCESS NAME..!!", "PROCESS NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit7.Focus()
            Else
                With DGVParty
                    .Item("processcol1", .CurrentRow.Index).Value = ComboBoxEdit7.Text
                    .CurrentCell = .Item("pcscol1", .CurrentRow.Index)
                End With
                Timer1.Enabled = 0
                ToolStripStatusLabel1.Visible = 0
            End If
        End If
    End Sub

End Class
