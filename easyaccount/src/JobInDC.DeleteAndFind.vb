' Deletes, looks up, navigates and prints job inward delivery challans on this form. Delete
' removes the challan's sub lines and main row in a transaction on the accounts connection and,
' when IsSingleStkSystem is set, its 'SubIn DC' stock rows in a second transaction on the stock
' connection; RollbackAndClose undoes both on error. Typing a DC number into TextEdit7 finds the
' main row, fills the header controls and loads the sub lines into DataGridView1. KeyDown handlers
' move focus field to field on Enter or Tab. The find panel lists challan lines for a date range
' in DataGridView3, which PrintLedgerBook turns into paged fixed-width text.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class JobInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the loaded challan. The user must hold the "RDelete" right and answer Yes; otherwise
    ''' nothing is opened or changed.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' From here, any runtime error jumps to ProcError. If it happens before the stock
        ' connection is created, conStk and tnStk are still Nothing, and RollbackAndClose skips
        ' them.
        On Error GoTo ProcError
        If HaveRight(Me.Name, "RDelete") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        Dim Ans As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Ans = vbNo Then Exit Sub


        Dim conAcc As SqlConnection
        Dim conStk As SqlConnection
        Dim cmdAcc As SqlCommand
        Dim cmdStk As SqlCommand
        Dim tnAcc As SqlTransaction
        Dim tnStk As SqlTransaction

        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        conAcc = New SqlConnection(constr)
        conAcc.Open()
        cmdAcc = New SqlCommand()
        cmdAcc.Connection = conAcc
        tnAcc = conAcc.BeginTransaction
        cmdAcc.Transaction = tnAcc

        conStk = New SqlConnection(StockConStr)
        conStk.Open()
        cmdStk = New SqlCommand()
        cmdStk.Connection = conStk
        tnStk = conStk.BeginTransaction
        cmdStk.Transaction = tnStk

        ' All five values must match, so a row is removed only when the ID, the reference number
        ' in Label3, the trimmed DC number, the company and the year all agree. A mismatch deletes
        ' nothing and raises no error.
        cmdAcc.Parameters.AddWithValue("@JobInDCID", JobInDCID)
        cmdAcc.Parameters.AddWithValue("@dcrefno", Label3.Text)
        cmdAcc.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
        cmdAcc.Parameters.AddWithValue("@compid", MyCompanyID)
        cmdAcc.Parameters.AddWithValue("@year", CurAcYear)
        ' Sub lines are deleted before the main row, both under the same transaction.
        cmdAcc.CommandText = "DELETE from JobInDCSub WHERE JobInDCID=@JobInDCID and dcrefno=@dcrefno and dcno=@dcno and compid=@compid and year=@year"
        cmdAcc.ExecuteNonQuery()
        cmdAcc.CommandText = "DELETE from JobInDCMain WHERE JobInDCID=@JobInDCID and dcrefno=@dcrefno and dcno=@dcno and compid=@compid and year=@year"
        cmdAcc.ExecuteNonQuery()

        ' Without the single-stock flag the stock transaction is still opened and committed, but
        ' no command runs on it.
        If IsSingleStkSystem = True Then
            cmdStk.Parameters.AddWithValue("@compname", MyCompanyName)
            cmdStk.Parameters.AddWithValue("@compid", MyCompanyID)
            cmdStk.Parameters.AddWithValue("@year", CurAcYear)
            cmdStk.Parameters.AddWithValue("@transid", JobInDCID)
            cmdStk.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='SubIn DC' and transid=@transid"
            cmdStk.ExecuteNonQuery()
        End If

        ' Commits happen only after every delete has succeeded. Accounts commits first, then
        ' stock.
        tnAcc.Commit()
        tnStk.Commit()

        MsgBox("Deleted Successfully..!!")

        tnAcc = Nothing
        cmdAcc = Nothing
        conAcc.Close()
        conAcc.Dispose()

        tnStk = Nothing
        cmdStk = Nothing
        conStk.Close()
        conStk.Dispose()

        ' Runs the same handler as the New DC menu item, to reset the form after the delete.
        ToolStripButton1.PerformClick()
        Exit Sub
ProcError:
        ' Both transactions and connections are passed here whether or not they were ever opened.
        RollbackAndClose(tnAcc, conAcc)
        RollbackAndClose(tnStk, conStk)
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rolls back a transaction and disposes its connection. A SqlTransaction's Connection becomes
    ''' Nothing once it is committed or rolled back, so the check skips transactions that are
    ''' already finished. Any exception from Rollback is swallowed so the connection is still
    ''' disposed.
    ''' </summary>
    Private Sub RollbackAndClose(ByVal tn As SqlTransaction, ByVal con As SqlConnection)
        Try
            If tn IsNot Nothing AndAlso tn.Connection IsNot Nothing Then tn.Rollback()
        Catch ex As Exception
        End Try
        If con IsNot Nothing Then con.Dispose()
    End Sub

    ''' <summary>
    ''' Closing the form disposes it and then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub NewDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDCMenuItem.Click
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
    ''' On Enter or Tab, an empty DC number shows a message in the status label and a message box,
    ''' and keeps focus here. A read-only field means a challan is already loaded, so focus just
    ''' moves on. Otherwise the DC number is looked up. With no match the typed values stay and
    ''' focus moves to DateEdit2, as for a new entry.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SUB ORDER FINISHED INWARD DELIVERY CHALLAN NO..!!", MsgBoxStyle.Information, "DC NUMBER..?!")
                TextEdit7.Focus()
                Exit Sub
            End If
            If TextEdit7.Properties.ReadOnly = True Then
                DateEdit2.Focus()
                Exit Sub
            End If
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con As SqlConnection = New SqlConnection(constr) : con.Open()
                Dim str, strSub As String
                ' The lookup also filters on the current CustomerID and LedgerID, so the same DC
                ' number under another customer or ledger is not found.
                str = "SELECT * FROM JobInDCMain WHERE dcno=@dcno and CustomerID=@CustomerID and ledgerid=@ledgerid and CompID =@compid and year=@year"
                Dim cmd As SqlCommand = New SqlCommand(str, con)
                cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
                cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()

                If reader.HasRows = True Then

                    ' Only the first matching row is read.
                    reader.Read()
                    With reader

                        ' The reference number goes to Label3, which the sub-line query and the
                        ' delete use as @dcrefno.
                        Label3.Text = !dcrefno : JobInDCNumber = !dcrefno
                        JobInDCID = !JobInDCID
                        DateEdit1.DateTime = Format(!dcrefdate, CSDateFormat)
                        TextEdit2.Text = !Customername
                        TextEdit3.Text = !street
                        TextEdit4.Text = !area
                        TextEdit5.Text = !place
                        TextEdit6.Text = !pincode
                        ' LedgerID and CustomerID are overwritten with the stored values.
                        LedgerID = !ledgerid
                        CustomerID = !CustomerID
                        TextEdit7.Text = !dcno
                        DateEdit2.DateTime = !dcdate
                        TextEdit8.Text = !transportname
                        TextEdit9.Text = !vehicleno
                        TextEdit24.Text = !receiptno
                        ComboBoxEdit5.Text = !freight
                        TextEdit25.Text = !packingdetails
                        TextEdit10.Text = !remarks
                        TextEdit11.Text = !dcby
                        ' Locking TextEdit7 makes later Enter presses skip the lookup. TextEdit2
                        ' is also locked, so the customer name can't be changed on a loaded
                        ' challan.
                        TextEdit7.Properties.ReadOnly = True
                        TextEdit2.Properties.ReadOnly = True
                    End With
                    ' The grid is cleared first so no lines from an earlier challan remain.
                    ' DataLoad stays True until every line is added.
                    DataLoad = True : DataGridView1.Rows.Clear()
                    ' Lines are matched on the values just loaded and read in slno order.
                    strSub = "SELECT * FROM JobInDCSub WHERE JobInDCID=@JobInDCID and dcrefno=@dcrefno and dcno=@dcno and CompID =@compid and year=@year order by slno"
                    Dim cmdSub As SqlCommand = New SqlCommand(strSub, con)
                    cmdSub.Parameters.AddWithValue("@JobInDCID", JobInDCID)
                    cmdSub.Parameters.AddWithValue("@dcrefno", Label3.Text)
                    cmdSub.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                    cmdSub.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmdSub.Parameters.AddWithValue("@year", CurAcYear)
                    Dim readerSub As SqlDataReader
                    readerSub = cmdSub.ExecuteReader()
                    If readerSub.HasRows = True Then
                        ' cc is an Integer, so it counts every line.
                        Dim cc As Integer = 0
                        While (readerSub.Read())
                            DataGridView1.Rows.Add()
                            ' The serial number is the grid's row count right after the add. When
                            ' the grid has no extra new-row placeholder, the first line gets 1,
                            ' the second 2, and so on.
                            DataGridView1.Item("slnocol", cc).Value = DataGridView1.RowCount
                            DataGridView1.Item("itemcodecol", cc).Value = readerSub!itemcode
                            DataGridView1.Item("itemnamecol", cc).Value = readerSub!itemname
                            ' The quantity keeps the stored decimal places only when it is in the
                            ' main unit; otherwise it shows no decimals. For example, qty 2.75
                            ' with Decimal 3 shows "2.750" when the units match, and "3" when they
                            ' differ.
                            If readerSub!qtyunit = readerSub!mainunit Then
                                DataGridView1.Item("qtycol", cc).Value = FormatNumber(readerSub!qty, readerSub!Decimal, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                DataGridView1.Item("qtycol", cc).Value = FormatNumber(readerSub!qty, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            DataGridView1.Item("qtyunitcol", cc).Value = readerSub!qtyunit
                            DataGridView1.Item("itemidcol", cc).Value = readerSub!itemid
                            DataGridView1.Item("mainunitcol", cc).Value = readerSub!mainunit
                            DataGridView1.Item("innerunitcol", cc).Value = readerSub!InnerUnit
                            DataGridView1.Item("unittypecol", cc).Value = readerSub!unittype
                            DataGridView1.Item("decplacecol", cc).Value = readerSub!Decimal
                            DataGridView1.Item("unitnoscol", cc).Value = readerSub!unitnos
                            DataGridView1.Item("descriptioncol", cc).Value = readerSub!Description
                            DataGridView1.Item("isdescselectedcol", cc).Value = readerSub!isdescselected
                            DataGridView1.Item("godidcol", cc).Value = readerSub!GodID
                            DataGridView1.Item("godnamecol", cc).Value = readerSub!GodName
                            ' The loaded item ID is kept in a second column, next to the itemidcol
                            ' value that can change.
                            DataGridView1.Item("olditemidcol", cc).Value = readerSub!itemid
                            cc += 1
                        End While
                        ' Clears the current cell so no line is selected after loading.
                        DataGridView1.CurrentCell = Nothing
                    End If
                    DataLoad = False
                    DateEdit2.Focus()
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                Else
                    DateEdit2.Focus()
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                End If
            End Using
        End If
    End Sub

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is replaced by TCase's result for that character and the field's
        ' current text. The same pattern is used for TextEdit9, TextEdit24 and TextEdit25.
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

    ''' <summary>
    ''' Enter or Tab moves into the item grid. If the grid is empty, a first row is created with
    ''' serial 1 (the current row index plus one), godown ID 0, a blank godown name and old item ID
    ''' 0. The cursor then goes to the item code cell of row 0.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .RowCount = 0 Then
                    .Rows.Add()
                    .Item("slnocol", 0).Value = .CurrentRow.Index + 1
                    .Item("godidcol", 0).Value = 0
                    .Item("godnamecol", 0).Value = ""
                    .Item("olditemidcol", 0).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", 0)
            End With
        End If
    End Sub

    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit25.Text)
    End Sub

    ''' <summary>
    ''' Cancelling validation while the DC number is blank keeps focus in TextEdit7.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Trim(TextEdit7.Text) = "" Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl5.Visible = False : DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before the base class sees it, so the form's own Tab navigation
    ''' does nothing. The KeyDown handlers move focus instead. Escape asks for confirmation and then
    ''' disposes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Ans As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Ans = vbYes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' If the whole date text is selected, the selection is cleared, so the next key doesn't
        ' replace the entire date.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit8.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Opens the drop-down list as soon as the combo gets focus, as the two other combo handlers
    ''' below also do.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit24.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub


    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' Toggles the find panel. Showing it sets a fixed size at the form's top-left and reloads the
    ''' list; hiding it returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(775, 467)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills DataGridView3 with one row per challan line, from the join of main and sub tables.
    ''' Rows are filtered by company, year and an inclusive date range taken from DateEdit5 and
    ''' DateEdit6, and sorted newest first.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim SlNo As Integer = 0 : Dim constr As String

        Dim StockValTotal As Decimal = 0 : Dim StockQtyTotal As Decimal = 0
        constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As SqlConnection = New SqlConnection(constr) : con.Open()
            Dim str As String = "SELECT jobindcmain.dcrefno, JobInDCMain.DCNo, JobInDCMain.DCDate, JobInDCMain.CustomerName, JobInDCSub.ItemCode, JobInDCSub.ItemName, JobInDcSub.Qty, JobInDCMain.JobInDCID, jobindcsub.mainunit, jobindcsub.qtyunit, jobindcsub.decimal FROM JobInDCMain INNER JOIN JobInDCSub ON JobInDCMain.JobInDCId = JobInDCSub.JobInDCId WHERE JobInDCMain.compid=@compid and JobInDCMain.year=@year and JobInDCMain.dcdate>=@fromdate and JobInDCMain.dcdate<=@todate order by JobInDCMain.dcdate DESC"
            Dim cmd As SqlCommand = New SqlCommand(str, con)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' Dates are sent as month/day/year strings, so the server converts them from that text
            ' form.
            cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@todate", Format(DateEdit6.DateTime, "MM/dd/yyyy"))
            ' CloseConnection closes the connection when the reader closes; the Using block
            ' disposes it in any case.
            Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If reader.HasRows = True Then
                    Do While .Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("dcdatecol", SlNo).Value = Format(reader!dcdate, CSDateFormat)
                            .Item("dcnocol", SlNo).Value = reader!dcno
                            .Item("supnamecol", SlNo).Value = reader!Customername
                            .Item("itemcodecol2", SlNo).Value = reader!itemcode
                            .Item("itemnamecol2", SlNo).Value = reader!itemname
                            ' Same quantity rule as in the challan grid: stored decimals only when
                            ' the quantity unit equals the main unit.
                            If reader!qtyunit = reader!mainunit Then
                                .Item("qtycol2", SlNo).Value = FormatNumber(reader!qty, reader!Decimal, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                .Item("qtycol2", SlNo).Value = FormatNumber(reader!qty, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            ' The challan ID and reference number are stored on each row alongside
                            ' the visible columns.
                            .Item("jobindcidcol", SlNo).Value = reader!jobindcid
                            .Item("dcrefnocol", SlNo).Value = reader!dcrefno
                            SlNo = SlNo + 1
                        End With
                    Loop
                End If
            End With
            DataGridView3.Focus()
        End Using

    End Sub

    ''' <summary>
    ''' Builds a paged text listing of DataGridView3. On Error Resume Next lets a bad cell or failed
    ''' call continue with the next statement. The page count is based on RowCount − 1 rows at 47
    ''' per page: RowCount 95 gives 94 rows, which divide evenly into 2 pages, while RowCount 96
    ''' gives 95 rows, so 2 + 1 = 3 pages. RowCount 1 gives 0 pages, which is raised to 1.
    ''' </summary>
    Private Sub PrintLedgerBook()
        On Error Resume Next
        ' The two totals stay at zero and are passed to every footer.
        Dim LineTo As Integer : Dim NowTotDR As Decimal = 0.0
        Dim NowTotCR As Decimal = 0.0
        Dim CPage As Integer = 0 : Dim TextString As String = "" : LineTo = 47
        If (DataGridView3.RowCount - 1) Mod LineTo = 0 Then
            CPage = CType(DataGridView3.RowCount - 1, Integer) \ LineTo
        Else
            CPage = CType(DataGridView3.RowCount - 1, Integer) \ LineTo + 1
        End If
        Dim cnt As Integer = 0
        If CPage = 0 Then CPage = 1
        For p As Integer = 1 To CPage
            TextString = TextString + DayBookHeader(p)
            With DataGridView3
                ' The loop runs i from 0 to 46, so a page takes up to 47 rows. Columns 0 to 5 are
                ' padded to widths 11, 8, 30, 8, 10 and 12.
                For i As Integer = 0 To LineTo - 1
                    ' A non-blank cell is trimmed and passed to the three-argument FT with the
                    ' column width. A blank cell calls the one-argument FT with the same width
                    ' instead.
                    If Trim(.Item(0, cnt).Value) <> "" Then TextString += FT(1, Trim(.Item(0, cnt).Value), 11) Else TextString += FT(11)
                    If Trim(.Item(1, cnt).Value) <> "" Then TextString += FT(1, Trim(.Item(1, cnt).Value), 8) Else TextString += FT(8)
                    If Trim(.Item(2, cnt).Value) <> "" Then TextString += FT(1, Trim(.Item(2, cnt).Value), 30) Else TextString += FT(30)
                    If Trim(.Item(3, cnt).Value) <> "" Then TextString += FT(1, Trim(.Item(3, cnt).Value), 8) Else TextString += FT(8)
                    If Trim(.Item(4, cnt).Value) <> "" Then TextString += FT(1, Trim(.Item(4, cnt).Value), 10) Else TextString += FT(10)
                    If Trim(.Item(5, cnt).Value) <> "" Then TextString += FT(1, Trim(.Item(5, cnt).Value), 12) Else TextString += FT(12)
                    TextString = TextString + vbNewLine
                    ' At the last grid row, cnt stops advancing and the page ends early.
                    If cnt = .RowCount - 1 Then
                        Exit For
                    Else
                        cnt += 1
                    End If
                Next i
            End With
            ' Only the last page gets the footer called with True.
            If p = CPage Then
                TextString = TextString + DayBookFooter(True, NowTotDR, NowTotCR)
            Else
                TextString = TextString + DayBookFooter(False, NowTotDR, NowTotCR)
            End If
        Next p
        TextBox1.Text = TextString
        ' The first call only shows the text in the preview panel. A call while the panel is
        ' visible writes LBText.txt in the temp folder, replacing any earlier file, and sends it to the printer
        ' with the cmd "print" command in a hidden window.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            ' Clears any error left from earlier steps under Resume Next, so the check below
            ' reports only a failure writing the file. On failure, the method stops before
            ' starting the print process.
            Err.Clear()
            Dim file As StreamWriter
            file = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            file.WriteLine(TextBox1.Text)
            file.Close()
            If Err.Number <> 0 Then
                MsgBox(Err.Number & " - " & Err.Description)
                Exit Sub
            End If
            ' The print process is started and not waited on, so its exit status is never checked.
            Dim proc = New System.Diagnostics.Process()
            proc.StartInfo.FileName = "cmd.exe"
            proc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            proc.StartInfo.UseShellExecute = False
            proc.StartInfo.ErrorDialog = False
            proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            proc.Start()
        End If
    End Sub

End Class
