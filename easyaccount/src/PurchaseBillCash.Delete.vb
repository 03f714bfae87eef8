' Deletes a stored cash purchase bill and handles keyboard entry of the bill header for this
' partial form. The delete handler runs in two transactions: one on the accounts connection and
' one on the stock connection. It reads values that other members of the form set, such as
' PurchaseBillID, TransRefNumber, TDSJournalNo, IsDummyBill and IsSingleStkSystem. Because
' ProcessDialogKey discards Tab, the Enter/Tab KeyDown handlers alone move focus along a fixed
' chain of fields, and the Validating handlers hold focus on required fields. The lookup combos
' refill from the database on click or focus, and the ledger combo's selection feeds
' PurChaseLedgerID.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

#Region "DECLARATIONS"
#End Region

#Region "DELETE"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo ERR1

        ' The rights check and the confirmation come first, so a refused or cancelled delete never
        ' opens a connection.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim DR As MsgBoxResult
        DR = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If DR = MsgBoxResult.No Then Exit Sub

        ' Two connections are opened, each with its own transaction. Accounts rows go through cmd1
        ' on mycon, and stock rows go through cmd on StkCon.
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim mycon As New SqlClient.SqlConnection(MyConnectionString)
        mycon.Open()
        Dim cmd1 As New SqlClient.SqlCommand
        cmd1.Connection = mycon
        Dim sqlTrans As SqlTransaction
        sqlTrans = mycon.BeginTransaction
        cmd1.Transaction = sqlTrans

        Dim StkCon As New SqlClient.SqlConnection(StockConStr)
        StkCon.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = StkCon
        Dim SSqlTrans As SqlTransaction
        SSqlTrans = StkCon.BeginTransaction
        cmd.Transaction = SSqlTrans

        ' A PurchaseBillID of 0 skips every statement, yet both empty transactions are still
        ' committed and the form is still reset below; only the success message is suppressed.
        If PurchaseBillID > 0 Then
            ' A single parameter set serves every statement run through cmd1; each command text
            ' uses only the names it needs, so adding a parameter here makes it visible to all of
            ' them.
            cmd1.Parameters.AddWithValue("@purbillid", PurchaseBillID)
            cmd1.Parameters.AddWithValue("@purbillrefno", Label3.Text)
            cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd1.Parameters.AddWithValue("@year", CurAcYear)
            cmd1.Parameters.AddWithValue("@transrefno", TransRefNumber)
            cmd1.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            cmd1.Parameters.AddWithValue("@tdsjournalno", TDSJournalNo)
            ' Detail and sub rows sharing the bill id, reference number, company and year are
            ' removed before the purbillmain row itself.
            cmd1.CommandText = "DELETE from purbilldetail WHERE purbillid=@purbillid and purbillrefno=@purbillrefno and compid=@compid and year=@year"
            cmd1.ExecuteNonQuery()
            cmd1.CommandText = "DELETE from purbillsub WHERE purbillid=@purbillid and purbillrefno=@purbillrefno and compid=@compid and year=@year"
            cmd1.ExecuteNonQuery()
            ' This flag has to be set while the bill's Purchase rows still exist in TransData,
            ' because the join finds the affected ledgers through them; running it after the
            ' transdata delete would mark nothing.
            cmd1.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase') AND (TransData.EntryRefno = @transrefno) AND (TransData.EntryDirectly = 'False') and TransData.CompID =@compid AND (TransData.Year =@year)"
            cmd1.ExecuteNonQuery()
            ' The posted Purchase voucher rows are removed only for bills with IsDummyBill False.
            If IsDummyBill = False Then
                cmd1.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@transrefno and vouchertype='Purchase' and vouchername=@vouchername and compid=@compid and year=@year"
                cmd1.ExecuteNonQuery()
            End If
            ' Delivery challans linked to this bill are freed by company and bill id alone, with
            ' no year condition, so they can be billed again.
            cmd1.CommandText = "Update purDCMain SET IsDCUsed = 'False', purBillID='0' WHERE isdcused='True' and compid=@compid and purbillid=@purbillid"
            cmd1.ExecuteNonQuery()
            cmd1.CommandText = "DELETE from purbillmain WHERE purbillid=@purbillid and purbillrefno=@purbillrefno and compid=@compid and year=@year"
            cmd1.ExecuteNonQuery()
            ' A TDS journal is removed only when the bill recorded one, i.e. TDSJournalNo above 0.
            If TDSJournalNo > 0 Then
                cmd1.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@tdsjournalno and vouchername='Journal' and vouchertype='Journal' and compid=@compid and year=@year"
                cmd1.ExecuteNonQuery()
            End If
            ' Stock movements are removed only under IsSingleStkSystem, matched by company name,
            ' id, year, the 'Purchase Bill' transaction type and the bill id.
            If IsSingleStkSystem = True Then
                cmd.Parameters.AddWithValue("@compname", MyCompanyName)
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                cmd.Parameters.AddWithValue("@transid", PurchaseBillID)
                cmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='Purchase Bill' and transid=@transid"
                cmd.ExecuteNonQuery()
            End If
        End If
        ' The accounts transaction is committed before the stock one. Each variable is set to
        ' Nothing right after its commit, so the handler at ERR1 skips rolling back a committed
        ' transaction.
        sqlTrans.Commit()
        sqlTrans = Nothing
        SSqlTrans.Commit()
        If PurchaseBillID > 0 Then MsgBox("Deleted Successfully..!!")
        cmd1 = Nothing
        mycon.Close()
        mycon.Dispose()
        SSqlTrans = Nothing
        cmd = Nothing
        StkCon.Close()
        StkCon.Dispose()

        ' Clicking ToolStripButton1 runs its Click handler once the delete finishes, and also when
        ' no bill was loaded.
        ToolStripButton1.PerformClick()
        Exit Sub
