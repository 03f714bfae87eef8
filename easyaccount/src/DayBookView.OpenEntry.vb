' Lists day-book transactions for the company's current accounting year between two dates and
' opens the entry form behind a chosen row. Load and the refresh button both set the adapter's
' connection string, may swap the two amount columns, call FindCashLedgerID, then run DayBookLoad,
' which sets the date range and clicks SimpleButton6. Pressing Enter or Tab on a row saves its
' index in RowNumber, sets RowPending and opens a form chosen by voucher type and the direct-entry
' flag. For non-direct purchases and sales, that choice needs a database lookup. When this form is
' activated again, RowPending makes it refill the grid and return the cursor to the saved row.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    'Timer event for status bar new transaction available notifier
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips the label's visibility, so the new-transaction notice blinks once per
        ' timer interval for as long as the timer runs.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Set only by the grid's KeyDown handler. Cleared by Activated on both success and failure, so
    ''' one opened row causes exactly one refill.
    ''' </summary>
    Private RowPending As Boolean

    Private Sub DayBookView_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'if daybookasync event occured during threeinout, update cursor position
        ' RowNumber holds the grid row saved when a row was opened with Enter or Tab. RowPending
        ' marks that a row was saved, so a saved row 0 is also restored and the grid refilled.
        If RowPending Then
            With Me.TransDataQueryDataGridView
                Try
                    ' Refills from the database with the current date pickers, year, company and
                    ' cash ledger, so the grid matches what is stored when the user comes back
                    ' from an entry form.
                    Me.TATransData.FillByTwoDate(Me.EasyaccountDataSet1.TransData, Me.DateEdit1.DateTime, Me.DateEdit2.DateTime, CurAcYear, MyCompanyID, CashLedgerID)
                    GetCrDrTotalAmount()
                    ' The refill can return fewer rows than before. For example, with a saved row
                    ' 12 and only 10 rows, the cursor stays where the refill left it rather than
                    ' indexing past the end.
                    If RowNumber < .Rows.Count Then .CurrentCell = .Item("datecol", RowNumber)
                    RowNumber = 0
                    RowPending = False
                Catch ex As Exception
                    ' The flags are reset here too, so a failing refill shows its message once
                    ' instead of on every later activation.
                    RowNumber = 0
                    RowPending = False
                    MessageBox.Show(ex.Message)
                End Try
            End With
        End If
    End Sub

    Private Sub DayBookView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DayBookView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("DayBook View")
        ' The table adapter's connection comes from the MyConnectionString app setting and must be
        ' set before DayBookLoad starts any loading.
        Me.TATransData.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        With Me.TransDataQueryDataGridView
            ' Only DisplayIndex changes, so columns 2 and 3 swap places on screen while code that
            ' reads them by index or name is unaffected.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
        ' Runs before DayBookLoad, because the fill in Activated passes CashLedgerID as a
        ' parameter.
        FindCashLedgerID()
        DayBookLoad()
    End Sub
    ''' <summary>
    ''' Refresh rebuilds the whole form instead of refilling the old controls: components and every
    ''' child control are disposed, then InitializeComponent creates them again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'refresh the view doesnot reload dataset since it will consume more memory
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 is
        ' always the next remaining control and the loop ends when none are left.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        Me.Text = FText("Daybook View")
        Me.TATransData.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        With Me.TransDataQueryDataGridView
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
        Me.GroupControl2.Visible = False
        ' These shared values are zeroed so FindCashLedgerID starts from a cleared state rather
        ' than from the values left by the previous load.
        CashLedgerID = 0 : CashLedgerName = "" : CashOpBal = 0 : CashOpDrCr = "" 'clear static parameters
        FindCashLedgerID()
        DayBookLoad()
        Me.DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' The pickers are limited to CSFromDate..CSToDate and set to the full span. PerformClick then
    ''' runs SimpleButton6's Click handler exactly as a user click would.
    ''' </summary>
    Private Sub DayBookLoad()
        ' Bounds are set before the DateTime values below, so each assigned date already lies
        ' inside the allowed range.
        Me.DateEdit1.Properties.MinValue = CSFromDate
        Me.DateEdit1.Properties.MaxValue = CSToDate
        Me.DateEdit2.Properties.MinValue = CSFromDate
        Me.DateEdit2.Properties.MaxValue = CSToDate
        Me.DateEdit1.DateTime = CSFromDate
        Me.DateEdit2.DateTime = CSToDate
        Me.SimpleButton6.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Only Enter and Tab open an entry. Other keys fall through to the grid's normal handling.
    ''' </summary>
    Private Sub TransDataQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransDataQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marks the key as handled so the grid does not apply its own response to it.
            e.Handled = True
            Dim sql As String
            With Me.TransDataQueryDataGridView
                ' An empty grid has no current row, so the key does nothing and no row is saved.
                If .CurrentRow Is Nothing Then Exit Sub
                ' Saved before any form opens, so Activated can restore this row when the day book
                ' regains focus.
                RowNumber = .CurrentRow.Index
                RowPending = True
                ' Voucher type selects the family of forms. In most branches an entrydirectlycol
                ' value of "True" opens the general voucher form with two arguments, and otherwise
                ' a bill form opens. A voucher type with no branch opens nothing, yet RowPending
                ' stays set, so the next activation still refills.
                If .Item("vouchertypecol", .CurrentRow.Index).Value = "Journal" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcJournal
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Purchase" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcPurchase
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    Else
                        ' A non-direct purchase can come from either of two screens. The stored
                        ' screen name in purbillmain, matched on reference number, year as text
                        ' and company, decides which bill form opens. With no matching row, or any
                        ' other screen name, nothing opens.
                        sql = ConfigurationManager.AppSettings("MyConnectionString")
                        Using cn As New SqlConnection(sql)
                            cn.Open()
                            Dim cmd As SqlCommand
                            cmd = New SqlCommand("SELECT screen FROM purbillmain WHERE transrefno=@transrefno and year=@year and compid=@compid", cn)
                            cmd.Parameters.AddWithValue("@transrefno", .Item("entryrefnocol", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@year", CStr(CurAcYear))
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim dtrd As SqlDataReader
                            ' CloseConnection ties the connection's lifetime to the reader. The
                            ' Using block also disposes the connection when it exits.
                            dtrd = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                            If dtrd.HasRows Then
                                dtrd.Read()
                                ' Only the first matching row is read. Any further rows with the
                                ' same reference, year and company are ignored.
                                If dtrd("screen") = "Credit Purchase" Then
                                    Dim frm As New PurchaseBill
                                    frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    frm.Show()
                                ElseIf dtrd("screen") = "Cash Purchase" Then
                                    Dim frm As New PurchaseBillCash
                                    frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    frm.Show()
                                End If
                            End If
                        End Using
                    End If

                ' A direct purchase return opens the same AcDBNote form as a direct debit note.
                ' Non-direct returns open PurchaseReturn without a database lookup.
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Purchase Return" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcDBNote
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    Else
                        Dim frm As New PurchaseReturn
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Sales" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcSales
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    Else
                        ' Mirrors the purchase branch, using SalesBillMain and the screen names
                        ' "Credit Sales" and "Cash Sales" to choose between SaleBill and CashBill.
                        sql = ConfigurationManager.AppSettings("MyConnectionString")
                        Using cn As New SqlConnection(sql)
                            cn.Open()
                            Dim cmd As SqlCommand
                            cmd = New SqlCommand("SELECT screen FROM SalesBillMain WHERE transrefno=@transrefno and year=@year and compid=@compid", cn)
                            cmd.Parameters.AddWithValue("@transrefno", .Item("entryrefnocol", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@year", CStr(CurAcYear))
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim dtrd As SqlDataReader
                            dtrd = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                            If dtrd.HasRows Then
                                dtrd.Read()
                                If dtrd("screen") = "Credit Sales" Then
                                    Dim frm As New SaleBill
                                    frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    frm.Show()
                                ElseIf dtrd("screen") = "Cash Sales" Then
                                    Dim frm As New CashBill
                                    frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                                    frm.Show()
                                End If
                            End If
                        End Using
                    End If

                ' A direct sales return opens the same AcCrNote form as a direct credit note.
                ' Non-direct returns go straight to SalesReturn.
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Sales Return" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcCrNote
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    Else
                        Dim frm As New SalesReturn
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                        frm.Show()
                    End If


                ' Debit Note, Credit Note, Contra, Cash Payment and Cash Receipt open a form only
                ' when the entry was made directly. Otherwise the key press only saves the row.
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Debit Note" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcDBNote
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Credit Note" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcCrNote
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Payment" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcPayment
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    Else
                        ' For a non-direct payment, the party type of the row's ledger picks the
                        ' form: "Supplier" opens PurPayment and "Contractor" opens SubPayment. Any
                        ' other type opens nothing. FindPartyType can be called twice for the same
                        ' ledger.
                        If FindPartyType(.Item("ledgeridcol", .CurrentRow.Index).Value) = "Supplier" Then
                            Dim frm As New PurPayment
                            frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                            frm.Show()
                        ElseIf FindPartyType(.Item("ledgeridcol", .CurrentRow.Index).Value) = "Contractor" Then
                            Dim frm As New SubPayment
                            frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                            frm.Show()
                        End If
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Receipt" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcReceipt
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    Else
                        ' Unlike Payment, a non-direct receipt always opens CustReceipt, with no
                        ' party-type check.
                        Dim frm As New CustReceipt
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Contra" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcContra
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Cash Payment" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcCashPayment
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Cash Receipt" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim frm As New AcCashReceipt
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If

                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Jobwork" Then
                    ' This test is the reverse of the others: a jobwork entry opens SubBill only
                    ' when entrydirectlycol is "False".
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "False" Then
                        Dim frm As New SubBill
                        frm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        frm.Show()
                    End If
                End If
            End With
        End If
    End Sub

End Class
