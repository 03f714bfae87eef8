' Sets up the job-work sub bill form and lets the user pick its contractor. LoadSettings resets
' the per-bill state, points the table adapters at the configured connection string, reads two
' company flags, computes the next bill number and bounds the four date editors to the company
' period. Typing in the contractor box refilters the party grid. Enter or Tab in the box or the
' grid copies the chosen row into the address fields and state, then shows that ledger's balance.
' A blank box or empty grid turns the bill into a cash bill, and the new-bill button rebuilds
' every control before running LoadSettings again.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on form load and again after the new-bill rebuild. Each identifier, price group and
    ''' discount type goes back to its default here, so a fresh bill never inherits the contractor
    ''' or ledger of the one before it.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Sub Order Bill")

        modkey = 0
        SubBillNumber = 0
        LedgerID = 0
        ContractorID = 0
        ItemMasterGridIDX = 0
        PriceGrp = ""
        SubBillID = 0
        WagesLedgerID = 0

        TransID = 0
        TransRefNumber = 0
        DisType = "LESS"

        DataLoad = False
        CashLedgerID = 0
        CashLedgerName = ""

        ' Both flags come from the current company's compmast row. They are read once per load, so
        ' a change to the company settings takes effect only on the next load or rebuild.
        UsePurItemDesc = IsPurDescFound()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()

        ' The adapters take the connection string from app settings rather than keeping whatever
        ' they were built with. This must happen before any Fill call, such as the party fill that
        ' runs when the contractor box gets focus.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        FindVouchers("Job Work Outward")


        GetAllLedgerBalanceUpdated()

        ' The combo is enabled only when it holds at least two items at this point, since a single
        ' item leaves nothing to choose.
        If ComboBoxEdit11.Properties.Items.Count > 1 Then
            ComboBoxEdit11.Enabled = True
        Else
            ComboBoxEdit11.Enabled = False
        End If

        ReleaseDC()
        ' The number comes straight from the database on each load and is only displayed here. For
        ' example, if the highest stored number for this company and year is 41, the label shows
        ' 42.
        SubBillNumber = NextOrderNo()
        Label3.Text = SubBillNumber

        ' Each date editor is limited to the company's from/to period and starts on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit1.Focus()
        ' Shows the job-work total for the month of the bill date. DateEdit1's Enter/Tab handler
        ' recalculates it whenever the date is confirmed.
        LabelControl17.Text = Format(TotalJobWorkOfMonth(DateEdit1.DateTime), CSGenDecNos)

        ' This is only a warning: loading still completes and the form stays usable.
        If IsJobWorkOutwardLedgerFound() = False Then
            MsgBox("JOB WORK Ledger Not Found..! Please Create NEW JOB WORK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, so the label blinks while the timer runs. The
    ''' timer is switched on when no contractor is selected and off once one is chosen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns False when the company has no compmast row, because the function's return value is
    ''' then never assigned.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim MyConString As String
        MyConString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon1 As New SqlConnection(MyConString)
            MyCon1.Open()
            Dim dr1 As SqlDataReader
            Dim cmd1 As New SqlCommand("SELECT salesdescfrpurchase FROM compmast WHERE compid=@CompID", MyCon1)
            cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' disposes it when the function exits.
            dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            With dr1
                If .HasRows Then
                    .Read()
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Behaves like IsSalesDescFromPurchase for the puritemdescription column, and also returns
    ''' False when no row matches.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean
        Dim MyConString As String
        MyConString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon1 As New SqlConnection(MyConString)
            MyCon1.Open()
            Dim dr1 As SqlDataReader
            Dim cmd1 As New SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@CompID", MyCon1)
            cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
            dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            With dr1
                If .HasRows Then
                    .Read()
                    IsPurDescFound = .Item("puritemdescription")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Closing and the Exit menu item run the same teardown steps.
    ''' </summary>
    Private Sub SubBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReleaseDC()
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub SubBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Tears down every control and recreates the designer layout to give a blank bill. The loop
    ''' always disposes Controls(0), because disposing a control removes it from its parent's
    ''' collection, and the remaining controls shift down.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ViewBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBillToolStripMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Both menu items reuse the toolbar buttons' handlers through PerformClick, so the logic lives
    ''' in a single place.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindBillToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ReleaseDC()
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Takes the highest subbillrefno stored for the current company and accounting year and adds
    ''' one, or returns 1 when none exist. Numbering therefore restarts at 1 in each new accounting
    ''' year.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim MyConString As String
        MyConString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(MyConString)
            MyCon.Open()
            Dim sqlstr As String
            Dim dr As SqlDataReader
            sqlstr = "SELECT TOP 1 subbillrefno FROM subbillmain WHERE CompID =@CompID and year=@Year ORDER BY subbillrefno DESC"
            Dim MyCmd As New SqlCommand(sqlstr, MyCon)
            MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
            dr = MyCmd.ExecuteReader()
            With dr
                If (.HasRows) Then
                    .Read()
                    NextOrderNo = .Item("subbillrefno") + 1
                Else
                    NextOrderNo = 1
                End If
            End With
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is cleared.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Enter or Tab moves to the contractor box and recomputes the monthly total for the date
        ' just confirmed.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
            LabelControl17.Text = Format(TotalJobWorkOfMonth(DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub

    ''' <summary>
    ''' Shows the party grid and fills it with contractors only. A blank box lists all of them, and
    ''' typed text narrows the list with a name match. Fill errors are shown in a message box and
    ''' the handler carries on.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo L0
        ' Up or Down moves focus into the grid only when it has rows, so the arrow keys can then
        ' pick a contractor there.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank box, or text that matches no contractor, makes this a cash bill. That needs
            ' a cash ledger, and without one the handler stops with the fields unchanged.
            If Trim(TextEdit2.Text) = "" Or PartyMastQueryDataGridView.RowCount <= 0 Then
                If IsCashLedgerFound() = False Then
                    MsgBox("CASH LEDGER Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                    Exit Sub
                End If

                TextEdit2.Text = "Cash Bill"
                TextEdit3.Text = ""
                TextEdit4.Text = ""
                TextEdit5.Text = ""
                TextEdit6.Text = ""
                ' ContractorID 0 together with the "Cash Bill" name marks the cash case. The
                ' balance below is looked up by CashLedgerID, so FindCashLedgerID runs before it.
                ContractorID = 0

                FindCashLedgerID()

                PriceGrp = ""

                TextEdit26.Focus()

                ' The combo is reduced to the single "Cash Bill" entry, so no other choice remains
                ' for a cash bill.
                With Me.ComboBoxEdit9
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Cash Bill")
                    .Text = "Cash Bill"

                End With

                ' ShowBalOnEntryDate chooses whether the balance is taken as of the bill date or
                ' as of the period end. The loop overwrites the label for each entry, so the last
                ' entry is the one shown, and an empty result leaves the label as it was.
                If CompSetModule.ShowBalOnEntryDate = True Then
                    Dim BalStr As Dictionary(Of Decimal, String)
                    BalStr = CurLedBalance(CashLedgerID, Me.DateEdit1.DateTime, CompSetModule.CurAcYear)

                    For Each item As KeyValuePair(Of Decimal, String) In BalStr
                        LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                Else
                    Dim BalStr As Dictionary(Of Decimal, String)
                    BalStr = CurLedBalance(CashLedgerID, CSToDate, CompSetModule.CurAcYear)

                    For Each item As KeyValuePair(Of Decimal, String) In BalStr
                        LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                End If

                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

                Exit Sub
            End If

            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' The values are read from the grid's current row, which is whichever row the
                    ' arrow keys selected.
                    ContractorID = 0
                    LedgerID = 0
                    PriceGrp = ""
                    DisType = "LESS"
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value

                    If CompSetModule.ShowBalOnEntryDate = True Then
                        Dim BalStr As Dictionary(Of Decimal, String)
                        BalStr = CurLedBalance(LedgerID, Me.DateEdit1.DateTime, CompSetModule.CurAcYear)

                        For Each item As KeyValuePair(Of Decimal, String) In BalStr
                            LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                    Else
                        Dim BalStr As Dictionary(Of Decimal, String)
                        BalStr = CurLedBalance(LedgerID, CSToDate, CompSetModule.CurAcYear)

                        For Each item As KeyValuePair(Of Decimal, String) In BalStr
                            LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                    End If

                    TextEdit26.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CONTRACTOR NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CONTRACTOR NAME..!!", MsgBoxStyle.Information, "CONTRACTOR NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
L0:
        ' Error 13 is a type mismatch, raised for example when a grid cell holds DBNull and is
        ' assigned to a String or Integer. Resume Next skips only that assignment, so the rest of
        ' the contractor's fields still load and the skipped one keeps the value it was reset to. Any
        ' other error shows its number and description and ends the handler.
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the box's current
        ' text, before it reaches the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refilters the grid on every edit using the same rules as GotFocus, so the list follows the
    ''' typing.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Blank text keeps focus in the contractor box. Enter or Tab on a blank box first fills in
        ' "Cash Bill", so that path gets past this check.
        If PartyMastQueryDataGridView.RowCount < 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the grid copies the current row exactly as the contractor box's handler
    ''' does. This lets a row chosen with the arrow keys be confirmed from within the grid.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo L0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                ContractorID = 0
                LedgerID = 0
                PriceGrp = ""
                DisType = "LESS"
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value

                If CompSetModule.ShowBalOnEntryDate = True Then
                    Dim BalStr As Dictionary(Of Decimal, String)
                    BalStr = CurLedBalance(LedgerID, Me.DateEdit1.DateTime, CompSetModule.CurAcYear)

                    For Each item As KeyValuePair(Of Decimal, String) In BalStr
                        LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                Else
                    Dim BalStr As Dictionary(Of Decimal, String)
                    BalStr = CurLedBalance(LedgerID, CSToDate, CompSetModule.CurAcYear)

                    For Each item As KeyValuePair(Of Decimal, String) In BalStr
                        LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                    Next
                End If

                TextEdit26.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
L0:
        ' Error handling matches TextEdit2_KeyDown: a type mismatch on a DBNull cell skips only
        ' that assignment, and any other error is shown in a message box.
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub

End Class