ERR1:
        ' Any failure above rolls back both transactions and closes both connections, then shows the
        ' error number and text.
        If sqlTrans IsNot Nothing Then sqlTrans.Rollback()
        If SSqlTrans IsNot Nothing Then SSqlTrans.Rollback()
        If mycon IsNot Nothing Then mycon.Dispose()
        If StkCon IsNot Nothing Then StkCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region

#Region "NEW"
    ''' <summary>
    ''' Runs ReleasePurDC while the form is still alive, then disposes the form and calls
    ''' FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ReleasePurDC()
        Me.Dispose()
        FlushMemory()
    End Sub
#End Region

#Region "Entry"
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        ' A blank supplier bill number keeps focus here, writes the prompt to the status bar and
        ' starts Timer1. A filled one moves on to the date, stops Timer1 and hides the status
        ' label.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SUPPLIER BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SUPPLIER BILL NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            DateEdit2.Focus()
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown

        ' When the whole date text is selected, the selection is dropped, so the next keystroke
        ' edits the date instead of replacing all of it.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The voucher-name combo is enabled and visited only when it offers more than one
            ' choice; otherwise focus goes straight to the ledger combo.
            If ComboBoxEdit11.Properties.Items.Count > 1 Then
                ComboBoxEdit11.Enabled = True
                ComboBoxEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ' The ledger list is rebuilt on every focus. For a new bill (PurchaseBillID 0) the first
        ' ledger is preselected, which fires SelectedIndexChanged and sets PurChaseLedgerID.
        LoadLedgers()
        If PurchaseBillID = 0 Then ComboBoxEdit8.SelectedIndex = 0
        ComboBoxEdit8.ShowPopup()
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit8 with LedList entries built from ledger name and id. The list is cleared
    ''' before reading, so an empty result leaves the combo empty.
    ''' </summary>
    Private Sub LoadLedgers()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycon As New SqlClient.SqlConnection(MyConnectionString)
            mycon.Open()
            Dim dr As SqlDataReader
            ' AND binds tighter than OR, so two sets of ledgers match. The first is Purchase
            ' Account ledgers tied to the Purchase voucher for the current year. The second is
            ' Indirect Expenses ledgers under the Maintenance Purchase group, and that branch has
            ' no year condition.
            Dim sql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.SubGroup IN ('Purchase Account')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID =@compid) AND (VTypeStru.IsSubGroup = 'True') AND (VTypeStru.VoucherName = 'Purchase') AND (LedgerMastYear.Year = @year) OR (GrpMast.SubGroup IN ('Indirect Expenses')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID =@compid) AND (VTypeStru.IsSubGroup = 'False')  AND (GrpMast.GroupName IN ('Maintenance Purchase')) ORDER BY LedgerMast.LedgerName"
            Dim dcmd As New SqlClient.SqlCommand(sql, mycon)
            dcmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dcmd.Parameters.AddWithValue("@year", CurAcYear)
            dr = dcmd.ExecuteReader()
            ComboBoxEdit8.Properties.Items.Clear()
            If dr.HasRows = True Then
                Do While dr.Read()
                    With ComboBoxEdit8
                        .Properties.Items.Add(New LedList(dr("ledgername"), dr("ledgerid")))
                    End With
                Loop
            End If
        End Using
    End Sub
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The first Enter on an empty grid creates row 0 with serial 1 and zero or blank
            ' defaults for the old item id, discount and godown columns. Focus then goes to column
            ' 1 of row 0, whether or not rows already existed.
            With DataGridView1
                If DataGridView1.RowCount = 0 Then
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                    DataGridView1.Item("oldItemIdCol", 0).Value = 0
                    DataGridView1.Item("discol", 0).Value = 0
                    .Item("godidcol", .CurrentRow.Index).Value = 0
                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                End If
                DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
            End With
        End If
    End Sub
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so this guard exits before the list
        ' lookup.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        ' The item is cast back to the LedList added in LoadLedgers, and its ItemData becomes the
        ' purchase ledger id.
        Dim List1 As LedList = CType(ComboBoxEdit8.Properties.Items.Item(ComboBoxEdit8.SelectedIndex), LedList)
        PurChaseLedgerID = List1.ItemData
    End Sub
    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        ' Cancelling validation on a blank supplier bill number keeps focus in this field until it
        ' is filled.
        If Trim(TextEdit26.Text) = "" Then
            e.Cancel = True
            TextEdit26.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Returns the next Purchase entry number for the company and year as the highest entryrefno
    ''' plus one. For example, 41 gives 42, and with no Purchase rows it returns 1. If an exception
    ''' is caught, the error is shown and the function's default Integer, 0, is returned.
    ''' </summary>
    Private Function LoadPurchaseNo() As Integer
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using mycon As New SqlClient.SqlConnection(MyConnectionString)
                mycon.Open()
                Dim dr As SqlDataReader
                Dim sql As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Purchase' and compid=@compid and year=@year order by entryrefno DESC"
                Dim cmd As New SqlClient.SqlCommand(sql, mycon)
                cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                dr = cmd.ExecuteReader()
                Using dr
                    If dr.HasRows = True Then
                        dr.Read()
                        LoadPurchaseNo = dr("entryrefno") + 1
                    Else
                        LoadPurchaseNo = 1
                    End If
                End Using
                mycon.Close()
            End Using
        Catch oErr As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using mycon As New SqlClient.SqlConnection(MyConnectionString)
            mycon.Open()
            ' GROUP BY gives each supplier name with bills in this company and year once.
            Dim sql As String = "SELECT suppliername FROM purbillmain WHERE year=@year and compid=@compid group by suppliername"
            Dim cmd As New SqlClient.SqlCommand(sql, mycon)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            ' When suppliers are found, the bill-number list is cleared as well, so it never holds
            ' numbers from a previously chosen supplier. When nothing matches, both lists keep
            ' their old items.
            If dr.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While dr.Read
                    ComboBoxEdit2.Properties.Items.Add(dr("suppliername"))
                Loop
            End If
            End Using
        Catch oErr As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        ' Nothing is loaded until a supplier has been chosen in ComboBoxEdit2.
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using mycon As New SqlClient.SqlConnection(MyConnectionString)
            mycon.Open()
            Dim sql As String = ""
            ' When SeparateCashBillNo is set, only bills whose creditcash is 'Cash Bill' are
            ' listed.
            If SeparateCashBillNo = False Then
                sql = "SELECT purbillrefno FROM purbillmain WHERE isotherbill=@isotherbill and suppliername=@suppliername and year=@year and compid=@compid group by purbillrefno"
            Else
                sql = "SELECT purbillrefno FROM purbillmain WHERE isotherbill=@isotherbill and creditcash='Cash Bill' and suppliername=@suppliername and year=@year and compid=@compid group by purbillrefno"

            End If
            Dim cmd As New SqlClient.SqlCommand(sql, mycon)
            ' isotherbill is compared to the text form of IsDummyBill, "True" or "False", so the
            ' list shows either dummy bills or regular bills, never both.
            cmd.Parameters.AddWithValue("@isotherbill", CStr(IsDummyBill))
            cmd.Parameters.AddWithValue("@suppliername", ComboBoxEdit2.Text)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While dr.Read
                    ComboBoxEdit3.Properties.Items.Add(dr("purbillrefno"))
                Loop
            End If
            End Using
        Catch oErr As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit12.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each tick flips the visibility of both labels together, so they blink in step while Timer2
    ''' runs.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl16.Visible = False Then
            LabelControl16.Visible = True
            LabelControl17.Visible = True
        Else
            LabelControl16.Visible = False
            LabelControl17.Visible = False
        End If
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab becomes Keys.None before reaching the base class, so the form never moves focus on
        ' Tab. The KeyDown handlers in this file decide the next field instead.
        If (keyData = Keys.Tab) Then
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            Dim dr As MsgBoxResult
            dr = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub
    ''' <summary>
    ''' Enter or Tab walks TextEdit8, TextEdit9, TextEdit7, ComboBoxEdit7, TextEdit1 and TextEdit12
    ''' in that order; each step lives in one of these KeyDown handlers.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Hides GroupControl5 and puts focus back on DateEdit1.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' A blank ledger cancels validation, so the user cannot leave the combo without choosing a
    ''' purchase ledger.
    ''' </summary>
    Private Sub ComboBoxEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit8.Validating
        If ComboBoxEdit8.Text = "" Then
            e.Cancel = True
            ComboBoxEdit8.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is replaced with whatever TCase returns for it, given the text
        ' already in the field; the same applies in TextEdit9 and TextEdit1.
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub


    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Picks the alphabetically first active Cash on Hand ledger of the company and stores its id
    ''' and name in CashLedgerID and CashLedgerName. When none exists, both fields keep their
    ''' earlier values, and the return value is 0 either way.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycon As New SqlClient.SqlConnection(MyConnectionString)
            mycon.Open()
            Dim dr As SqlDataReader
            Dim sql As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid ORDER BY LedgerMast.LedgerName"
            Dim dcmd As New SqlClient.SqlCommand(sql, mycon)
            dcmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = dcmd.ExecuteReader()
            If dr.HasRows = True Then
                dr.Read()
                With dr
                    CashLedgerID = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With
            End If
        End Using
        Return 0
    End Function

    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ComboBoxEdit11.ShowPopup()
    End Sub
    ''' <summary>
    ''' Once a voucher name is chosen, focus moves on to the purchase ledger combo.
    ''' </summary>
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit8.Focus()
        End If
    End Sub
#End Region

End Class
