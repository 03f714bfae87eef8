Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class SubInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the loaded DC after a rights check and a confirmation. Main-database and
    ''' stock-database work each run in their own transaction on separate connections, and the main
    ''' one is committed first. Any runtime error jumps to ErrHand1.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo ErrHand1

        ' The right is looked up by this form's Name together with the "RDelete" key, so renaming
        ' the form changes which permission row applies.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights  for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim Msg As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Msg = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The main database connection string is read from the MyConnectionString app setting, the
        ' same key the lookup and list routines use.
        Dim [ConSt] As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Dim Cnn As New SqlConnection([ConSt])
        Cnn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cnn
        Dim sqltrans As SqlTransaction
        sqltrans = Cnn.BeginTransaction
        Cmd.Transaction = sqltrans

        ' Stock movements live in a separate database reached through GeneralSetting.StockConStr.
        ' It gets its own connection and transaction, so the two commits are independent of each
        ' other.
        Dim StkCnn As New SqlConnection(GeneralSetting.StockConStr)
        StkCnn.Open()
        Dim StkCmd As New SqlCommand
        StkCmd.Connection = StkCnn
        Dim StkSqlTrans As SqlTransaction
        StkSqlTrans = StkCnn.BeginTransaction
        StkCmd.Transaction = StkSqlTrans

        ' IsBilled is filled from the isbilled column when a DC is loaded by its number. A billed
        ' DC is left untouched, but both transactions are still committed, with nothing done in
        ' them.
        If IsBilled = False Then
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
            Cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' Line rows are removed before the header row. Both deletes match the same five keys
            ' (subdcid, dcrefno, dcno, company, year), so only this DC's rows are affected.
            Cmd.CommandText = "DELETE from subindcsub WHERE subdcid=" & SubInDCID & " and dcrefno=@dcrefno and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "DELETE from subindcmain WHERE subdcid=" & SubInDCID & " and dcrefno=@dcrefno and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
            Cmd.ExecuteNonQuery()
            'ItemTrans
            If IsSingleStkSystem Then
                ' Stock rows are matched by company name, company id, year, the fixed transtype
                ' 'SubIn DC' and transid equal to the DC's subdcid. They are deleted only when the
                ' single-stock setting is on.
                StkCmd.Parameters.Clear()
                StkCmd.Parameters.AddWithValue("@compname", MyCompanyName)
                StkCmd.Parameters.AddWithValue("@year", CurAcYear)
                StkCmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='SubIn DC' and transid=" & SubInDCID
                StkCmd.ExecuteNonQuery()
            End If
        Else
            MsgBox("This SUB ORDER INWARD DC Already Used in SUB ORDER BILL..! Not able to MODIFY/DELETE..!!", MsgBoxStyle.Information, "DC ALREADY USED..!!")
        End If
        ' Commits happen in this order whether or not anything was deleted, so each transaction
        ' ends before its connection is closed.
        sqltrans.Commit()
        StkSqlTrans.Commit()
        ' The success message is skipped for a billed DC because the refusal message has already
        ' been shown.
        If IsBilled = False Then MsgBox("Deleted Successfully..!!")
        sqltrans = Nothing
        Cmd = Nothing
        Cnn.Close()
        Cnn.Dispose()
        StkSqlTrans = Nothing
        StkCmd = Nothing
        StkCnn.Close()
        StkCnn.Dispose()
        ' Clicking the New button resets the form, the same action the New DC menu item triggers.
        ToolStripButton1.PerformClick()
        Exit Sub
