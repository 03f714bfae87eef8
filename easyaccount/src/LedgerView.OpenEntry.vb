' Opens the source voucher behind a ledger transaction row, and resets or closes the ledger view.
' A Return or Tab key press in the transaction grid reads the row's voucher type and direct-entry
' flag, then opens the matching voucher or bill form with that row's reference number and voucher
' name. For non-direct purchase and sales rows, a database lookup of the saved screen name picks
' the credit or cash bill form. For non-direct payments, a party-type lookup picks the supplier or
' contractor payment form. The reset button rebuilds every control from the designer and then
' reapplies the settings the form depends on, ending with the date range.
Imports System
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Configuration
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub TransDataDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransDataDataGridView.KeyDown
        ' Only Return and Tab open an entry. Marking the key handled stops the grid from also
        ' doing its normal move to the next cell or row.
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Tab Then
            e.Handled = True

            With TransDataDataGridView

                ' With no current row there is nothing to open, so the handler stops before
                ' reading any cells.
                If .CurrentRow Is Nothing Then Exit Sub

                ' The row index and the row's ledger ID are stored in form fields before any
                ' voucher form opens.
                Me.RowNumber = .CurrentRow.Index
                Me.ReLedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value

                ' The voucher type text picks the form to open. A type that matches none of the
                ' branches below opens nothing.
                If .Item("vouchertypecol", .CurrentRow.Index).Value = "Journal" Then

                    ' When the flag cell reads "True" the row opens in the direct voucher form.
                    ' Journal rows with any other flag value open nothing.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim Journal As New AcJournal

                        Journal.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        Journal.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Purchase" Then

                    ' Direct purchase rows open the purchase voucher. Other purchase rows need the
                    ' bill table to say which bill screen saved them.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim Purchase As New AcPurchase

                        Purchase.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        Purchase.Show()

                    Else

                        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
                        ' The Using block disposes the connection. CloseConnection also closes it
                        ' once the reader is closed.
                        Using Conn As New SqlClient.SqlConnection(Constr)

                            Conn.Open()
                            ' The lookup is limited to the current accounting year and company, so
                            ' an equal reference number from another year or company is not
                            ' matched.
                            Dim cmd As New SqlClient.SqlCommand( _
                                      "SELECT screen FROM purbillmain WHERE transrefno=@transrefno" &
                                       " and year=@year and compid=@compid", Conn)
                            cmd.Parameters.AddWithValue("@transrefno", TransDataDataGridView.Item("entryrefnocol", TransDataDataGridView.CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim rst As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                            ' Only the first returned row is read. If no row is found, or the
                            ' screen value is neither "Credit Purchase" nor "Cash Purchase", no
                            ' form opens.
                            If rst.HasRows Then
                                rst.Read()
                                If rst.Item("screen") = "Credit Purchase" Then
                                    Dim CrPurchase As New PurchaseBill
                                    ' Bill forms get a third argument of 2 in this file, where the
                                    ' direct voucher forms take only two arguments.
                                    CrPurchase.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    CrPurchase.Show()
                                ElseIf rst.Item("screen") = "Cash Purchase" Then
                                    Dim CashPurchase As New PurchaseBillCash
                                    CashPurchase.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    CashPurchase.Show()
                                End If
                            End If
                        End Using
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Purchase Return" Then

                    ' A direct purchase return opens the same debit note form that the "Debit
                    ' Note" branch uses. A non-direct return opens the purchase return bill form.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim PurReturn As New AcDBNote

                        PurReturn.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        PurReturn.Show()

                    Else

                        Dim PurchRet As New PurchaseReturn

                        PurchRet.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)

                        PurchRet.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Sales" Then

                    ' Sales rows follow the same pattern as purchases. Direct rows open the sales
                    ' voucher, and other rows look up their saved screen in the sales bill table.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim Sales As New AcSales

                        Sales.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        Sales.Show()

                    Else

                        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using Conn As New SqlClient.SqlConnection(Constr)

                            Conn.Open()
                            Dim cmd As New SqlClient.SqlCommand( _
                                      "SELECT screen FROM SalesBillMain WHERE transrefno=@transrefno" &
                                       " and year=@year and compid=@compid", Conn)
                            cmd.Parameters.AddWithValue("@transrefno", TransDataDataGridView.Item("entryrefnocol", TransDataDataGridView.CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim rst As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                            If rst.HasRows Then
                                rst.Read()
                                ' "Credit Sales" opens the credit sale bill and "Cash Sales" opens
                                ' the cash bill. Any other screen value, or no matching row, opens
                                ' nothing.
                                If rst.Item("screen") = "Credit Sales" Then
                                    Dim CrSales As New SaleBill
                                    CrSales.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    CrSales.Show()
                                ElseIf rst.Item("screen") = "Cash Sales" Then
                                    Dim CashSales As New CashBill
                                    CashSales.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    CashSales.Show()
                                End If
                            End If
                        End Using
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Sales Return" Then

                    ' A direct sales return opens the same credit note form as the "Credit Note"
                    ' branch. A non-direct return opens the sales return form.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim SaleRet As New AcCrNote

                        SaleRet.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        SaleRet.Show()

                    Else

                        Dim SalesRet As New SalesReturn

                        SalesRet.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)

                        SalesRet.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Debit Note" Then

                    ' Debit and credit notes, contra, cash payment and cash receipt rows open only
                    ' when the flag is "True". With any other flag value they open nothing.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim DebitNote As New AcDBNote

                        DebitNote.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        DebitNote.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Credit Note" Then

                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim CreditNote As New AcCrNote

                        CreditNote.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        CreditNote.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Payment" Then

                    ' Direct payments open the payment voucher. Other payments are routed by the
                    ' party type of the row's ledger.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim Payment As New AcPayment

                        Payment.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        Payment.Show()

                    Else

                        ' Each party-type comparison runs its own lookup query. A ledger whose
                        ' type is neither "Supplier" nor "Contractor", or that has no party
                        ' record, opens nothing.
                        If FindPartyType(.Item("ledgeridcol", .CurrentRow.Index).Value) = "Supplier" Then

                            Dim PurPayment As New PurPayment

                            PurPayment.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                            PurPayment.Show()

                        ElseIf FindPartyType(.Item("ledgeridcol", .CurrentRow.Index).Value) = "Contractor" Then

                            Dim SubPayment As New SubPayment

                            SubPayment.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                            SubPayment.Show()

                        End If

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Receipt" Then

                    ' Non-direct receipts open the customer receipt form without any party-type
                    ' check.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim Receipt As New AcReceipt

                        Receipt.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        Receipt.Show()

                    Else

                        Dim CustRec As New CustReceipt

                        CustRec.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        CustRec.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Contra" Then

                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim Contra As New AcContra

                        Contra.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        Contra.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Cash Payment" Then

                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim CashPayment As New AcCashPayment

                        CashPayment.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        CashPayment.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Cash Receipt" Then

                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then

                        Dim CashReceipt As New AcCashReceipt

                        CashReceipt.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        CashReceipt.Show()

                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Jobwork" Then

                    ' Jobwork is the one type that opens only when the flag reads "False", and it
                    ' always opens the contractor bill form.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "False" Then

                        Dim SubBill As New SubBill

                        SubBill.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)

                        SubBill.Show()

                    End If

                End If

            End With

        End If

    End Sub
    ''' <summary>
    ''' Returns the Type column of the party record joined to the given ledger ID, or an empty
    ''' string when no party row exists, so callers comparing the result to a type name simply match
    ''' nothing.
    ''' </summary>
    Private Function FindPartyType(ByVal ExLedgerID As Integer) As String
        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using Conn As New SqlClient.SqlConnection(Constr)

            Conn.Open()
            Dim cmd As New SqlClient.SqlCommand( _
                      "Select PartyMast.Type FROM LedgerMast " & _
                      "INNER JOIN PartyMast ON LedgerMast.LedgerID = PartyMast.LedgerID " & _
                      "WHERE LedgerMast.LedgerID = " & ExLedgerID, Conn)
            ' Only the first row is read, so if the join returns several party rows the first one
            ' decides the result.
            Dim rst As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rst
                If rst.HasRows Then
                    rst.Read()
                    FindPartyType = rst.Item("type")
                Else
                    FindPartyType = ""
                End If
            End With

        End Using

    End Function
    ''' <summary>
    ''' Limits both date pickers to the CSFromDate through CSToDate range, then sets the first
    ''' picker to the start and the second to the end. The limits are set first so the assigned
    ''' dates fall inside them.
    ''' </summary>
    Private Sub LoadData()

        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate

        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSToDate

    End Sub
    ''' <summary>
    ''' Reports whether the ledger in the form's LedgerID field, under the current company, belongs
    ''' to a group whose primary group is "Profit &amp; Loss Account". If no row is found, nothing
    ''' is assigned and the function returns its default, False.
    ''' </summary>
    Private Function IsProfitLossGroup() As Boolean

        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using Conn As New SqlClient.SqlConnection(Constr)

            Conn.Open()
            Dim cmd As New SqlClient.SqlCommand("Select GrpMast.PrimaryGrp FROM LedgerMast " & _
                                                "INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE " & _
                                                "(LedgerMast.LedgerID = " & LedgerID & ") AND (LedgerMast.CompID =" & _
                                                MyCompanyID & ")", Conn)

            Dim rst As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rst
                If rst.HasRows Then

                    rst.Read()

                    ' The comparison is an exact text match. Any other primary group name, for
                    ' example "Balance Sheet", gives False.
                    If rst.Item("primarygrp") = "Profit & Loss Account" Then

                        IsProfitLossGroup = True

                    Else

                        IsProfitLossGroup = False

                    End If

                End If

            End With

        End Using

    End Function

    ''' <summary>
    ''' Resets the view to a fresh state by tearing down and rebuilding all designer controls, then
    ''' reapplying runtime settings in the order the new controls need them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        components.Dispose()

        ' Disposing a control removes it from the Controls collection, so index 0 keeps moving to
        ' the next child until the collection is empty.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()

        InitializeComponent()

        ' The rebuilt query object receives the connection string from application settings again,
        ' because the new instance only has the designer's value.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        GroupControl2.Visible = False

        Text = FText("Ledger View")

        ArrangeLedgerViewVoucherSlNo()

        IsPLGroup = False

        ' The monthly grid is shown only when the ShowLedgerMonthlyView setting is True.
        If ShowLedgerMonthlyView = True Then
            DataGridView1.Visible = True
        Else
            DataGridView1.Visible = False
        End If

        With TransDataDataGridView
            ' With UseCrDrInEntries on, columns 2 and 3 swap on screen. Column 2 is shown in
            ' position 3 and column 3 in position 2, while their indexes stay the same. The
            ' monthly grid gets the same swap below.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With

        With DataGridView1
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With

        ' Clearing LedgerID leaves no ledger selected. LoadData then resets both pickers to the
        ' full range on the new controls.
        LedgerID = 0
        DateEdit1.Focus()
        LoadData()

    End Sub

    ''' <summary>
    ''' Closes the form by disposing it, then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Dispose()
        FlushMemory()

    End Sub

End Class
