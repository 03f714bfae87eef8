' This partial form drives a service-contract screen and its bill list panel against SQL Server,
' opening a short-lived connection from the "MyConnectionString" app setting for each lookup.
' LoadGroupData fills DataGridView3 with bills in a date range for the current year and company.
' From the selected row the user can print the bill, reload it into the form through DataReload,
' or close the panel. FindTaxLedger reads the current item row of DataGridView1 and keeps
' DataGridView2's tax rows in step with it. Several helpers write form fields (SalesExID,
' CashLedgerId, CashLedgerName) rather than returning values, so callers read those fields after
' the call.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the SerContractSub rows for the bill in the ServiceBillID field, so that field must
    ''' be set first. COUNT always returns one row.
    ''' </summary>
    Private Function GetSalesSubBillLine() As Integer 'FIND EXISTING INVOICE Line Count
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
        GetSalesSubBillLine = 0
        Using ConInv As New SqlConnection(ConString)
            ConInv.Open()
            Dim LSDR As SqlDataReader
            Dim LSCmd As New SqlCommand("SELECT count(*)as RCount FROM SerContractSub WHERE ServiceBillID=@ServiceBillID", ConInv)
            LSCmd.Parameters.AddWithValue("@ServiceBillID", ServiceBillID)
            'FINDING THE EXISTING ROWS HERE
            LSDR = LSCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With LSDR
                If .HasRows Then
                    .Read()
                    ' The alias in the SQL is RCount but the code reads "rcount". SqlDataReader
                    ' falls back to a case-insensitive name match, so the lookup still finds the
                    ' column.
                    GetSalesSubBillLine = CInt(LSDR("rcount"))
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Returns partymast.printname for the given party id. The result stays the empty string when
    ''' no row matches, and only the first matching row is read.
    ''' </summary>
    Private Function GetPrintName(ByVal ExCustomerID As Integer) As String
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
        GetPrintName = ""
        Using ConInv As New SqlConnection(ConString)
            ConInv.Open()
            Dim LSDR As SqlDataReader
            Dim LSCmd As New SqlCommand("SELECT printname FROM partymast WHERE partyid=@PartyID", ConInv)
            LSCmd.Parameters.AddWithValue("@PartyID", ExCustomerID)
            'FINDING THE EXISTING ROWS HERE
            LSDR = LSCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With LSDR
                If .HasRows Then
                    .Read()
                    GetPrintName = LSDR("printname")
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' The sales executive list is cleared and reloaded from the database every time the combo gets
    ''' focus, so it shows the current empmaster rows. The popup then opens at once.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        LoadSalesRepNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Return and Tab both move focus to TextEdit1. Tab gets here because ProcessDialogKey replaces
    ''' it with Keys.None, so the form's own Tab navigation does not consume it.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is picked, which includes the moment LoadSalesRepNames
        ' clears the items. In that case SalesExID keeps its previous value.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' SalesExID takes the item's ItemData. The items are LedList objects built in
        ' LoadSalesRepNames from empname and empid.
        Dim CurItem As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        SalesExID = CurItem.ItemData
    End Sub
    ''' <summary>
    ''' Lists only employees whose emptype is 'Sales Executive' in the current company, sorted by
    ''' name and then id so equal names keep a stable order. The items are cleared first so that
    ''' repeated focus does not duplicate entries. The function always returns Nothing.
    ''' </summary>
    Private Function LoadSalesRepNames()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
        Using ConInv As New SqlConnection(ConString)
            ConInv.Open()
            Dim CurCode As Integer = 0
            Dim SqlStr As String = ""
            SqlStr = "SELECT empname, empid FROM empmaster WHERE emptype='" & "Sales Executive" & "' and CompID =@CompID ORDER BY empname, empid"
            Dim LedCmd As New SqlCommand(SqlStr, ConInv)
            LedCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim LedDr As SqlDataReader
            LedDr = LedCmd.ExecuteReader

            If LedDr.HasRows Then
                While LedDr.Read
                    ComboBoxEdit1.Properties.Items.Add(New LedList(LedDr("empname"), CInt(LedDr("empid"))))
                End While
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so the form never does its own Tab focus
    ''' moves; the KeyDown handlers move focus instead. Escape asks for confirmation, and Yes
    ''' disposes the form and then calls MemoryManagement.FlushMemory. The base handler still runs
    ''' afterwards with the original Escape key.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Result As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Takes the first active ledger, by name, in the 'Cash on Hand' subgroup of the current
    ''' company and stores its id and name in CashLedgerId and CashLedgerName. When no ledger
    ''' matches, both fields are left unchanged. The return value is always 0, so callers must read
    ''' the fields.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
        Using ConInv As New SqlConnection(ConString)
            ConInv.Open()
            Dim ccdr As SqlDataReader
            Dim SqlStr As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
            "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('" & "Cash on Hand" & "')) " & _
            "AND LedgerMast.Active ='" & "True" & "' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            Dim lcmd As New SqlCommand(SqlStr, ConInv)
            lcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ccdr = lcmd.ExecuteReader
            If ccdr.HasRows Then
                ccdr.Read()
                With ccdr
                    CashLedgerId = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With
            End If
        End Using
        Return 0
    End Function
    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ComboBoxEdit11.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' An empty voucher name keeps focus on the combo. Otherwise TextEdit26 gets the value
            ' from NextOrderNo, takes focus, and GroupControl13 is hidden.
            If ComboBoxEdit11.Text <> "" Then
                TextEdit26.Text = NextOrderNo()
                TextEdit26.Focus()
                GroupControl13.Visible = False
            Else
                ComboBoxEdit11.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The menu item runs the same handler as ToolStripButton1 by raising its click.
    ''' </summary>
    Private Sub NewContractToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewContractToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    ''' <summary>
    ''' Keeps the add/less grid (DataGridView2) in step with the tax type and rate of the current
    ''' item row. Matching add/less rows are recalculated in place. A new ledger row is inserted
    ''' only when no add/less row has that type and rate. The function always returns Nothing.
    ''' </summary>
    Private Function FindTaxLedger() As Object
        Dim CurTaxType As String
        Dim CurTax As Decimal
        Dim LedgerExists As Boolean = True
        Dim CurTaxTotal As Decimal = 0
        Dim MyRowIndex As Integer = 0

        ' The type and rate come from DataGridView1's current row, so a current row must exist
        ' when this is called.
        CurTaxType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        CurTax = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value

        ' A zero or negative rate means there is no tax to post, so neither grid is touched.
        If CurTax <= 0 Then
            Exit Function
        End If

        ' CALCULATE TOTAL TAX FROM THE ROWS
        For MyRowIndex = 0 To DataGridView1.RowCount - 1
            ' Adds amount × rate / 100 over every item row with the same type and rate. For
            ' example, rows of 1000 and 500 at 5% give 50 + 25 = 75.
            If DataGridView1.Item("dutytypecol", MyRowIndex).Value = CurTaxType AndAlso _
                DataGridView1.Item("vatpercol", MyRowIndex).Value = CurTax Then
                CurTaxTotal += DataGridView1.Item("amountcol", MyRowIndex).Value / 100 * DataGridView1.Item("vatpercol", MyRowIndex).Value
            End If
        Next

        ' Any add/less row with the same type and rate counts as the existing tax line. Once one
        ' is found, LedgerExists turns False and no new row is inserted below, even when the
        ' ledger query here finds nothing or isdutytax is False.
        For MyRowIndex = 0 To DataGridView2.RowCount - 1
            If DataGridView2.Item("taxtypecol", MyRowIndex).Value = CurTaxType AndAlso _
                DataGridView2.Item("taxpercol", MyRowIndex).Value = CurTax Then
                'SPECIAL CODING FOR ADDITIONAL TAX TERMS - GET THE DATA FROM LEDGERMASTER
                Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
                Using ConInv As New SqlConnection(ConString)
                    ConInv.Open()
                    Dim ItemCmd As SqlCommand
                    Dim ItemDr As SqlDataReader
                    Dim SqlStr As String
                    SqlStr = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, " & _
                        "LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                        "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    ItemCmd = New SqlCommand(SqlStr, ConInv)
                    ' CurAcYear is passed as the empty string when it is Nothing, so the parameter
                    ' always has a value.
                    ItemCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    ItemCmd.Parameters.AddWithValue("@LedgerID", DataGridView2.Item("LedgerIDCol1", MyRowIndex).Value)
                    ItemCmd.Parameters.AddWithValue("@LedgerName", CStr(DataGridView2.Item("Detailscol", MyRowIndex).Value & ""))
                    ItemCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    ItemDr = ItemCmd.ExecuteReader
                    If ItemDr.HasRows Then
                        ItemDr.Read()
                        If ItemDr.Item("isdutytax") = True Then
                            ' For "Till Previous Row" the row's amount is the total of the earlier
                            ' rows from GetPreRowAmtTotal × this row's rate / 100. For example,
                            ' 2000 at 5% gives 100. Any other method takes the summed item tax
                            ' CurTaxTotal.
                            If ItemDr.Item("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", MyRowIndex).Value = GetPreRowAmtTotal(MyRowIndex) / 100 * DataGridView2.Item("taxpercol", MyRowIndex).Value
                            Else
                                DataGridView2.Item("amountcol1", MyRowIndex).Value = Format(CurTaxTotal, CSGenDecNos)
                            End If
                        End If
                    End If
                End Using
                LedgerExists = False
            End If
        Next

        ' No add/less row matched, so the code looks for an active 'Duties & Taxes' ledger flagged
        ' DTIsSalesTax with this duty type and rate. When several match, the first by name is
        ' used.
        If LedgerExists = True Then
            Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
            Using ConInv As New SqlConnection(ConString)
                ConInv.Open()
                Dim ItemCmd As SqlCommand
                Dim ItemDr As SqlDataReader
                Dim SqlStr As String
                SqlStr = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
                         "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('" & "Duties & Taxes" & "') " & _
                         "AND LedgerMast.Active ='" & "True" & "' AND LedgerMast.CompID = @CompID AND LedgerMast.DTIsSalesTax ='" & "True" & "' " & _
                         "AND LedgerMast.DutyTaxType = @TaxType AND LedgerMast.DTTax = @Tax " & _
                         "ORDER BY LedgerMast.LedgerName"
                ItemCmd = New SqlCommand(SqlStr, ConInv)
                ItemCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                ItemCmd.Parameters.AddWithValue("@TaxType", If(CurTaxType, ""))
                ItemCmd.Parameters.AddWithValue("@Tax", CurTax)
                ItemDr = ItemCmd.ExecuteReader
                If ItemDr.HasRows Then
                    ItemDr.Read()
                    With DataGridView2
                        ' The new tax row is inserted at the top of the grid. Clearing CurrentCell
                        ' leaves no cell selected afterwards.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = ItemDr.Item("LedgerName")
                        .Item("amountcol1", 0).Value = Format(CurTaxTotal, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = ItemDr.Item("ledgerid")
                        .Item("taxpercol", 0).Value = CurTax
                        .Item("taxtypecol", 0).Value = CurTaxType
                        .CurrentCell = Nothing
                    End With
                Else
                    ' Without a matching ledger nothing is inserted, and the user is told which
                    ' type and rate need a ledger.
                    MsgBox("Duty Tax Ledger for " & CurTaxType & " " & Format(CurTax, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & CurTaxType & " " & Format(CurTax, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' LedgerMast opens as a modal dialog only if the user has the RView right under that form's
    ''' name.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit11 with distinct voucher names for the given type, de-duplicated by the
    ''' GROUP BY. With no rows the combo stays empty and its Enabled state is unchanged.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
        Using ConInv As New SqlConnection(ConString)
            ConInv.Open()
            Dim LVdr As SqlDataReader
            Dim SqlStr As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            Dim LvCmd As New SqlCommand(SqlStr, ConInv)
            LvCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            LVdr = LvCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With LVdr
                If .HasRows Then
                    While .Read
                        ComboBoxEdit11.Properties.Items.Add(LVdr.Item("Vouchername"))
                    End While
                    ' With a single voucher the combo is disabled, so that one name stays
                    ' selected. With two or more the user may choose. Either way the first name is
                    ' preselected.
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                    Else
                        ComboBoxEdit11.Enabled = False
                    End If
                    ComboBoxEdit11.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Toggles the list panel. When shown, it is placed at the top-left, sized 915×602 and
        ' reloaded. When hidden, focus goes back to DateEdit1.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New System.Drawing.Size(915, 602)
            GroupControl7.Location = New System.Drawing.Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Builds one grid row per detail line from the SerContractMain/SerContractDetail join, so
    ''' bills without detail rows do not appear. A bill with several items repeats its bill values
    ''' on each of its rows. Rows are ordered by reference number and then by date descending. Only
    ''' the date parts of DateEdit4 and DateEdit5 are used as the inclusive range.
    ''' </summary>
    Private Sub LoadGroupData()

        DataGridView3.Rows.Clear()

        Dim MyGAmtTotal As Decimal = 0
        Dim MyGAmt1Total As Decimal = 0
        Dim MyRowIndex As Integer = 0
        ' Holds the ServiceBillIDs already added to the totals. For example, a bill with a 1000
        ' subtotal over three detail rows adds 1000, not 3000.
        Dim TotalledBills As New System.Collections.Generic.HashSet(Of Integer)

        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString") 'MAKE SURE OF ConnectionString NAME Exists in  config file (inside bin\Debug)
        Using ConInv As New SqlConnection(ConString)
            ConInv.Open()
            Dim ItemCmd As SqlCommand
            Dim ItemDr As SqlDataReader
            Dim SqlStr As String
            SqlStr = "SELECT SerContractMain.PartAmt, SerContractDetail.ItemName, SerContractDetail.Qty, SerContractMain.date, " & _
            "SerContractMain.ServiceBillRefno, SerContractMain.customerName, SerContractMain.SubTotal, SerContractMain.BillAmount, SerContractMain.ServiceBillID, SerContractMain.ServiceVName FROM SerContractMain " & _
            "INNER JOIN SerContractDetail ON SerContractMain.ServiceBillID=SerContractDetail.ServiceBillID WHERE SerContractMain.date>=@FromDate" & _
            " and SerContractMain.date<=@ToDate and SerContractMain.year=@Year" & _
            " and SerContractMain.compid=@CompID ORDER BY SerContractMain.ServiceBillRefno, SerContractMain.date DESC"
            ItemCmd = New SqlCommand(SqlStr, ConInv)
            ItemCmd.Parameters.AddWithValue("@FromDate", DateEdit4.DateTime.Date)
            ItemCmd.Parameters.AddWithValue("@ToDate", DateEdit5.DateTime.Date)
            ItemCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            ItemCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ItemDr = ItemCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ItemDr
                If ItemDr.HasRows Then
                    While ItemDr.Read
                        With DataGridView3
                            ' MyRowIndex is the index of the row just appended. This holds because
                            ' the grid is cleared at the start and Rows.Add appends at the end.
                            .Rows.Add()
                            .Item("datecol", MyRowIndex).Value = Format(ItemDr.Item("date"), CSDateFormat)
                            .Item("monthcol", MyRowIndex).Value = Format(ItemDr.Item("date"), "MMMM")
                            .Item("BillNoCol", MyRowIndex).Value = ItemDr.Item("ServiceBillRefno")
                            .Item("BillNameCol", MyRowIndex).Value = ItemDr.Item("customername")
                            .Item("itemnamecol99", MyRowIndex).Value = ItemDr.Item("itemname")
                            .Item("qtycol99", MyRowIndex).Value = ItemDr.Item("qty")
                            .Item("subtotalcol", MyRowIndex).Value = Format(ItemDr.Item("subtotal"), CSGenDecNos)
                            ' The totals add SubTotal and BillAmount once for each bill, from the
                            ' first row read for that bill.
                            If TotalledBills.Add(ItemDr.Item("ServiceBillID")) Then
                                MyGAmtTotal += ItemDr.Item("subtotal")
                                MyGAmt1Total += ItemDr.Item("billamount")
                            End If
                            .Item("billamountcol", MyRowIndex).Value = Format(ItemDr.Item("billamount"), CSGenDecNos)
                            .Item("recdamtcol", MyRowIndex).Value = Format(ItemDr.Item("partamt"), CSGenDecNos)
                            ' The balance is the bill amount minus the part amount already
                            ' received, shown on every row of the bill.
                            .Item("balamtcol", MyRowIndex).Value = Format(ItemDr.Item("billamount") - ItemDr.Item("partamt"), CSGenDecNos)
                            .Item("billidcol", MyRowIndex).Value = ItemDr.Item("ServiceBillID")
                            .Item("ServiceVNamecol", MyRowIndex).Value = ItemDr.Item("ServiceVName")
                            MyRowIndex += 1
                        End With
                    End While
                End If

                ' The total row is appended even when no bills were found, so it is always the
                ' last row. ToolStripButton7_Click refuses to print it for that reason.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", MyRowIndex).Value = "Total..."
                    .Item("subtotalcol", MyRowIndex).Style.BackColor = Color.Yellow
                    .Item("billamountcol", MyRowIndex).Style.BackColor = Color.Yellow
                    .Item("billnamecol", MyRowIndex).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", MyRowIndex).Value = Format(MyGAmtTotal, CSGenDecNos)
                    .Item("billamountcol", MyRowIndex).Value = Format(MyGAmt1Total, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Reloads the list with the current dates and hides GroupControl8.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the list with the current date range.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Prints the bill on the current list row for users with the RPrint right. Nothing happens
    ''' when the total row is current. Printing runs only while CSInvUseDealerOpt is False. "Dos
    ''' Print" writes a text bill, "Plain A4" or "Report" opens a Crystal report, and any other
    ''' format does nothing.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If DataGridView3.RowCount > 0 Then
            With DataGridView3
                If .CurrentRow.Index = .RowCount - 1 Then
                    Exit Sub
                End If
                If HaveRight(Me.Name, "RPrint") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
                    Exit Sub
                End If
                TextBox1.Text = ""
                TextBox2.Text = ""
                If CSInvUseDealerOpt = False Then
                    If SalesPrintFormat = "Dos Print" Then
                        GroupControl11.Visible = True
                        GenerateSalesBill(CInt(.Item("billidcol", .CurrentRow.Index).Value))
                        GroupControl11.Size = New System.Drawing.Size(915, 602)
                        GroupControl11.Location = New System.Drawing.Point(0, 0)
                        ' PStr is written after GenerateSalesBill runs, so the file holds whatever
                        ' that call left in PStr. The file in the temp folder is overwritten on
                        ' each print.
                        Dim SW As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt"))
                        SW.WriteLine(PStr)
                        SW.Close()
                    ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then
                        Dim MyReportdoc = New ReportDocument()
                        Dim xTable As CrystalDecisions.CrystalReports.Engine.Table
                        Dim xLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                        ' The report file is loaded from the Reports folder beside the executable.
                        MyReportdoc.FileName = Application.StartupPath & "\Reports\SaleBillCrS.rpt"
                        MyReportdoc.ReportOptions.EnableSaveDataWithReport = False
                        ' The logon of each table in the report is replaced with the configured
                        ' server, database, user and password, so the report reads from the same
                        ' database as the form.
                        For Each xTable In MyReportdoc.Database.Tables
                            xLogOnInfo = xTable.LogOnInfo
                            'Modify Server Location
                            xLogOnInfo.ConnectionInfo.ServerName = GetServerName()
                            'Modify Database Location 
                            xLogOnInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                            'Modify Password
                            xLogOnInfo.ConnectionInfo.Password = SQLPassword
                            'Modify Username                            
                            xLogOnInfo.ConnectionInfo.UserID = SQLUserName
                            xTable.ApplyLogOnInfo(xLogOnInfo)
                        Next
                        ' Both report parameters receive the same bill id from the selected row.
                        MyReportdoc.SetParameterValue("ServiceBillID", CInt(.Item("billidcol", .CurrentRow.Index).Value))
                        MyReportdoc.SetParameterValue("ServiceBillID1", CInt(.Item("billidcol", .CurrentRow.Index).Value))
                        ' The title converts the row's bill number with CInt, so the value in
                        ' billnocol must be numeric.
                        RptForm.Text = "SALES BILL NO : " & CInt(.Item("billnocol", .CurrentRow.Index).Value) & " PRINT"
                        MyReportdoc.SetParameterValue("LedBankID", BankID)
                        With RptForm
                            .CrystalReportViewer1.ReportSource = MyReportdoc
                            .Show()
                        End With
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' ExportExcel runs only for users with the RExcel right.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves TextBox1's text to a .txt file the user picks. The default name is the form name
    ''' followed by today's date as ddMMyyyy. Errors are shown in a message box, and the Finally
    ''' block closes the writer whether or not the write succeeded.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        'TO SAVE
        Dim SW As StreamWriter = Nothing
        Dim SavePath As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = DialogResult.OK Then
                    SavePath = .FileName
                    SW = New StreamWriter(.FileName)
                    SW.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If SW IsNot Nothing Then
                SW.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Closes the list panel and returns focus to DateEdit1, as the toggle in ToolStripButton4
        ' does.
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Marking the key handled keeps the grid from moving to the next row. The selected bill is
        ' then passed to DataReload with its bill id, the value 1 and its voucher name, and the
        ' panel is hidden.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            With DataGridView3
                DataReload(.Item("billidcol", .CurrentRow.Index).Value, 1, .Item("ServiceVNamecol", .CurrentRow.Index).Value)
            End With
            GroupControl7.Visible = False
        End If
    End Sub
End Class
