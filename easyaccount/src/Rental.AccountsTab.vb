' Handles the accounts side of the Rental form and its keyboard navigation. Two loaders fill combo
' boxes with the company's agent-commission and bank ledgers for CurAcYear, and their selection
' handlers copy the chosen ledger IDs into the form-level AgentComLedgerID and BankID. Enter/Tab
' handlers pass focus along a fixed chain of editors, while Validating handlers hold focus on the
' commission fields whenever AgentLedgerID is above zero. Two helpers look up the next journal
' number and an item's purchase price. The cancel handler reverses a bill's postings and stock
' rows across two connections and flags the bill rows as cancelled.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBoxEdit17 with active ledgers in group 'Agent Commission' under subgroup
    ''' 'Indirect Expenses' for MyCompanyID, sorted by name. The inner join on LedgerMastYear drops
    ''' any ledger that has no row for CurAcYear. The list is cleared before reading, so repeat
    ''' calls do not duplicate entries, and it stays empty when nothing matches. Each item is a
    ''' LedList built from the ledger name and ID, which ComboBoxEdit17_SelectedIndexChanged reads
    ''' back.
    ''' </summary>
    Private Sub LoadAgentCommissionLedgers()
        Dim DcnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCning As New SqlClient.SqlConnection(DcnStr)
            Dim cmd As SqlClient.SqlCommand
            Dim Rdr As SqlClient.SqlDataReader
            Dim str As String

            MyCning.Open()
            str = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID" & _
                " FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
                " INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
                " WHERE (GrpMast.SubGroup IN ('Indirect Expenses')) AND (GrpMast.GroupName IN ('Agent Commission'))" & _
                 " AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ")" & _
                " AND (LedgerMastYear.Year = @Year)" & _
                " ORDER BY LedgerMast.LedgerName"

            cmd = New SqlClient.SqlCommand(str, MyCning)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Rdr = cmd.ExecuteReader
            ComboBoxEdit17.Properties.Items.Clear()
            If Rdr.HasRows Then
                While Rdr.Read
                    With ComboBoxEdit17
                        .Properties.Items.Add(New LedList(Rdr("ledgername"), Rdr("ledgerid")))
                    End With
                End While
            End If
        End Using

    End Sub


    ''' <summary>
    ''' Same query shape as LoadAgentCommissionLedgers, but it keeps every group under subgroup
    ''' 'Bank Accounts' and fills ComboBoxEdit18. ComboBoxEdit18_SelectedIndexChanged turns the
    ''' choice into BankID.
    ''' </summary>
    Private Sub LoadBankNames()
        Dim DcnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCning As New SqlClient.SqlConnection(DcnStr)
            Dim Rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            Dim str As String

            MyCning.Open()
            str = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID" & _
               " FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
               " INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
               " WHERE (GrpMast.SubGroup IN ('Bank Accounts'))" & _
               " AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ")" & _
               " AND (LedgerMastYear.Year = @Year)" & _
               " ORDER BY LedgerMast.LedgerName"

            cmd = New SqlClient.SqlCommand(str, MyCning)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Rdr = cmd.ExecuteReader()
            ComboBoxEdit18.Properties.Items.Clear()
            If Rdr.HasRows Then
                While Rdr.Read
                    With ComboBoxEdit18
                        .Properties.Items.Add(New LedList(Rdr("ledgername"), Rdr("ledgerid")))
                    End With
                End While
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Opening the dropdown on focus lets a keyboard user pick a ledger without clicking. Focus
    ''' reaches this box from TextEdit16 once a valid commission is entered.
    ''' </summary>
    Private Sub ComboBoxEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.GotFocus
        ComboBoxEdit17.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to the bank combo, the next step in the accounts chain.
    ''' </summary>
    Private Sub ComboBoxEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit18.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' SelectedIndex is -1 after the list is cleared or when the typed text matches no item.
        ' The guard avoids indexing with -1 and leaves the previous AgentComLedgerID as it is.
        If ComboBoxEdit17.SelectedIndex < 0 Then Exit Sub
        Dim cbLi As LedList = Me.ComboBoxEdit17.Properties.Items.Item(ComboBoxEdit17.SelectedIndex)
        AgentComLedgerID = cbLi.ItemData
    End Sub

    ''' <summary>
    ''' While an agent ledger is set, a negative value cancels validation and keeps focus here. Zero
    ''' passes, and so does non-numeric text, because Val returns 0 for it. TextEdit16 is stricter
    ''' and needs a value above zero.
    ''' </summary>
    Private Sub TextEdit15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit15.Validating
        If AgentLedgerID > 0 Then
            If Val(TextEdit15.Text) < 0 Then
                e.Cancel = True
                TextEdit15.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the next Journal number for the company and year: the highest existing entryrefno
    ''' plus one, or 1 when none exists. For example, if the highest is 41, the result is 42. On any
    ''' exception the Catch shows a message and the function returns Integer's default of 0, so
    ''' callers see 0 on failure.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Try
            Dim DcnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCning As New SqlClient.SqlConnection(DcnStr)
                Dim Rdr As SqlClient.SqlDataReader
                Dim cmd As SqlClient.SqlCommand
                Dim str As String
                MyCning.Open()
                str = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=" & Val(MyCompanyID) & " and year=@Year order by entryrefno DESC"
                cmd = New SqlClient.SqlCommand(str, MyCning)
                cmd.Parameters.AddWithValue("@Year", CurAcYear)
                Rdr = cmd.ExecuteReader
                Using Rdr
                    If Rdr.HasRows = True Then
                        Rdr.Read()
                        LoadJournalNo = Rdr("entryrefno") + 1
                    Else
                        LoadJournalNo = 1
                    End If
                End Using

                MyCning.Close()
            End Using

        Catch ex As Exception
            ' Inside a Catch, VB fills Err.Number and Err.Description from the caught exception.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

    End Function

    ''' <summary>
    ''' Enter/Tab in the commission amount field acts only while AgentLedgerID is above zero;
    ''' otherwise focus stays put. An amount of zero or less triggers a warning, starts Timer1 and
    ''' pre-fills a suggestion of TextEdit15 × Label1 / 100, formatted by CSGenDecNos. For example,
    ''' 5000 and 2 give 100. Both texts must hold numbers, as CDec converts them directly.
    ''' </summary>
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If AgentLedgerID > 0 Then
                If Val(TextEdit16.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION AMOUNT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION AMOUNT..!!", "AGENT COMMISSION AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit16.Text = Format(((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100), CSGenDecNos)
                    TextEdit16.Focus()
                Else
                    ' On a valid amount the text is normalised to two decimals, the status message
                    ' is stopped and hidden, and focus moves to the agent-commission ledger combo.
                    TextEdit16.Text = FormatNumber(TextEdit16.Text, 2)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ComboBoxEdit17.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the KeyDown check: with an agent ledger set, focus cannot leave until the amount is
    ''' above zero.
    ''' </summary>
    Private Sub TextEdit16_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit16.Validating
        If AgentLedgerID > 0 Then
            If Val(TextEdit16.Text) <= 0 Then
                e.Cancel = True
                TextEdit16.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current grid row only when more than one row exists, so at least one entry row
    ''' always remains. Totals are recalculated before the serial numbers are rewritten. Any error,
    ''' such as no current row, goes to the message box at DskErr.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo DskErr

        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    Call TotalCalc()
                    Call ArrangeGridSlNo()
                End If
            End If
        End With

        Exit Sub
DskErr:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rewrites slnocol as a 1-based sequence in grid order. For example, deleting the second of
    ''' four rows leaves 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim I As Integer
        With DataGridView1
            For I = 0 To .RowCount - 1
                .Item("slnocol", I).Value = I + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Hides GroupControl11, clears TextBox2 and the form-level PStr, then runs ToolStripButton1's
    ''' click action as if it had been clicked.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Sends SalesBill.txt from the user's temp folder to the Windows print command in a minimised
    ''' console. Process.Start returns at once without waiting for printing to finish.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Dim psi As New System.Diagnostics.ProcessStartInfo
        psi.FileName = "cmd.exe"
        psi.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """"
        psi.UseShellExecute = False
        psi.ErrorDialog = False
        psi.WindowStyle = ProcessWindowStyle.Minimized
        System.Diagnostics.Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Price lookup with two fallbacks. It first takes the latest purchase-bill price for the item
    ''' on or before ExDate within MyCompanyID, then itemmaster's purchaserate, and finally 0. For
    ''' example, with two purchases at 10 and later at 12, and ExDate between them, the result is
    ''' 10. The date goes into the SQL as MM/dd/yyyy text.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExITemID As Integer, ByVal ExDate As Date) As Decimal
        Dim DcnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCning As New SqlClient.SqlConnection(DcnStr)
            Dim Rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            MyCning.Open()
            cmd = New SqlClient.SqlCommand("SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE PurBillMain.PurchaseDate <='" & Format(ExDate, "MM/dd/yyyy") & "' AND (PurBillDetail.ItemID = " & ExITemID & ") AND (PurBillMain.CompID = " & MyCompanyID & ") ORDER BY PurBillMain.PurchaseDate DESC", MyCning)
            ' CloseConnection makes closing the reader also close MyCning.
            Rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Rdr.HasRows Then
                Rdr.Read()
                GetPurchasePrice = Rdr("price")
            Else
                ' Reached only when no purchase bill dated on or before ExDate exists for the
                ' item.
                Dim cmd1 As SqlClient.SqlCommand
                Dim Rdr1 As SqlClient.SqlDataReader
                ' Reads the item's stored purchase rate. An item missing from itemmaster for this
                ' company yields 0.
                cmd1 = New SqlClient.SqlCommand("SELECT purchaserate FROM itemmaster where itemid=" & ExITemID & " and compid=" & MyCompanyID, MyCning)
                Rdr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                If Rdr1.HasRows Then
                    Rdr1.Read()
                    GetPurchasePrice = Rdr1("purchaserate")
                Else
                    GetPurchasePrice = 0
                End If
            End If
        End Using
    End Function

    ''' <summary>
    ''' Enter or Tab moves from TextEdit10 to TextEdit11.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the current
    ''' text. The same filter is applied to TextEdit28, TextEdit29, TextEdit12 and TextEdit13.
    ''' </summary>
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to the attachment list box.
    ''' </summary>
    Private Sub TextEdit28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit28.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ListBoxControl1.Focus()
        End If
    End Sub

    Private Sub TextEdit28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit28.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit28.Text)
    End Sub

    ''' <summary>
    ''' The item master opens modally only when HaveRight grants "RView" for that form's Name.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Copies the edited description into the current grid row, moves the cursor to that row's
    ''' qtyCol, then hides the description panel and the status message. A current row must exist.
    ''' </summary>
    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit29.Text)
    End Sub

    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit12.Text)
    End Sub

    ''' <summary>
    ''' Handles a price entered with tax included. Non-numeric text, or a value of zero or less,
    ''' resets the field to 0.00 and keeps focus here.
    ''' </summary>
    Private Sub TextEdit30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit30.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' OrElse skips Val when the text is not numeric. IsNumeric also rejects partly numeric
            ' text such as "12abc", which Val alone would read as 12.
            If Not IsNumeric(TextEdit30.Text) OrElse Val(TextEdit30.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PRICE INCLUDE TAX..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type PRICE INCLUDE TAX..!!", "PRICE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit30.Text = "0.00"
                TextEdit30.Focus()
            Else
                With DataGridView1
                    ' Backs the tax out using the current row's vatpercol: price / (100 + VAT%) ×
                    ' 100. For example, 118 at 18% gives 100, which goes into TextEdit22.
                    TextEdit22.Text = FormatNumber(((CDec(TextEdit30.Text) / (100 + CDec(.Item("vatpercol", .CurrentRow.Index).Value))) * 100), , , , TriState.UseDefault)
                End With

                Timer1.Enabled = True
                ToolStripStatusLabel1.Visible = False
                GroupControl12.Visible = False
                TextEdit22.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Flips LabelControl48's visibility on every tick, so the label blinks while Timer3 runs and
    ''' stays in its last state once Timer3 stops.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If LabelControl48.Visible = False Then
            LabelControl48.Visible = True
        Else
            LabelControl48.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This menu item runs the same cancel routine as ToolStripButton10.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ToolStripButton10.PerformClick()
    End Sub

    ''' <summary>
    ''' Cancels the current rental bill. Accounting rows and stock rows sit on two connections, each
    ''' with its own transaction: an error before the commits rolls both back, and the stock
    ''' commit follows the accounting one. If IsPaid is True, no statement runs, both empty
    ''' transactions are committed and no message is shown.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        On Error GoTo DskErr
        ' Answering No returns before any connection is opened.
        Dim KeyRes As MsgBoxResult = MsgBox("Are You Sure to CANCEL this Entry..??", MsgBoxStyle.YesNo, "CANCEL,,?!")
        If KeyRes = MsgBoxResult.No Then Exit Sub

        Dim DcnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCning As New SqlClient.SqlConnection(DcnStr)
        MyCning.Open()
        Dim MyTrans As SqlClient.SqlTransaction
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = MyCning
        MyTrans = MyCning.BeginTransaction
        cmd.Transaction = MyTrans

        ' Stock rows use StockConStr, a separate connection string from the accounting connection.
        Dim StkCon As New SqlClient.SqlConnection(StockConStr)
        StkCon.Open()
        Dim StkTrans As SqlClient.SqlTransaction
        Dim StkCmd As New SqlClient.SqlCommand
        StkCmd.Connection = StkCon
        StkTrans = StkCon.BeginTransaction
        StkCmd.Transaction = StkTrans

        If IsPaid = False Then
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
            cmd.Parameters.AddWithValue("@RefNo", TextEdit26.Text)

            ' Releases delivery challans tied to this bill by setting IsDCUsed back to False and
            ' RentalBillID to 0.
            cmd.CommandText = "Update SalesDCMain SET IsDCUsed = 'False', RentalBillID='0'" & _
                " WHERE isdcused='True' and compid=" & MyCompanyID & " and RentalBillID=" & RentalBillID
            cmd.ExecuteNonQuery()
            ' Flags each ledger touched by this bill's automatic Rental postings as modified. This
            ' must run before the DELETE below, because afterwards the join would find no
            ' TransData rows.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True'" & _
                       " FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID" & _
                       " WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Rental')" & _
                       " AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False')" & _
                       " and TransData.CompID =" & MyCompanyID & " AND (TransData.Year = @Year)"
            cmd.ExecuteNonQuery()
            ' Removes only the automatic postings (EntryDirectly 'False') for this reference,
            ' matched by the voucher name in ComboBoxEdit11. Rows entered directly are kept.
            cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchername=@VoucherName and vouchertype='Rental' and compid=" & MyCompanyID & " and year=@Year"
            cmd.ExecuteNonQuery()

            ' When ExJournalNumber is above zero, the bill's linked Journal postings are removed
            ' the same way; a value of 0 skips this step.
            If ExJournalNumber > 0 Then
                cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year=@Year"
                cmd.ExecuteNonQuery()
            End If

            ' Stock rows are deleted only in single-stock mode; otherwise StkTrans commits with no
            ' statements. Rows are matched by transtype 'Sales Bill' and the bill's ID.
            If IsSingleStkSystem = True Then
                StkCmd.Parameters.AddWithValue("@CompName", MyCompanyName)
                StkCmd.Parameters.AddWithValue("@Year", CurAcYear)
                StkCmd.CommandText = "DELETE FROM itemtrans WHERE compname=@CompName and compid=" & MyCompanyID & _
                                        " and year=@Year and transtype='Sales Bill' and transid=" & RentalBillID
                StkCmd.ExecuteNonQuery()
            End If

            ' Main and detail rows are kept but flagged iscancelled, matched by bill ID, the
            ' reference number in TextEdit26, company and year.
            cmd.CommandText = "UPDATE RentalMain SET iscancelled='True' WHERE  RentalBillID=" & RentalBillID & " and RentalBillRefNo=@RefNo and compid=" & MyCompanyID & " and year=@Year"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE RentalDetail SET iscancelled='True' WHERE  RentalBillID=" & RentalBillID & " and RentalBillRefNo=@RefNo and compid=" & MyCompanyID & " and year=@Year"
            cmd.ExecuteNonQuery()
        End If

        ' The accounting side commits first. If the stock commit then fails, the handler can only
        ' roll back the stock transaction.
        MyTrans.Commit()
        StkTrans.Commit()
        If IsPaid = False Then MsgBox("SALES BILL CANCELLED SUCCESSFULLY..!!")

        MyTrans = Nothing
        cmd = Nothing
        MyCning.Close()
        MyCning.Dispose()

        StkTrans = Nothing
        StkCmd = Nothing
        StkCon.Close()
        StkCon.Dispose()
        Exit Sub
DskErr:
        ' A transaction's Connection becomes Nothing once it is committed or rolled back, so these
        ' guards skip any transaction that has already finished. StkTrans is still Nothing if the
        ' error came before the stock transaction began.
        If MyTrans IsNot Nothing AndAlso MyTrans.Connection IsNot Nothing Then MyTrans.Rollback()
        If StkTrans IsNot Nothing AndAlso StkTrans.Connection IsNot Nothing Then StkTrans.Rollback()
        If MyCning IsNot Nothing Then MyCning.Dispose()
        If StkCon IsNot Nothing Then StkCon.Dispose()

        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same popup-on-focus behaviour as the agent-commission combo.
    ''' </summary>
    Private Sub ComboBoxEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.GotFocus
        ComboBoxEdit18.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab leaves the bank combo for ComboBoxEdit1.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen bank ledger's ItemData in BankID. A -1 index leaves BankID unchanged.
    ''' </summary>
    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        If ComboBoxEdit18.SelectedIndex < 0 Then Exit Sub
        Dim cbLi As LedList = Me.ComboBoxEdit18.Properties.Items.Item(ComboBoxEdit18.SelectedIndex)
        BankID = cbLi.ItemData
    End Sub

    ''' <summary>
    ''' When the whole date is selected, the selection is collapsed so the next keystroke does not
    ''' overwrite the entire value.
    ''' </summary>
    Private Sub DateEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        If DateEdit6.SelectionLength = DateEdit6.Text.Length Then
            DateEdit6.SelectionLength = 0
        End If

        ' Enter or Tab switches to the second tab page (index 1) and focuses TextEdit8.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            XtraTabControl1.SelectedTabPageIndex = 1
            TextEdit8.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit11.Validating
        If Trim(ComboBoxEdit11.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same selection collapse as DateEdit6. Enter or Tab moves on to DateEdit8.
    ''' </summary>
    Private Sub DateEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then
            DateEdit7.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit8.Focus()
        End If
    End Sub

    Private Sub DateEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit8.KeyDown
        If DateEdit8.SelectionLength = DateEdit8.Text.Length Then
            DateEdit8.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' On an empty grid, adds a first row with default values: old item ID 0, godown ID 0
            ' and an empty godown name. Column 0 takes the serial number, which is the current row
            ' index plus one.
            With DataGridView1
                If DataGridView1.RowCount = 0 Then
                    DataGridView1.Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                    DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                    .Item("godidcol", 0).Value = 0
                    .Item("godnamecol", 0).Value = ""
                End If
            End With
            ' Runs whether or not a row was added, so the cursor always lands on row 0, column 1.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        With ListBoxControl1
            ' Pre-fills the dialog with the selected entry's path. The chosen file is added as a
            ' new entry, so picking the same file again creates a duplicate.
            If .SelectedIndex >= 0 Then OpenFileDialog1.FileName = .Items(.SelectedIndex)
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then .Items.Add(OpenFileDialog1.FileName)
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab shows GroupControl5 and focuses SimpleButton1.
    ''' </summary>
    Private Sub ListBoxControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBoxControl1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit19.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The next field depends on ComboBoxEdit10's exact text. "PO Bill" goes to the checked
            ' combo, and "Direct Bill" shows PanelManPODC and focuses TextEdit10. Any other text
            ' leaves focus where it is.
            If ComboBoxEdit10.Text = "PO Bill" Then
                CheckedComboBoxEdit1.Focus()
            ElseIf ComboBoxEdit10.Text = "Direct Bill" Then
                PanelManPODC.Visible = True
                TextEdit10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves from TextEdit13 to DateEdit6.
    ''' </summary>
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit6.Focus()
        End If
    End Sub

    Private Sub TextEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit13.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit13.Text)
    End Sub

End Class
