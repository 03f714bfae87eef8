' Handles the add/less ledger lines of a cash purchase bill, held in DataGridView2. A ledger name
' is typed in TextEdit24 and taken from LedMastQueryDataGridView. It is checked against the other
' lines for duplicates. Its duty/tax or indirect settings are then read from LedgerMast for the
' current year and company, and these fill the line's tax percent, type and amount. Percent
' amounts are worked out either from the figure in Label2 or from a running total that applies
' each earlier line's Add or Less amount to that figure. The amount is confirmed through
' TextEdit25, which recomputes totals and moves to the next line, adding one when needed; an empty
' name ends entry and moves to TextEdit17, which proposes a round-off from the total in Label1.
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

#Region "LEDGER MAST SELECTION QUERY DATA GRID VIEW KEY DOWN"

    ''This Event is for EXPENSE/INCOME LEDGER GRID VIEW KEY DOWN

    Private Sub TextEdit24_KeyDown(sender As Object, e As KeyEventArgs) Handles TextEdit24.KeyDown
        ' i is the row index for the duplicate scan below.
        Dim i As Integer = 0
        ' Up or Down hands focus to the lookup grid so the user can move through its rows; with an
        ' empty grid, focus stays in the text box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty name on Enter or Tab is taken as the end of ledger entry rather than as a
            ' lookup.
            If Trim(TextEdit24.Text) = "" Then
                Dim answer As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If answer = MsgBoxResult.Yes Then
                    ' Yes removes the line being typed, clears the grid's current cell, hides both
                    ' line editors and leaves focus on TextEdit17.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    ' No keeps the line and returns focus so another name can be typed.
                    TextEdit24.Focus()
                    Exit Sub
                End If
            Else

                ' A name is accepted only from the lookup grid's current row; typed text alone
                ' never fills the line, and with no rows the else branch clears the entry.
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        ' The lookup name replaces the typed text and is written to column 1
                        ' before the duplicate scan, because the scan compares that column.
                        TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text


                        ' The duplicate check runs for every row, the first included. The name has
                        ' already been written to column 1, so it is compared against every other
                        ' row's column 1. A match clears the name and exits before the ledger ID
                        ' and tax lookups run.
                        If DataGridView2.CurrentRow.Index >= 0 Then
                            For i = 0 To DataGridView2.RowCount - 1
                                If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i).RowIndex Then
                                    If DataGridView2.Item(1, i).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Me.Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                        TextEdit24.Text = ""
                                        TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If

                        ' The ledger ID is copied only after the name has passed the duplicate
                        ' scan.
                        DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using conn As New SqlConnection(constring)

                            conn.Open()
                            Dim str As String
                            ' The ledger must match on both ID and name, belong to the current
                            ' company and have a LedgerMastYear row for CurAcYear. When nothing
                            ' matches, the tax columns are reset and the amount cell keeps
                            ' whatever it held.
                            str = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                            Dim cmd As SqlCommand = New SqlCommand(str, conn)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            Dim objreader As SqlDataReader
                            objreader = cmd.ExecuteReader()
                            If objreader.HasRows Then
                                objreader.Read()

                                ' Duty/tax ledgers take priority: when IsDutyTax is set, the
                                ' indirect settings are not looked at.
                                If objreader.Item("isdutytax") = True Then

                                    ' taxpercol takes DTTax and is then the percent used by the
                                    ' amount formulas below.
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = objreader.Item("dttax")
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = objreader.Item("dutytaxtype")
                                    If objreader.Item("calcmethod") = "VAT Rate" Then
                                    ElseIf objreader.Item("Calcmethod") = "Additional Duty" Then
                                        ' This is a percentage of the figure in Label2: with
                                        ' Label2 "2000.00" and DTTax 12.5, amount = 2000 / 100 *
                                        ' 12.5 = 250.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value


                                    ElseIf objreader.Item("calcmethod") = "On Total Sales" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value


                                    ElseIf objreader.Item("calcmethod") = "Till Previous Row" Then
                                        ' This is a percentage of the running total up to this
                                        ' line, so earlier Add and Less lines change the base; see
                                        ' GetPreRowAmtTotal.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                                    ElseIf objreader.Item("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf objreader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                    Else
                                        ' Any calc method not named above uses the same Label2
                                        ' percentage as Additional Duty.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    End If

                                    ' The format is set on the amount cell only for duty/tax
                                    ' ledgers.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                                ElseIf objreader.Item("indirectaffect") = True Then
                                    ' Indirect ledgers use IndirectAffPer as the percent, taken
                                    ' from Label2 for "Sub Total" or from the running total for
                                    ' "Till Previous Row"; any other source leaves the amount
                                    ' unchanged.
                                    If objreader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * objreader.Item("indirectaffper")
                                    ElseIf objreader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * objreader.Item("indirectaffper")
                                    End If
                                    ' An indirect line shows a zero percent and no tax type,
                                    ' whatever amount it was given.
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                Else
                                    ' A ledger that is neither duty/tax nor indirect gets no
                                    ' computed amount; only its tax columns are reset.
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        End Using

                        With DataGridView2
                            ' Moving the current cell to amountcol1 hands the line over to amount
                            ' entry. TextMask(2) goes on TextEdit25, whose Enter handler writes
                            ' amountcol1, and the lookup grid is hidden because the pick is done.
                            .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                            TextEdit25.Properties.Mask.EditMask = TextMask(2)
                            LedMastQueryDataGridView.Visible = False
                        End With
                    End With
                Else
                    ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                    Me.Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                    MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                    TextEdit24.Text = ""
                    TextEdit24.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors TextEdit24_KeyDown for a pick made inside the lookup grid.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        ' This handler requires a current row in the lookup grid instead of checking RowCount, and
        ' it has no empty-name finish path.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marking the key handled keeps the grid from also acting on Enter or Tab in its own
            ' handling, so the picked row stays current.
            e.Handled = True
            Dim i As Integer = 0
            With LedMastQueryDataGridView

                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                ' The order is the same as in the text-box handler: name into column 1, then the
                ' duplicate scan, then the ledger ID.
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text


                If DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i).RowIndex Then
                            ' The scan compares names only. A match clears column 1 and the text
                            ' box and leaves focus in TextEdit24 for another pick.
                            If DataGridView2.Item(1, i).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Me.Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If

                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conn As New SqlConnection(constring)

                    conn.Open()
                    Dim str As String
                    ' The same ledger query and amount rules apply as in TextEdit24_KeyDown,
                    ' including leaving the amount untouched when no ledger row matches.
                    str = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                    Dim cmd As SqlCommand = New SqlCommand(str, conn)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                    cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    Dim objreader As SqlDataReader
                    objreader = cmd.ExecuteReader()
                    If objreader.HasRows Then
                        objreader.Read()

                        If objreader.Item("isdutytax") = True Then

                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = objreader.Item("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = objreader.Item("dutytaxtype")
                            If objreader.Item("calcmethod") = "VAT Rate" Then
                            ElseIf objreader.Item("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value


                            ElseIf objreader.Item("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value


                            ElseIf objreader.Item("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                            ElseIf objreader.Item("calcmethod") = "Surcharge On Tax" Then
                            ElseIf objreader.Item("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If

                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                        ElseIf objreader.Item("indirectaffect") = True Then
                            If objreader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                ' The Label2 percentage here uses IndirectAffPer: with Label2 1000
                                ' and IndirectAffPer 2, the amount is 20.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * objreader.Item("indirectaffper")
                            ElseIf objreader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * objreader.Item("indirectaffper")
                            End If
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""

                        Else
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""

                        End If
                    Else
                        DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                        DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""

                    End If
                End Using

                With DataGridView2
                    ' After a pick, the line moves to its amount cell and the lookup grid is
                    ' hidden.
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    TextEdit25.Properties.Mask.EditMask = TextMask(2)
                    LedMastQueryDataGridView.Visible = False
                End With
            End With
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds the running base for "Till Previous Row": it starts from Label2 and applies each
    ''' earlier line's amount according to its addlesscol value. With Label2 1000, row 0 Add 50, row
    ''' 1 Less 20 and RowIndex 2, it returns 1000 + 50 - 20 = 1030, so a 5% line at row 2 gets 51.5.
    ''' For RowIndex 0 the loop does not run and Label2 alone is returned; lines whose addlesscol is
    ''' neither "Add" nor "Less" are skipped.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        GetPreRowAmtTotal = CDec(Label2.Text)
        Dim i As Integer
        For i = 0 To RowIndex - 1
            With DataGridView2
                If .Item("addlesscol", i).Value = "Add" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", i).Value)
                ElseIf .Item("addlesscol", i).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", i).Value)
                End If
            End With
        Next
    End Function

#Region "VALUE TEXT EDIT KEY DOWN"

    Private Sub TextEdit25_KeyDown(sender As Object, e As KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number of the text, so blank or non-numeric input counts as 0
            ' and is refused along with negatives.
            If Val(TextEdit25.Text) <= 0 Then
                ' The message names the line by its detailscol value.
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Me.Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
                ' The typed text becomes the line amount, and totals are recomputed before moving
                ' on.
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                TotalCalc()

                With DataGridView2
                    ' A new blank line is added only when the current one is the last, so editing
                    ' an earlier line just moves down.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    ' The next line starts at its Add/Less column.
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                End With
                ' Stops the status timer and hides the message left by earlier warnings.
                Me.Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit25_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        ' Cancelling validation keeps focus in TextEdit25 while the amount is zero, negative or
        ' not a number, so the user cannot leave the box with no usable amount.
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub
#End Region

#Region "ROUND OF TEXT EDIT GOT FOCUS"

    Private Sub TextEdit17_GotFocus(sender As Object, e As EventArgs) Handles TextEdit17.GotFocus
        ' The round-off is skipped while DGVLoad is set. Otherwise it is recalculated every time
        ' the box gets focus, replacing any value typed earlier.
        If Not DGVLoad Then
            ' The round-off is zeroed before TotalCalc runs, and the new round-off is then derived
            ' from the Label1 total it produces.
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = TextMask(2)
            Dim F As Decimal = 0
            Dim R As Decimal = 0
            TotalCalc()
            ' F is the total in hundredths and R is its part below one unit: Label1 1234.37 gives
            ' F 123437 and R 37.
            F = CDec(Label1.Text) * 100
            R = Val(F Mod 100)
            ' Up to 50 hundredths rounds down: R 37 gives -0.37, taking the total to 1234. Exactly
            ' 50 also rounds down.
            If Convert.ToDouble(R) <= Val(50) Then
                TextEdit17.Text = Val(R / 100) * -1
            ElseIf Convert.ToDouble(R) > Val(50) Then
                ' Above 50 hundredths rounds up: Label1 1234.62 gives R 62 and a round-off of (100
                ' - 62) / 100 = 0.38, taking the total to 1235.
                TextEdit17.Text = Val(100 - R) / 100
            End If
        End If
    End Sub

    Private Sub TextEdit17_KeyDown(sender As Object, e As KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab recomputes totals with the round-off as it now stands, then moves focus
            ' to TextEdit8.
            TotalCalc()
            TextEdit8.Focus()

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reads the purchaseagent flag of the current company from compmast. When no row matches, the
    ''' function result is never assigned and it returns False, the Boolean default.
    ''' </summary>
    Private Function IsPurchaseAgentAccount() As Boolean
        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(constring)
            conn.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT purchaseagent FROM compmast WHERE compid=@compid", conn)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader, and the Using block
            ' also disposes the connection when the function exits.
            Dim Reader_R As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Reader_R
                If .HasRows Then
                    .Read()
                    IsPurchaseAgentAccount = CBool(.Item("purchaseagent"))
                End If
            End With
        End Using
    End Function

End Class
