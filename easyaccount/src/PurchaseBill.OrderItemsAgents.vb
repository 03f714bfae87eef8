' Handles keyboard-driven entry on the purchase bill form: committing an item from the DGVPOItems
' pick list into the current row of DataGridView1, agent commission fields, godown choice,
' description entry and row deletion. An item pick writes the row's id, code, name, price,
' discount, units and tax from Itemmaster and related tables, then moves focus to the next cell.
' The godown handlers read the unittypecol value that the item pick writes, so an item must be
' picked before a godown is chosen. AgentLedgerID and AgentComLedgerID are set by the ledger
' combos and read by the commission handlers. Every write targets DataGridView1.CurrentRow, so the
' current row must not change in the middle of these steps.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab commits the highlighted pick-list row. ItemMasterGridIDX chooses the mode: 1
    ''' only copies the code, 2 fills the whole row, and any other value does nothing.
    ''' </summary>
    Private Sub DGVPOItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPOItems.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If (ItemMasterGridIDX = 1) Then  'select by item code
                ' Focus moves to the name cell even when the pick list is empty, so the user can
                ' type a name instead.
                If DGVPOItems.RowCount > 0 Then TextEdit18.Text = Me.DGVPOItems("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf (ItemMasterGridIDX = 2) Then   'select by item name
                If DGVPOItems.RowCount > 0 Then
                    TextEdit19.Text = Me.DGVPOItems("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                    ' Code and name are written before the duplicate scan, so the scan compares
                    ' the newly picked values against every other row.
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value

                    'duplicate avoiding
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' Runs for every row, the first included. It compares
                        ' against every other row, above and below, matching on the code and name
                        ' columns (1 and 2) by position. Reordering those columns changes what counts as a
                        ' duplicate.
                        For i = 0 To DataGridView1.RowCount - 1
                            ' Item(1, i).RowIndex is just i, so this test skips the row being
                            ' edited.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                If (DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) AndAlso (DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' The exit happens before itemidcol and purordidcol are
                                    ' written below. A rejected pick therefore keeps the row's
                                    ' previous ids and the picked code, and only the name is
                                    ' cleared.
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If

                        Next
                    End If

                    ' purordidcol ties the bill row to the pick-list row it came from. The query
                    ' below checks it together with the code and name.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                    DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("purordidcol2", DGVPOItems.CurrentRow.Index).Value

                    'stock
                    If GeneralSetting.IsSingleStkSystem = False Then
                        ' The stock label is filled according to the stock mode. The multi-stock
                        ' path looks up by item id and name up to CompSetModule.CSToDate, and the
                        ' single-stock path by name and code.
                        LabelControl29.Text = CurStockFunctions.GetCurStock(Me.DGVPOItems("itemidcol2", DGVPOItems.CurrentRow.Index).Value, TextEdit19.Text, CompSetModule.CSToDate, False)
                    Else
                        LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    ' Shows the last purchase price for this supplier and item as a reference
                    ' only. It is not written into the row.
                    LabelControl35.Text = CompSetModule.GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")

                    ' When descriptions are off, the cursor jumps straight to quantity and any old
                    ' description is cleared. Otherwise the description panel opens level with
                    ' TextEdit19, and ComboBoxEdit18_KeyDown later stores the text and moves on to
                    ' quantity.
                    If UsePurItemDesc = False Then
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top
                        ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        ComboBoxEdit18.Focus()
                    End If

                    'item select and post check
                    DGVPOItems.Visible = False
                    ' Reads the Itemmaster row again, matching id, code, name and company
                    ' together. If none matches, the item is reported as damaged, focus returns to
                    ' the name cell and no other fields are filled.
                    Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using conn As New SqlConnection(connstring)
                        conn.Open()
                        With DataGridView1
                            Dim sql As String
                            sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim cmd2 As New SqlCommand(sql, conn)
                            ' Appending "" turns a Nothing cell value into an empty string, so
                            ' every parameter gets a string value.
                            cmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value & "")
                            cmd2.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                            cmd2.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                            cmd2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            Dim drs1 As SqlDataReader
                            drs1 = cmd2.ExecuteReader
                            If drs1.HasRows Then
                                ' Only the first matching row is read. Its columns feed the price
                                ' fallbacks and the unit and tax fields below.
                                drs1.Read()
                                ' Defaults are reset only when the item differs from olditemidcol.
                                ' Re-picking the same item keeps the user's free quantity,
                                ' discount, godown and price, while units and tax are refreshed
                                ' every time.
                                If (.Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value) Then
                                    .Item("freecol", .CurrentRow.Index).Value = 0
                                    .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                    ' With party discount on, every new item gets the supplier's
                                    ' discount SupDisPer. Otherwise it gets the item's own disper.
                                    If UsePartyDisPer = True Then  'party discount
                                        .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                    Else
                                        .Item("discol", .CurrentRow.Index).Value = drs1("disper") 'discount
                                    End If

                                    ' Trim returns "" for an empty or Nothing cell. Godown id 0
                                    ' with a blank name then marks the row as having no godown
                                    ' chosen yet.
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                        .Item("godidcol", .CurrentRow.Index).Value = 0
                                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If

                                    'price
                                    If PriceGrp <> "None" Then

                                        Dim sqlp As String
                                        sqlp = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                        Dim cmdp As New SqlCommand(sqlp, conn)
                                        cmdp.Parameters.AddWithValue("@groupname", PriceGrp & "")
                                        cmdp.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value & "")
                                        cmdp.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                        cmdp.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                        cmdp.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                        Dim drsp As SqlDataReader
                                        drsp = cmdp.ExecuteReader
                                        If drsp.HasRows Then
                                            drsp.Read()
                                            ' CSGenDecNos is the number format pattern used for
                                            ' every price written here.
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(drsp("price"), CSGenDecNos)
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(drs1("purchaserate"), CSGenDecNos)
                                        End If

                                    Else

                                        ' With no price group, the supplier's pricetype chooses
                                        ' which Itemmaster rate to use. A supplier with no
                                        ' partymast row falls back to purchaserate, and an
                                        ' unrecognised pricetype leaves the price cell unchanged.
                                        Dim cmc As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, conn)
                                        Dim drc01 As SqlDataReader = cmc.ExecuteReader(CommandBehavior.CloseConnection)
                                        If drc01.HasRows Then
                                            drc01.Read()
                                            ' Example: pricetype "Sales Price" copies
                                            ' drs1("salesrate"), formatted with CSGenDecNos, into
                                            ' the price cell.
                                            If drc01("pricetype") = "Purchase Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(drs1("purchaserate"), CSGenDecNos)
                                            ElseIf drc01("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(drs1("salesrate"), CSGenDecNos)
                                            ElseIf drc01("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(drs1("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(drs1("purchaserate"), CSGenDecNos)
                                        End If

                                    End If

                                End If
                                ' purper is the purchase unit, and it starts as both the quantity
                                ' unit and the price unit.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = drs1("purper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = drs1("purper")
                                .Item("mainunitcol", .CurrentRow.Index).Value = drs1("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = drs1("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = drs1("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = drs1("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = drs1("unittype")
                                .Item("purpercol", .CurrentRow.Index).Value = drs1("purper")

                                ' With purchase tax off, every item gets rate 0.00 and duty type
                                ' "Exempt", whatever Itemmaster holds.
                                If CompSetModule.UsePurchaseTax = True Then

                                    .Item("vatpercol", .CurrentRow.Index).Value = drs1("vatper")
                                    .Item("dutytypecol", .CurrentRow.Index).Value = drs1("dutytype")
                                Else
                                    .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                    .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                End If

                                ' Sets the input masks of TextEdit20 and TextEdit21 to the item's
                                ' decimal places, so typed values match the unit's precision.
                                TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(drs1("decimal"))
                                TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(drs1("decimal"))
                            Else
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If

                        End With
                    End Using

                    ' Reached only after a successful fill. It clears the status message and hides
                    ' the pick list.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVPOItems.Visible = False
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Opens the agent ledger list as soon as the combo gets focus, so it can be used from the
    ''' keyboard alone.
    ''' </summary>
    Private Sub ComboBoxEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.GotFocus
        ComboBoxEdit12.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            TextEdit15.Focus()
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when the combo is cleared. AgentLedgerID then keeps its last value.
    ''' ItemData of the LedList entry holds the ledger id.
    ''' </summary>
    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        If ComboBoxEdit12.SelectedIndex < 0 Then Exit Sub
        Dim item As LedList = ComboBoxEdit12.Properties.Items(ComboBoxEdit12.SelectedIndex)
        AgentLedgerID = item.ItemData

    End Sub

    ''' <summary>
    ''' Enter or Tab on the commission percentage field. When no agent is set (AgentLedgerID not
    ''' above 0), the commission fields are skipped and focus goes to TextEdit8.
    ''' </summary>
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If AgentLedgerID > 0 Then
                ' A negative or non-numeric percentage is reset to 0.00, and focus stays for re-entry.
                If Val(TextEdit15.Text) < 0 OrElse Not IsNumeric(TextEdit15.Text) Then
                    TextEdit15.Text = "0.00"
                    TextEdit15.Focus()
                Else
                    TextEdit15.Text = FormatNumber(TextEdit15.Text, 2)
                    ' The amount is worked out only for a new bill (PurchaseBillID 0), so an
                    ' edited bill keeps its stored amount. Example: 2.50 percent with Label1
                    ' showing 10000 gives 2.50 × 10000 / 100 = 250.00.
                    If PurchaseBillID = 0 Then TextEdit10.Text = FormatNumber((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100, 2)
                    TextEdit10.Focus()
                End If
            Else
                TextEdit8.Focus()

            End If
        End If

    End Sub

    ''' <summary>
    ''' The commission amount must be positive while an agent is set. A zero or negative entry is
    ''' replaced by the percentage of Label1's value, and focus stays here.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If AgentLedgerID > 0 Then
                If Val(TextEdit10.Text) <= 0 Then 'amount
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION AMOUNT..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type AGENT COMMISSION AMOUNT..!!", "AGENT COMMISSION AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Example: 5 percent of 4000 gives 200, formatted with CSGenDecNos, for the
                    ' user to confirm.
                    TextEdit10.Text = Format((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100, CSGenDecNos)
                    TextEdit10.Focus()
                Else
                    TextEdit10.Text = FormatNumber(TextEdit10.Text, 2)

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ' A valid amount is rounded to 2 places, the status message is cleared and
                    ' focus goes to the commission ledger combo.
                    ComboBoxEdit13.Focus()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Backs up the KeyDown check: focus cannot leave the amount field by mouse or other means
    ''' while an agent is set and the amount is not positive.
    ''' </summary>
    Private Sub TextEdit10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit10.Validating
        If AgentLedgerID > 0 Then
            If Val(TextEdit10.Text) <= 0 Then 'amount
                e.Cancel = True
                TextEdit10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the commission ledger list as soon as the combo gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit13_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit13.GotFocus
        ComboBoxEdit13.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit13.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            TextEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the agent combo, storing the commission ledger id in AgentComLedgerID.
    ''' Clearing the selection keeps the previous id.
    ''' </summary>
    Private Sub ComboBoxEdit13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit13.SelectedIndexChanged
        If ComboBoxEdit13.SelectedIndex < 0 Then Exit Sub
        Dim item2 As LedList = ComboBoxEdit13.Properties.Items(ComboBoxEdit13.SelectedIndex)
        AgentComLedgerID = item2.ItemData
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Opens the item master as a modal dialog only if the user has the "RView" right for that
        ' form.
        If (HaveRight(My.Forms.ItemMaster.Name, "RView")) = True Then
            My.Forms.ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current bill row. At least one row always remains, because deletion needs
    ''' RowCount above 1. Any runtime error is shown as its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo ErrHandler
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ' Totals are recomputed before the serial numbers are rewritten, so the
                    ' removed row's amounts leave the totals.
                    TotalCalc()
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
ErrHandler:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rewrites slnocol as 1, 2, 3 and so on in grid order, closing the gap left by a deleted row.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With DataGridView1
            Dim i As Integer

            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Saves the description text into the current row, moves on to quantity and hides the
    ''' description panel opened by the item pick.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' CurBalance.TCase may change each typed character based on the text already in the box.
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' On focus, the godown list is reloaded for the company: all godowns when the box is blank,
    ''' otherwise filtered by the typed text. Load errors are shown and the list keeps its previous
    ''' contents.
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

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down moves focus into the godown list when it has rows, so the user can choose
        ' with the arrow keys.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With DataGridView1
                ' Enter or Tab takes the highlighted godown. An empty list means no godown exists
                ' for the company, so the user is told and focus stays in the box.
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    ' The next cell depends on unit type. "Multiple" goes to the quantity unit,
                    ' and "Single" goes to free quantity with the dealer option or to price
                    ' without it. Any other value leaves the current cell where it is.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"

                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()

                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' While the godown list is empty, focus cannot leave the godown box, which matches the message
    ''' in the KeyDown handler.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter or Tab on this field shows GroupControl5 and puts focus on SimpleButton1.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If

    End Sub



    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit12.Text)
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    ''' <summary>
    ''' Filters the godown list again on each change of text, using the same queries as the GotFocus
    ''' handler.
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
    ''' Committing from the list itself repeats the combo's Enter or Tab steps but without the
    ''' empty-list check. A change to the focus rules must be made in both places.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With DataGridView1
                ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    If CSInvUseDealerOpt = True Then
                        .CurrentCell = .Item("freecol", .CurrentRow.Index)
                    Else
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If
                End If
                GroupControl8.Visible = False
                GodownMastDataGridView.Visible = False
            End With

        End If
    End Sub
End Class
