' Handles the parts of the sales return form that delete a saved return, fill the header combo
' boxes from the database and move the cursor through the fields. Delete works on two connections,
' the accounts database and GeneralSetting.StockConStr, each with its own transaction, and commits
' both before resetting the form through ToolStripButton1. Enter and Tab move the cursor in a
' fixed order through the header and then into DataGridView1. The handlers share form state:
' SalesReturnID, modkey, TransRefNumber, CurAcYear, CashLedgerID and the voucher list in
' ComboBoxEdit11.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Deletes the return on screen. It checks the right and asks for confirmation before opening
    ''' any connection. When modkey is 2, it undoes the return's effect on each sales bill, then
    ''' deletes the bill links, detail, sub rows, generated postings, stock rows and finally the
    ''' main row. With any other modkey, both transactions commit with nothing done and no message
    ''' is shown.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' Any error from here on jumps to PROC_ERR, which rolls back whichever transactions were
        ' begun and disposes the connections.
        On Error GoTo PROC_ERR

        ' A zero from HaveRight for this form's name and "RDelete" stops the delete before
        ' anything touches the database.
        If HaveRight(Me.Name, "RDelete") = 0 Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim result As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")


        Dim cn As New SqlClient.SqlConnection(constr)
        cn.Open()

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        Dim trans As SqlClient.SqlTransaction
        trans = cn.BeginTransaction
        cmd.Transaction = trans

        ' Stock rows use their own connection string, so they get a separate connection and
        ' transaction, committed after the accounts one.
        Dim constr1 As String = GeneralSetting.StockConStr
        Dim Sn As SqlClient.SqlConnection = New SqlConnection((constr1))
        Sn.Open()
        Dim Scmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Scmd.Connection = Sn
        Dim Strans As SqlClient.SqlTransaction
        Strans = Sn.BeginTransaction

        Scmd.Transaction = Strans

        ' Only modkey 2 deletes anything; the commits below run either way.
        If modkey = 2 Then

            Dim constr2 As String = ConfigurationManager.AppSettings("MyConnectionString")
            ' The linked bills are read on a separate connection, cn2, so that cmd can run its
            ' UPDATEs on cn while this reader is still open. CloseConnection closes cn2 when
            ' dread2 is closed.
            Dim cn2 As New SqlConnection(constr2)
            cn2.Open()
            Dim sqlstr As String = "SELECT * FROM Salesreturnbills WHERE SalesReturnID=@SalesReturnID and Salesreturnrefno=@Salesreturnrefno and compid=@compid and year=@year ORDER BY salesbillid"
            Dim cmd2 As New SqlCommand(sqlstr, cn2)
            cmd2.Parameters.AddWithValue("@SalesReturnID", SalesReturnID)
            cmd2.Parameters.AddWithValue("@Salesreturnrefno", Label3.Text)
            cmd2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            cmd2.Parameters.AddWithValue("@year", CurAcYear)
            Dim dread2 As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
            With dread2
                If .HasRows Then
                    Do While .Read
                        ' Parameters are rebuilt for each bill row because each row has its own
                        ' salesbillid and returnamount.
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@returnamount", dread2("returnamount"))
                        cmd.Parameters.AddWithValue("@salesbillid", dread2("salesbillid"))
                        ' Takes the returned amount off billreturnamt and partamt, as the save added it.
                        ' Example: billamount 1000, partamt 900, return 200 gives partamt 700 and
                        ' billreturnamt lower by 200.
                        cmd.CommandText = "UPDATE salesbillmain SET billreturnamt= billreturnamt- @returnamount, partamt=partamt - @returnamount WHERE salesbillid=@salesbillid"
                        cmd.ExecuteNonQuery()
                        ' Must follow the previous UPDATE because it tests the new partamt. In the
                        ' example, 700 <> 1000, so the bill is no longer marked as paid.
                        cmd.CommandText = "UPDATE salesbillmain SET ispaymentrecd='False' WHERE billamount<>partamt and salesbillid=@salesbillid"
                        cmd.ExecuteNonQuery()
                    Loop
                End If
            End With
            dread2.Close()

            ' One parameter set serves every statement from here to the main-row delete, and each
            ' statement uses only the names it mentions.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@SalesReturnID", SalesReturnID)
            cmd.Parameters.AddWithValue("@Salesreturnrefno", Label3.Text)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@entryrefno", TransRefNumber)
            cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)

            ' Child tables are cleared first. Salesreturnmain is kept until the end because the
            ' transdata delete reads its SalesType in a subquery.
            cmd.CommandText = "DELETE from Salesreturnbills WHERE SalesReturnID=@SalesReturnID and Salesreturnrefno=@Salesreturnrefno and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE from Salesreturndetail WHERE SalesReturnID=@SalesReturnID and Salesreturnrefno=@Salesreturnrefno and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE from Salesreturnsub WHERE SalesReturnID=@SalesReturnID and Salesreturnrefno=@Salesreturnrefno and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()


            ' Marks every ledger with a generated posting for this return entry as modified. This
            ' must run before the transdata delete, because the join needs those rows.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN " & _
                           "TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and " & _
                           "(TransData.VoucherType = 'Sales Return') AND (TransData.EntryRefno = @entryrefno) AND " & _
                           "(TransData.EntryDirectly = 'False') and TransData.CompID =@compid AND " & _
                           "(TransData.Year =@year)"
            cmd.ExecuteNonQuery()

            ' Removes only postings generated by the return (entrydirectly = 'False'), matched by
            ' TransRefNumber and the voucher name shown in ComboBoxEdit11 or saved on the return.
            cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@entryrefno and vouchertype='Sales Return' and (vouchername=@vouchername or vouchername=(SELECT SalesType FROM Salesreturnmain WHERE SalesReturnID=@SalesReturnID)) and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()

            ' Stock movements are removed only in single-stock mode, matched on company name, id,
            ' year and transid equal to SalesReturnID.
            If IsSingleStkSystem = True Then

                Dim msg As String
                msg = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='Sales Return'"
                msg = msg & " and transid=@transid"

                Scmd.Parameters.Clear()
                Scmd.Parameters.AddWithValue("@compname", MyCompanyName)
                Scmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                Scmd.Parameters.AddWithValue("@year", CurAcYear)
                Scmd.Parameters.AddWithValue("@transid", SalesReturnID)
                Scmd.CommandText = msg
                Scmd.ExecuteNonQuery()
            End If

            ' Deleted last, after the transdata statement has read SalesType from this row.
            cmd.CommandText = "DELETE from Salesreturnmain WHERE SalesReturnID=@SalesReturnID and Salesreturnrefno=@Salesreturnrefno and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()

        End If

        ' trans is cleared right after its commit so that a later failure, for example in
        ' Strans.Commit, does not try to roll it back in PROC_ERR.
        trans.Commit()
        trans = Nothing
        Strans.Commit()
        If modkey = 2 Then MsgBox("Deleted Successfully..!!")

        cmd = Nothing
        cn.Close()
        cn.Dispose()
        Strans = Nothing
        Scmd = Nothing
        Sn.Close()
        Sn.Dispose()

        ' Runs ToolStripButton1's click, the same action the New Sales Return menu item triggers,
        ' after the delete.
        ToolStripButton1.PerformClick()

        Exit Sub
