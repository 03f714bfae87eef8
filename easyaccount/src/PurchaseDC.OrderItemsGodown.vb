' Lets the user fill the current line of DataGridView1 by keyboard: an item is picked from the
' DGVPOItems list, and a godown is picked from GodownMastDataGridView, which is refilled as the
' user types. A picked item is rejected if its code and name already appear on another line.
' Otherwise its ids, units, tax fields and a default price are copied from the item master, and
' the cursor moves to the quantity cell. Enter or Tab then moves the cursor through the line's
' cells and adds a new row at the end. Every handler works on DataGridView1.CurrentRow and shares
' Timer1 and ToolStripStatusLabel1 for status messages, and rows can be removed and renumbered
' from a menu.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Configuration
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports DevExpress.XtraEditors
Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ItemMasterGridIDX chooses the mode. With 1, only the code text box is filled. With 2, the
    ''' whole item selection runs. With any other value the key does nothing.
    ''' </summary>
    Private Sub DGVPOItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPOItems.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterGridIDX = 1 Then
                ' In mode 1 the line itself is not changed; only the code is copied and the cursor
                ' moves to the name cell.
                TextEdit18.Text = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                ' The line's old code and name are kept so that they can be put back if the new
                ' pick turns out to be a duplicate.
                Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                ' The new code and name are written into the line before the check, so the loop
                ' below compares the other lines against the new values.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                If DataGridView1.CurrentRow.Index >= 0 Then
                    Dim i As Integer
                    For i = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1("itemcodecol", i).Value = DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1("itemnamecol", i).Value = DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    ' On rejection the item id, order id and pick list are left
                                    ' untouched, and the focus returns to the name box for another
                                    ' try.
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' The item id and order id are copied only after the duplicate check has passed.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("purordidcol2", DGVPOItems.CurrentRow.Index).Value
                ' The stock shown comes from GetCurStock, which is given the item id, or from
                ' GetSingleItemStock, which is given the name and code, depending on
                ' IsSingleStkSystem.
                If IsSingleStkSystem = False Then
                    LabelControl12.Text = GetCurStock(DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                With DataGridView1
                    ' The cursor moves to the quantity cell before the database reads, so it stays
                    ' there unless the item master lookup fails.
                    .CurrentCell = .Item("qtyCol", .CurrentRow.Index)
                End With
                DGVPOItems.Visible = False
                Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using MyConnection As New SqlConnection(MyConnectionString)
                    MyConnection.Open()
                    With DataGridView1
                        ' The item must match on id, code, name and company together. If any one
                        ' differs, no row is found and the corrupt-item message below is shown.
                        Dim SQuery As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim SCmd As New SqlCommand(SQuery, MyConnection)
                        SCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        SCmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        SCmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        SCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim SDtr As SqlDataReader = SCmd.ExecuteReader
                        If SDtr.HasRows Then
                            SDtr.Read()
                            ' Defaults are reset only when the item differs from the one the line
                            ' held before. Rows added by the Enter handlers start with
                            ' olditemidcol = 0, so a first pick always resets, while reselecting
                            ' the same item keeps the price and units already entered.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' Both the quantity unit and the price unit start as the item
                                ' master's purper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = SDtr!purper
                                .Item("priceunitcol", .CurrentRow.Index).Value = SDtr!purper
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' A blank godown is normalised to id 0 and an empty name. A godown
                                ' already chosen is kept.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                ' With a price group set, the group's price is used. If the group
                                ' has no row for this item, the item's purchase rate is used
                                ' instead.
                                If PriceGrp <> "" Then
                                    Dim CQuery As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim CCmd As New SqlCommand(CQuery, MyConnection)
                                    CCmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                    CCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    CCmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    CCmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    CCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                    ' This reader is opened while SDtr is still open on the same
                                    ' connection, which needs MultipleActiveResultSets in the
                                    ' connection string.
                                    Dim CDtr As SqlDataReader = CCmd.ExecuteReader
                                    If CDtr.HasRows Then
                                        CDtr.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(CDtr!price, CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(SDtr!purchaserate, CSGenDecNos)
                                    End If
                                Else
                                    Dim RGCMD As SqlCommand
                                    RGCMD = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", MyConnection)
                                    RGCMD.Parameters.AddWithValue("@partyid", SupplierID)
                                    ' CloseConnection means that closing this reader also closes
                                    ' MyConnection.
                                    Dim RGDTR As SqlDataReader = RGCMD.ExecuteReader(CommandBehavior.CloseConnection)
                                    If RGDTR.HasRows Then
                                        RGDTR.Read()
                                        ' The party's price type chooses the purchase rate, the
                                        ' sales rate or the MRP. A type that matches none of the
                                        ' three leaves the price cell unchanged, and a party that
                                        ' is not found falls back to the purchase rate.
                                        If RGDTR!pricetype = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(SDtr!purchaserate, CSGenDecNos)
                                        ElseIf RGDTR!pricetype = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(SDtr!salesrate, CSGenDecNos)
                                        ElseIf RGDTR!pricetype = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(SDtr!mrp, CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(SDtr!purchaserate, CSGenDecNos)
                                    End If
                                End If
                            End If
                            ' The unit, decimal and unit type fields are refreshed on every
                            ' successful pick, even when the item is unchanged.
                            .Item("mainunitcol", .CurrentRow.Index).Value = SDtr!mainunit
                            .Item("innerunitcol", .CurrentRow.Index).Value = SDtr!innerunit
                            .Item("unitnoscol", .CurrentRow.Index).Value = SDtr!unitnos
                            .Item("decplacecol", .CurrentRow.Index).Value = SDtr!decimal
                            .Item("unittypecol", .CurrentRow.Index).Value = SDtr!unittype
                            .Item("purpercol", .CurrentRow.Index).Value = SDtr!purper
                            ' When purchase tax is off, every line is stored as 0.00 percent with
                            ' duty type Exempt, whatever the item master says.
                            If UsePurchaseTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = SDtr!vatper
                                .Item("dutytypecol", .CurrentRow.Index).Value = SDtr!dutytype
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' The masks of both edit boxes follow the item's decimal places, so
                            ' quantity and free entry accept as many decimals as the item allows.
                            TextEdit20.Properties.Mask.EditMask = TextMask(SDtr!decimal)
                            TextEdit21.Properties.Mask.EditMask = TextMask(SDtr!decimal)

                        Else
                            ' At this point the item id and order id have already been written to
                            ' the line and the list has been hidden. Only the cursor goes back to
                            ' the name cell.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                ' This clears the status message and its timer, which an earlier rejected pick may
                ' have left running.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVPOItems.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The ledger dialog opens modally, and only if the user has the RView right for that form.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' The same RView check guards the item master dialog.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' A row is removed only while more than one row exists, so the grid always keeps at least one
    ''' line. Any error is shown as its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo ErrorHandler
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    Call ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub
    
    ''' <summary>
    ''' This renumbers slnocol from 1 in grid order. After the second of three rows is deleted, the
    ''' remaining rows read 1 and 2.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim K As Integer
        With DataGridView1
            For K = 0 To .RowCount - 1
                .Item("slnocol", K).Value = K + 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' Focus shows the godown list and fills it: all godowns of the company when the box is blank,
    ''' otherwise those matched by the typed text.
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
    ''' <summary>
    ''' Up or Down moves the focus into the list only when it has rows to move through.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        ' The list's current row supplies the godown id and name for the line. The next cell
        ' depends on the unit type: Multiple goes to the quantity unit, and Single goes to free
        ' units when the dealer option is on, or else to the price. Any other unit type leaves the
        ' cursor where it is.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With an empty godown list the pick cannot finish, so the user is told how to
                    ' create a godown or turn the option off, and the focus stays in the box.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True

                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box is cancelled while the godown list has no rows, so the focus cannot move on
    ''' until at least one godown matches.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub
    ''' <summary>
    ''' On the last row, a new row is added with olditemidcol = 0, so its first item pick resets
    ''' defaults. After the cursor moves, CurrentRow is the next row. For example, when row index 3
    ''' is the last row, row 4 is added and given slno 5 with a blank godown.
    ''' </summary>
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                .Item("godidcol", .CurrentRow.Index).Value = 0
                .Item("godnamecol", .CurrentRow.Index).Value = ""
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The price is rejected if it is negative or not numeric, so unlike free units, text such as
    ''' abc is refused here.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit22.Text) < 0 OrElse Not IsNumeric(TextEdit22.Text) Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit20.Focus()
            Else
                ' The price is stored as text with two decimals, so 12.5 becomes 12.50.
                DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = FormatNumber(TextEdit22.Text, 2)
                With DataGridView1
                    ' Multiple units go on to the price unit cell. Single units finish the line:
                    ' the current line's slno is set, a new blank row is added at the end if
                    ' needed, and the cursor moves to the next row's code cell.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                            .Item("godidcol", .CurrentRow.Index + 1).Value = 0
                            .Item("godnamecol", .CurrentRow.Index + 1).Value = ""
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    End If
                    
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it and the box's current text.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub
    ''' <summary>
    ''' Each change of text refills the list with the same two queries as on focus, so the list
    ''' follows what is typed.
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
    ''' Enter or Tab inside the list does the same pick as in the box, but with an empty list it
    ''' does nothing and shows no message.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt Then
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

    Private Sub TextEdit18_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.EditValueChanged

    End Sub

    Private Sub CheckedComboBoxEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles CheckedComboBoxEdit1.EditValueChanged

    End Sub
End Class
