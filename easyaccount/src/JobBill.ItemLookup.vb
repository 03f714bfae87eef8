' Handles item selection on a job-bill form. A name box (TextEdit19) or a lookup grid
' (DGVItemMaster) fills the current row of the bill grid (DataGridView1) with the chosen item,
' rejects an item already on another row, shows stock and last sales price, then reads the item's
' units, tax and decimal places from Itemmaster. The name box's Enter/Tab path and the lookup
' grid's Enter/Tab path with ItemMasterGridIDX = 2 run the same steps, and arrow keys in the name
' box set that index and hand focus to the grid. After an item is taken, focus goes either to the
' description box (ComboBoxEdit18) or to the quantity cell. A godown box (ComboBoxEdit21) refills
' a godown list as it gains focus or its text changes, then writes the picked godown into the row.
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors
Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' Arrow keys only hand focus to the lookup grid in Direct Bill mode. Setting
        ' ItemMasterGridIDX to 2 makes DGVItemMaster_KeyDown treat the pick as an item name and
        ' run the full fill of the bill row.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVItemMaster.Focus()
                Else
                    ' With an empty lookup list, focus stays in the name box.
                    TextEdit19.Focus()
                End If
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty name on Enter/Tab is read as a request to finish item entry. It is offered
            ' only when the bill grid has more than one row; otherwise focus just returns to the
            ' name box.
            If Trim(TextEdit19.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim MsgBoxResult As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If MsgBoxResult = MsgBoxResult.Yes Then
                        ' On Yes, the current bill row is removed and the grid loses its current
                        ' cell. DataGridView2 gets one row if it has none, so that its addlesscol
                        ' cell can be selected.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2("addlesscol", 0)
                        DGVItemMaster.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' A non-empty name outside Direct Bill mode does nothing in this handler.
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    If DGVItemMaster.RowCount > 0 Then

                        ' The lookup grid's current row is the selection. Its code and name are
                        ' written into the bill row before the duplicate check, because the check
                        ' compares those cells.
                        TextEdit19.Text = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                        'TO SELECT ITEM NAME AS SAME
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            ' Duplicate check by column position 1 and 2: any other row whose two
                            ' cells equal the current row's rejects the pick. Example: row 0 holds
                            ' A1/Bolt and row 3 is given A1/Bolt; i = 0 matches, so row 3's
                            ' column-1 cell and the name box are cleared. The handler then exits
                            ' before the item id, stock or Itemmaster values are written.
                            For i As Integer = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex Then
                                    If DataGridView1(1, i).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1(2, i).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            ' Timer1 is turned on together with the status
                                            ' message. The normal exit paths below turn it off and
                                            ' hide the label.
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' The item id is only written once the duplicate check has passed.
                        DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                        'Current STOCK of this Item
                        If Not GeneralSetting.IsSingleStkSystem Then
                            LabelControl29.Text = CurStockFunctions.GetCurStock(DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        ''Last SALES PRICE
                        LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")

                        ' UsePurItemDesc decides where input goes next. Without it, the
                        ' description is cleared and the quantity cell is selected. With it,
                        ' GroupControl10 opens level with the name box, prefilled with the row's
                        ' current description, and ComboBoxEdit18_KeyDown later writes it back.
                        If Not UsePurItemDesc Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            ComboBoxEdit18.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            ComboBoxEdit18.Focus()
                        End If
                        DGVItemMaster.Visible = False

                        ' The item is reread from Itemmaster by id, code, name and company
                        ' together. If any one of them no longer matches, the else branch below
                        ' reports the item as broken.
                        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using con As New SqlConnection(cs)
                            con.Open()
                            Dim sql As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim cmd As New SqlCommand(sql, con)
                            cmd.Parameters.AddWithValue("@itemid", DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@itemcode", DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@itemname", DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim dr As SqlDataReader
                            dr = cmd.ExecuteReader
                            ' Only the first matching row is read.
                            If dr.HasRows Then
                                dr.Read()
                                ' The price is reset and both unit columns take Salesper only when
                                ' the row's item differs from olditemidcol. Example: olditemidcol
                                ' 12 and a pick of 15 gives price "0.00"; picking 12 again keeps
                                ' the price already entered.
                                If DataGridView1("olditemidcol", DataGridView1.CurrentRow.Index).Value <> DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value Then
                                    DataGridView1("pricecol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                    DataGridView1("qtyunitcol", DataGridView1.CurrentRow.Index).Value = (dr("Salesper"))
                                    DataGridView1("priceunitcol", DataGridView1.CurrentRow.Index).Value = (dr("Salesper"))
                                    ' The godown is set to 0 and an empty name only when its id
                                    ' cell is blank, so a godown already chosen survives a change
                                    ' of item.
                                    If Trim(DataGridView1("godidcol", DataGridView1.CurrentRow.Index).Value) = "" Then
                                        DataGridView1("godidcol", DataGridView1.CurrentRow.Index).Value = 0
                                        DataGridView1("godnamecol", DataGridView1.CurrentRow.Index).Value = ""
                                    End If
                                End If
                                ' Unit, decimal-place and purchase fields are refreshed on every
                                ' successful pick, even when the item is unchanged.
                                DataGridView1("mainunitcol", DataGridView1.CurrentRow.Index).Value = (dr("mainunit"))
                                DataGridView1("innerunitcol", DataGridView1.CurrentRow.Index).Value = (dr("innerunit"))
                                DataGridView1("unitnoscol", DataGridView1.CurrentRow.Index).Value = (dr("unitnos"))
                                DataGridView1("decplacecol", DataGridView1.CurrentRow.Index).Value = (dr("decimal"))
                                DataGridView1("unittypecol", DataGridView1.CurrentRow.Index).Value = (dr("unittype"))
                                DataGridView1("purpercol", DataGridView1.CurrentRow.Index).Value = (dr("purper"))
                                ' With sales tax turned off in company settings, every item gets
                                ' 0.00 and Exempt, whatever Itemmaster holds.
                                If CompSetModule.UseSalesTax Then
                                    DataGridView1("vatpercol", DataGridView1.CurrentRow.Index).Value = dr("vatper")
                                    DataGridView1("dutytypecol", DataGridView1.CurrentRow.Index).Value = dr("dutytype")
                                Else
                                    DataGridView1("vatpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                    DataGridView1("dutytypecol", DataGridView1.CurrentRow.Index).Value = "Exempt"
                                End If
                                ' The TextEdit20 mask follows the item's decimal places, while
                                ' TextEdit22 is always masked to two decimals.
                                TextEdit20.Properties.Mask.EditMask = TextMask(DataGridView1("decplacecol", DataGridView1.CurrentRow.Index).Value)
                                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                            Else
                                ' When no match is found, the code, name and id already written to
                                ' the row stay in place, and focus returns to the name cell.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End Using
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    Else
                        ' In Direct Bill mode with an empty lookup list, the typed name matched no
                        ' item, so the pick is refused.
                        MsgBox("Please Select ITEM NAME..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ITEM NAME..!?")
                        DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DGVItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        ' Enter/Tab is ignored when the grid has no current row, which prevents the
        ' CurrentRow.Index reads below from failing.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            ' Index 1 means the grid was opened for a code. The code goes to TextEdit18 and the
            ' bill moves on to its name cell; nothing else in the row is filled here.
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
            ' This branch repeats, step for step, the name box's Direct Bill Enter/Tab path,
            ' including the duplicate check, stock, price, description routing and the Itemmaster
            ' read. Edits to either copy need the same change in the other.
            If ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                'TO SELECT ITEM NAME AS SAME
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Same positional check on columns 1 and 2 as in TextEdit19_KeyDown. A clash
                    ' empties the name box and returns focus there, not to the grid.
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex Then
                            If DataGridView1(1, i).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1(2, i).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If

                DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                'Current STOCK of this Item
                If Not GeneralSetting.IsSingleStkSystem Then
                    LabelControl29.Text = CurStockFunctions.GetCurStock(DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If

                ''Last SALES PRICE
                LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")

                If Not UsePurItemDesc Then
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                DGVItemMaster.Visible = False

                Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using con As New SqlConnection(cs)
                    con.Open()
                    Dim sql As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                    Dim cmd As New SqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@itemid", DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@itemcode", DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@itemname", DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim dr As SqlDataReader
                    dr = cmd.ExecuteReader
                    If dr.HasRows Then
                        dr.Read()
                        ' As in the name-box path, the price, unit and godown resets apply only
                        ' when the item id differs from olditemidcol.
                        If DataGridView1("olditemidcol", DataGridView1.CurrentRow.Index).Value <> DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value Then
                            DataGridView1("pricecol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1("qtyunitcol", DataGridView1.CurrentRow.Index).Value = (dr("Salesper"))
                            DataGridView1("priceunitcol", DataGridView1.CurrentRow.Index).Value = (dr("Salesper"))
                            If Trim(DataGridView1("godidcol", DataGridView1.CurrentRow.Index).Value) = "" Then
                                DataGridView1("godidcol", DataGridView1.CurrentRow.Index).Value = 0
                                DataGridView1("godnamecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        End If
                        DataGridView1("mainunitcol", DataGridView1.CurrentRow.Index).Value = (dr("mainunit"))
                        DataGridView1("innerunitcol", DataGridView1.CurrentRow.Index).Value = (dr("innerunit"))
                        DataGridView1("unitnoscol", DataGridView1.CurrentRow.Index).Value = (dr("unitnos"))
                        DataGridView1("decplacecol", DataGridView1.CurrentRow.Index).Value = (dr("decimal"))
                        DataGridView1("unittypecol", DataGridView1.CurrentRow.Index).Value = (dr("unittype"))
                        DataGridView1("purpercol", DataGridView1.CurrentRow.Index).Value = (dr("purper"))
                        If CompSetModule.UseSalesTax Then
                            DataGridView1("vatpercol", DataGridView1.CurrentRow.Index).Value = dr("vatper")
                            DataGridView1("dutytypecol", DataGridView1.CurrentRow.Index).Value = dr("dutytype")
                        Else
                            DataGridView1("vatpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1("dutytypecol", DataGridView1.CurrentRow.Index).Value = "Exempt"
                        End If
                        TextEdit20.Properties.Mask.EditMask = TextMask(DataGridView1("decplacecol", DataGridView1.CurrentRow.Index).Value)
                        TextEdit22.Properties.Mask.EditMask = TextMask(2)
                    Else
                        ' A missing Itemmaster row leaves the grid's picked values in the bill row
                        ' and exits.
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CURREPT IN ITEM MASTER..!?")
                        DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If
                End Using
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The item master dialog opens only when HaveRight grants RView for that form's name;
    ''' otherwise a no-rights message is shown.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Any runtime error in the delete is reported as its number and description, and the row
        ' count is left as it stood.
        On Error GoTo ErrHandle

        With DataGridView1
            ' At least one row is always kept, because deletion needs more than one row. Totals
            ' are recomputed before serial numbers are rewritten.
            If .RowCount > 1 AndAlso .CurrentRow.Index >= 0 Then
                .Rows.RemoveAt(.CurrentRow.Index)
                TotalCalc()
                ArrangeGridSlNo()
            End If
        End With

        Exit Sub

ErrHandle:
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Serial numbers are rewritten from row order, starting at 1. Example: deleting the second of
    ''' four rows leaves three rows numbered 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With DataGridView1
            For i As Integer = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Closes the description step opened by the item pick: the text goes into the row, input moves
    ''' on to quantity, and the panel hides.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text

            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Each time the box gains focus, the godown list is shown and refilled. A blank box loads all
    ''' godowns of MyCompanyID; otherwise FillByGodownLike filters on the typed text. Fill errors
    ''' are shown as messages and not rethrown.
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
        ' Arrow keys move into the godown list only when it has rows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ' The list's current row is what gets taken, not the typed text. Its id and
                    ' name are written into the bill row.
                    ComboBoxEdit21.Text = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' The next cell depends on the row's unit type: Multiple goes to unit quantity
                    ' and Single goes to price. Any other value leaves the current cell as it is,
                    ' although both panels still close.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If
                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' An empty list means no godown matches, so the user is sent to create one or
                    ' to turn off the multi-godown option.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Leaving the box is cancelled while the godown list is empty, so focus cannot move on
        ' until some godown matches.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the box.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' Refills the godown list on every text change in the same way as on focus, so the list
        ' narrows as the user types.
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

End Class
