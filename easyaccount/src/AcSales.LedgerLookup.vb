' Handles ledger entry on the sales voucher grid, DataGridView1. When the ledger box gets focus,
' it fills a filtered list of ledgers. When Enter or Tab is pressed, it takes the highlighted
' ledger, rejects a name already used on another ledger row, and reads the ledger's duty or tax
' settings. It then writes the ledger's current balance into the row below and moves the amount
' into the debit or credit column that matches the row's side. The steps share the grid's current
' row, the DrTo and CrBy side markers, the voucher totals, the SalesTax mode, CurAcYear and
' MyCompanyID. TextEdit1_GotFocus must fill LedMastQuery before TextEdit1_KeyDown can pick from
' LedMastQueryDataGridView.
Imports easyDLL_Recur
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports easygen

Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the saved service tax or excise details for one voucher entry back into the tax
    ''' panels. Each transdatasub row of this transaction and entry, in the current year and
    ''' company, fills the fields for its ledger type and then reruns that calculation. If several
    ''' rows share a type, the last one read decides the fields. The result is always Nothing, so
    ''' callers use the method only for its effect on the form.
    ''' </summary>
    Private Function GetSTExciseDetails(ByVal TransID As Integer, ByVal EntryNo As Integer)
        ' Every query in this file reads the "MyConnectionString" app setting and opens its own
        ' connection inside a Using block, so the connection is closed even if a read throws.
        Dim MyConn As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim ObjDataReader As SqlDataReader
        Dim ObjDbCmd As SqlCommand

        Using SqlCn As New SqlConnection(MyConn)
        SqlCn.Open()
        ' Year and company are part of the filter, so the same entry number in another year or
        ' company is not picked up.
        Dim SqlS As String = "SELECT * FROM transdatasub WHERE transid =@TransID and entryrefno=@EntryNo and year=@Year and compid=@CompID"
        ObjDbCmd = New SqlCommand(SqlS, SqlCn)
        ObjDbCmd.Parameters.AddWithValue("@TransID", TransID)
        ObjDbCmd.Parameters.AddWithValue("@EntryNo", EntryNo)
        ObjDbCmd.Parameters.AddWithValue("@Year", CurAcYear)
        ObjDbCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        ObjDataReader = ObjDbCmd.ExecuteReader

        ' When no rows match, the panel fields keep whatever values they already held.
        If ObjDataReader.HasRows = True Then
            While ObjDataReader.Read = True
                If ObjDataReader.Item("ledgerType") = "Service Tax" Then
                    ' Both values are shown with the CSGenDecNos format string before
                    ' GetSTCalculation runs, so the calculation works from the loaded figures.
                    TextEdit5.Text = Format(ObjDataReader.Item("abateper"), CSGenDecNos)
                    TextEdit6.Text = Format(ObjDataReader.Item("expense"), CSGenDecNos)
                    GetSTCalculation()
                ElseIf ObjDataReader.Item("ledgertype") = "Excise" Then
                    ' For excise rows, the BED and AED names go into the combo texts and their
                    ' percentages into TextEdit13 and TextEdit12, and then the excise figures are
                    ' recalculated.
                    ComboBoxEdit2.Text = ObjDataReader.Item("bed")
                    ComboBoxEdit3.Text = ObjDataReader.Item("aed")
                    TextEdit13.Text = Format(ObjDataReader.Item("bedper"), CSGenDecNos)
                    TextEdit12.Text = Format(ObjDataReader.Item("aedper"), CSGenDecNos)
                    GetExciseCalculation()
                End If
            End While
        End If
        End Using
        Return Nothing
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closing disposes the form directly and then asks MemoryManagement to release memory. The
        ' Exit menu item below does the same.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
  
    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' The delete menu item delegates to ToolStripButton1's click handler, so both routes run
        ' one delete path.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' This menu shortcut only moves focus to ComboBoxEdit5.
        ComboBoxEdit5.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Offers both sides and preselects the one that would bring the voucher back into balance. For
    ''' example, with TotCrAmt 1000 and TotDbAmt 600 the next line defaults to DrTo. When the totals
    ''' are equal, the voucher is balanced, so no side is offered: GroupControl1 is shown, focus
    ''' goes to TextEdit4 and the side combo is hidden.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        If TotCrAmt > TotDbAmt Then
            With ComboBoxEdit1
                ' The item list is cleared before adding, so repeated focus does not pile up
                ' duplicate DrTo and CrBy entries.
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
        Else
            GroupControl1.Visible = True
            TextEdit4.Focus()
            ComboBoxEdit1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab commits the chosen side. The cell moves to the ledger column, 1, and any
    ''' positive amount moves to the matching column: column 2 for DrTo, column 3 for CrBy. For
    ''' example, 500 sitting in column 3 with DrTo chosen ends up as 500 in column 2 and a blank
    ''' column 3. Val gives 0 for a blank cell, so empty amounts are left alone.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .CurrentCell = .Item(1, .CurrentRow.Index)
                If ComboBoxEdit1.Text = DrTo Then
                    If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = ""
                    End If
                ElseIf ComboBoxEdit1.Text = CrBy Then
                    If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = ""
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Applies the same debit and credit swap as the KeyDown handler as soon as the selection
    ''' changes, but leaves the current cell where it is.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With DataGridView1
            If ComboBoxEdit1.Text = DrTo Then
                If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                    .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                    .Item(3, .CurrentRow.Index).Value = ""
                End If
            ElseIf ComboBoxEdit1.Text = CrBy Then
                If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                    .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                    .Item(2, .CurrentRow.Index).Value = ""
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the ledger suggestion grid and refills the LedMastQuery table for the current row's
    ''' side. A "Cr" or "By" row looks for credit ledgers and a "Dr" or "To" row for debit ledgers.
    ''' Any other marker leaves CSDrCr empty and CSDebit False.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim IsExSubGrpCr As Boolean = False
        Dim CSDrCr As String = ""
        Dim CSDebit As Boolean = False
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            CSDebit = False
            IsExSubGrpCr = True
            CSDrCr = "Credit"
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            CSDebit = True
            IsExSubGrpCr = False
            CSDrCr = "Debit"
        End If

        ' A blank box lists every allowed ledger. Otherwise the Like variants below pass the typed
        ' text along with the same filters.
        If Trim(TextEdit1.Text) = "" Then
            Try
                Dim IsExSubGrp As Boolean = False
                Dim IsExGrp As Boolean = False

                ' Inclusion settings for "Sales" and the voucher type in ComboBoxEdit7 are checked
                ' first, and exclusion settings only when no inclusion setting is found. If
                ' neither the group nor the subgroup flag is True, no Fill runs, and the grid
                ' keeps the rows it had before.
                If IsInQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    IsExSubGrp = GetInSubGrpQueryALL(CSDrCr, "Sales", ComboBoxEdit7.Text)
                    IsExGrp = GetInGrpQueryALL(CSDrCr, "Sales", ComboBoxEdit7.Text)
                    If IsExSubGrp = True And IsExGrp = True Then
                        TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = True And IsExGrp = False Then
                        TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = False And IsExGrp = True Then
                        TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    End If
                ElseIf IsExQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    ' Unlike the inclusion lookups, the exclusion flag lookups take only the side
                    ' and "Sales", not the voucher type.
                    IsExSubGrp = GetExSubGrpQuery(CSDrCr, "Sales")
                    IsExGrp = GetExGrpQuery(CSDrCr, "Sales")
                    If IsExSubGrp = True And IsExGrp = True Then
                        TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = True And IsExGrp = False Then
                        TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = False And IsExGrp = True Then
                        TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    End If
                End If
            Catch ex As Exception
                ' A failed lookup is only reported, and the suggestion grid keeps its previous
                ' contents.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim IsExSubGrp As Boolean = False
                Dim IsExGrp As Boolean = False

                If IsInQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    IsExSubGrp = GetInSubGrpQueryALL(CSDrCr, "Sales", ComboBoxEdit7.Text)
                    IsExGrp = GetInGrpQueryALL(CSDrCr, "Sales", ComboBoxEdit7.Text)
                    If IsExSubGrp = True And IsExGrp = True Then
                        TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = True And IsExGrp = False Then
                        TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = False And IsExGrp = True Then
                        TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    End If
                ElseIf IsExQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    IsExSubGrp = GetExSubGrpQuery(CSDrCr, "Sales")
                    IsExGrp = GetExGrpQuery(CSDrCr, "Sales")
                    If IsExSubGrp = True And IsExGrp = True Then
                        TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = True And IsExGrp = False Then
                        TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    ElseIf IsExSubGrp = False And IsExGrp = True Then
                        TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, CSDebit, ComboBoxEdit7.Text, "Sales", IsExSubGrpCr)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Any runtime error jumps to ErrGoTo, which shows the error number and description and
        ' ends the handler. Grid cells already written before the error stay as they are.
        On Error GoTo ErrGoTo
        Dim J As Integer = 0
        Dim CurBal As Decimal = 0
        Dim CurDrCr As String = ""
        ' Up or Down hands focus to the suggestion grid so the arrows browse it. With no
        ' suggestions, focus stays in the box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' The highlighted suggestion's trimmed name is written into the ledger column
                    ' of the voucher row before the duplicate check. The check compares against
                    ' this cell.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    ' Only even-indexed rows are compared, because each pick writes its balance
                    ' line into the row below (CurrentRow.Index + 1), so ledger names sit on rows
                    ' 0, 2, 4 and balance lines on rows 1, 3, 5. Row 0 is checked too.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        For J = 0 To DataGridView1.RowCount - 1
                            If J Mod 2 = 0 Then
                                ' The row being edited is skipped, so re-picking the same ledger
                                ' on its own row is allowed. A match on any other ledger row
                                ' clears the name and leaves before any tax, ID or balance is
                                ' written.
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, J).RowIndex Then
                                    If DataGridView1.Item(1, J).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit1.Text = ""
                                        TextEdit1.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If

                    Dim MyConn As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Dim ObjDataReader As SqlDataReader
                    Dim ObjDbCmd As SqlCommand
                    Dim crdr As String = ""
                    Using SqlCn = New SqlConnection(MyConn)
                        SqlCn.Open()
                        ' The ledger must match on ID, trimmed name and company, and must have a
                        ' ledgermastyear row for the current year. If no row comes back, the tax
                        ' columns are reset below.
                        crdr = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod " & _
                               "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        ObjDbCmd = New SqlCommand(crdr, SqlCn)
                        ObjDbCmd.Parameters.AddWithValue("@Year", CurAcYear)
                        ObjDbCmd.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                        ObjDbCmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                        ObjDbCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        ObjDataReader = ObjDbCmd.ExecuteReader
                        If ObjDataReader.HasRows = True Then
                            ObjDataReader.Read()
                            ' Only duty or tax ledgers get a tax percent and tax type in the row's
                            ' hidden columns. Other ledgers and unmatched ledgers get "0.00" and
                            ' an empty type. The calcmethod branches change nothing further here.
                            If ObjDataReader.Item("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = ObjDataReader.Item("dttax")
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ObjDataReader.Item("dutytaxtype")
                                If ObjDataReader.Item("calcmethod") = "VAT Rate" Then
                                ElseIf ObjDataReader.Item("Calcmethod") = "Additional Duty" Then
                                ElseIf ObjDataReader.Item("calcmethod") = "On Total Sales" Then
                                ElseIf ObjDataReader.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf ObjDataReader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using

                    ' Stores the picked ledger's ID on the voucher row beside its name.
                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                    ' The balance is taken as of the voucher date when ShowBalOnEntryDate is set,
                    ' and otherwise as of CSToDate. The loop keeps the last amount and side pair
                    ' in the returned dictionary.
                    If ShowBalOnEntryDate = True Then
                        Dim LedgerBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        For Each KeypairVar As KeyValuePair(Of Decimal, String) In LedgerBalance
                            CurBal = Format(KeypairVar.Key, CSGenDecNos)
                            CurDrCr = KeypairVar.Value
                        Next
                    Else
                        Dim LedgerBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        For Each KeypairVar As KeyValuePair(Of Decimal, String) In LedgerBalance
                            CurBal = Format(KeypairVar.Key, CSGenDecNos)
                            CurDrCr = KeypairVar.Value
                        Next
                    End If
                    ' The balance line is written into the row below the current one, so that row
                    ' must already exist. For a balance of 2500 on the Dr side, the cell reads
                    ' "Cur Bal : ", then 2500 in the CSGenDecNos format, then " Dr".
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & CurDrCr
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(CurBal, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = CurDrCr
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                    ' Same amount swap as the side combo, driven by the row's column 0 marker, so
                    ' a changed ledger keeps its amount in the correct column.
                    If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                        If Val(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                        If Val(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End If
                End With

                ' The name is also copied into the details column of the current row, whose
                ' balance line sits in the row below.
                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                ' In service tax mode, finishing row 4 opens the service tax panel at a fixed
                ' position and loads it from row 2's details and credit values. That makes row 2's
                ' credit amount the base for the tax figures.
                If SalesTax = "Service Tax" Then
                    If DataGridView1.CurrentRow.Index = 4 Then
                        GroupControl3.Visible = True
                        GroupControl3.Location = New Point(141, 81)
                        GetSTDetails(DataGridView1.Item("detailscol", 2).Value, DataGridView1.Item("creditcol", 2).Value)
                        TextEdit5.Focus()
                    Else
                        With DataGridView1
                            If .Item(0, .CurrentRow.Index).Value = DrTo Then
                                ' On other rows, the cell moves right from the current column: one
                                ' step for a DrTo row and two for a CrBy row. Starting in column
                                ' 1, that lands on column 2 for debit or column 3 for credit.
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                            ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                            End If
                        End With
                    End If
                ElseIf SalesTax = "Excise" Then
                    ' In excise mode, finishing row 4 opens the excise panel instead. Label14
                    ' shows row 2's credit amount, aligned by GeneralSetting, before the excise
                    ' figures are recalculated.
                    If DataGridView1.CurrentRow.Index = 4 Then
                        GroupControl4.Visible = True
                        GroupControl4.Location = New Point(141, 81)
                        Label14.Text = GeneralSetting.GetLabelAlign(Label14, Label14.Left, Label14.Width, DataGridView1.Item("creditcol", 2).Value)
                        GetExciseCalculation()
                        ComboBoxEdit2.Focus()
                    Else
                        With DataGridView1
                            If .Item(0, .CurrentRow.Index).Value = DrTo Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                            ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                            End If
                        End With
                    End If
                Else
                    With DataGridView1
                        If .Item(0, .CurrentRow.Index).Value = DrTo Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                End If
                ' After a successful pick, the suggestion grid is hidden and any earlier warning
                ' is cleared: timer, error icon and status label.
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' Enter or Tab with an empty suggestion grid only warns and keeps focus in the
                ' box, so no ledger can be committed without a match.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If
        ' Ends the normal path here so it does not fall through into the error message below.
        Exit Sub
ErrGoTo:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
