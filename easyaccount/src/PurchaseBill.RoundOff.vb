' Drives keyboard entry for the charge rows of a purchase bill and the bill's round-off field.
' Pressing Enter or Tab in the ledger lookup grid copies the chosen ledger into the current row of
' DataGridView2 and rejects a name already used in another row. It then reads that ledger's tax
' settings for the current year and company to fill the row's rate, type and, for some methods,
' amount. The amount editor takes the typed amount, calls TotalCalc and moves to the next row. The
' round-off field calls TotalCalc before reading the total in Label1.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

#Region " Grid's Events "
    ''' <summary>
    ''' Setting e.Handled stops the lookup grid from acting on Enter or Tab itself. Without it, the
    ''' grid's current row could change before the selected ledger is read.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            e.Handled = True
            Dim intCount As Integer = 0
            With LedMastQueryDataGridView
                ' The ledger id is read now but written to LedgerIDCol1 only after the duplicate
                ' scan passes. A rejected pick therefore exits before LedgerIDCol1 is written or
                ' the database is queried.
                Dim SelLedgerID As Object = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                ' The name goes into the current row before the scan because the scan compares
                ' every other row's column 1 against this cell.
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                ' The duplicate scan runs for every row, the first included.
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For intCount = 0 To DataGridView2.RowCount - 1
                        ' Only other rows are compared. For example, picking "Freight" on row 2
                        ' while row 0 already holds "Freight" clears row 2's name and the text
                        ' box, then exits.
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, intCount).RowIndex Then
                            If DataGridView2.Item(1, intCount).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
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

                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = SelLedgerID

                Dim ConStr As String
                ConStr = ConfigurationManager.AppSettings("MyConnectionString")
                Using CON1 As New SqlConnection(ConStr)
                    CON1.Open()
                    Dim sSQL As String
                    ' The inner join with ledgermastyear returns a row only when the ledger exists
                    ' for CurAcYear. The ledger must also match by id, name and company. If
                    ' nothing matches, the rate and type are reset to "0.00" and "".
                    sSQL = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, " & _
                            "LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast " & _
                            "INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                            "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                    Dim cmd1 As New SqlCommand(sSQL, CON1)
                    cmd1.Parameters.AddWithValue("@year", CurAcYear)
                    cmd1.Parameters.AddWithValue("@ledgerid", SelLedgerID)
                    cmd1.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                    cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim dr1 As SqlDataReader
                    dr1 = cmd1.ExecuteReader
                    If dr1.HasRows Then
                        dr1.Read()
                        ' There are three cases: a duty/tax ledger takes its own rate and type, an
                        ' indirect-affect ledger computes an amount from its own percentage, and
                        ' any other ledger gets rate "0.00" and an empty type.
                        If dr1.Item("isdutytax") = True Then
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr1.Item("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr1.Item("dutytaxtype")
                            ' "VAT Rate", "Surcharge On Tax" and "Tax Based On Item Rate" fill
                            ' only the rate and type and leave the amount for the user to type.
                            If dr1.Item("calcmethod") = "VAT Rate" Then
                                'Nothing'
                            ElseIf dr1.Item("Calcmethod") = "Additional Duty" Then
                                ' The amount is Label2's value times the rate over 100. For
                                ' example, Label2 = 10000 with a rate of 12.5 gives 10000 / 100 *
                                ' 12.5 = 1250.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr1.Item("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr1.Item("calcmethod") = "Surcharge On Tax" Then
                                'nothing Here'
                            ElseIf dr1.Item("calcmethod") = "Tax Based On Item Rate" Then
                                'nothing here'
                            ElseIf dr1.Item("calcmethod") = "Till Previous Row" Then
                                ' The base here is what GetPreRowAmtTotal returns for the current
                                ' row index, not Label2. For example, a base of 2000 at 5 percent
                                ' gives 100.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index)) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                        ElseIf dr1.Item("indirectaffect") = True Then
                            If dr1.Item("indirectaffcalcfrom") = "Sub Total" Then
                                ' The percentage comes from indirectaffper rather than the rate
                                ' column. If indirectaffcalcfrom is neither "Sub Total" nor "Till
                                ' Previous Row", the amount is left unchanged.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * (dr1.Item("indirectaffper"))
                            ElseIf dr1.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * (dr1.Item("indirectaffper"))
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

            End With
            With DataGridView2
                ' Focus moves to the row's amount cell so the user can confirm or type the amount.
                ' TextEdit25 gets the two-decimal mask, and the lookup grid is hidden.
                .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Val returns 0 for blank or non-numeric text, so those inputs are rejected along with zero
    ''' and negative amounts. The row's detailscol text is shown in the prompt.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            Else
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                ' Totals are recalculated right after the amount is stored, so the totals include
                ' the new amount.
                Call TotalCalc()
                With Me.DataGridView2
                    ' A new row is added when editing the last row, so the move to the next row's
                    ' addlesscol cell always has a target.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                    ' Stopping the timer and hiding the status label drop any earlier warning once
                    ' a valid amount is stored.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in the amount editor until Val of its text is above zero.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        ' The adjustment is computed only when DGVLoad is False.
        If DGVLoad = False Then
            ' The field is reset to 0 and given the two-decimal mask before TotalCalc runs.
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = TextMask(2)
            Dim Answer_1 As Decimal = Nothing, Answer_2 As Decimal = Nothing
            Call TotalCalc()
            ' Answer_2 is the paise part of the total in Label1. For 1234.37, Answer_1 = 123437
            ' and Answer_2 = 37, which is at most 50, so the field becomes -0.37 and the total
            ' rounds down to 1234.00.
            Answer_1 = CDec(Label1.Text) * 100
            Answer_2 = Val(Answer_1 Mod 100)
            If Answer_2 <= Val(50) Then
                TextEdit17.Text = Val(Answer_2 / 100) * -1
            ElseIf Answer_2 > Val(50) Then
                TextEdit17.Text = Val((100 - Answer_2)) / 100
            End If
        End If
    End Sub

    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        ' Enter or Tab reruns TotalCalc with whatever adjustment is now in the field, then moves
        ' on to ComboBoxEdit12.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Call TotalCalc()
            ComboBoxEdit12.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the purchaseagent flag for MyCompanyID. If compmast has no row for the company,
    ''' blnResult keeps its default of False.
    ''' </summary>
    Private Function IsPurchaseAgentAccount() As Boolean
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim blnResult As Boolean
        Using CON1 As New SqlConnection(ConStr)
            CON1.Open()
            Dim dr1 As SqlDataReader
            Dim cmd1 As New SqlCommand("SELECT purchaseagent FROM compmast WHERE compid=@compid", CON1)
            cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CommandBehavior.CloseConnection ties the connection's closing to the reader. The
            ' Using block also disposes the connection on exit.
            dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            With dr1
                If .HasRows Then
                    .Read()
                    blnResult = CBool(.Item("purchaseagent"))
                End If
            End With
        End Using
        Return blnResult
    End Function
End Class
