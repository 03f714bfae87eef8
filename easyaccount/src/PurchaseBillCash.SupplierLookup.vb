' Looks up suppliers for the cash purchase bill and drives the in-grid editing of bill lines. Each
' edit of the party name box refills the PartyMastQuery dataset, for suppliers only or for
' customers and suppliers together depending on UseCustSupList. Pressing Enter or Tab in the
' result grid copies the chosen party's address, ids, discount and price group into the form,
' shows its ledger balance and, for a TDS-enabled ledger, loads the TDS ledger and prior-bill
' totals through LoadTDSDetails. FindCashLedgerID must run before LedgerID is read for the balance
' and TDS lookups. The item grid's click and enter handlers lay a floating editor over the chosen
' cell in columns 1 to 8, and both do nothing while DGVLoad is True.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports easyaccount.LedgerModule
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is swapped for whatever CurBalance.TCase returns for it and the
        ' text already in the box, so the name is shaped as it is typed rather than after the
        ' fact.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        ' UseCustSupList chooses between a supplier-only list and a combined customer-and-supplier
        ' list; every query is scoped to the current company and CurAcYear.
        If UseCustSupList = False Then
            ' Trim makes a box holding only spaces count as empty, so it loads the unfiltered list
            ' rather than running a name-like filter on spaces.
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CurAcYear)
                Catch ex As System.Exception
                    ' A failed refill only shows the message, and the grid keeps whatever rows it
                    ' held before.
                    MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    ' Both party types are passed so customers can be chosen as the party on a
                    ' purchase bill when the combined list is switched on.
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' A blank name cancels validation and puts focus back, so the user cannot leave the box
        ' without naming a party.
        If PartyMastQueryDataGridView.RowCount < 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        ' Any runtime error jumps to la; a type mismatch there resumes at the next statement, so
        ' one unreadable cell skips only its own field and the rest of the selection still goes
        ' through.
        On Error GoTo la
        ' Enter or Tab confirms the highlighted row; other keys fall through to the grid's normal
        ' handling.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ' SupplierID is assigned before FindCashLedgerID runs, and everything below that
                ' reads LedgerID depends on that call having finished first.
                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                FindCashLedgerID()
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                ' Assigning the name raises TextChanged, which refills the party list with rows
                ' matching this name, so every cell of the chosen row has to be read before this
                ' line.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                ' A newly chosen party starts with no round-off ledger and a round-off amount of
                ' zero.
                RoundOffLedgerID = 0
                TextEdit28.Text = "0.00"
                ' ShowBalOnEntryDate picks whether the balance is taken as on the bill's date in
                ' DateEdit1 or as on CSToDate.
                If CompSetModule.ShowBalOnEntryDate Then
                    Dim PBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    ' The label is overwritten on each pass, so it ends up showing the last entry.
                    ' With a key of 1500.5 and CSGenDecNos of "0.00", it reads "1500.50 " followed
                    ' by that entry's string.
                    For Each entry As KeyValuePair(Of Decimal, String) In PBalance
                        LabelControl16.Text = Format(entry.Key, CSGenDecNos) + " " + entry.Value
                    Next
                Else
                    Dim PBalance1 As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    For Each entry1 As KeyValuePair(Of Decimal, String) In PBalance1
                        LabelControl16.Text = Format(entry1.Key, CSGenDecNos) + " " + entry1.Value
                    Next
                End If
                ' TDS details are loaded only when the ledger is TDS-enabled; this handler does
                ' not clear the TDS fields from an earlier party otherwise.
                IsTDSLedger = LedgerModule.IsTDSEnabledLedger(LedgerID)
                If IsTDSLedger Then
                    LoadTDSDetails()
                End If
                ' Focus moves on to the next entry field, and the lookup grid, the status timer
                ' and the status label are all put away.
                TextEdit26.Focus()
                PartyMastQueryDataGridView.Visible = False
                Me.Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
