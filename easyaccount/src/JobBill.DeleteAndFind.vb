' Finds, shows and deletes job work bills for the current company and accounting year, and fills
' the lists the bill form needs. The bill-number lookup (TextEdit26_KeyDown) is where data comes
' in: if a bill is found it sets modkey to 2 and stores JobBillID, TransRefNumber, CustomerID and
' WagesLedgerID in shared form fields, and fills the header, party address and both grids. The
' delete button reads those same fields, so a lookup must come before a delete. If the number is
' not found, modkey becomes 1 and the form stays ready for a new bill. Other helpers fill the job
' work ledger combo for the chosen voucher name, give the next Job Work Inward entry number, and
' list the customer names already billed.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the bill loaded by the lookup. It first checks the user's "RDelete" right, then asks
    ''' for a Yes/No confirmation, and only then opens a connection.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error from here on jumps to Err1, which rolls back whatever this handler has
        ' done so far.
        On Error GoTo Err1
        'CHECK HAVE RIGHT OR NOT

        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim Dresult As MsgBoxResult
        Dresult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        ' MsgBox returns a MsgBoxResult, but it is compared with DialogResult.No. This works
        ' because both enumerations give No the same value.
        If Dresult = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim ConnectionString As String
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As Data.SqlClient.SqlConnection
        Dim cmd As SqlCommand
        cn = New SqlConnection(ConnectionString)
        cn.Open()
        cmd = New SqlCommand
        cmd.Connection = cn
        Dim Trans As SqlClient.SqlTransaction
        ' All six statements share this one transaction. If a later statement fails, the rows
        ' removed by the earlier ones are restored by the rollback at Err1.
        Trans = cn.BeginTransaction
        cmd.Transaction = Trans
        ' The statements run only for a bill loaded through TextEdit26 (modkey 2). In any other
        ' mode the empty transaction is committed and the form is still reset below.
        If modkey = 2 Then
            cmd.Parameters.AddWithValue("@RefNo", TextEdit26.Text)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)

            ' The detail lines and the add/less lines are removed before the JobBillMain header
            ' row, which is deleted last.
            cmd.CommandText = "DELETE from JobBillDetail" & _
            " WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@RefNo and CustomerID=" & CustomerID & _
            " and compid=" & MyCompanyID & " and year=@Year"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from JobBillSub" & _
            " WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@RefNo" & _
            "  and compid=" & MyCompanyID & " and year=@Year"
            cmd.ExecuteNonQuery()

            ' Before the postings are deleted, every ledger they touch is flagged IsModified. The
            ' join needs the TransData rows, so this statement must run before the DELETE below.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True'" & _
            " FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID" & _
            " WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Job Work Inward') AND (TransData.EntryRefno = " & TransRefNumber & _
            ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year =@Year)"
            cmd.ExecuteNonQuery()

            ' Removes only the postings the bill generated (EntryDirectly False) for its entry
            ' number and the voucher name in ComboBoxEdit11. Entries typed in directly are kept.
            cmd.CommandText = "DELETE from transdata" & _
            " WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Job Work Inward'" & _
            " and vouchername=@VoucherName and  compid=" & MyCompanyID & _
            " and year=@Year"
            cmd.ExecuteNonQuery()

            ' Marks the customer's delivery challans billed under this JobBillID as not billed,
            ' with BillID '0', so they can go on another bill.
            cmd.CommandText = "Update joboutDCMain SET IsBilled = 'False', BillID='0'" & _
            " WHERE isbilled='True' and CustomerID=" & CustomerID & " and  compid=" & MyCompanyID & " and billid=" & JobBillID
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from JobBillMain" & _
            " WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@RefNo and CustomerID=" & CustomerID & _
            " and  compid=" & MyCompanyID & " and year=@Year"
            cmd.ExecuteNonQuery()
        End If
        ' With modkey other than 2 nothing was changed, so no success message is shown.
        Trans.Commit()
        If modkey = 2 Then MsgBox("Deleted Successfully..!!")
        Trans = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        ' After the delete, the connection is closed and the Click handler of ToolStripButton1 is
        ' run.
        ToolStripButton1.PerformClick()
        Exit Sub
Err1:
        ' Trans stays Nothing if the error came before BeginTransaction, for example while opening
        ' the connection. The test stops Rollback from being called on nothing.
        If Trans IsNot Nothing Then Trans.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Releases resources through ReleaseDC, disposes the form, then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ReleaseDC()
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Function FindSelDcs()

    End Function

    Private Function FindSelPOs()

    End Function

    Private Function LoadDCItems()

    End Function

    ''' <summary>
    ''' On Enter or Tab, a blank bill number shows a status message and a message box and keeps
    ''' focus here. Any other value is looked up as a bill reference in the current company and
    ''' year.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CUSTOMER BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type CUSTOMER BILL NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
            Else
                Dim ConnectionString As String
                ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                Using Con As New SqlConnection(ConnectionString)
                    Con.Open()
                    Dim Reader As SqlDataReader
                    Dim Cmd As SqlCommand
                    ' The bill reference and the year are sent as parameters, while the company id
                    ' is written into the SQL text.
                    Dim SqlSelect As String = "SELECT * FROM JobBillMain WHERE jobbillrefno=@RefNo and CompID =" & MyCompanyID & " and year=@Year"
                    Cmd = New SqlCommand(SqlSelect, Con)
                    Cmd.Parameters.AddWithValue("@RefNo", Trim(TextEdit26.Text))
                    Cmd.Parameters.AddWithValue("@Year", CurAcYear)
                    Reader = Cmd.ExecuteReader
                    ' A match switches the form into edit mode (modkey 2). DataLoad stays True
                    ' while the controls are filled and is set back to False after both grids are
                    ' loaded.
                    If Reader.HasRows Then
                        modkey = 2
                        Reader.Read()
                        DataLoad = True
                        With Reader
                            ' TransID, TransRefNumber and JobBillID are kept in form fields. The
                            ' delete handler uses JobBillID and TransRefNumber again later.
                            TransID = .Item("transid")
                            TransRefNumber = .Item("transrefno")
                            JobBillID = .Item("JobBillID")
                            ' The bill number and customer fields are disabled once a bill is
                            ' loaded, so the stored ids and the visible text stay matched.
                            TextEdit26.Enabled = False
                            TextEdit2.Enabled = False
                            ' The typed text, which was trimmed for the query, is replaced by the
                            ' stored JobBillRefNo. The detail queries below use this stored value.
                            TextEdit26.Text = .Item("JobBillRefNo")
                            LoadSelDCs()
                            DateEdit1.DateTime = Format(.Item("jobbillrefdate"), CSDateFormat)
                            TextEdit2.Text = .Item("CustomerName")
                            TextEdit2.Properties.ReadOnly = True
                            CustomerID = .Item("CustomerID")
                            LedgerID = .Item("ledgerid")
                            'load party details
                            Dim SelcmdX As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, Con)
                            Dim ReadX As SqlDataReader
                            ReadX = SelcmdX.ExecuteReader(CommandBehavior.CloseConnection)
                            If ReadX.HasRows Then
                                ReadX.Read()
                                TextEdit3.Text = ReadX.Item("street")
                                TextEdit4.Text = ReadX.Item("area")
                                TextEdit5.Text = ReadX.Item("place")
                                TextEdit6.Text = ReadX.Item("pincode")
                                DisType = ReadX.Item("distype")
                                PriceGrp = ReadX.Item("pricegroup")
                            End If
                            ComboBoxEdit8.Text = .Item("jobworkledger")
                            WagesLedgerID = .Item("jobworkledgerid")
                            ComboBoxEdit9.Text = .Item("creditcash")
                            ComboBoxEdit10.Text = .Item("billtype")
                            CheckedComboBoxEdit2.Text = .Item("dcnos")
                            CheckedComboBoxEdit2.Tag = .Item("dcnosid")
                            TextEdit13.Text = .Item("dcdate")
                            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                            TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                            TextEdit8.Text = .Item("transportname")
                            TextEdit9.Text = .Item("vehicleno")
                            TextEdit7.Text = .Item("receiptno")
                            ComboBoxEdit7.Text = .Item("freight")
                            TextEdit1.Text = .Item("packingdetails")
                        End With
                        'NOW LOAD DETAILS
                        DataGridView1.Rows.Clear()
                        ' i is an Integer, so it counts every item line.
                        Dim i As Integer = 0
                        ' Detail lines are read in slno order, so grid rows come out in their
                        ' saved sequence.
                        Dim SqlSelect2 As String = "SELECT * FROM JobBillDetail WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@RefNo and CompID =" & MyCompanyID & " and year=@Year order by slno"
                        Dim Cmd2 As New SqlCommand(SqlSelect2, Con)
                        Cmd2.Parameters.AddWithValue("@RefNo", TextEdit26.Text)
                        Cmd2.Parameters.AddWithValue("@Year", CurAcYear)
                        Dim Reader2 As SqlDataReader
                        Reader2 = Cmd2.ExecuteReader
                        If Reader2.HasRows Then
                            Do While Reader2.Read
                                With DataGridView1
                                    .Rows.Add()
                                    ' The serial number is the grid's RowCount read right after
                                    ' Add, not the stored slno.
                                    .Item("slnocol", i).Value = .RowCount
                                    .Item("itemcodecol", i).Value = Reader2.Item("itemcode")
                                    .Item("itemnamecol", i).Value = Reader2.Item("itemname")
                                    ' In the main unit the quantity uses the item's own decimal
                                    ' places: qty 2.5 with decplace 3 shows "2.500". In any other
                                    ' unit it is formatted with no decimals.
                                    If Reader2.Item("qtyunit") = Reader2.Item("mainunit") Then
                                        .Item("qtycol", i).Value = FormatNumber(Reader2.Item("qty"), Reader2.Item("decplace"))
                                    Else
                                        .Item("qtycol", i).Value = FormatNumber(Reader2.Item("qty"), 0)
                                    End If
                                    .Item("qtyunitcol", i).Value = Reader2.Item("qtyunit")
                                    .Item("pricecol", i).Value = Format(Reader2.Item("price"), CSGenDecNos)
                                    .Item("priceunitcol", i).Value = Reader2.Item("priceunit")
                                    .Item("amountcol", i).Value = Format(Reader2.Item("amount"), CSGenDecNos)
                                    .Item("itemidcol", i).Value = Reader2.Item("itemid")
                                    .Item("mainunitcol", i).Value = Reader2.Item("mainunit")
                                    .Item("innerunitcol", i).Value = Reader2.Item("innerunit")
                                    .Item("unittypecol", i).Value = Reader2.Item("unittype")
                                    .Item("decplacecol", i).Value = Reader2.Item("decplace")
                                    .Item("unitnoscol", i).Value = Reader2.Item("unitnos")
                                    .Item("purpercol", i).Value = Reader2.Item("purper")
                                    .Item("vatpercol", i).Value = Reader2.Item("vatper")
                                    .Item("dutytypecol", i).Value = Reader2.Item("dutytype")
                                    .Item("descriptioncol", i).Value = Reader2.Item("description")
                                    .Item("isdescselectedcol", i).Value = Reader2.Item("isdescselected")
                                    .Item("godidcol", i).Value = Reader2.Item("godid")
                                    .Item("godnamecol", i).Value = Reader2.Item("godname")
                                    ' The loaded item id is kept a second time in olditemidcol,
                                    ' apart from itemidcol.
                                    .Item("olditemidcol", i).Value = Reader2.Item("itemid")
                                    i = i + 1
                                End With
                            Loop
                            DataGridView1.CurrentCell = Nothing
                        End If

                        'NOW LOAD DETAILS
                        i = 0
                        DataGridView2.Rows.Clear()
                        Dim SqlSelect3 As String = "SELECT * FROM JobBillSub WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@RefNo and CompID =" & MyCompanyID & " and year=@Year order by slno"
                        Dim Cmd3 As New SqlCommand(SqlSelect3, Con)
                        Cmd3.Parameters.AddWithValue("@RefNo", TextEdit26.Text)
                        Cmd3.Parameters.AddWithValue("@Year", CurAcYear)
                        Dim Reader3 As SqlDataReader
                        Reader3 = Cmd3.ExecuteReader
                        If Reader3.HasRows Then
                            Do While Reader3.Read
                                With DataGridView2
                                    .Rows.Add()
                                    .Item("addlesscol", i).Value = Reader3.Item("addless")
                                    .Item("detailscol", i).Value = Reader3.Item("ledgername")
                                    ' The grid mask is put on the amount cell before its value, so
                                    ' the amount is shown with that format.
                                    .Item("amountcol1", i).Style.Format = CurBalance.GridMask(2)
                                    .Item("amountcol1", i).Value = Reader3.Item("amount")
                                    .Item("ledgeridcol1", i).Value = Reader3.Item("ledgerid")
                                    .Item("taxtypecol", i).Value = Reader3.Item("taxtype")
                                    .Item("taxpercol", i).Value = Reader3.Item("taxper")
                                    ' Each row's amount cell becomes current in turn, and the
                                    ' current cell is cleared once the loop ends.
                                    DataGridView2.CurrentCell = .Item("amountcol1", i)
                                    i = i + 1
                                End With
                            Loop
                            DataGridView2.CurrentCell = Nothing
                        End If

                        ' Aligns the subtotal label again, this time with a fixed left of 852 and
                        ' width 36 instead of the label's own position.
                        Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                        DataLoad = False
                        DateEdit1.Focus()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ' No bill has this number in the current year, so the form goes into
                        ' new-bill mode (modkey 1) and keeps the typed number.
                        modkey = 1
                        DateEdit1.Focus()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End If
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt on every focus so it follows the voucher name in ComboBoxEdit11. For a
    ''' loaded bill the ledger matching WagesLedgerID is selected, so SelectedIndexChanged keeps
    ''' that ledger's id.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        LoadLedgers()
        If JobBillID > 0 Then SelectLedger(ComboBoxEdit8, WagesLedgerID)
        ComboBoxEdit8.ShowPopup()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers of the Direct Incomes subgroup in the Job Work
    ''' Income group. They must belong to the company, have a LedgerMastYear row for the current
    ''' year, and be allowed by VTypeStru for the voucher name in ComboBoxEdit11.
    ''' </summary>
    Private Function LoadLedgers()

        Dim ConnectionString As String
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Using Con As New SqlConnection(ConnectionString)
            Con.Open()

            'Load Ledgers
            Dim SqlSelect As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.SubGroup IN ('Direct Incomes')) AND (GrpMast.GroupName IN ('Job Work Income')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ") AND (VTypeStru.IsSubGroup = 'False') AND (VTypeStru.VoucherName = @VoucherName) AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim Cmd = New SqlCommand(SqlSelect, Con)
            Cmd.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
            Cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim Reader As SqlDataReader
            Reader = Cmd.ExecuteReader
            ' The items are cleared before the rows are checked, so a voucher name with no
            ' matching ledgers leaves an empty list, not the previous one.
            ComboBoxEdit8.Properties.Items.Clear()
            If Reader.HasRows Then
                Do While Reader.Read
                    With ComboBoxEdit8
                        ' Each item is a LedList holding the ledger name with its id.
                        ' SelectedIndexChanged reads the id back through ItemData.
                        .Properties.Items.Add(New LedList(Reader.Item("ledgername"), Reader.Item("ledgerid")))
                    End With
                Loop
            End If
        End Using
    End Function

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit9.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing in the list is selected. In that case WagesLedgerID
        ' keeps its current value.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim _LedList As LedList = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
        WagesLedgerID = _LedList.ItemData()
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves on to the bill type only if IsCashLedgerFound succeeds. Otherwise
            ' the user is told to create a cash ledger, and focus stays here.
            If Not IsCashLedgerFound() Then
                MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
            ComboBoxEdit10.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation on a blank bill number keeps focus in TextEdit26 until a number is
    ''' typed.
    ''' </summary>
    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        If Trim(TextEdit26.Text) = "" Then
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Gives the next Job Work Inward entry number: the highest entryrefno for the company and year
    ''' plus one. For example, 41 gives 42, and no entries give 1. If an exception is caught, the
    ''' message is shown and the function returns 0, because nothing was assigned.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Try
            Dim ConnectionString As String
            ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using Con As New SqlConnection(ConnectionString)
                Con.Open()
                Dim SqlSelect As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Job Work Inward' and compid=" & Val(MyCompanyID) & " and year=@Year order by entryrefno DESC"
                Dim Cmd As New SqlCommand(SqlSelect, Con)
                Cmd.Parameters.AddWithValue("@Year", CurAcYear)
                Using Reader As SqlDataReader = Cmd.ExecuteReader
                    If Reader.HasRows Then
                        Reader.Read()
                        LoadJournalNo = Reader.Item("entryrefno") + 1
                    Else
                        LoadJournalNo = 1
                    End If
                End Using
                Con.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

#Region " GRN JOB WORK DETAILS "

    ''' <summary>
    ''' Lists, without repeats, the customer names of job bills saved in the current year and
    ''' company.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        'Customer Names
        Try
            Dim ConnectionString As String
            ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using Con As New SqlConnection(ConnectionString)
            Con.Open()
            Dim SqlSelect As String = "SELECT CustomerName FROM JobBillMain WHERE year=@Year and compid=" & MyCompanyID & " group by CustomerName"
            Dim Cmd As New SqlCommand(SqlSelect, Con)
            Cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim Reader As SqlDataReader
            Reader = Cmd.ExecuteReader
            ' Both combos are cleared only when at least one name is found, so with no bills the
            ' earlier items remain.
            If Reader.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While Reader.Read
                    ComboBoxEdit2.Properties.Items.Add(Reader.Item("CustomerName"))
                Loop
            End If
            Reader.Close()
            End Using
        Catch ex As Exception
            ' The message shows the error description first and then the number, the reverse of
            ' the delete handler's order.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

#End Region


End Class
