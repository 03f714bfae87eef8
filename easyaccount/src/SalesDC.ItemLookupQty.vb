' Drives the item-entry steps of the sales DC form's line grid (DataGridView1): lookup, picking an
' item, quantity and free quantity. Typing in the name box (TextEdit19) refills a lookup grid. In
' "Direct DC" mode that is DGVItemMaster, filled from the item master; in "PO DC" mode it is
' DGVSalesItems, filled from the customer's sales order details. Enter or Tab in the code box
' (TextEdit18) or in DGVItemMaster writes the pick into the current line. The pick then loads that
' item's units, tax and discount, and focus moves on to quantity, unit, free and price. A status
' label with Timer1 and message boxes report bad input, and ItemMasterGridIDX is shared state
' telling the grid handler whether a code pick or a name pick is being made.
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change to the name box, so each keystroke re-queries the database and refills
    ''' the visible lookup grid. ComboBoxEdit6 picks the source, and any other value changes
    ''' nothing. Within each source there are four queries. A line that already has an item code
    ''' limits the search to that code. An empty name box lists everything, and otherwise the typed
    ''' text goes to the Like variant.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            DGVSalesItems.Visible = False
            With DataGridView1
                ' With the item filter on, the FillByF variants run instead, each passing "Sales
                ' DC" twice as extra arguments.
                If CSUseItemFilter = False Then
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                ' Every fill error is shown and swallowed, so the grid keeps its
                                ' previous rows and typing continues.
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                Else
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Sales DC", "Sales DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        ElseIf ComboBoxEdit6.Text = "PO DC" Then
            ' PO DC swaps which lookup grid is shown. Every query here also takes CustomerID, so
            ' only that customer's sales order lines are listed.
            DGVSalesItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TASalesOrderSelDetail.FillByItemName(EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TASalesOrderSelDetail.FillByItemNameLike(EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TASalesOrderSelDetail.FillByItemCodeName(EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TASalesOrderSelDetail.FillByItemCodeNameLike(EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already in the
    ''' box.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' The arrow-key block and the Return/Tab block are separate Ifs, and each key is handled by at
    ''' most one of them.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        ' Up or Down moves focus into the lookup grid only if it has rows. ItemMasterGridIDX = 1
        ' marks the next grid pick as a code pick, and it is set for both grids.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            Else
                If DGVSalesItems.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVSalesItems.Focus()
                Else
                    TextEdit18.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' An empty code box is allowed. Focus skips to the item name cell so the item can be
            ' chosen by name.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If ComboBoxEdit6.Text = "Direct DC" Then
                    If DGVItemMaster.RowCount > 0 Then
                        ' The code comes from the grid's current row, which is the first row
                        ' unless the user moved in the grid. Pressing Enter therefore accepts the
                        ' top match without touching the grid.
                        TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ' With no matches the typed code is cleared. The warning goes to both the
                        ' status label (Timer1 started) and a message box, and focus stays in the
                        ' code box.
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                    End If
                Else
                    If DGVSalesItems.RowCount > 0 Then
                        TextEdit18.Text = DGVSalesItems.Item("ItemCodeCol2", DGVSalesItems.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles Enter or Tab in the item master lookup grid. The CurrentRow check stops an empty
    ''' grid from raising an exception. ItemMasterGridIDX 1 only copies the code, as the code box
    ''' does. ItemMasterGridIDX 2 fills the whole line and then loads that item's details from the
    ''' item master table.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' Code and name are written into the line before the duplicate check below,
                ' because the check compares the current row's cells with every other row.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The duplicate check runs for every current row, the first included. When it
                ' runs, it compares against every other row, above and below. A row counts as a
                ' duplicate only if both column 1 and column 2 match.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Example: rows 0 and 2 both hold the same values in columns 1 and 2. Picking
                    ' that item again on row 2 finds row 0 at y = 0 and rejects the pick.
                    Dim y As Integer
                    For y = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, y).RowIndex Then
                            If DataGridView1.Item(1, y).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item(2, y).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' Only column 2 and the name box are cleared, and itemcodecol
                                    ' keeps the value just written. Exit Sub leaves itemidcol and
                                    ' the unit, tax and discount cells as they were before this
                                    ' pick.
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' These cells are set only after the duplicate check passes. A rejected pick
                ' leaves them untouched. salesordidcol is 0 for every pick made from the item
                ' master grid.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0
                ' Without item descriptions, the description is cleared and focus goes straight to
                ' the quantity cell. Otherwise the description panel opens level with the name
                ' box, preloaded with the line's existing description.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                ' The stock shown uses one of two calculations. The multi-stock path takes the
                ' item id, the name box text and CSToDate. The single-stock path takes the line's
                ' name and code.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                DGVItemMaster.Visible = False
                Dim myConn1 As String
                myConn1 = ConfigurationManager.AppSettings("MyConnectionString")

                ' Using closes the connection even on the Exit Sub below, so a missing item does
                ' not leave it open.
                Using cn3 As New SqlConnection(myConn1)
                    cn3.Open()
                    With DataGridView1
                        ' All four of item id, code, name and company must match. If the item was
                        ' renamed or recoded after it was loaded into the grid, no row is found
                        ' and the corrupt-item message appears.
                        Dim sqlQuery1 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim cmd3 As New SqlCommand(sqlQuery1, cn3)
                        cmd3.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmd3.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        cmd3.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        cmd3.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim reader3 As SqlDataReader = cmd3.ExecuteReader()
                        If reader3.HasRows = True Then
                            reader3.Read()
                            ' Unit, godown, free and discount defaults are applied only when the
                            ' item differs from olditemidcol. Re-picking the same item keeps what
                            ' the user already set on that line.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' Both the quantity unit and the price unit start as the item's
                                ' Salesper unit.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = reader3.Item("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = reader3.Item("Salesper")
                                ' A blank godown id becomes 0 with an empty name. The quantity
                                ' handler relies on this, since it converts godidcol with CInt and
                                ' treats 0 as "no godown".
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' The customer's discount percent overrides the item's own when
                                ' UsePartyDisPer is on.
                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = reader3.Item("disper")
                                End If
                            End If
                            ' Unit structure, decimals, unit type and Salesper are refreshed on
                            ' every pick, even for the same item, because the quantity and unit
                            ' handlers read them.
                            .Item("mainunitcol", .CurrentRow.Index).Value = reader3.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = reader3.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = reader3.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = reader3.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = reader3.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = reader3.Item("Salesper")
                            ' With sales tax off, every line gets VAT "0.00" and duty type
                            ' "Exempt", whatever the item master holds.
                            If UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = reader3.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = reader3.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            LabelControl4.Text = FormatNumber(reader3.Item("purchaserate"), 2)
                            ' The quantity and free boxes get an edit mask built from the item's
                            ' decimal places, so their input precision follows the item.
                            TextEdit20.Properties.Mask.EditMask = TextMask(reader3.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(reader3.Item("decimal"))
                        Else
                            ' With no matching row the pick is abandoned. Focus returns to the
                            ' name cell, but the code, name, id and stock already written to the
                            ' line stay.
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
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the quantity box and then routes focus to the next step of the line.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for blank or non-numeric text, so "abc", "0" and "-2" are all rejected.
            ' A quantity must be greater than zero.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' With multiple godowns enabled, the godown panel always comes first and the
                    ' unit type is not looked at here. The panel is placed at the quantity box's
                    ' height.
                    If CSInvUseMultiGodown = True Then
                        GroupControl6.Visible = True
                        GroupControl6.Top = TextEdit20.Top
                        ' godidcol 0 means no godown is chosen yet, so the combo starts empty. Any
                        ' positive id preloads its stored name.
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    ' Multiple-unit items go to the quantity unit cell to choose a unit.
                    ' Single-unit items skip it and go to free quantity (dealer option) or to
                    ' price.
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    ' If unittypecol is neither "Multiple" nor "Single", focus does not move, but
                    ' the status warning is still cleared.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the unit list as soon as the combo gets focus, so a unit can be picked from the
    ''' keyboard straight away.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Confirms the chosen unit and moves to free quantity or price, using the same dealer-option
    ''' rule as the quantity box.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Quantities in the inner unit are cut to whole numbers. Example: 3.75 with the
                ' inner unit chosen becomes 3 through Int, which rounds down.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Validates the free quantity box, then moves to the price cell.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
                ' Zero free items is accepted. Only a negative value is refused, and blank text
                ' counts as 0.
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With DataGridView1
                        ' The whole-number rule for the inner unit is applied again here using
                        ' qtyunitcol. This also covers lines whose unit was never changed through
                        ' the unit combo.
                        If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                            .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                        End If
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub
End Class
