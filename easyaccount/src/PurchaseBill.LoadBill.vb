' Drives keyboard navigation and the loading of a saved purchase bill on a purchase bill form. The
' dialog-key override swallows Tab, so the KeyDown handlers move focus from field to field on
' Enter or Tab. Combo boxes open their drop-downs when they get focus. The checked PO and DC lists
' turn their ticked entries into comma-joined id strings kept in each control's Tag. LoadBill uses
' the bill number typed in TextEdit26, together with the form-wide LedgerID, MyCompanyID and
' CurAcYear, to read a header row, then its item rows and add/less rows into two grids, raising
' DGVLoad and DataLoadDGV2 while the grids fill.
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    'For Cash Items

    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As _
          System.Windows.Forms.Keys) As Boolean
        ' Tab is changed to Keys.None before the base class sees it, so the form's built-in tab
        ' order never runs and focus moves only where the KeyDown handlers below send it.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation first; answering No leaves the form open and passes
            ' Escape on unchanged.
            Dim result As Microsoft.VisualBasic.MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                ' On Yes the form is disposed and MemoryManagement.FlushMemory is called, after
                ' which the key still goes to the base handler.
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        ' Opening the list on focus lets the user pick an entry straight from the keyboard without
        ' clicking the drop-down.
        ComboBoxEdit10.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        ' Enter and Tab both advance, because Tab never reaches the form's own navigation.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckedComboBoxEdit1.Focus()
        End If
    End Sub

    Private Sub CheckedComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit1.GotFocus
        ' The popup opens only when there are entries, so an empty PO list does not show a blank
        ' drop-down.
        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            CheckedComboBoxEdit1.ShowPopup()
        End If
    End Sub

    Private Sub CheckedComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The PO ids are collected only when the bill type text is exactly "PO Bill"; for any
            ' other type focus still moves on, but Tag and the PO state are left as they were.
            If ComboBoxEdit10.Text = "PO Bill" Then
                ' An upper bound of -1 gives an array of length 0, which the loop grows one slot
                ' at a time.
                Dim s(-1) As String
                For I As Integer = 0 To CheckedComboBoxEdit1.Properties.Items.Count - 1
                    If CheckedComboBoxEdit1.Properties.Items(I).CheckState = CheckState.Checked Then
                        Dim data As LedList = CheckedComboBoxEdit1.Properties.Items(I).Value
                        ' Each checked item enlarges the array by one and the new last slot takes
                        ' that item's ItemData. For example, if items 1 and 3 are checked with
                        ' ItemData 17 and 42, s becomes {17} and then {17,42}, and Tag becomes
                        ' "17,42".
                        ReDim Preserve s(s.Length)
                        s(s.Length - 1) = data.ItemData
                    End If
                Next
                ' Tag is written before SetPOSelectedState runs, so the call sees the current
                ' selection.
                Me.CheckedComboBoxEdit1.Tag = Join(s, ",")
                SetPOSelectedState()
            End If
            TextEdit11.Focus()
        End If
    End Sub

    Private Sub CheckedComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit2.GotFocus
        ' Same rule as the PO list: the popup opens only when there are DC entries to choose from.
        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            CheckedComboBoxEdit2.ShowPopup()
        End If
    End Sub

    Private Sub CheckedComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Mirrors the PO handler, but acts only when the bill type text is "DC Bill" and
            ' stores the ticked DC ids in CheckedComboBoxEdit2.Tag before SetDCSelectedState runs.
            If ComboBoxEdit10.Text = "DC Bill" Then
                Dim s(-1) As String
                For I As Integer = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                    If CheckedComboBoxEdit2.Properties.Items(I).CheckState = CheckState.Checked Then
                        Dim data As LedList = CheckedComboBoxEdit2.Properties.Items(I).Value
                        ReDim Preserve s(s.Length)
                        s(s.Length - 1) = data.ItemData
                    End If
                Next
                Me.CheckedComboBoxEdit2.Tag = Join(s, ",")
                SetDCSelectedState()
            End If
            TextEdit13.Focus()
        End If
    End Sub

    ''' <summary>
    ''' TextEdit8, TextEdit9, TextEdit7, ComboBoxEdit7 and TextEdit1 form a fixed Enter/Tab chain,
    ''' with each handler passing focus to the next field.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Focus is moved to DateEdit1 before the group is hidden, so the caret lands on a chosen
        ' visible field rather than staying inside the hidden panel.
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    Private Sub ComboBoxEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit8.Validating
        ' A blank purchase ledger cancels validation and keeps focus here, so the user cannot
        ' leave the field empty.
        If ComboBoxEdit8.Text = "" Then
            e.Cancel = True
            ComboBoxEdit8.Focus()
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' The typed character is replaced by whatever CurBalance.TCase returns for that key and
        ' the box's current text; TextEdit9 and TextEdit1 get the same treatment.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Looks up the cash ledger for the current company and stores it in the form fields
    ''' CashLedgerID and CashLedgerName.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim ConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyADOConn As New SqlClient.SqlConnection(ConnectionString)
            MyADOConn.Open()
            Dim MyDBRead As SqlClient.SqlDataReader
            Dim sql As String
            ' Only active ledgers whose group sub-group is 'Cash on Hand' qualify, and TOP 1 with
            ' ORDER BY LedgerName picks the alphabetically first of them. Concatenating True
            ' inserts the text "True" into the comparison.
            sql = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='" & True & "' AND LedgerMast.CompID = " & MyCompanyID & " ORDER BY LedgerMast.LedgerName"
            Dim MyDBCmd As New SqlClient.SqlCommand(sql, MyADOConn)
            MyDBRead = MyDBCmd.ExecuteReader
            ' When no ledger matches, CashLedgerID and CashLedgerName keep whatever values they
            ' held before.
            If MyDBRead.HasRows = True Then
                MyDBRead.Read()
                With MyDBRead
                    CashLedgerID = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With
            End If
        End Using
    End Function

    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ' ComboBoxEdit11 opens on focus, and Enter or Tab then moves to ComboBoxEdit8, the
        ' purchase ledger field guarded by the Validating handler.
        ComboBoxEdit11.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the whole form from the stored bill whose number is in TextEdit26. It reads the
    ''' purbillmain header, then purbilldetail into DataGridView1, then purbillsub into
    ''' DataGridView2, all on one connection.
    ''' </summary>
    Private Function LoadBill()
        Dim ConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyADOConn As New SqlClient.SqlConnection(ConnectionString)
            MyADOConn.Open()
            Dim MyDBRead As SqlClient.SqlDataReader
            Dim sql As String = ""

            ' With separate cash bill numbering, a cash bill and a credit bill can share a number,
            ' so the query is narrowed to 'Credit Bill' rows. Without it, any bill with that
            ' number for this ledger, company and year matches.
            If SeparateCashBillNo = False Then
                sql = "SELECT * FROM purbillmain WHERE purbillno=@purbillno and ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and year=@year"
            Else
                sql = "SELECT * FROM purbillmain WHERE creditcash='" & "Credit Bill" & "' and purbillno=@purbillno and ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and year=@year"
            End If

            Dim MyDBCmd As New SqlClient.SqlCommand(sql, MyADOConn)
            ' The bill number is trimmed so stray spaces typed around it do not stop a match.
            MyDBCmd.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
            MyDBCmd.Parameters.AddWithValue("@year", CurAcYear)

            MyDBRead = MyDBCmd.ExecuteReader
            If MyDBRead.HasRows = True Then
                ' Only the first matching header row is read.
                MyDBRead.Read()
                ' DGVLoad stays True for the whole fill, so other form code can tell a
                ' programmatic load from user edits.
                DGVLoad = True
                With MyDBRead
                    TransID = .Item("transid")
                    TransRefNumber = .Item("transrefno")
                    ' TextEdit2 is disabled once an existing bill is loaded.
                    TextEdit2.Enabled = False
                    PurchaseBillID = .Item("purbillid")
                    ' Label3 takes the stored reference number, which the detail and sub queries
                    ' below then use as their @purbillrefno parameter.
                    Label3.Text = .Item("purbillrefno")
                    DateEdit1.DateTime = .Item("purchasedate")
                    DateEdit2.DateTime = .Item("purbilldate")
                    ComboBoxEdit8.Text = .Item("purledger")
                    PurChaseLedgerID = .Item("purledgerid")
                    ComboBoxEdit11.Text = .Item("purchasetype")
                    ComboBoxEdit9.Text = .Item("creditcash")
                    ComboBoxEdit10.Text = .Item("billtype")
                    CheckedComboBoxEdit1.Text = .Item("ponos")
                    CheckedComboBoxEdit1.Tag = .Item("ponosid")
                    TextEdit11.Text = .Item("podate")
                    CheckedComboBoxEdit2.Text = .Item("dcnos")
                    CheckedComboBoxEdit2.Tag = .Item("dcnosid")
                    TextEdit13.Text = .Item("dcdate")
                    ' The totals are placed through GetLabelAlign, which receives the label's
                    ' current Left and Width along with the amount.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                    TextEdit14.Text = .Item("billamount")
                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receiptno")
                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")
                    ComboBoxEdit12.Text = .Item("agent")
                    TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                    AgentLedgerID = .Item("agentid")
                    TextEdit10.Text = Format(.Item("agentamt"), CSGenDecNos)
                    AgentComLedgerID = .Item("agentcomledgerid")
                    ComboBoxEdit13.Text = .Item("agentcomledger")
                    ExJournalNumber = .Item("journalno")
                    TDSJournalNo = .Item("tdsjournalno")
                    TextEdit12.Text = .Item("remarks")
                End With

                'DataGridView1
                DataGridView1.Rows.Clear()
                Dim I As Integer = 0
                ' Item rows are matched on the bill id and reference number just read, plus the
                ' trimmed bill number, company and year, and ordered by slno.
                sql = "SELECT * FROM purbilldetail WHERE purbillid=" & PurchaseBillID & " and purbillrefno=@purbillrefno and purbillno=@purbillno and CompID =" & MyCompanyID & " and year=@year order by slno"
                Dim cmdPurInvItemDetail As New SqlClient.SqlCommand(sql, MyADOConn)
                cmdPurInvItemDetail.Parameters.AddWithValue("@purbillrefno", Label3.Text)
                cmdPurInvItemDetail.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
                cmdPurInvItemDetail.Parameters.AddWithValue("@year", CurAcYear)
                Dim brPurInvItemDetail As SqlClient.SqlDataReader = cmdPurInvItemDetail.ExecuteReader()
                If brPurInvItemDetail.HasRows = True Then
                    DGVLoad = True
                    While brPurInvItemDetail.Read()
                        With DataGridView1
                            .Rows.Add()
                            ' The serial column is taken from the grid's row count after each add
                            ' rather than from the stored slno.
                            .Item("slnocol", I).Value = .RowCount
                            .Item("itemcodecol", I).Value = brPurInvItemDetail.Item("itemcode")
                            .Item("itemnamecol", I).Value = brPurInvItemDetail.Item("itemname")
                            ' A quantity in the item's main unit keeps decplace decimals, while
                            ' any other unit is shown whole. For example, qty 4 with decplace 2
                            ' shows "4.00" in the main unit and "4" otherwise.
                            If brPurInvItemDetail.Item("qtyunit") = brPurInvItemDetail.Item("mainunit") Then
                                .Item("qtycol", I).Value = FormatNumber(brPurInvItemDetail.Item("qty"), brPurInvItemDetail.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                .Item("qtycol", I).Value = FormatNumber(brPurInvItemDetail.Item("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            .Item("qtyunitcol", I).Value = brPurInvItemDetail.Item("qtyunit")
                            ' Free quantity follows the same main-unit rule as qty.
                            If brPurInvItemDetail.Item("qtyunit") = brPurInvItemDetail.Item("mainunit") Then
                                .Item("freecol", I).Value = FormatNumber(brPurInvItemDetail.Item("free"), brPurInvItemDetail.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                .Item("freecol", I).Value = FormatNumber(brPurInvItemDetail.Item("free"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            .Item("pricecol", I).Value = Format(brPurInvItemDetail.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", I).Value = brPurInvItemDetail.Item("priceunit")
                            .Item("discol", I).Value = Format(brPurInvItemDetail.Item("dis"), CSGenDecNos)
                            .Item("amountcol", I).Value = Format(brPurInvItemDetail.Item("amount"), CSGenDecNos)
                            .Item("itemidcol", I).Value = brPurInvItemDetail.Item("itemid")
                            .Item("mainunitcol", I).Value = brPurInvItemDetail.Item("mainunit")
                            .Item("innerunitcol", I).Value = brPurInvItemDetail.Item("innerunit")
                            .Item("unittypecol", I).Value = brPurInvItemDetail.Item("unittype")
                            .Item("decplacecol", I).Value = brPurInvItemDetail.Item("decplace")
                            .Item("unitnoscol", I).Value = brPurInvItemDetail.Item("unitnos")
                            .Item("purpercol", I).Value = brPurInvItemDetail.Item("purper")
                            .Item("vatpercol", I).Value = brPurInvItemDetail.Item("vatper")
                            .Item("dutytypecol", I).Value = brPurInvItemDetail.Item("dutytype")
                            .Item("descriptioncol", I).Value = brPurInvItemDetail.Item("description")
                            .Item("isdescselectedcol", I).Value = brPurInvItemDetail.Item("isdescselected")
                            .Item("purordidcol", I).Value = brPurInvItemDetail.Item("purordid")
                            .Item("godnamecol", I).Value = brPurInvItemDetail.Item("godname")
                            .Item("godidcol", I).Value = brPurInvItemDetail.Item("godid")
                            ' The loaded item id is copied into olditemidcol as well as itemidcol,
                            ' keeping the original id in a column of its own.
                            .Item("olditemidcol", I).Value = brPurInvItemDetail.Item("itemid")
                            I = I + 1
                        End With
                    End While
                    DGVLoad = False
                    ' Clearing CurrentCell leaves no cell selected once loading ends.
                    Me.DataGridView1.CurrentCell = Nothing
                End If

                'DataGridView2  
                I = 0
                DataGridView2.Rows.Clear()
                ' DataLoadDGV2 marks the add/less grid as loading until it is lowered after the
                ' loop.
                DataLoadDGV2 = True
                ' Unlike the item query, the add/less rows are matched without the bill number:
                ' only bill id, reference number, company and year are used.
                sql = "SELECT * FROM purbillsub WHERE purbillid=" & PurchaseBillID & " and purbillrefno=@purbillrefno and CompID =" & MyCompanyID & " and year=@year order by slno"
                Dim cmdPurBillSub As New SqlClient.SqlCommand(sql, MyADOConn)
                cmdPurBillSub.Parameters.AddWithValue("@purbillrefno", Label3.Text)
                cmdPurBillSub.Parameters.AddWithValue("@year", CurAcYear)
                Dim brPurBillSub As SqlClient.SqlDataReader = cmdPurBillSub.ExecuteReader()
                If brPurBillSub.HasRows = True Then
                    While brPurBillSub.Read()
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", I).Value = brPurBillSub.Item("addless")
                            .Item("detailscol", I).Value = brPurBillSub.Item("ledgername")
                            ' The amount cell gets its display format from GridMask(2) before its
                            ' value is set.
                            .Item("amountcol1", I).Style.Format = GridMask(2)
                            .Item("amountcol1", I).Value = brPurBillSub.Item("amount")
                            .Item("ledgeridcol1", I).Value = brPurBillSub.Item("ledgerid")
                            .Item("taxtypecol", I).Value = brPurBillSub.Item("taxtype")
                            .Item("taxpercol", I).Value = brPurBillSub.Item("taxper")
                            ' Each amount cell becomes current in turn as its row is filled, and
                            ' the selection is cleared after the last row.
                            Me.DataGridView2.CurrentCell = .Item("amountcol1", I)
                            I = I + 1
                        End With
                    End While
                    Me.DataGridView2.CurrentCell = Nothing
                End If

                DataLoadDGV2 = False
                ' Label2 is aligned again with a fixed left of 852 and width of 36, using the
                ' subtotal text already set.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
                DGVLoad = False
                DateEdit2.Focus()
                ' Whether or not a bill was found, both branches move focus to DateEdit2, stop
                ' Timer1 and hide the status label.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                DateEdit2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End Using
        ' The function returns no useful value; callers get Nothing.
        Return Nothing
    End Function

    Private Sub NewPurchaseBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPurchaseBillToolStripMenuItem.Click
        ' The menu item simply triggers ToolStripButton1, so both run the same new-bill handler.
        ToolStripButton1.PerformClick()
    End Sub

End Class