ErrHand1:
        ' Any error rolls back whichever transactions are still open and closes the connections, so
        ' neither database keeps a partial delete.
        If sqltrans IsNot Nothing AndAlso sqltrans.Connection IsNot Nothing Then sqltrans.Rollback()
        ' SqlTransaction.Connection becomes Nothing once a transaction is committed or rolled
        ' back. This check therefore skips any transaction that has already finished, and the
        ' Nothing check covers errors raised before BeginTransaction ran.
        If StkSqlTrans IsNot Nothing AndAlso StkSqlTrans.Connection IsNot Nothing Then StkSqlTrans.Rollback()
        If Cnn IsNot Nothing Then Cnn.Dispose()
        If StkCnn IsNot Nothing Then StkCnn.Dispose()
        ' The error number and text are shown to the user, and the form stays open.
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closing the form disposes it directly and then calls MemoryManagement.FlushMemory, the
        ' same sequence the confirmed Escape key uses.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub NewDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDCMenuItem.Click
        ' Each menu item forwards to a toolbar button or control, so menu and toolbar share one
        ' code path.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ViewDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDCMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDCMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindDCMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab in the DC number box either rejects an empty number or looks the number up. If
    ''' a record is found, its header and lines are loaded for editing. If not, focus just moves on
    ''' so a new DC can be typed.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!"
                ' Timer1 is switched on together with the status message, and the found and
                ' not-found branches switch it off again and hide the label.
                Timer1.Enabled = True
                MsgBox("Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!", MsgBoxStyle.Information, "DC NUMBER..?!")
                TextEdit7.Focus()
                Exit Sub
            End If
            ' A read-only number box means a DC is already loaded. Enter then only advances focus
            ' and does not query and reload the same record.
            If TextEdit7.Properties.ReadOnly = True Then
                DateEdit2.Focus()
                Exit Sub
            End If
            Dim [ConSt] As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
            Using Cnn As New SqlConnection([ConSt])
                Cnn.Open()
                ' The lookup is limited to the current ContractorID and LedgerID, so the same DC
                ' number under another contractor or ledger is not found. Both values must be set
                ' before this runs.
                Dim SqlStr As String = "SELECT * FROM subindcmain WHERE dcno=@dcno and contractorid=" & ContractorID & " and ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and year=@year"
                Dim Cmd As New SqlCommand(SqlStr, Cnn)
                Cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                Cmd.Parameters.AddWithValue("@year", CurAcYear)
                Dim MainDataReader As SqlDataReader
                MainDataReader = Cmd.ExecuteReader
                If MainDataReader.HasRows = True Then
                    MainDataReader.Read()
                    With MainDataReader
                        Label3.Text = .Item("dcrefno")
                        ' SubInDCNumber and SubInDCID hold the loaded DC's reference number and
                        ' id, and the delete handler keys on them.
                        SubInDCNumber = .Item("dcrefno")
                        SubInDCID = .Item("subdcid")
                        DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                        TextEdit2.Text = .Item("contractorname")
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                        LedgerID = .Item("ledgerid")
                        ContractorID = .Item("contractorid")
                        TextEdit7.Text = .Item("dcno")
                        DateEdit2.DateTime = .Item("dcdate")
                        TextEdit8.Text = .Item("transportname")
                        TextEdit9.Text = .Item("vehicleno")
                        TextEdit24.Text = .Item("receiptno")
                        ComboBoxEdit5.Text = .Item("freight")
                        TextEdit25.Text = .Item("packingdetails")
                        TextEdit10.Text = .Item("remarks")
                        TextEdit11.Text = .Item("dcby")
                        ' IsBilled decides whether the delete handler may remove this DC.
                        IsBilled = .Item("isbilled")
                        ' Locking the DC number and contractor name keeps the identity of a loaded
                        ' DC fixed while it is edited.
                        TextEdit7.Properties.ReadOnly = True
                        TextEdit2.Properties.ReadOnly = True
                    End With
                    ' DataLoad stays True while the grid is refilled from the database and is set
                    ' back to False once all lines are in.
                    DataLoad = True

                    'SubIn Commodity Grid
                    DataGridView1.Rows.Clear()
                    Dim SubReader As SqlDataReader
                    ' Lines are read in slno order for the same five keys the delete uses, so the
                    ' grid shows them in their stored sequence.
                    SqlStr = "SELECT * FROM subindcsub WHERE subdcid=" & SubInDCID & " and dcrefno=@dcrefno and dcno=@dcno and CompID =" & MyCompanyID & " and year=@year order by slno"
                    Dim SubCmd As New SqlCommand(SqlStr, Cnn)
                    SubCmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
                    SubCmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                    SubCmd.Parameters.AddWithValue("@year", CurAcYear)
                    SubReader = SubCmd.ExecuteReader
                    If SubReader.HasRows = True Then
                        ' i starts at 0 after the grid is cleared, so it always points at the row
                        ' just added by Rows.Add.
                        Dim i As Integer
                        While SubReader.Read
                            With DataGridView1
                                .Rows.Add()
                                ' The serial number is the row count right after adding. The first
                                ' line gets 1, the second 2, and so on.
                                .Item("slnocol", i).Value = .RowCount
                                .Item("ordernocol", i).Value = SubReader.Item("orderno")
                                .Item("orderidcol", i).Value = SubReader.Item("orderid")
                                .Item("itemcodecol", i).Value = SubReader.Item("itemcode")
                                .Item("itemnamecol", i).Value = SubReader.Item("itemname")
                                ' The quantity shows the item's decimal places only when it is in
                                ' the main unit. For example, qty 12 with decimal 2 shows as 12.00
                                ' in the main unit but as 12 in any other unit. Damage quantity
                                ' follows the same rule.
                                If SubReader.Item("qtyunit") = SubReader.Item("mainunit") Then
                                    .Item("qtycol", i).Value = FormatNumber(SubReader.Item("qty"), SubReader.Item("decimal"))
                                Else
                                    .Item("qtycol", i).Value = FormatNumber(SubReader.Item("qty"), 0)
                                End If
                                .Item("qtyunitcol", i).Value = SubReader.Item("qtyunit")
                                If SubReader.Item("damageunit") = SubReader.Item("mainunit") Then
                                    .Item("damageqtycol", i).Value = FormatNumber(SubReader.Item("damageqty"), SubReader.Item("decimal"))
                                Else
                                    .Item("damageqtycol", i).Value = FormatNumber(SubReader.Item("damageqty"), 0)
                                End If
                                .Item("damageunitcol", i).Value = SubReader.Item("damageunit")
                                .Item("itemidcol", i).Value = SubReader.Item("itemid")
                                .Item("mainunitcol", i).Value = SubReader.Item("mainunit")
                                .Item("innerunitcol", i).Value = SubReader.Item("innerunit")
                                .Item("unittypecol", i).Value = SubReader.Item("unittype")
                                .Item("decplacecol", i).Value = SubReader.Item("decimal")
                                .Item("unitnoscol", i).Value = SubReader.Item("unitnos")
                                .Item("descriptioncol", i).Value = SubReader.Item("description")
                                .Item("isdescselectedcol", i).Value = SubReader.Item("isdescselected")
                                .Item("godidcol", i).Value = SubReader.Item("godid")
                                .Item("godnamecol", i).Value = SubReader.Item("godname")
                                ' olditemidcol keeps the item id the line was loaded with, while
                                ' rows started by hand get 0. Later code can then tell stored
                                ' lines from new ones.
                                .Item("olditemidcol", i).Value = SubReader.Item("itemid")
                                i = i + 1
                            End With
                        End While
                        ' Clearing the current cell leaves no grid cell selected after loading, so
                        ' focus can go to the date box.
                        DataGridView1.CurrentCell = Nothing
                    End If
                    DataLoad = False
                    DateEdit2.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    DateEdit2.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus along a fixed chain: DC number, DC date, transport, vehicle,
    ''' freight, receipt, packing details, then the grid.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is passed through TCase with the box's current text, and the
        ' returned character replaces it. The vehicle, receipt and packing boxes do the same.
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If

    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit25.Focus()
        End If
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        ' On leaving packing details, an empty grid first gets one row, with olditemid 0 and
        ' serial 1. The cursor then always lands on the order-number cell of the first row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .RowCount = 0 Then
                    .Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                    .Item("slnocol", 0).Value = .CurrentRow.Index + 1
                End If
                .CurrentCell = .Item("ordernocol", 0)
            End With
        End If
    End Sub

    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit25.Text)
    End Sub

    Private Sub TextEdit7_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        ' Cancelling validation on an empty DC number keeps focus in the box, so the header cannot
        ' be left without a number.
        If Trim(TextEdit7.Text) = "" Then
            e.Cancel = True
            TextEdit7.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Hiding GroupControl5 returns the user to the reference date box.
        GroupControl5.Visible = False
        DateEdit1.Focus()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Enter passes through unchanged. Tab becomes Keys.None, so the form does no focus
        ' movement of its own and the KeyDown handlers above control the order. Escape asks before
        ' disposing the form.
        If keyData = Keys.Enter Then
        ElseIf keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Msg As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Msg = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' If the whole date text is selected, the selection is collapsed so the next keystroke
        ' edits the date instead of replacing all of it.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit8.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit24.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' These combo boxes open their drop-down lists as soon as they receive focus, so a value
        ' can be picked without clicking.
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' The find button toggles GroupControl7. On opening, the panel is placed at the form's
    ''' top-left at a fixed 906 by 465 size and its list is loaded. On closing, focus goes back to
    ''' the reference date.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(906, 465)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fills the find grid with this company's DCs for the current year dated between DateEdit5 and
    ''' DateEdit6, both inclusive, newest first. The left join adds the sub bill number and date
    ''' when the DC's BillID matches a bill.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim [ConSt] As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Dim DCDbAmt, PurBillDbAmt As Decimal
        DCDbAmt = 0
        PurBillDbAmt = 0
        Dim i As Integer = 0
        Using Cnn As New SqlConnection([ConSt])
            Cnn.Open()
            Dim Cmd As SqlCommand
            Dim Sqlstr As String
            Dim Reader As SqlDataReader
            Sqlstr = "SELECT SubInDCMain.DCNo, SubInDCMain.DCDate, SubInDCMain.ContractorName, SubInDCMain.Isbilled, SubBillMain.SubBillno, SubBillMain.Subbilldate, SubInDCMain.billid FROM SubInDCMain LEFT OUTER JOIN SubBillMain ON SubInDCMain.BillID = SubBillMain.SubBillID WHERE SubInDCMain.compid=" & MyCompanyID & " and SubInDCMain.year=@year and SubInDCMain.dcdate>=@fromdate and SubInDCMain.dcdate<=@todate order by SubInDCMain.dcdate DESC"
            Cmd = New SqlCommand(Sqlstr, Cnn)
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' Dates are passed as month/day/year text, so the server converts them back to dates
            ' for the comparison.
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit6.DateTime, "MM/dd/yyyy"))
            ' CloseConnection closes the connection together with the reader, and the Using block
            ' disposes it in either case.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Reader
                If Reader.HasRows = True Then
                    While Reader.Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("dcdatecol", i).Value = Format(Reader.Item("dcdate"), CSDateFormat)
                            .Item("dcnocol", i).Value = Reader.Item("dcno")
                            .Item("supnamecol", i).Value = Reader.Item("contractorname")
                            .Item("isdcusedcol", i).Value = Reader.Item("isbilled")
                            ' DCs with no matching bill return DBNull for the bill columns, and
                            ' those cells are set to an empty string.
                            If IsDBNull(Reader.Item("subbillno")) = False Then
                                .Item("purbillnocol", i).Value = Reader.Item("subbillno")
                            Else
                                .Item("purbillnocol", i).Value = ""
                            End If
                            If IsDBNull(Reader.Item("subbilldate")) = False Then
                                .Item("purbilldatecol", i).Value = Format(Reader.Item("subbilldate"), CSDateFormat)
                            Else
                                .Item("purbilldatecol", i).Value = ""
                            End If
                            ' The DC's stored billid is placed in purdcidcol alongside the visible
                            ' columns.
                            .Item("purdcidcol", i).Value = Reader.Item("billid")
                            i = i + 1
                        End With
                    End While
                End If
            End With
            ' Focus moves to the list so it can be used from the keyboard straight away.
            DataGridView3.Focus()
        End Using
    End Sub
End Class
