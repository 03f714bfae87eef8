' Builds the pending-bills grid of the customer statement form. For every ledger ticked in the
' checklist it reads unpaid credit sales bills, works out each bill's balance from returns and
' part receipts, and writes bill rows followed by subtotal and total rows. LoadPendingBillsFormat
' drives the work and calls GetSalesReturnAmount and GetReceivedPartAmt once per bill, each on its
' own connection. The selected index of RadioGroup1 chooses both the sort order of the query and
' the kind of group and closing totals written. The remaining handlers move keyboard focus,
' rebuild the form's controls, forward a menu click to a toolbar button, or dispose the form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Clears DGVPendBills and refills it from the database. The totals and the row index are
    ''' locals that carry across all ticked ledgers within one call.
    ''' </summary>
    Private Sub LoadPendingBillsFormat()
        Dim CurPartyName, LastPartyName As String
        ' PartyCounter is the index of the row being written. It must go up by one after every
        ' Rows.Add so that .Item(column, PartyCounter) points at the newest row, which holds
        ' because the grid is cleared first. It is never reset between ledgers, so it is zero only
        ' for the first bill of the whole run.
        Dim PartyCounter As Int16 = 0
        ' PartyBalance sums one ledger and is cleared after that ledger's TOTAL AMOUNT row.
        ' GrossBalance sums bills since the last line or agent break. In modes 0 and 3, which have
        ' no breaks, it runs across all ticked ledgers into the closing total.
        Dim PartyBalance, GrossBalance As Decimal
        PartyBalance = 0 : GrossBalance = 0
        CurPartyName = "" : LastPartyName = ""

        DGVPendBills.Rows.Clear()

        ' Unticked ledgers are skipped. A ticked ledger with no pending bills adds no rows at all,
        ' not even its total rows.
        For i As Int16 = 0 To CheckedListBoxControl1.Items.Count - 1
            If CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked Then
                Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
                Using thisConnection As New SqlConnection(connectionString)
                    thisConnection.Open()

                    ' Only unpaid credit bills of this company and ledger are listed, ordered by
                    ' date and bill number. In line-wise or agent-wise mode they are grouped by
                    ' line or agent first, so subtotal breaks follow the groups.
                    Dim GroupOrder As String = ""
                    ' Indexes 1 and 2 sort by line first, and 4 and 5 by agent first. Index 0,
                    ' index 3 and any other index keep plain date and bill-number order.
                    If RadioGroup1.SelectedIndex = 1 Or RadioGroup1.SelectedIndex = 2 Then
                        GroupOrder = "partymast.line, "
                    ElseIf RadioGroup1.SelectedIndex = 4 Or RadioGroup1.SelectedIndex = 5 Then
                        GroupOrder = "SalesBillMain.Agent, "
                    End If
                    Dim CmdString As String = "SELECT SalesBillMain.SalesBillRefNo, SalesBillMain.CustomerName, SalesBillMain.SalesDate, SalesBillMain.BillAmount, SalesBillMain.SalesBillID, SalesBillMain.AgentID, SalesBillMain.Agent, partymast.line FROM SalesBillMain INNER JOIN partymast ON SalesBillMain.CustomerID = PartyMast.PartyID WHERE SalesBillMain.creditcash='Credit Bill' and SalesBillMain.isotherbill='False' and SalesBillMain.CompID = @CompID  AND SalesBillMain.IsPaymentRecd = 'False' AND SalesBillMain.LedgerID = @LedgerID ORDER BY " & GroupOrder & "SalesBillMain.SalesDate, SalesBillMain.SalesBillrefno"
                    Dim CmdSales As New SqlCommand(CmdString, thisConnection)
                    CmdSales.Parameters.AddWithValue("@CompID", MyCompanyID)
                    CmdSales.Parameters.AddWithValue("@LedgerID", CInt(CheckedListBoxControl1.Items.Item(i).Value))
                    ' CloseConnection makes the reader close the connection when it is closed. The
                    ' Using block disposes the connection at the end of each ledger in any case.
                    Dim DReader As SqlDataReader = CmdSales.ExecuteReader(CommandBehavior.CloseConnection)

                    If DReader.HasRows Then
                        With DGVPendBills
                            While DReader.Read

                                If RadioGroup1.SelectedIndex = 1 Or RadioGroup1.SelectedIndex = 2 Then 'IF RADIOGROUP LINEWISE
                                    ' On the very first bill both names are set to the same group,
                                    ' so no subtotal is written before any bill. Later rows only
                                    ' update the current name and compare it with the previous
                                    ' row's.
                                    If PartyCounter = 0 Then
                                        CurPartyName = DReader.Item("line")
                                        LastPartyName = DReader.Item("line")
                                    Else
                                        CurPartyName = DReader.Item("line")
                                    End If

                                    ' A change of line writes the finished group's subtotal under
                                    ' the previous line's name, clears GrossBalance for the new
                                    ' group, and adds an empty spacer row. Each of the two rows
                                    ' advances PartyCounter. For example, bills in lines A, A, B
                                    ' give: A bill, A bill, A subtotal, blank, B bill.
                                    If CurPartyName <> LastPartyName Then
                                        .Rows.Add()
                                        .Item("customernamecol", PartyCounter).Value = LastPartyName & " LINE TOTAL AMOUNT..."
                                        .Item("balamtcol", PartyCounter).Value = Format(GrossBalance, CSGenDecNos)
                                        GrossBalance = 0
                                        PartyCounter = PartyCounter + 1
                                        .Rows.Add()
                                        PartyCounter = PartyCounter + 1
                                    End If
                                ElseIf RadioGroup1.SelectedIndex = 4 Or RadioGroup1.SelectedIndex = 5 Then 'IF RADIOGROUP AGENTTWISE
                                    If PartyCounter = 0 Then
                                        CurPartyName = DReader.Item("agent")
                                        LastPartyName = DReader.Item("agent")
                                    Else
                                        CurPartyName = DReader.Item("agent")
                                    End If

                                    ' Same break logic as the line-wise branch, keyed on the agent
                                    ' column instead of the line.
                                    If CurPartyName <> LastPartyName Then
                                        .Rows.Add()
                                        .Item("customernamecol", PartyCounter).Value = LastPartyName & " AGENT TOTAL AMOUNT..."
                                        .Item("balamtcol", PartyCounter).Value = Format(GrossBalance, CSGenDecNos)
                                        GrossBalance = 0
                                        PartyCounter = PartyCounter + 1
                                        .Rows.Add()
                                        PartyCounter = PartyCounter + 1
                                    End If
                                End If
                                .Rows.Add()
                                .Item("billnocol", PartyCounter).Value = DReader.Item("salesbillrefno")
                                .Item("billdatecol", PartyCounter).Value = Format(DReader.Item("salesdate"), CSDateFormat) 'getting billdate

                                .Item("customernamecol", PartyCounter).Value = DReader.Item("customername")

                                .Item("billamtcol", PartyCounter).Value = Format(DReader.Item("billamount"), CSGenDecNos)

                                ' The received amount is returns plus part receipts, each queried
                                ' separately. For a bill of 1000 with returns of 150 and receipts
                                ' of 300 this shows 450; the balance below becomes 550, and 550 is
                                ' added to both running totals.
                                .Item("recdamtcol", PartyCounter).Value = Format(GetSalesReturnAmount(DReader.Item("salesbillid")) + GetReceivedPartAmt(DReader.Item("salesbillid")), CSGenDecNos) 'alreadyreceived

                                ' The balance is computed from the received-amount text already
                                ' placed in the cell, converted back to a number. The balance
                                ' therefore reflects that value as formatted.
                                .Item("balamtcol", PartyCounter).Value = Format(DReader.Item("billamount") - .Item("recdamtcol", PartyCounter).Value, CSGenDecNos)
                                PartyBalance = PartyBalance + .Item("balamtcol", PartyCounter).Value
                                GrossBalance = GrossBalance + .Item("balamtcol", PartyCounter).Value

                                ' Age is the absolute number of days between today and the bill
                                ' date, so a bill dated 10 days ago shows "10 Days".
                                .Item("duedayscol", PartyCounter).Value = Math.Abs(DateDiff(DateInterval.Day, Today, DReader.Item("salesdate"))) & " Days"

                                .Item("billidcol", PartyCounter).Value = DReader.Item("salesbillid")

                                .Item("agentcol", PartyCounter).Value = DReader.Item("agent")

                                .Item("agentidcol", PartyCounter).Value = DReader.Item("agentid")

                                .Item("linecol", PartyCounter).Value = DReader.Item("line")

                                ' Remembering this row's group name is what lets the next row
                                ' detect a break.
                                LastPartyName = CurPartyName

                                PartyCounter = PartyCounter + 1

                            End While
                            ' After each ledger's bills come three rows: a TOTAL AMOUNT row with
                            ' that ledger's sum, a PARTY CURRENT BALANCE row, and a blank spacer
                            ' row.
                            .Rows.Add()

                            .Item("customernamecol", PartyCounter).Value = "TOTAL AMOUNT..."

                            .Item("balamtcol", PartyCounter).Value = Format(PartyBalance, CSGenDecNos)
                            PartyBalance = 0
                            PartyCounter = PartyCounter + 1
                            .Rows.Add()

                            .Item("customernamecol", PartyCounter).Value = "PARTY CURRENT BALANCE..."
                            ' CurLedBalance gets the ledger ID, CSToDate and CurAcYear. Each
                            ' returned pair is written to the same cell as amount then text, so if
                            ' several pairs come back, only the last one enumerated remains.
                            Dim CurBalance1 As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CheckedListBoxControl1.Items.Item(i).Value, CSToDate, CurAcYear)
                            Dim pair As KeyValuePair(Of Decimal, String)
                            For Each pair In CurBalance1
                                .Item("balamtcol", PartyCounter).Value = Format(pair.Key, CSGenDecNos) & " " & pair.Value
                            Next

                            ' The first increment moves past the balance row and the second past
                            ' the blank spacer, so the next ledger starts on a fresh row.
                            PartyCounter = PartyCounter + 1
                            .Rows.Add()
                            PartyCounter = PartyCounter + 1
                        End With
                    End If
                End Using
            End If

        Next

        ' The last open line or agent group never meets a break inside the loop, so its subtotal
        ' is written here from LastPartyName and GrossBalance. Modes 0 and 3 instead write one
        ' grand total from GrossBalance, which those modes never reset.
        If RadioGroup1.SelectedIndex = 1 Or RadioGroup1.SelectedIndex = 2 Then 'IF RADIOGROUP LINEWISE
            With DGVPendBills
                .Rows.Add()
                .Item("customernamecol", PartyCounter).Value = LastPartyName & " LINE TOTAL AMOUNT..."
                .Item("balamtcol", PartyCounter).Value = Format(GrossBalance, CSGenDecNos)
                PartyCounter = PartyCounter + 1
                .Rows.Add()
            End With
        ElseIf RadioGroup1.SelectedIndex = 4 Or RadioGroup1.SelectedIndex = 5 Then 'IF RADIOGROUP AGENTTWISE
            With DGVPendBills
                .Rows.Add()
                .Item("customernamecol", PartyCounter).Value = LastPartyName & " AGENT TOTAL AMOUNT..."
                .Item("balamtcol", PartyCounter).Value = Format(GrossBalance, CSGenDecNos)
                PartyCounter = PartyCounter + 1
                .Rows.Add()
            End With
        ElseIf RadioGroup1.SelectedIndex = 0 Then 'IF RADIOGROUP TOTAL ALL PENDING
            With DGVPendBills
                .Rows.Add()
                .Item("customernamecol", PartyCounter).Value = "ALL CUSTOMER TOTAL AMOUNT..."
                .Item("balamtcol", PartyCounter).Value = Format(GrossBalance, CSGenDecNos)
                PartyCounter = PartyCounter + 1
                .Rows.Add()
            End With
        ElseIf RadioGroup1.SelectedIndex = 3 Then 'IF RADIOGROUP PLACEWISE
            With DGVPendBills
                .Rows.Add()
                .Item("customernamecol", PartyCounter).Value = "CUSTOMER PLACEWISE TOTAL AMOUNT..."
                .Item("balamtcol", PartyCounter).Value = Format(GrossBalance, CSGenDecNos)
                PartyCounter = PartyCounter + 1
                .Rows.Add()
            End With
        End If

        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Each call opens its own connection, which means one query per bill shown. SUM without GROUP
    ''' BY yields one row, holding NULL when the bill has no returns, and that NULL becomes 0. The
    ''' trailing Return 0 covers a reader with no rows.
    ''' </summary>
    Private Function GetSalesReturnAmount(ByVal ExSalesBillID As Integer) As Decimal
        'Finding the sum of Returns against Bill
        Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using thisConnection As New SqlConnection(connectionString)
            thisConnection.Open()
            Dim CmdString As String = "SELECT sum(returnamount) as RAmt FROM salesreturnbills where salesbillid=@SalesBillID"

            Dim CmdRetSum As New SqlCommand(CmdString, thisConnection)
            CmdRetSum.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            Dim DrRetSum As SqlDataReader = CmdRetSum.ExecuteReader(CommandBehavior.CloseConnection)

            With DrRetSum
                If .HasRows Then
                    .Read()
                    If IsDBNull(DrRetSum.Item("ramt")) = False Then
                        Return DrRetSum.Item("ramt")
                    Else
                        Return 0
                    End If
                End If
            End With
        End Using
        Return 0
    End Function


    ''' <summary>
    ''' Works like GetSalesReturnAmount, but sums receipt lines against the bill whose vtype is
    ''' 'Sales'.
    ''' </summary>
    Private Function GetReceivedPartAmt(ByVal ExSalesBillID As Integer) As Decimal
        'Finding the sum of Received  Amount 
        Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using thisConnection As New SqlConnection(connectionString)
            thisConnection.Open()
            Dim CmdString As String = "SELECT sum(recdamt) as RAmt FROM CustReceiptSub " & _
                                      "WHERE salesbillid=@SalesBillID and vtype='Sales'"

            Dim CmdRcdSum As New SqlCommand(CmdString, thisConnection)
            CmdRcdSum.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            Dim DRRcdSum As SqlDataReader = CmdRcdSum.ExecuteReader(CommandBehavior.CloseConnection)

            With DRRcdSum
                If .HasRows Then
                    .Read()
                    If IsDBNull(DRRcdSum.Item("ramt")) = False Then
                        Return DRRcdSum.Item("ramt")
                    Else
                        Return 0
                    End If
                End If
            End With
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' Enter or Tab in this combo box or in the two below sends focus straight to SimpleButton1.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the form from scratch. Disposing a control removes it from Controls, so the loop
    ''' ends once all are gone. InitializeComponent then recreates the controls, and LoadSetting is
    ''' called on the fresh ones.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        Call LoadSetting()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Disposes the form before calling MemoryManagement.FlushMemory. The Exit menu item below
        ' does the same.
        Dispose()
        MemoryManagement.FlushMemory() : Exit Sub
    End Sub

    Private Sub DosPrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DosPrintToolStripMenuItem.Click
        ' The menu entry reuses ToolStripButton2's Click handler instead of duplicating its code.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        MemoryManagement.FlushMemory() : Exit Sub
    End Sub

End Class
