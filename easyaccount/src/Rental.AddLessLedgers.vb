' Lets the user build the add/less ledger rows of the rental entry in DataGridView2 and work out
' each row's amount. Typing in TextEdit24 refills the LedMastQuery table behind
' LedMastQueryDataGridView. Enter or Tab in either control copies the chosen ledger into the
' grid's current row, rejects duplicates, and reads the ledger's tax settings from SQL Server to
' fill the tax percent, tax type and, for most settings, the amount. TextEdit25 then commits a
' positive amount, recalculates and moves to a new row. TextEdit17 computes a round-off from
' Label1 after TotalCalc runs. Everything works on DataGridView2's current row, so column 0 must
' already hold "Add" or "Less" before a ledger is searched.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports System.Configuration
Imports System.Data.SqlClient

Partial Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tab control of the form; pressing Enter or Tab in the round-off box switches it back to its
    ''' first page (index 0).
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl

#Region "Ledger Parameter Assigning"

    ''' <summary>
    ''' Reloads the ledger lookup list on every keystroke. Column 0 of the current grid row decides
    ''' whether credit-side (Add) or debit-side (Less) ledgers are asked for. An empty box loads the
    ''' unfiltered list, while typed text goes to the Like variants. If the flags from
    ''' GeneralSetting are both False, or no query is found, nothing is reloaded and the list keeps
    ''' its previous rows.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True

        Dim AddLess As Boolean
        Dim Amt As String

        Dim LessLedger As Boolean = False
        AddLess = False
        Amt = ""
        ' "Add" maps to Credit with AddLess True, and "Less" maps to Debit with LessLedger True.
        ' Any other value leaves Amt as an empty string and both flags False, and those values are
        ' still passed to GeneralSetting.
        If Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            LessLedger = False
            AddLess = True
            Amt = "Credit"

        ElseIf Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            LessLedger = True
            AddLess = False
            Amt = "Debit"

        End If

        If Trim(TextEdit24.Text) = "" Then
            Try

                Dim GrpSub As Boolean = False
                Dim Grp As Boolean = False
                GrpSub = False
                Grp = False
                ' Which table-adapter query runs depends on two lookups: the group query flag and
                ' the sub-group query flag for this direction and the selection in ComboBoxEdit11.
                ' Both True uses the combined group-and-sub-group query.
                If GeneralSetting.IsInQueryFound("Rental", ComboBoxEdit11.Text) = True Then
                    GrpSub = GeneralSetting.GetInTaxSubGrpQuery(Amt, "Rental", ComboBoxEdit11.Text)
                    Grp = GeneralSetting.GetInTaxGrpQuery(Amt, "Rental", ComboBoxEdit11.Text)
                    If GrpSub = True And Grp = True Then
                        ' System.Convert.ToBoolean(1) evaluates to True, so the same fixed True
                        ' goes to every one of these adapter calls.
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, System.Convert.ToBoolean(1), LessLedger, ComboBoxEdit11.Text, "Rental", AddLess)
                    ElseIf GrpSub = True And Grp = False Then
                        Me.TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, System.Convert.ToBoolean(1), LessLedger, ComboBoxEdit11.Text, "Rental", AddLess)
                    ElseIf GrpSub = False And Grp = True Then
                        Me.TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, System.Convert.ToBoolean(1), LessLedger, ComboBoxEdit11.Text, "Rental", AddLess)
                    End If
                End If
            Catch ex As Exception
                ' A failed load only shows the exception text, and the list keeps whatever rows it
                ' held before.
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Same three-way choice as above, but each query also receives the typed text so the
            ' list is narrowed to matching ledgers.
            Try

                Dim GrpSub As Boolean = False
                Dim Grp As Boolean = False
                GrpSub = False
                Grp = False
                If GeneralSetting.IsInQueryFound("Rental", ComboBoxEdit11.Text) = True Then
                    GrpSub = GeneralSetting.GetInTaxSubGrpQuery(Amt, "Rental", ComboBoxEdit11.Text)
                    Grp = GeneralSetting.GetInTaxGrpQuery(Amt, "Rental", ComboBoxEdit11.Text)
                    If GrpSub = True And Grp = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, System.Convert.ToBoolean(1), LessLedger, ComboBoxEdit11.Text, "Rental", AddLess)
                    ElseIf GrpSub = True And Grp = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, System.Convert.ToBoolean(1), LessLedger, ComboBoxEdit11.Text, "Rental", AddLess)
                    ElseIf GrpSub = False And Grp = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, System.Convert.ToBoolean(1), LessLedger, ComboBoxEdit11.Text, "Rental", AddLess)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the lookup list only when it has rows. Enter or Tab on an empty
    ''' box offers to end ledger entry. Enter or Tab with text takes the highlighted ledger from the
    ''' list, not the typed text, and fills the current grid row.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim i As Integer = 0

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Trim(TextEdit24.Text) = "" Then
                Dim MsgResult As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If MsgResult = MsgBoxResult.Yes Then
                    ' Answering Yes deletes the row being edited and clears the grid's current
                    ' cell. Focus then goes to the round-off box, whose GotFocus handler
                    ' recomputes the round-off.
                    Me.DataGridView2.Rows.RemoveAt(Me.DataGridView2.CurrentRow.Index)
                    Me.DataGridView2.CurrentCell = Nothing
                    Me.TextEdit17.Focus()
                    Me.TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    ' Answering No keeps the user in the search box, and the row stays as it was.
                    Me.TextEdit24.Focus()
                    Exit Sub
                End If
            Else
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With Me.LedMastQueryDataGridView

                        ' The name is trimmed and written both to the search box and to column 1
                        ' of the grid row, so the duplicate check below compares the value just
                        ' stored.
                        TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                        Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                        ' The duplicate check runs for every row, the first included.
                        ' It compares ledger names and skips the row being edited.
                        If Me.DataGridView2.CurrentRow.Index >= 0 Then
                            ' Example: rows 0 and 2 both receive "Freight" while row 2 is being
                            ' edited. Row 0 matches, so row 2's name and the search box are
                            ' cleared and the handler exits before any ledger ID or tax data is
                            ' written.
                            For i = 0 To Me.DataGridView2.RowCount - 1
                                If Me.DataGridView2.CurrentRow.Index <> Me.DataGridView2.Item(1, i).RowIndex Then
                                    If Me.DataGridView2.Item(1, i).Value = Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                                        TextEdit24.Text = ""
                                        TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If

                        ' The ledger ID is copied only after the duplicate check passes, and it is
                        ' taken from the same highlighted list row as the name.
                        Me.DataGridView2.Item("LedgerIDCol1", Me.DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                        ' The connection string is read from the appSettings key
                        ' "MyConnectionString". The Using block closes the connection even if the
                        ' query throws.
                        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                        Using conn As New System.Data.SqlClient.SqlConnection(myConnectionString)

                            conn.Open()

                            ' The join on ledgermastyear limits the result to ledgers present in
                            ' the current accounting year for this company. The query matches on
                            ' both ID and name, and only the first row returned is read.
                            Dim MyQuery As String = _
                            "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                            Dim cmd As New SqlCommand(MyQuery, conn)
                            cmd.Parameters.AddWithValue("@Year", CurAcYear)
                            cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                            Dim reader As SqlDataReader = cmd.ExecuteReader()

                            ' If there are rows, display them.
                            If reader.HasRows Then
                                reader.Read()

                                ' For a duty/tax ledger, DTTax becomes the row's percent and
                                ' CalcMethod picks the base. Example: Label2 = 10000 and DTTax =
                                ' 12.5 give 10000 / 100 * 12.5 = 1250. "Till Previous Row" uses
                                ' GetPreRowAmtTotal as the base instead. VAT Rate, Surcharge On
                                ' Tax and Tax Based On Item Rate leave the amount cell unchanged,
                                ' and any other method falls back to the Label2 base.
                                If reader.Item("isdutytax") = True Then
                                    Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = reader.Item("dttax")
                                    Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = reader.Item("dutytaxtype")

                                    If reader.Item("calcmethod") = "VAT Rate" Then
                                        ''Nothing to Do..!!
                                    ElseIf reader.Item("Calcmethod") = "Additional Duty" Then
                                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                                    ElseIf reader.Item("calcmethod") = "On Total Rental" Then
                                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                                    ElseIf reader.Item("calcmethod") = "Till Previous Row" Then
                                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                                    ElseIf reader.Item("calcmethod") = "Surcharge On Tax" Then
                                        ''Nothing to Do..!!
                                    ElseIf reader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                        ''Nothing to Do..!!
                                    Else
                                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                                    End If

                                    ' The two-decimal grid format is applied whichever method ran,
                                    ' including the ones that left the amount unchanged.
                                    Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)

                                ElseIf reader.Item("indirectaffect") = True Then

                                    ' Indirect ledgers take their percent from IndirectAffPer
                                    ' rather than DTTax. If IndirectAffCalcFrom is neither "Sub
                                    ' Total" nor "Till Previous Row", no amount is set. In every
                                    ' case the row's tax percent is forced to "0.00" and its tax
                                    ' type is cleared.
                                    If reader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * reader.Item("indirectaffper"))
                                    ElseIf reader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * reader.Item("indirectaffper"))
                                    End If
                                    Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""

                                Else
                                    ' A ledger that is neither a duty nor indirect gets zero tax,
                                    ' and its amount is left for the user to type.
                                    Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                ' No matching ledger-year row gives the same zero-tax result as a
                                ' plain ledger.
                                Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        End Using

                        With Me.DataGridView2
                            ' Moving the current cell to the amount column hands entry over to
                            ' amount input. The mask of TextEdit25 is reset to the two-decimal
                            ' mask so it matches the grid format.
                            .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                        End With
                        TextEdit25.Properties.Mask.EditMask = TextMask(2)

                        LedMastQueryDataGridView.Visible = False

                    End With
                Else
                    ' Enter with text but an empty lookup list means nothing matched; the row's
                    ' name and the box are cleared so the user types again.
                    ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                    MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                    TextEdit24.Text = ""
                    TextEdit24.Focus()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets the user confirm a ledger straight from the lookup list with the same steps as the
    ''' search box, minus the finish prompt. e.Handled stops the grid's own Enter or Tab movement
    ''' from changing the highlighted row before it is read.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown

        ' The CurrentRow check prevents reading a selection when the list has no current row.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then

            e.Handled = True
            Dim i As Integer = 0

            With Me.LedMastQueryDataGridView

                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                If Me.DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To Me.DataGridView2.RowCount - 1
                        If Me.DataGridView2.CurrentRow.Index <> Me.DataGridView2.Item(1, i).RowIndex Then
                            If Me.DataGridView2.Item(1, i).Value = Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value Then

                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If

                Me.DataGridView2.Item("LedgerIDCol1", Me.DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                Using conn As New System.Data.SqlClient.SqlConnection(myConnectionString)

                    conn.Open()

                    Dim MyQuery As String = _
                    "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                    Dim cmd As New SqlCommand(MyQuery, conn)
                    cmd.Parameters.AddWithValue("@Year", CurAcYear)
                    cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                    Dim reader As SqlDataReader = cmd.ExecuteReader()

                    ' If there are rows, display them.
                    If reader.HasRows Then
                        reader.Read()

                        If reader.Item("isdutytax") = True Then
                            Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = reader.Item("dttax")
                            Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = reader.Item("dutytaxtype")

                            If reader.Item("calcmethod") = "VAT Rate" Then
                            ElseIf reader.Item("Calcmethod") = "Additional Duty" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                            ElseIf reader.Item("calcmethod") = "On Total Rental" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                            ElseIf reader.Item("calcmethod") = "Surcharge On Tax" Then
                            ElseIf reader.Item("calcmethod") = "Till Previous Row" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                            ElseIf reader.Item("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value)
                            End If

                            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)

                        ElseIf reader.Item("indirectaffect") = True Then

                            If reader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * reader.Item("indirectaffper"))
                            ElseIf reader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * reader.Item("indirectaffper"))
                            End If
                            Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""

                        Else
                            Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Else
                        Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                        Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                    End If
                End Using

                With Me.DataGridView2
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = TextMask(2)

                LedMastQueryDataGridView.Visible = False

            End With
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Returns the amount in Label2 plus every earlier "Add" row's amount and minus every earlier
    ''' "Less" row's amount. Rows with another add/less value are skipped, and RowIndex 0 returns
    ''' Label2 unchanged. Example: Label2 = 1000, row 0 Add 100, row 1 Less 50, RowIndex 2 gives
    ''' 1000 + 100 - 50 = 1050.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        Dim Amount As Decimal = CDec(Label2.Text)
        Dim grdVR As Integer
        With Me.DataGridView2
            For grdVR = 0 To RowIndex - 1
                If .Item("addlesscol", grdVR).Value = "Add" Then
                    Amount += CDec(.Item("amountcol1", grdVR).Value)
                ElseIf .Item("addlesscol", grdVR).Value = "Less" Then
                    Amount -= CDec(.Item("amountcol1", grdVR).Value)
                End If
            Next
        End With

        Return Amount

    End Function
    ''' <summary>
    ''' Commits the typed amount into the current row, reruns TotalCalc, then moves the cursor to
    ''' the add/less column of the next row. Val reads only the leading number, so blank or
    ''' non-numeric text counts as 0 and is refused along with negative values.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            End If
            TextEdit25.Properties.Mask.EditMask = TextMask(2)
            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = Me.TextEdit25.Text

            Call TotalCalc()

            With Me.DataGridView2
                ' A new row is appended only when editing the last row, which guarantees that
                ' index + 1 exists for the next line.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
            End With

            ' Turns off the status-message timer and hides the status label once a valid amount is
            ' stored.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Cancelling validation keeps focus in the box while its value is zero or less, so the check
    ''' cannot be skipped by clicking elsewhere.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Works out the round-off needed to bring the total in Label1 to a whole number. It does
    ''' nothing while DGVLoad is True. The box is set to 0 before TotalCalc runs, so any earlier
    ''' round-off entry is discarded on each visit.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DGVLoad = True Then Exit Sub
        TextEdit17.Text = 0
        TextEdit17.Properties.Mask.EditMask = TextMask(2)
        Dim DecVal, Fract As Decimal
        Fract = 0 : DecVal = 0

        Call TotalCalc()

        ' Example: Label1 = 1234.30 gives DecVal 123430 and Fract 30, which is 50 or less, so the
        ' text becomes -0.3. Label1 = 1234.70 gives Fract 70, so the text becomes (100 - 70) / 100
        ' = 0.3. Exactly 50 rounds down to -0.5. For a negative total, Mod keeps the sign, so
        ' -1234.30 gives Fract -30 and a text of 0.3.
        DecVal = CDec(Label1.Text) * 100
        Fract = Val(DecVal Mod 100)
        If Fract <= Val(50) Then
            TextEdit17.Text = Val((Fract / 100)) * -1
        ElseIf Fract > Val(50) Then
            TextEdit17.Text = Val((100 - Fract)) / 100
        End If
    End Sub
    ''' <summary>
    ''' Accepting the round-off reruns TotalCalc so the total includes it. It then returns to the
    ''' first tab page and puts focus on ComboBoxEdit12.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Call TotalCalc()
            Me.XtraTabControl1.SelectedTabPageIndex = 0
            ComboBoxEdit12.Focus()
        End If
    End Sub


End Class
