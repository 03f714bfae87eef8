' Fills and drives parts of the purchase voucher form: it loads saved service tax and excise
' details into edit fields, closes the form, moves the current grid row's amount between the debit
' and credit columns, and fills the ledger lookup grid. The steps share the current row of
' DataGridView1, the running totals TotCrAmt and TotDbAmt, CurAcYear and
' GeneralSetting.MyCompanyID. ComboBoxEdit1 proposes which side the row should go on, and its
' Enter/Tab or selection change then moves the amount. TextEdit1 gaining focus takes the row's
' side from column 0 and the voucher type from ComboBoxEdit7 to pick a TALedMastQuery fill method.
Imports System.Configuration

Partial Public Class AcPurchase

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every transdatasub row for the given transaction and entry number, limited to the
    ''' current year and company. Service Tax rows fill the abatement percent and expense, then run
    ''' GetSTCalculation. Excise rows fill bed/aed and their percentages, then run
    ''' GetExciseCalculation. Rows with any other ledger type are skipped. If several rows match,
    ''' later rows overwrite the same fields. The result is carried by the form fields, and the
    ''' function returns Nothing.
    ''' </summary>
    Private Function GetSTExciseDetails(ByVal TransID As Integer, ByVal EntryNo As Integer)
        Dim MyConnectionString As String
        Dim rd As SqlClient.SqlDataReader
        ' The connection string is read from the MyConnectionString app setting each time the
        ' method runs.
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As New SqlClient.SqlConnection(MyConnectionString)
        Dim cmd As SqlClient.SqlCommand
        cn.Open()
        ' The filter values are sent as SQL parameters rather than joined into the query text.
        cmd = New SqlClient.SqlCommand("SELECT * FROM transdatasub WHERE transid =@transid and entryrefno=@entryrefno and year=@year and compid=@compid", cn)
        cmd.Parameters.AddWithValue("@transid", TransID)
        cmd.Parameters.AddWithValue("@entryrefno", EntryNo)
        cmd.Parameters.AddWithValue("@year", CurAcYear)
        cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
        rd = cmd.ExecuteReader
        If rd.HasRows Then
            While rd.Read()
                If rd("ledgerType") = "Service Tax" Then
                    ' Values are shown with the CSGenDecNos format string, so they appear with the
                    ' form's usual decimal places before the recalculation reads them.
                    TextEdit5.Text = Format(rd("abateper"), CSGenDecNos)
                    TextEdit6.Text = Format(rd("expense"), CSGenDecNos)
                    GetSTCalculation()
                ElseIf rd("ledgertype") = "Excise" Then
                    ComboBoxEdit2.Text = CStr(rd("bed"))
                    ComboBoxEdit3.Text = CStr(rd("aed"))
                    TextEdit13.Text = Format(rd("bedper"), CSGenDecNos)
                    TextEdit12.Text = Format(rd("aedper"), CSGenDecNos)
                    GetExciseCalculation()
                End If
            End While
        End If
        Return Nothing
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closes the form by disposing it, then calls FlushMemory; ExitToolStripMenuItem does the
        ' same.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' Delete from the menu raises ToolStripButton1's click, so both go through the same delete
        ' handler.
        Me.ToolStripButton1.PerformClick()
    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' A keyboard shortcut that puts focus on ComboBoxEdit5.
        Me.ComboBoxEdit5.Focus()
    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus

        ' Proposes the side that reduces the imbalance. With credits 500 and debits 300, DrTo is
        ' preselected; with credits 300 and debits 500, CrBy is preselected. The item list is
        ' cleared first so the two entries never pile up across repeated focus events.
        If TotCrAmt > TotDbAmt Then
            With Me.ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With Me.ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
        Else
            ' When the totals are equal the voucher balances, so the side selector is hidden and
            ' input moves to TextEdit4 in GroupControl1.
            Me.GroupControl1.Visible = True
            Me.TextEdit4.Focus()
            Me.ComboBoxEdit1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' 13 is Enter and 9 is Tab. Focus first moves to column 1 of the current row, then the
        ' amount moves to the chosen side.
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            With Me.DataGridView1
                .CurrentCell = .Item(1, .CurrentRow.Index)
                If Me.ComboBoxEdit1.Text = DrTo Then
                    ' Column 2 holds the debit amount and column 3 the credit. Choosing DrTo with
                    ' 250 in column 3 moves 250 to column 2 and blanks column 3. Val returns 0 for
                    ' a blank or non-numeric cell, so nothing moves then.
                    If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = ""
                    End If
                ElseIf Me.ComboBoxEdit1.Text = CrBy Then
                    If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = ""
                    End If

                End If
            End With

        End If
    End Sub

    ''' <summary>
    ''' Makes the same column swap as the Enter/Tab handler, but leaves the current cell where it
    ''' is.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With Me.DataGridView1
            If Me.ComboBoxEdit1.Text = DrTo Then
                If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                    .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                    .Item(3, .CurrentRow.Index).Value = ""
                End If
            ElseIf Me.ComboBoxEdit1.Text = CrBy Then
                If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                    .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                    .Item(2, .CurrentRow.Index).Value = ""
                End If

            End If
        End With
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim dbcon As Boolean = False
        Dim crcon As Boolean = False
        Dim tran As String = ""
        ' Column 0 holds the row's side marker. "Cr" or "By" selects credit ledgers and "Dr" or
        ' "To" selects debit ledgers. Any other value leaves both flags False and tran empty, and
        ' those are still passed to the queries.
        If Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value = "Cr" Or _
                   Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value = "By" Then
            dbcon = False
            crcon = True
            tran = "Credit"


        ElseIf Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value = "Dr" Or _
            Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value = "To" Then
            dbcon = True
            crcon = False
            tran = "Debit"

        End If

        ' With no typed text the unfiltered fill methods are used; otherwise the *Like variants
        ' also receive TextEdit1.Text.
        If Trim(Me.TextEdit1.Text) = "" Then
            Try
                Dim subcon As Boolean = False
                Dim grpcon As Boolean = False

                ' Inclusion rules for "Purchase" and the voucher type in ComboBoxEdit7 are checked
                ' before exclusion rules. Each flag pair picks one of three fills: group and
                ' subgroup, subgroup only, or group only. When both flags are False, no fill runs
                ' and the grid keeps its previous rows.
                If IsInQueryFound("Purchase", Me.ComboBoxEdit7.Text) Then
                    subcon = GetInSubGrpQueryALL(tran, "Purchase", Me.ComboBoxEdit7.Text)
                    grpcon = GetInGrpQueryALL(tran, "Purchase", Me.ComboBoxEdit7.Text)
                    If subcon = True And grpcon = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    ElseIf subcon = True And grpcon = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    ElseIf subcon = False And grpcon = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    End If
                ElseIf IsExQueryFound("Purchase", Me.ComboBoxEdit7.Text) Then
                    ' The exclusion checks take only the side and "Purchase", not the voucher
                    ' type. The fill methods still receive ComboBoxEdit7.Text.
                    subcon = GetExSubGrpQuery(tran, "Purchase")
                    grpcon = GetExGrpQuery(tran, "Purchase")
                    If subcon = True And grpcon = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)

                    ElseIf subcon = True And grpcon = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)

                    ElseIf subcon = False And grpcon = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    End If
                End If
            Catch ex As Exception
                ' A failed lookup shows its message and leaves the grid as it was, so the user can
                ' keep editing.
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Uses the same inclusion-then-exclusion branching as the empty-text case, with the
            ' typed text passed to each *Like fill.
            Try
                Dim subcon As Boolean = False
                Dim grpcon As Boolean = False
                If IsInQueryFound("Purchase", Me.ComboBoxEdit7.Text) Then
                    subcon = GetInSubGrpQueryALL(tran, "Purchase", Me.ComboBoxEdit7.Text)
                    grpcon = GetInGrpQueryALL(tran, "Purchase", Me.ComboBoxEdit7.Text)
                    If subcon = True And grpcon = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Me.TextEdit1.Text, False, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    ElseIf subcon = True And grpcon = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Me.TextEdit1.Text, False, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    ElseIf subcon = False And grpcon = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Me.TextEdit1.Text, False, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    End If
                ElseIf IsExQueryFound("Purchase", Me.ComboBoxEdit7.Text) Then
                    subcon = GetExSubGrpQuery(tran, "Purchase")
                    grpcon = GetExGrpQuery(tran, "Purchase")
                    If subcon = True And grpcon = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Me.TextEdit1.Text, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)


                    ElseIf subcon = True And grpcon = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Me.TextEdit1.Text, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)

                    ElseIf subcon = False And grpcon = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Me.TextEdit1.Text, dbcon, Me.ComboBoxEdit7.Text, "Purchase", crcon)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub


End Class