PROC_ERR:
        ' A rollback is attempted only for a transaction that was actually begun. An error before
        ' BeginTransaction leaves the variable Nothing.
        If trans IsNot Nothing Then trans.Rollback()
        If Strans IsNot Nothing Then Strans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If cn IsNot Nothing Then cn.Dispose()
        If Sn IsNot Nothing Then Sn.Dispose()


    End Sub

    ''' <summary>
    ''' Closes the form by disposing it, then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Me.Dispose()
        FlushMemory()

    End Sub

    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        ComboBoxEdit10.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ledgers are reloaded on every focus. For a new return (SalesReturnID 0), the first entry is
    ''' preselected before the popup opens.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus


        LoadLedgers()
        

        If SalesReturnID = 0 Then
            ComboBoxEdit8.SelectedIndex = 0
        End If
        ComboBoxEdit8.ShowPopup()

    End Sub

    ''' <summary>
    ''' Enter or Tab moves the cursor into the grid. If the grid is empty, it first adds row 0 with
    ''' serial 1, olditemid 0 and a blank godown, so the item code cell has a row to land on.
    ''' </summary>
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If DataGridView1.RowCount = 0 Then   'TO TRANSFER CURSOR AUTOMATICALLY
                    DataGridView1.Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                    DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                    .Item("godidcol", 0).Value = 0
                    .Item("godnamecol", 0).Value = ""
                End If
                DataGridView1.CurrentCell = DataGridView1.Item("itemcodecol", 0)

            End With
        End If
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab is blocked when no cash ledger exists at all, whatever mode is chosen.
    ''' CashLedgerID and CashLedgerName are loaded only for "Cash Return".
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If IsCashLedgerFound() = False Then
                MsgBox("CASH LEDGER Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
            ComboBoxEdit10.Focus()
            If ComboBoxEdit9.Text = "Cash Return" Then
                FindCashLedgerID()  '(to find CashLedgerID value)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads every Sales Return entryrefno for the company and year in ascending order. EntryNo is
    ''' overwritten on each row, so the result is the highest number plus one. For example, 3, 5 and
    ''' 9 give 10, and no rows give 1. On an exception the message is shown and the function falls
    ''' through, returning 0.
    ''' </summary>
    Private Function LoadSalesNo() As Integer
        Dim SalesNo As Integer = 0
        Dim EntryNo As Integer
        Try
            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using cn As New SqlClient.SqlConnection(constr)
                cn.Open()
                Dim cmdstring As String = "SELECT entryrefno FROM transdata WHERE vouchertype='Sales Return' and compid=@compid and year=@year order by entryrefno"
                Dim cmd As New SqlCommand(cmdstring, cn)
                cmd.Parameters.AddWithValue("@compid", Val(GeneralSetting.MyCompanyID))
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                Using Dataread As SqlDataReader = cmd.ExecuteReader()
                    If Dataread.HasRows Then
                        Do While Dataread.Read
                            EntryNo = Val(Dataread!entryrefno + 1)

                        Loop
                    Else
                        EntryNo = 1
                    End If
                End Using

                cn.Close()
                Return EntryNo
            End Using

        Catch ex As Exception

            MessageBox.Show(Err.Number & " - " & Err.Description)


        End Try
    End Function

    ''' <summary>
    ''' Lists each customer name found in this year's sales bills for the company. The bill list in
    ''' ComboBoxEdit3 is cleared as well so it can't show a previous customer's bills. With no rows,
    ''' both lists keep their old items.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click

        Dim constr As String
        Dim cn As SqlConnection
        Try

            constr = ConfigurationManager.AppSettings("MyConnectionString")
            cn = New SqlConnection(constr)
            cn.Open()
            Dim cmd As New SqlCommand("SELECT customername FROM Salesbillmain WHERE year=@year and compid=@compid group by customername", cn)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim dread As SqlDataReader = cmd.ExecuteReader
            If dread.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While dread.Read
                    ComboBoxEdit2.Properties.Items.Add(dread!customername)
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try


    End Sub


    ''' <summary>
    ''' Lists the distinct bill reference numbers for the customer in ComboBoxEdit2. With no
    ''' customer chosen it does nothing.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click

        If ComboBoxEdit2.Text = "" Then
            Exit Sub
        End If

        Dim constr As String
        Dim cn As SqlConnection
        Try

            constr = ConfigurationManager.AppSettings("MyConnectionString")
            cn = New SqlConnection(constr)
            cn.Open()
            Dim cmd As New SqlCommand("SELECT Salesbillrefno FROM Salesbillmain WHERE customername=@customername and year=@year and compid=@compid group by Salesbillrefno", cn)
            cmd.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim dread As SqlDataReader = cmd.ExecuteReader
            If dread.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While dread.Read
                    ComboBoxEdit3.Properties.Items.Add(dread!Salesbillrefno)
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Only a numeric reference reloads data through DataReload with the second argument 0. The
    ''' cursor moves to the date either way.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit3.Text, SelRefno) Then DataReload(SelRefno, 0)
        DateEdit1.Focus()

    End Sub

    ''' <summary>
    ''' Enter or Tab on the last header field opens the GroupControl5 panel and focuses
    ''' SimpleButton1. SimpleButton2 hides the panel again.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If

    End Sub


    ''' <summary>
    ''' A negative scheme discount is rejected: the status bar message is shown, Timer1 is switched
    ''' on, and the cursor goes back to TextEdit23. Otherwise the row amount is recalculated, tax
    ''' and totals are refreshed, and the cursor moves to the next row's item code.
    ''' </summary>
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

                If Val(TextEdit14.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!", MsgBoxStyle.Information, "SCHEME DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Exit Sub
                Else

                    With DataGridView1
                        TextEdit14.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        ' Passes the row's quantity, price and unit cells, the two discount boxes,
                        ' the decimal places and DisType to CurBalance.AmountCalc, and stores the
                        ' result formatted with two decimals.
                        .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, TextEdit14.Text, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                        FindTaxLedger()
                        TotalCalc()

                        ' A new row is added only when the cursor is on the last row, so moving
                        ' down always has a target. The new row gets olditemid 0.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If

                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentCell has already moved, so this numbers the new current row.
                        ' Leaving row 0 sets row 1's serial to 2.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If

            End If
        End If


    End Sub


    ''' <summary>
    ''' Each tick flips both labels to the opposite of LabelControl24's state, so they blink
    ''' together.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl24.Visible = False Then
            LabelControl24.Visible = True
            LabelControl25.Visible = True
        Else
            LabelControl24.Visible = False
            LabelControl25.Visible = False
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub


    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so the base class does not move the
    ''' cursor by tab order and the KeyDown handlers decide where it goes. Escape asks for
    ''' confirmation and disposes the form on Yes. The base call still runs afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim result1 As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
            If result1 = MsgBoxResult.Yes Then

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
    ''' Goes to the voucher name box only when it has more than one choice, the same test
    ''' FindVouchers uses to enable it. Otherwise it skips to ComboBoxEdit8.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit11.Properties.Items.Count > 1 Then
                ComboBoxEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
            End If

        End If
    End Sub


    ''' <summary>
    ''' One step of the header field order: ComboBoxEdit10, TextEdit8, TextEdit9, TextEdit7,
    ''' ComboBoxEdit7, then TextEdit1.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            TextEdit9.Focus()

        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            TextEdit7.Focus()

        End If
    End Sub


    Private Sub TextEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ComboBoxEdit7.Focus()

        End If
    End Sub



    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            TextEdit1.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Each typed character in these text boxes is replaced by what CurBalance.TCase returns for
    ''' that character and the current text.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit7.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    ''' <summary>
    ''' Takes the first active ledger, by name order, whose group's SubGroup is 'Cash on Hand' for
    ''' the company, and stores its id and name in CashLedgerID and CashLedgerName. With no match,
    ''' both keep their earlier values. The return value is always 0.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer

        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlClient.SqlConnection(constr)
            cn.Open()
            Dim sqlstr As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
                            "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " & _
                            "WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid " & _
                            "ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlCommand(sqlstr, cn)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim dread As SqlDataReader = cmd.ExecuteReader
            If dread.HasRows Then
                dread.Read()
                With dread
                    CashLedgerID = !ledgerid
                    CashLedgerName = !ledgername
                End With
            End If
        End Using

        Return 0

    End Function


    Private Sub NewSalesReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesReturnToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub


    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit11 with the distinct voucher names for VType and selects the first. The
    ''' box is enabled only when there are at least two names to choose from. With no rows the list
    ''' stays empty and the Enabled state is left unchanged.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()

        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using cn As New SqlClient.SqlConnection(constr)
            cn.Open()
            Dim str As String = "SELECT VoucherName FROM VTypeStru WHERE VoucherType = @VType GROUP BY Vouchername"
            Dim cmd As New SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@VType", VType)
            Dim dread As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With dread
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit11.Properties.Items.Add(!Vouchername)
                    Loop
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                    Else
                        ComboBoxEdit11.Enabled = False
                    End If
                    ComboBoxEdit11.SelectedIndex = 0
                End If
            End With
        End Using

    End Sub

End Class