la:
        ' Error 13 is a type mismatch; Resume Next goes on at the statement after the one that
        ' failed. Any other error is shown with its number and description and the handler ends,
        ' skipping the remaining steps.
        If Err.Number = 13 Then
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description)
        End If
    End Sub
    ''' <summary>
    ''' Runs three queries in order on one connection. It reads the party ledger's TDS id and
    ''' deduction type, finds the TDS ledger whose dutytaxid and dtname match them, and then totals
    ''' this ledger's bill and TDS amounts on other bills of the company and year. LedgerID and
    ''' PurchaseBillID must already be set.
    ''' </summary>
    Private Sub LoadTDSDetails()
        ' The connection string is read from the MyConnectionString app setting on each call.
        Dim myconnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(myconnection)
            con.Open()
            Dim cmd As New SqlCommand("SELECT isTds, TDSID, tdsdedcoltype FROM LedgerMast WHERE ledgerid=@ledgerid", con)
            cmd.Parameters.AddWithValue("@ledgerid", LedgerID)

            Dim reader1 As SqlDataReader = cmd.ExecuteReader()
            With reader1
                ' If the ledger row is missing, PartyTDSID and TDSLedgerType keep their earlier
                ' values and the next query searches with those.
                If .HasRows Then
                    .Read()
                    PartyTDSID = reader1!tdsid
                    TDSLedgerType = reader1!tdsdedcoltype
                End If
            End With
            ' The reader is closed before the next command runs, because a SqlConnection allows
            ' only one open reader at a time unless multiple active result sets are enabled.
            reader1.Close()

            ' The TDS ledger is matched on two keys: dutytaxid equals the party's TDS id and
            ' dtname equals its deduction column type.
            Dim cmd1 As New SqlCommand("SELECT * FROM LedgerMast WHERE dutytaxid=@dutytaxid and dtname=@dtname", con)
            cmd1.Parameters.AddWithValue("@dutytaxid", PartyTDSID)
            ' A Nothing value would leave the parameter without a value, so an empty string is
            ' sent instead.
            cmd1.Parameters.AddWithValue("@dtname", If(TDSLedgerType, ""))

            Dim reader As SqlDataReader = cmd1.ExecuteReader()
            With reader
                If .HasRows Then
                    .Read()
                    ' Only the first matching TDS ledger row is used: its tax rate, name, id and
                    ' tdsloweramt.
                    TDSPercent = reader!dttax
                    TDSLedgerName = reader!ledgername
                    TDSLedgerID = reader!ledgerid
                    TDSLowerAmount = reader!tdsloweramt
                Else
                    ' When no TDS ledger matches, the rate and ledger fields keep their earlier
                    ' values. The user is told on the status strip, with Timer1 switched on, and
                    ' in a message box.
                    ToolStripStatusLabel1.Text = "Please Create TDS LEDGER FOR " + TDSLedgerType + "..!!"
                    Me.Timer1.Enabled = True
                    XtraMessageBox.Show("Please Create TDS LEDGER FOR " + TDSLedgerType + "..!!", "TAX LEDGER NOT FOUND..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End With
            reader.Close()
            '' get pre amounts
            Dim cmd3 As New SqlCommand("SELECT SUM(billamount) as BAMt, SUM(TDSAmt) as PTDSAmt FROM PurBillMain WHERE purbillid<>@purbillid and compid=@compid" _
                                       & " and ledgerid=@ledgerid and year=@year", con)
            ' The current bill is left out so that editing an existing bill does not count its own
            ' amounts as prior ones. For a new bill PurchaseBillID is 0, so only a row with id 0
            ' would be left out.
            cmd3.Parameters.AddWithValue("@purbillid", PurchaseBillID)
            cmd3.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            cmd3.Parameters.AddWithValue("@ledgerid", LedgerID)
            ' CurAcYear is sent as an empty string when it is Nothing, for the same reason as
            ' dtname above.
            cmd3.Parameters.AddWithValue("@year", If(CurAcYear, ""))

            ' With CloseConnection, closing the reader also closes the connection; the Using block
            ' disposes it in any case.
            Dim reader3 As SqlDataReader = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
            With reader3
                ' SUM without GROUP BY always returns exactly one row. When no other bills match,
                ' both sums come back NULL, so the DBNull checks set PreBillAmt and
                ' PreTDSDedAmount to 0 instead of keeping stale totals.
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(reader3("bamt")) Then
                        PreBillAmt = reader3("bamt")
                    Else
                        PreBillAmt = 0
                    End If
                    If Not IsDBNull(reader3("PTDSAmt")) Then
                        PreTDSDedAmount = reader3("PTDSAmt")
                    Else
                        PreTDSDedAmount = 0
                    End If
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Opens a floating editor over the clicked cell. For columns 1 to 8 the matching control gets
    ''' the cell's value, is placed over the cell and takes focus; columns 4 and 7 use combo boxes
    ''' listing the row's main and inner units.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is True, clicks are ignored so no editor opens while the grid is being
        ' filled.
        If DGVLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            ' A row index of -1 is the header row, which has no cell to edit.
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" get no unit picker in columns 4 and 7, because
                ' there is no second unit to choose.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle gives coordinates relative to the grid, and adding
                    ' the grid's Left and Top moves them into its parent's space. The editor lines
                    ' up only when it shares that parent.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' A new bill (id 0) preselects the purpercol unit, while a saved bill
                    ' preselects the stored qtyunitcol. A negative id leaves the previous item
                    ' list in place.
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' This assignment replaces the preselected text with the clicked cell's own
                    ' value; the two Add calls above are what supply the choices.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    ' Column 7 follows the same pattern as column 4, but a saved bill preselects
                    ' its priceunitcol instead of qtyunitcol.
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Mirrors DataGridView1_CellClick so that reaching a cell by keyboard or by a programmatic
    ''' move also opens its editor. A mouse click on a different cell raises both events and fills
    ''' and places the same editor twice, so any change to the column layout must be made in both
    ''' handlers.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' The same "Single" unit-type rule as on click applies, so keyboard navigation
                ' skips the unit pickers for rows that have only one unit.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    ' The price unit picker follows the same rule, preselecting priceunitcol for a
                    ' saved bill before the cell value replaces it.
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
            End If
        End With
    End Sub

End Class
