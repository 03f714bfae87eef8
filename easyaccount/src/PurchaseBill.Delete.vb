' Deletes a purchase bill and its linked accounting and stock records, and handles keyboard
' navigation, drop-down filling and numbering on the purchase bill form. The delete handler opens
' one transaction on the main accounts database and a second on the stock database, and runs every
' delete inside them. Both transactions must commit before the form is cleared through the refresh
' button. The ledger loaders fill the DevExpress combo boxes with LedList items, and the
' SelectedIndexChanged handler reads the ledger ID back from them. Enter and Tab move focus from
' one field to the next, and some steps check required values first.
Imports System.Data.SqlClient

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the bill on screen only when the user has the RDelete right and confirms. With On
    ''' Error GoTo, any failure after the transactions open jumps to L0, which rolls back whichever
    ''' transactions exist.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        'Delete Feature
        On Error GoTo L0
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim Conn As SqlConnection
        Dim Cmd As SqlCommand
        Dim Tran As SqlTransaction

        Dim Conn2 As SqlConnection
        Dim Cmd2 As SqlCommand
        Dim Tran2 As SqlTransaction

        Dim ConnStr As String

        Dim Result As MsgBoxResult
        Result = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Result = MsgBoxResult.No Then Exit Sub

        ' Conn (main database) is paired with Cmd2 and Tran2, and Conn2 (stock database) is paired
        ' with Cmd and Tran. The names are crossed, so check which command belongs to which
        ' connection before editing.
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Conn = New SqlConnection(ConnStr)
        Conn.Open()

        Cmd2 = New SqlCommand
        Cmd2.Connection = Conn
        Tran2 = Conn.BeginTransaction
        Cmd2.Transaction = Tran2

        'Delete Sub Records.
        Conn2 = New SqlConnection(GeneralSetting.StockConStr)
        Conn2.Open()
        Cmd = New SqlCommand
        Cmd.Connection = Conn2
        Tran = Conn2.BeginTransaction
        Cmd.Transaction = Tran

        ' A bill that was never loaded has PurchaseBillID 0. In that case both empty transactions
        ' still commit, no message appears, and the form is still refreshed.
        If PurchaseBillID > 0 Then
            ' Child rows go first: purbilldetail, then purbillsub, both matched on bill ID, the
            ' reference number in Label3, company and accounting year. purbillmain is deleted
            ' last.
            Cmd2.CommandText = "DELETE from purbilldetail WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            Cmd2.ExecuteNonQuery()
            Cmd2.CommandText = "DELETE from purbillsub WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            Cmd2.ExecuteNonQuery()
            ' The ledgers hit by this bill's Purchase postings are flagged IsModified through a
            ' join on TransData. The join needs those TransData rows, so this update must run
            ' before the next statement deletes them, or no ledger would be flagged.
            Cmd2.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            Cmd2.ExecuteNonQuery()
            ' Only automatically generated postings (entrydirectly False) for this purchase entry
            ' number are removed, narrowed to the voucher name chosen in ComboBoxEdit11.
            Cmd2.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Purchase' and vouchername=@vouchername and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            Cmd2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            Cmd2.ExecuteNonQuery()
            ' Cmd2 is reused for every statement that follows, so the @vouchername parameter is
            ' cleared before the next CommandText is set.
            Cmd2.Parameters.Clear()
            ' Every delivery challan linked to this bill is marked unused and its bill ID is reset
            ' to 0, so the challan can be picked again for a new bill.
            Cmd2.CommandText = "Update purDCMain SET IsDCUsed = 'False', purBillID='0' WHERE isdcused='True' and compid=" & GeneralSetting.MyCompanyID & " and purbillid=" & PurchaseBillID
            Cmd2.ExecuteNonQuery()
            Cmd2.CommandText = "DELETE from purbillmain WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            Cmd2.ExecuteNonQuery()

            ' A bill can carry a separate journal posting and a TDS journal posting. Each is
            ' deleted only when its stored entry number is above 0.
            If ExJournalNumber > 0 Then
                Cmd2.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & ExJournalNumber & " and vouchername='" & "Journal" & "' and vouchertype='" & "Journal" & "' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                Cmd2.ExecuteNonQuery()
            End If
            If TDSJournalNo > 0 Then
                Cmd2.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TDSJournalNo & " and vouchername='" & "Journal" & "' and vouchertype='" & "Journal" & "' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                Cmd2.ExecuteNonQuery()
            End If
            'Single Stock System
            If GeneralSetting.IsSingleStkSystem = True Then
                ' In single-stock mode the item movements with transtype Purchase Bill are removed
                ' from itemtrans on the stock connection, matched by company name, company ID,
                ' year and this bill ID.
                Cmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' and transtype='Purchase Bill' and transid=" & PurchaseBillID
                Cmd.Parameters.AddWithValue("@compname", GeneralSetting.MyCompanyName)
                Cmd.ExecuteNonQuery()
            End If
        End If

        ' The main-database transaction commits first and the stock transaction second, as two
        ' separate commits. The success message is shown only after both commits.
        Tran2.Commit()
        Tran.Commit()
        If PurchaseBillID > 0 Then MsgBox("Deleted Successfully..!!")
        ' Tran2 is set to Nothing after the commits. A later error that jumps to L0 then no longer
        ' tries to roll back the committed main transaction.
        Tran2 = Nothing
        Cmd2 = Nothing
        Conn.Close()
        Conn.Dispose()
        Tran = Nothing
        Cmd = Nothing
        Conn2.Close()
        Conn2.Dispose()

        'Flush the Whole Form
        ToolStripButton1.PerformClick() 'Refresh it

        Exit Sub
