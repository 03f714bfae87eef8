' Sets up and drives the header of the job work bill form. LoadSettings resets the form's working
' fields, points the table adapters at the configured connection, and fills in the next bill
' number, the date limits and the month's job work total; it runs on Load and again after the
' refresh button rebuilds every control. Customer entry is a type-ahead: each text change refills
' PartyMastQuery by company, "Job Work" type, year and name. Enter or Tab in the name box or the
' grid copies the chosen party into shared fields and shows its ledger balance, while a blank name
' or no match turns the bill into a Cash Bill.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.NumericTextBox
Imports DevExpress.XtraEditors.Repository
Imports easyaccount.CompSetModule
Imports easyaccount.GeneralSetting
Imports easyaccount.EmployeeContactModule

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub LoadSettings()
        Me.Text = FText("Job Work Bill")
        FindVouchers("Job Work Inward")
        GetAllLedgerBalanceUpdated()
        ' The adapters get the connection string before any Fill runs, so that later fills and the
        ' refresh rebuild read the configured database.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' These fields are shared with the rest of the form, so resetting them here makes a
        ' rebuilt form start as a new, unsaved bill. JobBillID = 0 is what DateEdit1_KeyDown reads
        ' as "new bill".
        Me.modkey = 0
        JobBillNumber = 0
        LedgerID = 0
        CustomerID = 0
        Me.ItemMasterGridIDX = 0
        Me.PriceGrp = ""
        JobBillID = 0
        WagesLedgerID = 0
        TransID = 0
        DisType = "LESS"
        Me.TransRefNumber = 0
        Me.DataLoad = False
        CashLedgerID = 0
        CashLedgerName = ""

        UsePurItemDesc = IsPurDescFound()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        ' The ComboBoxEdit11 selector is only enabled when it offers a real choice, that is, more
        ' than one item. With a single item, focus skips straight to ComboBoxEdit8 elsewhere in
        ' this file.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If
        ReleaseDC()
        ' The number is worked out once, when the form loads or is rebuilt, from the highest saved
        ' reference for this company and year.
        Me.JobBillNumber = NextOrderNo()
        TextEdit26.Text = JobBillNumber
        ' All three date pickers are limited to the company's accounting period and open on
        ' CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate
        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        TextEdit26.Focus()
        ' The month total is taken for the month of DateEdit1's date, and is refreshed again when
        ' that date is confirmed.
        LabelControl17.Text = Format(TotalJobWorkOfMonth(DateEdit1.DateTime), CSGenDecNos)
        ' This is only a warning: loading carries on even when no job work income ledger exists,
        ' and the message says that saving will fail.
        If Not IsJobWorkInwardLedgerFound() Then
            MsgBox("JOB WORK INCOME Ledger Not Found..! Please Create NEW JOB WORK LEDGER in " &
                               "Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal,
                               "NOT ABLE TO SAVE..!!")
        End If


    End Sub
    ''' <summary>
    ''' While Timer1 runs, each tick flips the status label's visibility so the prompt blinks. The
    ''' customer-selection code starts the timer on a missing name and stops it, hiding the label,
    ''' once a party or Cash Bill is chosen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the company's salesdescfrpurchase flag from compmast. The result is False when no row
    ''' exists for MyCompanyID. CloseConnection ties the reader's lifetime to the connection that
    ''' the Using block disposes.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionString)
            connection.Open()
            Dim command As New SqlCommand("SELECT salesdescfrpurchase FROM compmast WHERE compid=@compid", connection)
            command.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim reader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    .Read()
                    Return CBool(.Item("salesdescfrpurchase"))
                End If
            End With
        End Using
        Return False
    End Function
    ''' <summary>
    ''' Works like IsSalesDescFromPurchase, but reads the puritemdescription flag. It also gives
    ''' False when the company has no row.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionString)
            connection.Open()
            Dim command As New SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@compid", connection)
            command.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim reader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    .Read()
                    Return CBool(.Item("puritemdescription"))
                End If
            End With
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Closing and the Exit menu item go through the same teardown: release, dispose the form, then
    ''' FlushMemory.
    ''' </summary>
    Private Sub JobBill_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReleaseDC()
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub JobBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadSettings()
    End Sub

    ''' <summary>
    ''' Refreshes the form by disposing every child control and the designer components, then
    ''' running InitializeComponent and LoadSettings again. Disposing a control takes it out of
    ''' Controls, so the loop ends once the collection is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ViewBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBillToolStripMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindBillToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ReleaseDC()
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Takes the highest jobbillrefno for this company and accounting year and adds one. For
    ''' example, saved references 1 to 41 give 42. With no bills yet in the year the result is 1, so
    ''' numbering restarts every year.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionstring)
            connection.Open()
            Dim max As String = "SELECT TOP 1 jobbillrefno FROM jobbillmain WHERE CompID =@compid" &
             " and year=@year ORDER BY jobbillrefno DESC"
            Dim command1 As New SqlCommand(max, connection)
            command1.Parameters.AddWithValue("@compid", MyCompanyID)
            command1.Parameters.AddWithValue("@year", CurAcYear)
            Dim reader1 As SqlDataReader = command1.ExecuteReader()
            With reader1
                If .HasRows Then
                    .Read()
                    Return .Item("jobbillrefno") + 1
                Else
                    Return 1
                End If
            End With
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is dropped so typing does not wipe the
        ' entire date.
        If (DateEdit1.SelectionLength = DateEdit1.Text.Length) Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' On a new bill, focus moves on to the party name and the month total is recomputed
            ' for the date just entered. On an existing bill the party field is skipped.
            If Not JobBillID > 0 Then
                TextEdit2.Focus()
                LabelControl17.Text = Format(TotalJobWorkOfMonth(DateEdit1.DateTime), CSGenDecNos)
            Else
                If ComboBoxEdit11.Properties.Items.Count > 1 Then
                    ComboBoxEdit11.Enabled = True
                    ComboBoxEdit11.Focus()
                Else
                    ComboBoxEdit8.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering the name box shows the party grid and refills it. A blank box lists every "Job
    ''' Work" party for the company and year; otherwise only names matching the typed text are
    ''' listed.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, _
                                                                   MyCompanyID, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, _
                                                                  MyCompanyID, TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo err1
        ' Up or Down moves focus into the party grid only when it has rows to move through.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name, or a name with no matching party, is taken as a Cash Bill.
            If Trim(TextEdit2.Text) = "" Or PartyMastQueryDataGridView.RowCount <= 0 Then
                ' The Cash Bill path stops here when no cash ledger exists, before any field has
                ' been changed.
                If Not IsCashLedgerFound() Then
                    MsgBox("CASH LEDGER Not Found..! Please Create NEW CASH LEDGER in " &
                               "Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal,
                               "NOT ABLE TO SAVE..!!")
                    Exit Sub
                End If

                TextEdit2.Text = "Cash Bill"
                TextEdit3.Text = ""
                TextEdit4.Text = ""
                TextEdit5.Text = ""
                TextEdit6.Text = ""
                ' CustomerID 0 marks the bill as having no party. FindCashLedgerID runs before
                ' CurLedBalance below, which reads CashLedgerID.
                CustomerID = 0
                FindCashLedgerID()
                PriceGrp = ""
                If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                        ComboBoxEdit11.Focus()
                    Else
                        ComboBoxEdit8.Focus()
                    End If
                End If
                ' The bill-type combo is cut down to a single "Cash Bill" entry, so a cashless
                ' party type can't be picked for this bill.
                With ComboBoxEdit9
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Cash Bill")
                    .Text = "Cash Bill"
                End With
                ' ShowBalOnEntryDate chooses whether the balance is taken as of the bill date or
                ' as of the end of the accounting period (CSToDate). Each pair returned is written
                ' to the same label, so when there are several pairs only the last one stays on
                ' screen.
                If ShowBalOnEntryDate Then
                    Dim AmtTO As Dictionary(Of Decimal, String) = CurLedBalance(CashLedgerID, DateEdit1.DateTime, _
                                                                                  CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In _
                                AmtTO
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    Dim AmtTO As Dictionary(Of Decimal, String) = CurLedBalance(CashLedgerID, CSToDate, _
                                                                                  CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In _
                                AmtTO
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                End If
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf PartyMastQueryDataGridView.RowCount > 0 Then
                ' The grid's current row is the chosen party. Its ledger, price group and discount
                ' type replace the LESS default set in LoadSettings.
                With PartyMastQueryDataGridView
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    ' A named customer's bill may be a Cash Bill too, whose debit goes to the cash ledger.
                    FindCashLedgerID()
                    ' Here the balance is for the party's own ledger. The date is chosen the same
                    ' way as on the Cash Bill path.
                    If ShowBalOnEntryDate Then
                        Dim AmtTO As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, _
                                                                             DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) _
                            In AmtTO
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim AmtTO As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, _
                                                                                  CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) _
                            In AmtTO
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next

                    End If

                    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                        If ComboBoxEdit11.Properties.Items.Count > 1 Then
                            ComboBoxEdit11.Enabled = True
                            ComboBoxEdit11.Focus()
                        Else
                            ComboBoxEdit8.Focus()
                        End If
                    End If
                    ' Once a party is chosen, the grid is hidden and the blinking prompt is
                    ' stopped and hidden.
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "CUSTOMER NAME..!!")
                TextEdit2.Focus()

            End If
        End If
        Exit Sub
' Error 13 is the Visual Basic type-mismatch error, raised for example when a grid cell holds no
' value that fits a text or ID field. Resume Next skips only that one assignment and carries on.
' Any other error is shown by number and description.
err1:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refilling on every change keeps the grid filtered as the user types, using the same
    ''' blank-or-like choice as on focus.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, _
                                                                   MyCompanyID, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, _
                                                                    MyCompanyID, TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Leaving the name box is cancelled while it is blank, which keeps focus there until a name or
    ''' the Cash Bill text is in place.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount < 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo err1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                ' The other columns are read before TextEdit2.Text is set, because setting it
                ' fires TextChanged, which refills PartyMastQuery and can change the current row.
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                If ShowBalOnEntryDate Then
                    Dim AmtTO As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, _
                                                                         DateEdit1.DateTime, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) _
                        In AmtTO
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    Dim AmtTO As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, _
                                                                              CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) _
                        In AmtTO
                        LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next

                End If
                ' Choosing a party from the grid sends focus back to the bill number box, not on
                ' to the next header field.
                TextEdit26.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
err1:
        ' This is handled the same way as in TextEdit2_KeyDown: a type mismatch on one cell skips
        ' that assignment, and any other error is shown.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


End Class
