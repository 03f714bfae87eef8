' Drives the delete, lookup, listing and text-report side of a supplier claim receive form. The
' delete handler runs five SQL statements in one transaction. First it releases the claimSubmitSub
' rows tied to ReceiveID. Then it flags and removes the Service and Payment TransData rows, and
' last it deletes the claimReceive row. The supplier combo fills from claimReceive, the ref-number
' combo fills for the chosen supplier, and a numeric selection calls DataReload. ToolStripButton4
' shows a date-filtered list in DataGridView3, which PrintLedgerBook pages into TextBox1 using
' DayBookHeader and DayBookFooter, and ToolStripButton9 saves that text to disk.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading

Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs the "RDelete" right and a Yes confirmation before it opens a connection. Because of On
    ''' Error GoTo, any failure after that jumps to the line label, which rolls back and shows Err.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo line
        Dim ConnectionString As String
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim MSg As MsgBoxResult
        MSg = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If MSg = MsgBoxResult.No Then
            Exit Sub
        End If
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim mycon As New SqlConnection(ConnectionString)
        mycon.Open()
        Dim myCmd As New SqlCommand
        myCmd.Connection = mycon
        Dim tr As SqlTransaction
        ' All statements share this transaction, so the receipt, its ledger postings and the
        ' released claim rows are removed together or not at all.
        tr = mycon.BeginTransaction
        myCmd.Transaction = tr
        ' When ReceiveID is 0 or less, nothing runs: the empty transaction is committed, no
        ' message appears, and ToolStripButton1 is still clicked.
        If Me.ReceiveID > 0 Then
            ' The three parameters are added once and reused as CommandText changes below. A
            ' Nothing ExRefNo or CurAcYear is sent as an empty string.
            myCmd.Parameters.AddWithValue("@RefNo", If(ExRefNo, ""))
            myCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myCmd.Parameters.AddWithValue("@ReceiveRefNo", Label3.Text)

            ''ClaimSubmit
            myCmd.CommandText = "UPDATE ClaimSubmitSub SET returnid='0', isreturn='False' WHERE isreturn='True' and returnid=" & ReceiveID & " and compid=" & MyCompanyID
            myCmd.ExecuteNonQuery()


            ''''''''''''''''' FOR SERVICE '''''''''''''''''''''''
            myCmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @RefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') and (TransData.VoucherName = 'Service') AND (TransData.EntryRefno = " & ExEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year =@Year)"
            myCmd.ExecuteNonQuery()

            ' Only rows posted from the form (entrydirectly False) under ExEntryRefNumber with
            ' Service voucher name and type are removed.
            myCmd.CommandText = "DELETE from transdata WHERE refno=@RefNo and entrydirectly='False' and entryrefno=" & ExEntryRefNumber & " and vouchername='Service' and vouchertype='Service' and compid=" & MyCompanyID & " and year=@Year"
            myCmd.ExecuteNonQuery()


            ' Same flag-then-delete pair as above, for the Payment postings keyed by
            ' ExReceiptEntryRefNumber.
            myCmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @RefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Payment') and (TransData.VoucherName = 'Payment') AND (TransData.EntryRefno = " & ExReceiptEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year =@Year)"
            myCmd.ExecuteNonQuery()

            myCmd.CommandText = "DELETE from transdata WHERE refno=@RefNo and entrydirectly='False' and entryrefno=" & ExReceiptEntryRefNumber & " and vouchername='Payment' and vouchertype='Payment' and compid=" & MyCompanyID & " and year=@Year"
            myCmd.ExecuteNonQuery()


            ' The receipt header is deleted last. It is matched by ReceiveID, the ref number in
            ' Label3, company and year.
            myCmd.CommandText = "DELETE claimReceive WHERE ReceiveID=" & ReceiveID & " and ReceiveRefNo=@ReceiveRefNo and compid=" & MyCompanyID & " and year=@Year"
            myCmd.ExecuteNonQuery()


        End If
        tr.Commit()
        If Me.ReceiveID > 0 Then MsgBox("Deleted Successfully..!!")
        ' Clearing tr here means an error in the lines below, such as inside the ToolStripButton1
        ' handler, reaches the label without trying to roll back an already committed transaction.
        tr = Nothing
        myCmd = Nothing
        mycon.Close()
        mycon.Dispose()
        ' Runs the same handler that NewEntryToolStripMenuItem triggers.
        ToolStripButton1.PerformClick()
        Exit Sub
line:
        ' tr is still Nothing when the failure happens before BeginTransaction, so the rollback is
        ' skipped in that case.
        If tr IsNot Nothing Then tr.Rollback()
        If mycon IsNot Nothing Then mycon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Closes the form by disposing it, then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Loads distinct supplier names for the current year and company. Both combos are cleared only
    ''' when rows come back, so an empty result leaves the old items in place.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(ConnectionString)
            Dim command As SqlCommand
            Dim RE As SqlDataReader
            conn.Open()
            command = New SqlCommand("SELECT suppliername FROM claimReceive WHERE year=@Year and compid=" & MyCompanyID & " group by suppliername", conn)
            command.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            RE = command.ExecuteReader
            If RE.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                ' The ref-number list is cleared because it depends on the supplier chosen here.
                ComboBoxEdit3.Properties.Items.Clear()
                While RE.Read
                    ComboBoxEdit2.Properties.Items.Add(RE!suppliername)

                End While
            End If
            ' The reader is closed here, and the connection is closed by the Using block.
            RE.Close()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing until a supplier is chosen. Otherwise it lists that supplier's distinct
    ''' ReceiveRefNo values for the year and company.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(ConnectionString)
            Dim command As SqlCommand
            Dim RE As SqlDataReader
            conn.Open()
            command = New SqlCommand("SELECT ReceiveRefNo FROM claimReceive WHERE suppliername=@SupplierName and year=@Year and compid=" & MyCompanyID & " group by ReceiveRefNo", conn)
            command.Parameters.AddWithValue("@SupplierName", ComboBoxEdit2.Text)
            command.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            RE = command.ExecuteReader
            If RE.HasRows Then
                ' Cleared only when rows exist, as in the supplier list.
                ComboBoxEdit3.Properties.Items.Clear()

                While RE.Read
                    ComboBoxEdit3.Properties.Items.Add(RE!ReceiveRefNo)
                End While
            End If
            RE.Close()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the popup on focus lets the user pick from the list without clicking.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Only a numeric ReceiveRefNo from the list loads a receipt.
        Dim SelRefno As Integer
        If Integer.TryParse(Me.ComboBoxEdit3.Text, SelRefno) Then Call Me.DataReload(SelRefno, 0)
        ' Focus moves to DateEdit1 whether or not a receipt was loaded.
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus along the chain TextEdit8 → TextEdit9 → TextEdit7 → ComboBoxEdit7 →
    ''' TextEdit1 → TextEdit10.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit10.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to the date field.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub
    ''' <summary>
    ''' Tab is turned into Keys.None before the base handling, so the form's built-in Tab navigation
    ''' is skipped and the KeyDown handlers set the order instead. Escape asks for confirmation, and
    ''' Yes disposes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then ''if we press Tab
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim MSg As MsgBoxResult
            MSg = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MSg = MsgBoxResult.Yes Then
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

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit9.Focus()
        End If
    End Sub
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit7.Focus()
        End If
    End Sub
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit7.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for that character and the
    ''' current text. TextEdit7, TextEdit9 and TextEdit1 get the same treatment.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit7.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Reuses the ToolStripButton1 handler.
    ''' </summary>
    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Toggles the list panel. Showing it sizes it to 915×586 at the top-left corner and reloads
    ''' the grid, and hiding it returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 586)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides the report preview panel that PrintLedgerBook opens.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub
    ''' <summary>
    ''' Fills DataGridView3 with receipts dated between DateEdit4 and DateEdit5, both ends included,
    ''' newest first. The join on ReturnID gives one grid row per returned item, so a receipt with
    ''' three items appears three times.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()

        Dim SNo As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Sqlconn As New SqlConnection(MyConnectionString)
            Sqlconn.Open()
            Dim sqlread As SqlDataReader
            ' The dates go in as MM/dd/yyyy literals, while the year goes in as a parameter.
            Dim sqlcomd As New SqlCommand("SELECT ClaimReceive.date, ClaimReceive.ReceiveRefno, ClaimReceive.suppliername, ClaimReceive.ReceiveID, claimsubmitsub.itemname, claimsubmitsub.description FROM ClaimReceive INNER JOIN claimSubmitsub ON ClaimReceive.ReceiveID=claimsubmitsub.ReturnID WHERE ClaimReceive.date>='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and ClaimReceive.date<='" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "' and ClaimReceive.year=@Year and ClaimReceive.compid=" & MyCompanyID & " ORDER BY ClaimReceive.date DESC", Sqlconn)
            sqlcomd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            ' CloseConnection ties the connection to the reader, and the Using block disposes it
            ' as well.
            sqlread = sqlcomd.ExecuteReader(CommandBehavior.CloseConnection)
            With sqlread
                If .HasRows Then

                    While sqlread.Read
                        With DataGridView3
                            ' SNo is the index of the row just added. Because the grid was cleared
                            ' first, the first row is 0.
                            .Rows.Add()
                            .Item("datecol", SNo).Value = Format(sqlread.Item("date"), CSDateFormat)
                            .Item("BillNoCol", SNo).Value = sqlread.Item("ReceiveRefno")
                            .Item("BillNameCol", SNo).Value = sqlread.Item("suppliername")
                            .Item("materialnamecol", SNo).Value = sqlread.Item("itemname")
                            .Item("descriptionCol1", SNo).Value = sqlread.Item("description")
                            ' billidcol keeps the ReceiveID of each row.
                            .Item("billidcol", SNo).Value = sqlread.Item("ReceiveID")
                            SNo = SNo + 1
                        End With
                    End While
                End If
            End With
            DataGridView3.Focus()

        End Using
    End Sub

    ''' <summary>
    ''' Saves the report text from TextBox1. The default name is the form name followed by today's
    ''' date as day, month and four-digit year. The Finally block closes the writer, which also
    ''' flushes it, even when Write throws.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim myStream As StreamWriter = Nothing
        Dim path As String = ""

        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    path = .FileName
                    myStream = New StreamWriter(.FileName)

                    myStream.Write(Me.TextBox1.Text)
                End If
            End With
        Catch err As Exception
            MessageBox.Show(err.Message)
        Finally
            If myStream IsNot Nothing Then
                myStream.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Pages DataGridView3 at K = 47 lines per page. RowCount − 1 rows set the page count. For
    ''' example, RowCount 95 gives 94 rows, and 94 Mod 47 = 0 gives 2 pages. RowCount 96 gives 95
    ''' rows: 95 \ 47 = 2, plus 1 makes 3 pages. RowCount 1 gives 0 pages, which is raised to 1.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim TDrTotal, TCrTotal As Decimal
        Dim ll As Integer = 0
        TDrTotal = 0
        TCrTotal = 0
        Dim SalesReport As String = ""
        Dim K As Integer = 47
        Dim PgLimit As Integer = 0
        If (DataGridView3.RowCount - 1) Mod K = 0 Then
            PgLimit = ((DataGridView3.RowCount - 1) \ K)
        Else
            PgLimit = ((DataGridView3.RowCount - 1) \ K) + 1
        End If
        ll = 0
        If PgLimit = 0 Then PgLimit = 1
        ' ll runs on across pages rather than restarting. The inner loop stops early once ll
        ' reaches the last row index.
        For page As Integer = 1 To PgLimit
            SalesReport = SalesReport & DayBookHeader(page)
            With DataGridView3
                For counter As Integer = 0 To K - 1
                    ' Five cells per line with widths 11, 10, 28, 15 and 15, which sum to 79. A
                    ' cell that is blank after Trim passes only its width to FT.
                    If Trim(CStr(.Item(0, ll).Value)) <> "" Then
                        SalesReport = SalesReport & FT(1, Trim(CStr(.Item(0, ll).Value)), 11)
                    Else
                        SalesReport = SalesReport & FT(11)
                    End If
                    If Trim(CStr(.Item(1, ll).Value)) <> "" Then
                        SalesReport = SalesReport & FT(2, Trim(CStr(.Item(1, ll).Value)), 10)
                    Else
                        SalesReport = SalesReport & FT(10)
                    End If
                    If Trim(CStr(.Item(2, ll).Value)) <> "" Then
                        SalesReport = SalesReport & FT(1, Trim(CStr(.Item(2, ll).Value)), 28)
                    Else
                        SalesReport = SalesReport & FT(28)
                    End If
                    If Trim(CStr(.Item(3, ll).Value)) <> "" Then
                        SalesReport = SalesReport & FT(3, Format(.Item(3, ll).Value, CSGenDecNos), 15)
                        ' Columns 3 and 4 are summed as Decimal into running totals that are never
                        ' reset per page. Each page footer therefore shows the cumulative amount
                        ' up to that page.
                        TDrTotal = TDrTotal + CDec(.Item(3, ll).Value)
                    Else
                        SalesReport = SalesReport & FT(15)
                    End If
                    If Trim(CStr(.Item(4, ll).Value)) <> "" Then
                        SalesReport = SalesReport & FT(3, Format(.Item(4, ll).Value, CSGenDecNos), 15)
                        TCrTotal = TCrTotal + CDec(.Item(4, ll).Value)
                    Else
                        SalesReport = SalesReport & FT(15)
                    End If
                    SalesReport = SalesReport & vbCrLf
                    If ll = .RowCount - 1 Then Exit For
                    ll = ll + 1
                Next
            End With
            ' Only the last page gets the "Total..." footer, and earlier pages get "Carried
            ' down...".
            If page = PgLimit Then
                SalesReport = SalesReport & DayBookFooter(True, TDrTotal, TCrTotal)
            Else
                SalesReport = SalesReport & DayBookFooter(False, TDrTotal, TCrTotal)
            End If
        Next
        Me.TextBox1.Text = SalesReport
        ' The first call only opens the preview panel. A call made while the preview is visible
        ' writes the same text to LBText.txt in the temp folder and passes that file to the cmd print command.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim File As StreamWriter
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            File = New StreamWriter(PrintFile)
            File.WriteLine(Me.TextBox1.Text)
            File.Close()

            ' The print runs in a hidden cmd window with no error dialog. It is not waited on, so
            ' the method returns right after Start.
            Dim P As New Process()
            P.StartInfo.FileName = "cmd.exe"
            P.StartInfo.Arguments = "/c print """ & PrintFile & """"
            P.StartInfo.UseShellExecute = False
            P.StartInfo.ErrorDialog = False
            P.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            P.Start()
        End If
    End Sub
    ''' <summary>
    ''' Builds an 80-column page header: the company name wrapped in control characters, the
    ''' address, the title line with the date range and page number, and the column headings between
    ''' dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim DayBookHeading, Companyheading, PgNoHeader As String
        DayBookHeading = ""
        Companyheading = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DayBookHeading = DayBookHeading & vbCrLf
        DayBookHeading = DayBookHeading & FT(2, Companyheading, 80) & vbCrLf
        DayBookHeading = DayBookHeading & FT(2, CurBalance.GetCompanyAddress, 80) & vbCrLf
        DayBookHeading = DayBookHeading & vbCrLf
        Dim TitleStr As String = "SUPPLIER CLAIM RECEIVE Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        PgNoHeader = "Page No : " & PgNumber

        ' The page number is right-aligned by padding the gap with spaces. A 60-character title
        ' and "Page No : 3" (11 characters) leave 80 − 71 = 9 spaces. The text is wrapped in ESC
        ' "E" and ESC "F".
        DayBookHeading = DayBookHeading & Chr(27) & "E" & TitleStr & CurBalance.Replicate(" ", 80 - (TitleStr.Length + PgNoHeader.Length)) & PgNoHeader & Chr(27) & "F" & vbCrLf
        DayBookHeading = DayBookHeading & CurBalance.Replicate("-", 80) & vbCrLf
        DayBookHeading = DayBookHeading & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 4) & "BILL NO" & CurBalance.Replicate(" ", 12) & "DETAILS" & CurBalance.Replicate(" ", 16) & "SUB TOTAL" & CurBalance.Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        DayBookHeading = DayBookHeading & CurBalance.Replicate("-", 80) & vbCrLf
        Return DayBookHeading
    End Function
    ''' <summary>
    ''' Ends each page with rules around the running totals. Last pages use "=" rules and start
    ''' "Total..." 38 spaces in, and other pages use "-" rules and start "Carried down..." 31 spaces
    ''' in.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim DayBookFtr As String = ""
        If IsLastPage = False Then
            DayBookFtr = DayBookFtr & CurBalance.Replicate("-", 80) & vbCrLf
            DayBookFtr = DayBookFtr & CurBalance.Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFtr = DayBookFtr & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            DayBookFtr = DayBookFtr & CurBalance.Replicate("=", 80) & vbCrLf
            DayBookFtr = DayBookFtr & CurBalance.Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFtr = DayBookFtr & CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return DayBookFtr
    End Function
End Class
