' Removes the current purchase order, with its detail, sub and main rows, inside one transaction,
' and handles closing the form, keyboard movement between three text fields and Escape-to-exit.
' FindTaxLedger adds up tax for the rows of DataGridView1 that match the current row's duty type
' and rate. It then either refreshes matching tax rows in DataGridView2 or inserts a new row from
' a Duties & Taxes ledger. A toggled panel lists orders for a date range in DataGridView3, with a
' totals row at the end. PrintLedgerBook turns that grid into paged fixed-width text, which is
' previewed first and printed on a later call. The methods share PurchaseOrderID, MyCompanyID,
' CurAcYear and the three grids.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the user's rights before asking for confirmation. When PurchaseOrderID is zero or
    ''' less, it still opens and commits an empty transaction and then clicks ToolStripButton1, but
    ''' shows no success message.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        ' Any failure, including a failed Open before Tr2 is assigned, jumps to L0, which is why
        ' L0 tests Tr2 for Nothing.
        On Error GoTo L0
        If HaveRight(Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Return
        End If

        Dim res As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If res = MsgBoxResult.No Then Return
        Dim strConStringdel As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Cn2 As New SqlConnection(strConStringdel), Cmd2 As SqlCommand
        Cn2.Open() : Cmd2 = New SqlCommand : Cmd2.Connection = Cn2
        Dim Tr2 As SqlTransaction = Cn2.BeginTransaction()
        Cmd2.Transaction = Tr2
        If PurchaseOrderID > 0 Then
            ' The order number is the only value sent as a parameter. The ID, company and year are
            ' concatenated into the text. The one parameter stays on Cmd2 while its CommandText is
            ' swapped for each of the three deletes.
            Cmd2.Parameters.AddWithValue("@orderno", TextEdit1.Text)
            ' Detail and sub rows are removed before the main row, all in one transaction, so
            ' either the whole order goes or, through the rollback at L0, none of it.
            Cmd2.CommandText = "DELETE from purorderdetail WHERE purordid=" & PurchaseOrderID & " and purorderno=@orderno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'" : Cmd2.ExecuteNonQuery()
            Cmd2.CommandText = "DELETE from purordersub WHERE purordid=" & PurchaseOrderID & " and purorderno=@orderno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'" : Cmd2.ExecuteNonQuery()
            Cmd2.CommandText = "DELETE from purordermain WHERE purordid=" & PurchaseOrderID & " and purorderno=@orderno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'" : Cmd2.ExecuteNonQuery()
        End If
        ' The commit comes before the connection is closed. The ID check repeats so that the
        ' message appears only when rows were targeted.
        Tr2.Commit() : Tr2 = Nothing : Cmd2 = Nothing : Cn2.Close() : Cn2.Dispose()
        If PurchaseOrderID > 0 Then MsgBox("Deleted Successfully..!!", MsgBoxStyle.OkOnly)
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' Undoes any partial delete if the transaction had begun, frees the connection, then
        ' reports the error number and description.
        If Tr2 IsNot Nothing Then Tr2.Rollback()
        If Cn2 IsNot Nothing Then Cn2.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Me.Dispose() : FlushMemory()
    End Sub


    ''' <summary>
    ''' Enter or Tab moves focus from TextEdit7 to TextEdit8, then to TextEdit9. ProcessDialogKey
    ''' passes Tab on as Keys.None, so the form's own tab order does not take over.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit8.Focus()
        End If
    End Sub
    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        ' The typed character is replaced by whatever TCase returns for that key and the field's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit7.Text)
    End Sub
    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit9.Text)
    End Sub
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit9.Focus()
        End If
    End Sub
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit8.Text)
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation and, on Yes, disposes the form. Either way the key, like every
    ''' other key, still goes to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If (keyData = Keys.Tab) Then
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            Dim res As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = MsgBoxResult.Yes Then
                Me.Dispose() : FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Always returns Nothing and is called only for its effect on DataGridView2. DataGridView1
    ''' must have a current row.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim act As String, SatValue As Decimal, Found As Boolean = True
        Dim TaxValTot As Decimal : TaxValTot = 0 : Dim i As Integer = 0
        act = DataGridView1("dutytypecol", DataGridView1.CurrentRow.Index).Value
        SatValue = DataGridView1("vatpercol", DataGridView1.CurrentRow.Index).Value
        ' A rate of zero or less means no tax, so neither grid is touched.
        If SatValue <= 0 Then Return Nothing
        'First Calculate Total Tax Amount
        With DataGridView1
            ' Example: two rows of the same duty type at 5% with amounts 200 and 300 give
            ' 200/100*5 + 300/100*5 = 10 + 15, so TaxValTot is 25.
            For i = 0 To .RowCount - 1
                If .Item("dutytypecol", i).Value = act AndAlso .Item("vatpercol", i).Value = SatValue Then
                    TaxValTot = TaxValTot + (.Item("amountcol", i).Value / 100 * .Item("vatpercol", i).Value)
                End If
            Next
        End With
        'First Search in Datagridview2 - If Entry Exist..then easy
        With DataGridView2
            ' Every tax row whose type and rate match is re-read from its ledger for the current
            ' year and company. A match clears Found, so no new row is inserted below.
            For i = 0 To .RowCount - 1
                If .Item("taxtypecol", i).Value = act AndAlso .Item("taxpercol", i).Value = SatValue Then
                    Dim strConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using Cn As New SqlConnection(strConString)
                        Dim Sql As String
                        Cn.Open()
                        Sql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year='" & CurAcYear & "' and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =" & MyCompanyID
                        Dim Cmd As New SqlCommand(Sql, Cn)
                        Cmd.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol1", i).Value)
                        Cmd.Parameters.AddWithValue("@ledgername", "" & .Item("Detailscol", i).Value)
                        Dim DR As SqlDataReader
                        DR = Cmd.ExecuteReader
                        If DR.HasRows = True Then
                            DR.Read()
                            ' Ledgers not flagged as duty or tax leave the row's amount as it was.
                            If DR.Item("isdutytax") = True Then
                                ' "Till Previous Row" applies the rate to GetPreRowAmtTotal(i).
                                ' For example, 1000 at 5% gives 50. Any other method copies the
                                ' grid-wide TaxValTot instead.
                                If DR.Item("calcmethod") = "Till Previous Row" Then
                                    .Item("amountcol1", i).Value = GetPreRowAmtTotal(i) / 100 * DataGridView2("taxpercol", i).Value
                                Else
                                    .Item("amountcol1", i).Value = Format(TaxValTot, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    Found = False
                End If
            Next
        End With
        ' No matching tax row exists yet, so an active Duties & Taxes ledger that is not a
        ' sales-tax ledger is looked up by type and rate.
        If Found = True Then
            Dim strConString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using Cn As New SqlConnection(strConString)
                Cn.Open()
                Dim Sql As String
                ' Ordered by name so that, when several ledgers fit, the alphabetically first one
                ' is used.
                Sql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & MyCompanyID & " AND LedgerMast.DTIsSalesTax ='False' AND LedgerMast.DutyTaxType = @act AND LedgerMast.DTTax = @dttax ORDER BY LedgerMast.LedgerName"
                Dim cmd As New SqlCommand(Sql, Cn)
                cmd.Parameters.AddWithValue("@act", If(act, ""))
                cmd.Parameters.AddWithValue("@dttax", SatValue)
                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader
                If dr.HasRows = True Then
                    ' The new tax row goes in at index 0. CurrentCell is then cleared so that no
                    ' cell stays in edit focus.
                    dr.Read() : DataGridView2.Rows.Insert(0, 1)
                    With DataGridView2
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = dr.Item("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TaxValTot, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = dr.Item("ledgerid")
                        .Item("taxpercol", 0).Value = SatValue
                        .Item("taxtypecol", 0).Value = act
                        .CurrentCell = Nothing
                    End With
                Else
                    ' With no ledger for this type and rate, the user is told to create one and
                    ' DataGridView2 is left unchanged.
                    MsgBox("Duty Tax Ledger for " & act & " " & Format(SatValue, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & act & " " & Format(SatValue, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Shows the order-list panel at a fixed size and position, reloading it every time it opens.
    ''' Hiding the panel returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True : GroupControl7.Size = New Size(914, 582) : GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False : Me.DateEdit1.Focus()
        End If
    End Sub
    Private Sub LoadGroupData()
        Me.DataGridView3.Rows.Clear()
        Dim GrandSubTotal As Decimal = 0, GrandBillTotal As Decimal = 0, I As Integer = 0
        Dim strConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Cn As New SqlConnection(strConString)
            Cn.Open()
            Dim Cmd As SqlCommand
            ' Dates are written into the SQL text as MM/dd/yyyy, whatever CSDateFormat is used for
            ' display.
            Cmd = New SqlCommand("SELECT orderdate, purorderno, suppliername, subtotal, purorderamount, purordid FROM purOrderMain WHERE orderdate>='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "' and orderdate<='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and year='" & CurAcYear & "' and compid=" & MyCompanyID & " ORDER BY orderdate DESC", Cn)
            ' CloseConnection ties the connection's closing to the reader. The Using block also
            ' disposes the connection.
            Dim DR As SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With DR
                If DR.HasRows = True Then
                    While DR.Read
                        With Me.DataGridView3
                            .Rows.Add()
                            .Item("datecol", I).Value = Format(DR.Item("orderdate"), CSDateFormat)
                            .Item("BillNoCol", I).Value = DR.Item("purorderno")
                            .Item("BillNameCol", I).Value = DR.Item("suppliername")
                            ' The totals add the raw database values, not the formatted cell text.
                            .Item("subtotalcol", I).Value = Format(DR.Item("subtotal"), CSGenDecNos) : GrandSubTotal = GrandSubTotal + DR.Item("subtotal")
                            .Item("billamountcol", I).Value = Format(DR.Item("purorderamount"), CSGenDecNos) : GrandBillTotal = GrandBillTotal + DR.Item("purorderamount")
                            .Item("billidcol", I).Value = DR.Item("purordid")
                            I = I + 1
                        End With
                    End While
                End If
            End With
            ' The totals row is always added, even when no orders match, in which case both totals
            ' show zero. PrintLedgerBook relies on it being the last row.
            With Me.DataGridView3
                .Rows.Add()
                .Item("BillNameCol", I).Value = "Total..."
                .Item("subtotalcol", I).Style.BackColor = Color.Yellow
                .Item("billamountcol", I).Style.BackColor = Color.Yellow
                .Item("billnamecol", I).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", I).Value = Format(GrandSubTotal, CSGenDecNos)
                .Item("billamountcol", I).Value = Format(GrandBillTotal, CSGenDecNos)
            End With
            Me.DataGridView3.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Lays out 47 grid rows per page, leaving out the final totals row. Example: 95 grid rows hold
    ''' 94 orders, and 94 Mod 47 = 0 gives 2 pages. 96 rows hold 95 orders, which gives 95 \ 47 + 1
    ''' = 3 pages. A grid holding only the totals row gives 0 pages.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim MastRowCount, LoopCount As Integer, I, J As Integer, i1 As String, DrTot, CrTot As Decimal : DrTot = 0 : CrTot = 0
        Dim PagesCount As Integer = 0
        i1 = "" : MastRowCount = 47
        If (DataGridView3.RowCount - 1) Mod MastRowCount = 0 Then
            PagesCount = (DataGridView3.RowCount - 1) \ MastRowCount
        Else
            PagesCount = (DataGridView3.RowCount - 1) \ MastRowCount + 1
        End If
        ' J runs across all pages, so each page carries on from where the previous page stopped.
        J = 0
        For LoopCount = 1 To PagesCount
            i1 = i1 & DayBookHeader(LoopCount)
            With Me.DataGridView3
                For I = 0 To MastRowCount - 1
                    If Trim(.Item(0, J).Value) <> "" Then
                        i1 = i1 & FT(1, Trim(.Item(0, J).Value), 11)
                    Else
                        i1 = i1 & FT(11)
                    End If
                    If Trim(.Item(1, J).Value) <> "" Then
                        i1 = i1 & FT(2, Trim(.Item(1, J).Value), 10)
                    Else
                        i1 = i1 & FT(10)
                    End If
                    If Trim(.Item(2, J).Value) <> "" Then
                        i1 = i1 & FT(1, Trim(.Item(2, J).Value), 29)
                    Else
                        i1 = i1 & FT(29)
                    End If
                    If Trim(.Item(3, J).Value) <> "" Then
                        ' DrTot and CrTot sum the sub total and bill amount columns and are never
                        ' reset. Each "Carried down" footer therefore shows the running total up
                        ' to that page.
                        i1 = i1 & FT(3, Format(.Item(3, J).Value, CSGenDecNos), 15) : DrTot = DrTot + .Item(3, J).Value
                    Else
                        i1 = i1 & FT(15)
                    End If
                    If Trim(.Item(4, J).Value) <> "" Then
                        i1 = i1 & FT(3, Format(.Item(4, J).Value, CSGenDecNos), 15) : CrTot = CrTot + .Item(4, J).Value
                    Else
                        i1 = i1 & FT(15)
                    End If
                    i1 = i1 & vbCrLf
                    ' Stopping at RowCount - 2, the last order row, keeps the totals row out of
                    ' the body. On the last page this also ends the row loop early.
                    If J = .RowCount - 2 Then Exit For
                    J = J + 1
                Next
            End With
            ' Only the last page gets the "Total..." footer. Every earlier page gets "Carried
            ' down...".
            If LoopCount = PagesCount Then
                i1 = i1 & DayBookFooter(True, DrTot, CrTot)
            Else
                i1 = i1 & DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = i1
        ' The first call only shows the text in the preview panel. A call made while the panel is
        ' visible writes the text to LBText.txt in the temp folder and runs cmd's print command on
        ' it in a hidden window.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            Dim swOut As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            swOut.WriteLine(TextBox1.Text) : swOut.Close()
            Dim MyProcess As New Process()
            MyProcess.StartInfo.FileName = "cmd.exe"
            MyProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            MyProcess.StartInfo.UseShellExecute = False
            MyProcess.StartInfo.ErrorDialog = False
            MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            MyProcess.Start()
        End If
    End Sub
    ''' <summary>
    ''' Builds a page heading: company name and address, the DateEdit3 to DateEdit4 range, the page
    ''' number and column titles, with control characters around the name and title line.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        DayBookHeader = ""
        Dim tmps As String, i As String, tmps1 As String
        tmps1 = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DayBookHeader = DayBookHeader & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, tmps1, 80) & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, GetCompanyAddress, 80) & vbCrLf
        DayBookHeader = DayBookHeader & vbCrLf
        tmps = "PURCHASE ORDER Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        i = "Page No : " & PgNumber
        ' Spaces pad the title and page label to 80 characters. Example: a 60-character title and
        ' "Page No : 3" (11 characters) leave 9 spaces.
        DayBookHeader = DayBookHeader & Chr(27) & Chr(69) & tmps & Replicate(" ", 80 - (tmps.Length + i.Length)) & i & Chr(27) & Chr(70) & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
        DayBookHeader = DayBookHeader & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
    End Function
    ''' <summary>
    ''' Adds a rule line, the label and the two running totals, then another rule line. The last
    ''' page uses "=" rules and "Total..."; earlier pages use "-" rules and "Carried down...".
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If IsLastPage = False Then
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
        Else
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
        End If
    End Function
End Class