L0:
        If Tran2 IsNot Nothing Then Tran2.Rollback()
        If Tran IsNot Nothing Then Tran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Returns the next free Journal entry number for the current company and year. It reads the
    ''' highest existing entryrefno and adds 1, so a highest value of 41 gives 42, and no journals
    ''' at all gives 1. On an exception it shows the error and returns 0, the Integer default,
    ''' because no value was assigned.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Try
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim MySql As String
            Dim ConnStr As String
            ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using MyConnection As New SqlConnection(ConnStr)
                MyConnection.Open()

                MySql = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year='" & CurAcYear & "' order by entryrefno DESC"
                MyCommand = New SqlCommand(MySql, MyConnection)
                MyReader = MyCommand.ExecuteReader()

                Using MyReader
                    If MyReader.HasRows = True Then
                        MyReader.Read()
                        LoadJournalNo = MyReader("entryrefno") + 1 'To Save Data use +1
                    Else
                        LoadJournalNo = 1
                    End If
                End Using
                MyConnection.Close()
            End Using
        Catch exc As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Calls GeneralSetting.ReleasePurDC before the form is disposed, then calls FlushMemory once
    ''' the form is gone.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        GeneralSetting.ReleasePurDC()
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The supplier bill number is required. On Enter or Tab with a blank value, focus stays here,
    ''' Timer1 starts and a status message is set. A filled value moves focus to the bill date,
    ''' stops Timer1 and hides the status label.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(sender As Object, e As KeyEventArgs) Handles TextEdit26.KeyDown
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

    ''' <summary>
    ''' If the whole date text is selected when a key goes down, the selection is collapsed first.
    ''' This keeps the keystroke from replacing the entire date.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the purchase ledgers each time the box gains focus, so newly created ledgers appear.
    ''' A new bill (ID 0) gets the first ledger selected by default, while an existing bill keeps
    ''' its selection.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        LoadLedgers()

        'Click Default First
        If PurchaseBillID = 0 Then
            ComboBoxEdit8.SelectedIndex = 0
        End If
        ComboBoxEdit8.ShowPopup()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit8 with ledger names and IDs as LedList items, ordered by name. AND binds
    ''' tighter than OR, so the WHERE clause has two alternatives. The first covers Purchase Account
    ''' ledgers tied to the Purchase voucher's subgroup setting for the current year. The second
    ''' covers Indirect Expenses ledgers in the Maintenance Purchase group.
    ''' </summary>
    Private Sub LoadLedgers()

        Dim ConnStr As String
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlConnection(ConnStr)
            MyConnection.Open()
            Dim MySql As String
            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand

            MySql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.SubGroup IN ('Purchase Account')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID =" & GeneralSetting.MyCompanyID & ") AND (VTypeStru.IsSubGroup = 'True') AND (VTypeStru.VoucherName = 'Purchase') AND (LedgerMastYear.Year = '" & CurAcYear & "') OR (GrpMast.SubGroup IN ('Indirect Expenses')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID =" & GeneralSetting.MyCompanyID & ") AND (VTypeStru.IsSubGroup = 'False')  AND (GrpMast.GroupName IN ('Maintenance Purchase')) ORDER BY LedgerMast.LedgerName"
            MyCommand = New SqlCommand(MySql, MyConnection)
            MyReader = MyCommand.ExecuteReader()

            ' The list is cleared before reading, so an empty result leaves the box empty and no
            ' stale ledgers remain.
            ComboBoxEdit8.Properties.Items.Clear()
            If MyReader.HasRows = True Then
                While MyReader.Read()
                    With ComboBoxEdit8
                        .Properties.Items.Add(New LedList(MyReader!ledgername, MyReader!ledgerid))
                    End With
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit12 with active ledgers in the Agents group under Sundry Payable for this
    ''' company and year. It uses the same LedList pattern as LoadLedgers.
    ''' </summary>
    Private Sub LoadAgents()

        Dim ConnStr As String
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlConnection(ConnStr)
            MyConnection.Open()
            Dim MySql As String
            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand

            MySql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Sundry Payable')) AND (GrpMast.GroupName IN ('Agents')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & GeneralSetting.MyCompanyID & ") and (LedgerMastYear.Year = '" & CurAcYear & "') ORDER BY LedgerMast.LedgerName"
            MyCommand = New SqlCommand(MySql, MyConnection)
            MyReader = MyCommand.ExecuteReader()

            ComboBoxEdit12.Properties.Items.Clear()
            If MyReader.HasRows = True Then
                While MyReader.Read()
                    With ComboBoxEdit12
                        .Properties.Items.Add(New LedList(MyReader!ledgername, MyReader!ledgerid))
                    End With
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit13 with active Agent Commission ledgers under Indirect Expenses for this
    ''' company and year, the counterpart of LoadAgents.
    ''' </summary>
    Private Sub LoadAgentCommissionLedgers()

        Dim ConnStr As String
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlConnection(ConnStr)
            MyConnection.Open()
            Dim MySql As String
            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand

            MySql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Indirect Expenses')) AND (GrpMast.GroupName IN ('Agent Commission')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & GeneralSetting.MyCompanyID & ") AND (LedgerMastYear.Year = '" & CurAcYear & "') ORDER BY LedgerMast.LedgerName"
            MyCommand = New SqlCommand(MySql, MyConnection)
            MyReader = MyCommand.ExecuteReader()

            ComboBoxEdit13.Properties.Items.Clear()
            If MyReader.HasRows = True Then
                While MyReader.Read()
                    With ComboBoxEdit13
                        .Properties.Items.Add(New LedList(MyReader!ledgername, MyReader!ledgerid))
                    End With
                End While
            End If
        End Using
    End Sub

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A negative index means no selection, and nothing is read. Otherwise the LedList at that
    ''' index supplies the ledger ID stored in PurChaseLedgerID.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim MyLedList As LedList
        MyLedList = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
        PurChaseLedgerID = MyLedList.ItemData
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    ''' <summary>
    ''' Moving past this box is blocked until a cash ledger exists. Only after that check does focus
    ''' move on and the cash ledger ID get looked up.
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            'Check CashLedger Found
            If IsCashLedgerFound() = False Then
                MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If


            ComboBoxEdit10.Focus()
            'Find Cash Ledger ID
            FindCashLedgerID()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation on a blank supplier bill number keeps focus inside the field, even
    ''' when the user leaves by mouse instead of Enter or Tab.
    ''' </summary>
    Private Sub TextEdit26_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        If Trim(TextEdit26.Text) = "" Then
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as LoadJournalNo but for Purchase vouchers. With a highest purchase
    ''' entryrefno of 7 it returns 8, with none it returns 1, and on an exception it returns 0 after
    ''' showing the error.
    ''' </summary>
    Private Function LoadPurchaseNo() As Integer
        Try
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim MySql As String
            Dim ConnStr As String
            ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using MyConnection As New SqlConnection(ConnStr)
                MyConnection.Open()

                MySql = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Purchase' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year='" & CurAcYear & "' order by entryrefno DESC"
                MyCommand = New SqlCommand(MySql, MyConnection)
                MyReader = MyCommand.ExecuteReader()

                Using MyReader
                    If MyReader.HasRows = True Then
                        MyReader.Read()
                        LoadPurchaseNo = MyReader("entryrefno") + 1 'To Save Data use +1
                    Else
                        LoadPurchaseNo = 1
                    End If
                End Using
                MyConnection.Close()
            End Using
        Catch exc As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Lists each supplier name once (GROUP BY) from this year's purchase bills for the company.
    ''' ComboBoxEdit3 is cleared as well, because its bill numbers belonged to the previously chosen
    ''' supplier.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand
            Dim MySql As String
            Dim ConnStr As String


            ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyConnection As New SqlConnection(ConnStr)
            MyConnection.Open()

            MySql = "SELECT suppliername FROM purbillmain WHERE year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by suppliername"
            MyCommand = New SqlCommand(MySql, MyConnection)
            MyReader = MyCommand.ExecuteReader()

            ' Both lists are cleared only when the query returns rows. A year with no bills leaves
            ' the earlier items in place.
            If MyReader.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                While MyReader.Read()
                    ComboBoxEdit2.Properties.Items.Add(MyReader("suppliername"))
                End While
            End If

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a supplier chosen in ComboBoxEdit2. It then lists that supplier's distinct bill
    ''' reference numbers for the year.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand
            Dim MySql As String
            Dim ConnStr As String

            ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyConnection As New SqlConnection(ConnStr)
            MyConnection.Open()

            MySql = ""
            ' When SeparateCashBillNo is set, only Credit Bill entries are listed. When it is not
            ' set, every bill type for the supplier is included.
            If SeparateCashBillNo = False Then
                MySql = "SELECT purbillrefno FROM purbillmain WHERE suppliername=@suppliername and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by purbillrefno"
            Else
                MySql = "SELECT purbillrefno FROM purbillmain WHERE creditcash='Credit Bill' and suppliername=@suppliername and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by purbillrefno"
            End If

            MyCommand = New SqlCommand(MySql, MyConnection)
            MyCommand.Parameters.AddWithValue("@suppliername", ComboBoxEdit2.Text)
            MyReader = MyCommand.ExecuteReader()

            If MyReader.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                While MyReader.Read()
                    ComboBoxEdit3.Properties.Items.Add(MyReader("purbillrefno"))
                End While
            End If

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckedComboBoxEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab here moves into the item grid. A DC Bill needs at least one challan row: a new
    ''' bill first loads the selected challans, then the cursor lands on column 3 of the first row.
    ''' When no row exists, the user is sent back to the challan picker.
    ''' </summary>
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Then
                If PurchaseBillID = 0 Then
                    'Load DC Data to Data Grid.
                    LoadSelDCData()
                End If

                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1(3, 0)
                Else
                    MsgBox("DC NUMBER Not Selected..!! Please Select Anyone DC atleast..!!", MsgBoxStyle.Critical, "SELECTION NOT FOUND..!!")
                    CheckedComboBoxEdit2.Focus()
                    Exit Sub
                End If
            Else
                'Check that Row Count If It is =0 then add Row and Set Row No Etc..
                With DataGridView1
                    ' Any other bill type gets a first grid row when the grid is empty. That row
                    ' is numbered from the current row index plus one, which is 1 here. Its old
                    ' item ID, deleted flag and godown ID are set to 0 and its godown name to an
                    ' empty string, so later code finds no empty cells.
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                        'Setting Old Item ID & Deleted Status to 0 .
                        DataGridView1.Item("oldItemIdCol", 0).Value = 0
                        DataGridView1.Item("discol", 0).Value = 0
                        .Item("godidcol", .CurrentRow.Index).Value = 0
                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                    End If

                    DataGridView1.CurrentCell = DataGridView1(1, 0)
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit12.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Toggles LabelControl16 and LabelControl17 together on each tick, so both labels blink in
    ''' step at the timer's interval.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'Blink its text
        If LabelControl16.Visible = False Then
            LabelControl16.Visible = True
            LabelControl17.Visible = True
        Else
            LabelControl16.Visible = False
            LabelControl17.Visible = False
        End If
    End Sub
End Class
