' Drives line entry on the sales return form from the keyboard and mouse. Item lines are filled in
' DataGridView1 from the DGVSalesBillDetail picker, with a duplicate check and an item master
' lookup for units, price, discount and tax. A saved return can be reloaded by its reference
' number or from DataGridView3, and lines can be deleted and renumbered. A godown is chosen
' through a filtered list, and rows of DataGridView2 can be inserted and moved. Every fill writes
' into DataGridView1's current row, and flags such as IsSingleStkSystem, UsePurItemDesc, PriceGrp,
' UseSalesTax and CSInvUseDealerOpt pick the branches.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab commits the picker's current row and other keys are ignored. ItemMasterGridIDX
    ''' 1 only copies the code into TextEdit18 and moves to the name cell, while 2 fills the whole
    ''' line and looks the item up in the item master.
    ''' </summary>
    Private Sub DGVSalesBillDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVSalesBillDetail.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVSalesBillDetail("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVSalesBillDetail("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                ' Code and name are written into the line before the duplicate check, so the loop
                ' below compares the other rows against the newly picked values.
                DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                Dim i As Integer
                ' The duplicate check runs on every line, the first row included.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Every row is visited and only the current one is skipped by the index test.
                    ' With rows 0 to 4 and the current row at 3, rows 0, 1, 2 and 4 are compared.
                    For i = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex Then
                            ' A duplicate is another row with the same value in both column 1 (code)
                            ' and column 2 (name) as the current line.
                            If DataGridView1(1, i).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1(2, i).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' The code and name cells are cleared, and focus returns to the name
                                    ' box for another pick.
                                    DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                    DataGridView1(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' Id, price and price unit are copied only after the duplicate check passes, so a
                ' rejected pick leaves these cells as they were.
                DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1("pricecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail("pricecol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1("priceunitcol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail("priceunitcol2", DGVSalesBillDetail.CurrentRow.Index).Value
                'Current Stock Calculation
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVSalesBillDetail("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                'END: Current Stock Calculation
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                DGVSalesBillDetail.Visible = False
                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' The Using block closes the connection however the block is left, including the
                ' Exit Sub taken when the item is not found.
                Using DebtorsConnection As New SqlConnection(connectionString)
                    DebtorsConnection.Open()
                    With DataGridView1
                        ' The item master row has to match id, code and name for the current
                        ' company. Appending "" turns an empty cell value into an empty string
                        ' before it is passed as a parameter.
                        Dim SelectedItemSqlStr As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim SelectedUnitSqlCommand As New SqlCommand(SelectedItemSqlStr, DebtorsConnection)
                        SelectedUnitSqlCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        SelectedUnitSqlCommand.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                        SelectedUnitSqlCommand.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                        SelectedUnitSqlCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim UnitReader As SqlDataReader
                        UnitReader = SelectedUnitSqlCommand.ExecuteReader
                        ' When no item master row matches, the user is told, focus goes back to
                        ' the name cell and the sub exits. Code, name, id and price stay in the
                        ' line as already written.
                        If UnitReader.HasRows = True Then
                            UnitReader.Read()
                            ' Defaults for unit, price, free quantity and discounts are applied
                            ' only when olditemidcol differs from the new item id. Re-picking the
                            ' same item therefore keeps what was typed in those cells, while the
                            ' unit and tax columns below are refreshed every time.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = UnitReader("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = UnitReader("Salesper")
                                ' A line without a godown id gets 0 and a blank godown name, and a
                                ' line that already has a godown keeps it.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                ' When a price group is set, the group's price for this item is
                                ' used, falling back to the item's sales rate if the group has no
                                ' entry.
                                If PriceGrp <> "" Then
                                    Dim GroupPriceSqlStr As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim GroupPriceSqlCommand As New SqlCommand(GroupPriceSqlStr, DebtorsConnection)
                                    GroupPriceSqlCommand.Parameters.AddWithValue("@groupname", PriceGrp)
                                    GroupPriceSqlCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    GroupPriceSqlCommand.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                    GroupPriceSqlCommand.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                    GroupPriceSqlCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                    Dim GroupReader As SqlDataReader
                                    GroupReader = GroupPriceSqlCommand.ExecuteReader
                                    If GroupReader.HasRows = True Then
                                        GroupReader.Read()
                                        ' Prices are formatted with the CSGenDecNos pattern before
                                        ' they are stored in the cell.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(GroupReader("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(UnitReader("Salesrate"), CSGenDecNos)
                                    End If
                                Else
                                    ' Without a price group, the customer's pricetype picks
                                    ' purchase rate, sales rate or MRP. A pricetype with any other
                                    ' value leaves the price cell unchanged, and a missing party
                                    ' row falls back to sales rate.
                                    Dim GetCPSqlCommand As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, DebtorsConnection)
                                    Dim ReadCustSqlCommand As SqlDataReader
                                    ReadCustSqlCommand = GetCPSqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
                                    If ReadCustSqlCommand.HasRows = True Then
                                        ReadCustSqlCommand.Read()
                                        If ReadCustSqlCommand("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(UnitReader("purchaserate"), CSGenDecNos)
                                        ElseIf ReadCustSqlCommand("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(UnitReader("salesrate"), CSGenDecNos)
                                        ElseIf ReadCustSqlCommand("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(UnitReader("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(UnitReader("salesrate"), CSGenDecNos)
                                    End If
                                End If
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' The discount comes from the party's CustDisPer when
                                ' UsePartyDisPer is on, otherwise from the item master's disper.
                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = UnitReader("disper")
                                End If
                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                ' These two writes come last in the default block, so the line
                                ' ends up with the picker row's price and price unit whatever was
                                ' worked out above.
                                .Item("pricecol", .CurrentRow.Index).Value = DGVSalesBillDetail("pricecol2", DGVSalesBillDetail.CurrentRow.Index).Value
                                .Item("priceunitcol", .CurrentRow.Index).Value = DGVSalesBillDetail("priceunitcol2", DGVSalesBillDetail.CurrentRow.Index).Value
                            End If
                            ' Unit details and sales-per come from the item master row each time a
                            ' match is found, whether or not the item changed.
                            .Item("mainunitcol", .CurrentRow.Index).Value = UnitReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = UnitReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = UnitReader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = UnitReader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = UnitReader("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = UnitReader("Salesper")
                            ' With sales tax off, every line carries 0.00 VAT and duty type
                            ' "Exempt" instead of the item's own values.
                            If UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = UnitReader("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = UnitReader("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' Quantity boxes TextEdit20 and TextEdit21 follow the item's decimal
                            ' places, while TextEdit22 and TextEdit23 are fixed at two.
                            TextEdit20.Properties.Mask.EditMask = TextMask(UnitReader("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(UnitReader("decimal"))
                            TextEdit22.Properties.Mask.EditMask = TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = TextMask(2)
                        Else
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                ' Reached only after a successful fill: the status message and the picker are
                ' hidden again.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVSalesBillDetail.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each click reloads ComboBoxEdit1 with the return reference numbers of the current year and
    ''' company, highest first. The list is cleared only when rows come back, so with no returns the
    ''' old items stay. Errors are shown as description and number.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using DebtorsConnection As New SqlConnection(connectionString)
                DebtorsConnection.Open()
                Dim SelectedCustomerSqlCommand As New SqlCommand("SELECT salesreturnrefno FROM salesreturnmain WHERE year=@year and compid=@compid order by salesreturnrefno DESC", DebtorsConnection)
                SelectedCustomerSqlCommand.Parameters.AddWithValue("@year", CurAcYear & "")
                SelectedCustomerSqlCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                Using CustomerRecReader As SqlDataReader = SelectedCustomerSqlCommand.ExecuteReader
                    If CustomerRecReader.HasRows = True Then
                        ComboBoxEdit1.Properties.Items.Clear()
                        While CustomerRecReader.Read
                            ComboBoxEdit1.Properties.Items.Add(CustomerRecReader("salesreturnrefno"))
                        End While
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' The drop-down opens as soon as the box gets focus, which is also how the menu item below
    ''' brings up the list.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Only text that parses as an integer reloads a return, using DataReload mode 0. Focus moves
    ''' to the date box either way.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Setting Handled stops the grid's own Enter handling, then the current row's bill id is
    ''' reloaded with mode 1 and the lookup panel is hidden.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            e.Handled = True
            DataReload(DataGridView3("billidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' A line is removed only when the grid has more than one row. Totals are then recalculated and
    ''' serial numbers renumbered, and any error is reported as number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo FinalHandle
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    TotalCalc()
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
FinalHandle:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Serial numbers follow row order starting at one, so rows 0, 1 and 2 get 1, 2 and 3. It is
    ''' rerun after a delete so that no number gaps remain.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' Focusing the reference box also opens its drop-down through its GotFocus handler.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ComboBoxEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Enter or Tab stores the chosen description in the line, moves to the quantity cell and
    ''' closes the description panel.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it and the box's current text.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' On focus, the godown list is shown and filled with all company godowns when the box is
    ''' blank, or with the FillByGodownLike matches for the typed text. The TextChanged handler
    ''' repeats this so the list follows typing.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the godown list when it has rows. Enter or Tab copies the list's
    ''' current godown id and name into the line. Focus then goes to the quantity unit for
    ''' "Multiple" items, or for "Single" items to free quantity when CSInvUseDealerOpt is on and
    ''' otherwise to price. Other unit types leave the current cell alone.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up) Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value

                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' An empty list means no godown can be chosen, so the user is told and focus
                    ' stays in the box.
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
    ''' Leaving the box is cancelled while the godown list is empty, which keeps the user here until
    ''' a godown exists or the filter text matches one.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub
    ''' <summary>
    ''' Refilling on every text change keeps the list in step with what is typed, with the same
    ''' blank and filtered cases as on focus.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Repeats the Enter branch of ComboBoxEdit21_KeyDown for when the list itself has focus, so
    ''' the two must stay in step. An empty list does nothing here.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value

                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Moves the current DataGridView2 row down one place, and only when it is not the last row.
    ''' With rows 0 to 3 and the current row at 1, the row is removed and inserted again at index 2.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim Index As Integer
                Dim row As DataGridViewRow
                Index = DataGridView2.CurrentCell.RowIndex
                row = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(row)
                DataGridView2.Rows.Insert(Index + 1, row)
            End If
        End With
    End Sub

    ''' <summary>
    ''' An empty grid just gets one row. Otherwise a blank row is inserted above the current one and
    ''' focus goes to its add/less cell. At row 0 that is index 0, and elsewhere it is
    ''' CurrentRow.Index minus one so that it lands on the inserted row.
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow IsNot Nothing Then
                If .CurrentRow.Index = 0 Then
                    .Rows.Insert(0, 1)
                    .CurrentCell = .Item("addlesscol", 0)
                Else
                    .Rows.Insert(.CurrentRow.Index, 1)
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the current row up one place and only from index 1 on. A current row at 2 is removed
    ''' and inserted again at index 1.
    ''' </summary>
    Private Sub SimpleButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                Dim Index As Integer
                Dim row As DataGridViewRow
                Index = DataGridView2.CurrentCell.RowIndex
                row = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(row)
                DataGridView2.Rows.Insert(Index - 1, row)
            End If
        End With
    End Sub

End Class
