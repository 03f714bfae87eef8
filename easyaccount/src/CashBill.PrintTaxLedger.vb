' Runs part of the cash sales bill form: lookups that fill combo boxes and ledger IDs from SQL
' Server, the per-line amount and tax recalculation run when the discount box is confirmed, and
' printing the bill either as plain text sent to the printer or as a Crystal report. Each query
' opens its own connection from the MyConnectionString app setting and filters by
' GeneralSetting.MyCompanyID, and many also filter by CurAcYear. Results go into form fields such
' as SalesLedgerID, SalesExID, CashLedgerID and CashLedgerName, or straight into DataGridView1
' (bill lines) and DataGridView2 (tax rows with an add/less column). For each line, the amount is
' set first, then FindTaxLedger runs, then TotalCalc, so the totals include the refreshed tax row.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports System.Configuration

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' SelectedIndex is -1 when the selection is cleared, and indexing Items with it would
        ' throw, so the handler returns early.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        ' Items in this combo are LedList objects, and their ItemData carries the ledger ID that
        ' is stored for the bill.
        Dim LedListItem As LedList = ComboBoxEdit8.Properties.Items.Item(ComboBoxEdit8.SelectedIndex)

        SalesLedgerID = LedListItem.ItemData
    End Sub

    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        ' Val returns 0 for empty or non-numeric text, so blank, zero and negative bill numbers
        ' are all rejected here.
        If Val(TextEdit26.Text) <= 0 Then
            ' Cancelling validation keeps focus in the box, so the user cannot leave it until the
            ' number is positive.
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the next sales entry number for the company and year. It gives 1 when no sales rows
    ''' exist, and 0 if the query fails, because LastSalesNo keeps its default value after the
    ''' catch.
    ''' </summary>
    Private Function LoadSalesNo() As Integer
        Dim RecCount As Integer = 0
        Dim LastSalesNo As Integer

        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyConnection2 As New SqlConnection(MyConnectionString)
                MyConnection2.Open()
                ' The rows come back in entryrefno order, and the loop keeps only the last one
                ' read. For stored numbers 3, 7 and 12, the result is 12 + 1 = 13.
                Dim MySQLQuery As String = "SELECT entryrefno FROM transdata WHERE vouchertype='Sales' and compid=@compid and year=@year order by entryrefno"
                Dim MyCommand2 As New SqlCommand(MySQLQuery, MyConnection2)
                MyCommand2.Parameters.AddWithValue("@compid", Val(GeneralSetting.MyCompanyID))
                ' When CurAcYear is Nothing, an empty string is passed, because AddWithValue with
                ' a null value would leave the parameter without a value.
                MyCommand2.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                Dim MyReader As SqlDataReader
                MyReader = MyCommand2.ExecuteReader()

                Using GSDataReader As SqlDataReader = MyReader
                    If GSDataReader.HasRows Then
                        Do While GSDataReader.Read
                            ' This line is overwritten on every row, so only the final row in the
                            ' ORDER BY decides the result.
                            RecCount = Val(GSDataReader.Item("entryrefno") + 1)
                        Loop
                    Else
                        RecCount = 1
                    End If
                End Using
                MyConnection2.Close()
                LastSalesNo = RecCount
            End Using
        Catch ex As Exception
            ' The error is only shown to the user, and execution falls through to return
            ' LastSalesNo, which is still 0.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return LastSalesNo
    End Function

    ''' <summary>
    ''' Fills the customer list from the names already used on sales bills this year, grouped so
    ''' that each name appears once.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyConnection2 As New SqlConnection(MyConnectionString)
            Dim myReader As SqlDataReader
            MyConnection2.Open()
            Dim MySQLQuery As String = "SELECT customername FROM Salesbillmain WHERE year=@year and compid=@compid group by customername"
            Dim MyCommand2 As New SqlCommand(MySQLQuery, MyConnection2)
            MyCommand2.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            MyCommand2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            myReader = MyCommand2.ExecuteReader()

            ' Both lists are cleared only when rows come back. With no rows, the previous customer
            ' and bill entries stay in place.
            If myReader.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ' The bill list is emptied along with the customer list because its entries belong
                ' to whichever customer was chosen before.
                ComboBoxEdit3.Properties.Items.Clear()
                Do While myReader.Read
                    ComboBoxEdit2.Properties.Items.Add(myReader.Item("customername"))
                Loop
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the bill reference numbers of the customer typed or chosen in ComboBoxEdit2. It does
    ''' nothing if no customer is set.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyConnection2 As New SqlConnection(MyConnectionString)
            Dim myReader As SqlDataReader
            MyConnection2.Open()
            Dim MySQLQuery As String = "SELECT Salesbillrefno FROM Salesbillmain WHERE isotherbill=@isotherbill and customername=@customername and year=@year and compid=@compid group by Salesbillrefno"
            Dim MyCommand2 As New SqlCommand(MySQLQuery, MyConnection2)
            ' IsDummyBill is passed as text, so the isotherbill match depends on how that flag is
            ' stored as a string.
            MyCommand2.Parameters.AddWithValue("@isotherbill", CStr(IsDummyBill))
            MyCommand2.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            MyCommand2.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            MyCommand2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            myReader = MyCommand2.ExecuteReader()

            If myReader.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While myReader.Read
                    ComboBoxEdit3.Properties.Items.Add(myReader.Item("Salesbillrefno"))
                Loop
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Choosing a bill number passes its list position to DataReload along with the fixed
        ' arguments 1 and "Sales".
        DataReload(ComboBoxEdit3.SelectedIndex, 1, "Sales")
    End Sub

    ''' <summary>
    ''' Enter or Tab in the discount box finishes the current bill line: it recomputes the amount,
    ''' refreshes the tax row, updates totals and moves to the next line.
    ''' </summary>
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Only a negative value is refused, so a discount of 0 is accepted.
                If Val(TextEdit14.Text) < 0 Then
                    ' The prompt names the item on the current grid line, and Timer1 is switched
                    ' on for the status label. The same text is then shown in a message box.
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!", MsgBoxStyle.Information, "SCHEME DISCOUNT %..?!")
                    Me.TextEdit23.Focus()
                Else
                    With DataGridView1
                        ' Sets the discount box mask from CurBalance.TextMask, which receives 2.
                        TextEdit14.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        ' AmountCalc gets the line's units, quantities, prices, unit count and
                        ' type, decimal places, the two header boxes and DisType. Its result
                        ' becomes the line amount that FindTaxLedger reads next.
                        .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, Me.TextEdit23.Text, Me.TextEdit14.Text, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        ' The tax has to be recalculated after the amount changes, because
                        ' FindTaxLedger sums amountcol over every line that has the same tax type
                        ' and rate.
                        FindTaxLedger()
                        TotalCalc()
                        ' On the last grid row, a new row is added first, so that the next line's
                        ' cell below exists before CurrentCell moves to it.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' After the move, CurrentRow is the new line, so its serial number is its
                        ' index plus 1. For example, moving from row 0 to row 1 sets it to 2.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                        ' With the line accepted, the status-message timer is stopped and the
                        ' warning label is hidden.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton5.PerformClick()
    End Sub

    ''' <summary>
    ''' Each tick flips both labels together, so they blink in step for as long as Timer2 runs.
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
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the first dosprintno row from genoptions to choose the text print layout. If the table
    ''' is empty, the function returns 0, which matches no layout.
    ''' </summary>
    Private Function GetDosPrintNumber() As Integer
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using cn As New SqlConnection(MyConnectionString)
            cn.Open()
            Dim Dosquery As String = "SELECT dosprintno FROM genoptions"
            Dim Doscmd As New SqlCommand(Dosquery, cn)
            ' CloseConnection ties the connection's life to the reader, and the Using block
            ' disposes the connection whatever happens.
            Dim rs As SqlDataReader = Doscmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rs
                If .HasRows Then
                    .Read()
                    GetDosPrintNumber = .Item("dosprintno")
                End If
            End With
        End Using
        Return GetDosPrintNumber
    End Function

    ''' <summary>
    ''' Prints the current bill after a rights check, either as a fixed-width text file sent to the
    ''' printer or as a Crystal report. SalesPrintFormat decides which; any other value prints
    ''' nothing.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        If SalesPrintFormat = "Dos Print" Then

            Dim DosPrintNumber As Integer

            DosPrintNumber = GetDosPrintNumber()

            GroupControl11.Visible = True

            ' Each number selects a layout routine that builds the bill text in PStr. Number 3,
            ' and any number outside 1 to 10, builds nothing new, so PStr keeps its previous
            ' contents.
            If DosPrintNumber = 1 Then
                GenerateBRIBERIOSalesBill(SalesBillID)
            ElseIf DosPrintNumber = 2 Then
                GenerateFENDABEXSalesBill(SalesBillID)
            ElseIf DosPrintNumber = 3 Then
            ElseIf DosPrintNumber = 4 Then
                GenerateSCASalesBill(SalesBillID)
            ElseIf DosPrintNumber = 5 Then
                GenerateMitedorSalesBill(SalesBillID)
            ElseIf DosPrintNumber = 6 Then
                GenerateMireLiaSalesBill(SalesBillID)
            ElseIf DosPrintNumber = 7 Then
                GenerateSMSSalesBill(SalesBillID)
            ElseIf DosPrintNumber = 8 Then
                GenerateLordebexSalesBill(SalesBillID)
            ElseIf DosPrintNumber = 9 Then
                GenerateTalleraVSSaleeBillLocal(SalesBillID)
            ElseIf DosPrintNumber = 10 Then
                GeneratePelvilorAgenciesSaleeBill(SalesBillID)
            End If

            GroupControl11.Size = New Size(915, 602)
            GroupControl11.Location = New Point(0, 0)

            Dim file As System.IO.StreamWriter
            ' The text is written to SalesBill.txt in the user's temp folder, overwriting any
            ' earlier copy, before it is sent to the printer.
            file = New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt"))
            file.WriteLine(PStr)
            file.Close()

            ' The text is only sent to the printer when CSInvPrintCashBill is set. Otherwise the
            ' file is written and the GroupControl11 panel is shown.
            If CSInvPrintCashBill = True Then

                If HaveRight(Me.Name, "RPrint") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    Exit Sub
                End If

                Dim myProcess As New Process()
                myProcess.StartInfo.FileName = "cmd.exe"
                ' "type ... > prn" copies the file's raw text to the PRN device through cmd.exe,
                ' so the layout's spacing and control characters reach the printer unchanged. The
                ' path is quoted because the temp folder may contain spaces.
                myProcess.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """ > prn"
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.ErrorDialog = False
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized

                myProcess.Start()
            End If

        ElseIf SalesPrintFormat = "Report" Then
            Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

            ' The report file is loaded from the Reports folder under the application's startup
            ' path.
            cryRpt.FileName = Application.StartupPath & "\Reports\SaleBillCashM.rpt"
            cryRpt.ReportOptions.EnableSaveDataWithReport = False

            Dim logoninfo As CrystalDecisions.Shared.TableLogOnInfo
            Dim table As CrystalDecisions.CrystalReports.Engine.Table
            ' Every table in the report gets the current server and database, so the report reads
            ' the same company database that the form uses.
            For Each table In cryRpt.Database.Tables
                logoninfo = table.LogOnInfo
                logoninfo.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                logoninfo.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()
                ' The local SQLEXPRESS instance is reached with Windows integrated security. Any
                ' other server uses the stored SQL user name and password.
                If logoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    logoninfo.ConnectionInfo.Password = ""
                    logoninfo.ConnectionInfo.UserID = ""
                    logoninfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    logoninfo.ConnectionInfo.Password = CompSetModule.SQLPassword
                    logoninfo.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    logoninfo.ConnectionInfo.IntegratedSecurity = False
                End If
                table.ApplyLogOnInfo(logoninfo)
            Next

            ' Both the SalesBillID and SalesBillID1 parameters receive the same bill ID.
            cryRpt.SetParameterValue("SalesBillID", SalesBillID)

            cryRpt.SetParameterValue("SalesBillID1", SalesBillID)

            ' The printed bill number is the company prefix followed by the number box. For
            ' example, prefix "CB" and number 15 print as "CB15".
            cryRpt.SetParameterValue("Salesno", GetSalesBillPrefix() & TextEdit26.Text)
            cryRpt.SetParameterValue("LedBankID", "0")
            cryRpt.SetParameterValue("PrintType", "")

            With My.Forms.RptForm
                .Text = "SALES BILL NO : " & TextEdit26.Text & " PRINT"
                .CrystalReportViewer1.ReportSource = cryRpt
                ' ShowDialog blocks until the report window is closed.
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns the company's materialprefix, or an empty string when the company row is missing.
    ''' </summary>
    Private Function GetSalesBillPrefix() As String
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        GetSalesBillPrefix = ""

        Using cn As New SqlConnection(MyConnectionString)
            cn.Open()
            Dim compquery As String = "SELECT materialprefix FROM compmast WHERE compid=@compid"
            Dim comcmd As New SqlCommand(compquery, cn)
            comcmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim rs As SqlDataReader = comcmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rs
                If .HasRows Then
                    .Read()
                    GetSalesBillPrefix = .Item("materialprefix")
                End If
            End With
        End Using
    End Function

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opening the drop-down on focus lets the user pick from the keyboard straight away.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves focus to ComboBoxEdit19, which sets this form's own field order.
            ComboBoxEdit19.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' The selected LedList item's ItemData is stored as SalesExID.
        Dim LedListItem As LedList = ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex)

        SalesExID = LedListItem.ItemData
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before the base handling, so the form's default Tab navigation
    ''' never runs and the KeyDown handlers choose the next control. Escape asks for confirmation
    ''' before closing.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then keyData = Keys.None
        If keyData = Keys.Escape Then
            Dim result As Integer = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (result = MsgBoxResult.Yes) Then
                ' On Yes, the form is disposed and FlushMemory is called. The key is still passed
                ' to the base method afterwards.
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Finds the cash ledger as the first active ledger in the 'Cash on Hand' subgroup, in
    ''' alphabetical order. The result goes into CashLedgerID and CashLedgerName, not into the
    ''' return value.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection2 As New SqlConnection(MyConnectionString)
            MyConnection2.Open()

            Dim MyQuery As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid ORDER BY LedgerMast.LedgerName"

            Dim MyCommand3 As New SqlCommand(MyQuery, MyConnection2)
            MyCommand3.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim MyReader3 As SqlDataReader
            MyReader3 = MyCommand3.ExecuteReader

            ' With no matching ledger, both fields keep whatever values they had before.
            If MyReader3.HasRows Then
                MyReader3.Read()
                With MyReader3
                    CashLedgerID = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With
            End If
        End Using
    End Function

    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ComboBoxEdit11.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves focus to the sales ledger combo, ComboBoxEdit8.
            ComboBoxEdit8.Focus()
        End If
    End Sub

    Private Sub NewCashBillToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewCashBillToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Keeps DataGridView2's tax row in step with the current bill line's tax type and rate. It
    ''' either updates an existing matching row or inserts a new one from the Duties &amp; Taxes
    ''' ledgers. It always returns Nothing.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim TaxName As String, i As Integer
        Dim TaxAmount As Decimal = 0
        Dim CurVatpc As Decimal

        Dim FoundInDGV2 As Boolean = True

        i = 0

        TaxName = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        CurVatpc = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value

        ' Lines with a zero or negative rate carry no tax, so no tax row is touched.
        If CurVatpc <= 0 Then
            Return Nothing
        End If

        With DataGridView1
            ' Tax is summed over every line with the same type and rate, not just the current
            ' line. For example, amounts of 100 and 200 at 5% give 5 + 10 = 15.
            For i = 0 To .RowCount - 1
                If .Item("dutytypecol", i).Value = TaxName Then
                    If .Item("vatpercol", i).Value = CurVatpc Then
                        TaxAmount = TaxAmount + ((.Item("amountcol", i).Value / 100) * .Item("vatpercol", i).Value)
                    End If
                End If
            Next
        End With

        With DataGridView2
            For i = 0 To .RowCount - 1
                ' A tax row matches only when both its type and its rate equal the current line's
                ' type and rate. At 5% and 12%, the same tax type gets separate rows.
                If .Item("taxtypecol", i).Value = TaxName Then
                    If .Item("taxpercol", i).Value = CurVatpc Then

                        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                        Using MyConnection5 As New SqlConnection(MyConnectionString)
                            MyConnection5.Open()
                            Dim MyQuery4 As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom" & _
                                                     " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"

                            Dim MyCommand4 As New SqlCommand(MyQuery4, MyConnection5)
                            ' The ledger is looked up by ID, name, company and current year, so a
                            ' row whose name no longer matches its ledger is not updated.
                            MyCommand4.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                            MyCommand4.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol1", i).Value)
                            MyCommand4.Parameters.AddWithValue("@ledgername", If(.Item("Detailscol", i).Value, ""))
                            MyCommand4.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            Dim MyReader4 As SqlDataReader
                            MyReader4 = MyCommand4.ExecuteReader

                            If MyReader4.HasRows = True Then
                                MyReader4.Read()
                                ' Only ledgers flagged as duty or tax get a new amount. Other
                                ' matching rows keep their value.
                                If MyReader4.Item("isdutytax") = True Then
                                    If MyReader4.Item("calcmethod") = "Till Previous Row" Then
                                        ' With "Till Previous Row", the tax is the row's rate
                                        ' applied to GetPreRowAmtTotal(i). For example, a total of
                                        ' 1000 at 2% gives 20.
                                        .Item("amountcol1", i).Value = (GetPreRowAmtTotal(i) / 100) * DataGridView2.Item("taxpercol", i).Value
                                    Else
                                        ' Every other calculation method takes the line total
                                        ' computed above, formatted with CSGenDecNos decimals.
                                        .Item("amountcol1", i).Value = Format(TaxAmount, CSGenDecNos)
                                    End If
                                End If
                            End If
                        End Using
                        ' Any matching row counts as found, even if its ledger query returned
                        ' nothing, and this stops a duplicate row from being inserted below.
                        FoundInDGV2 = False
                    End If
                End If
            Next
        End With

        If FoundInDGV2 = True Then
            ' DataLoadDGV2 is set before rows are inserted into DataGridView2.
            DataLoadDGV2 = True

            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using MyConnection2 As New SqlConnection(MyConnectionString)
                MyConnection2.Open()

                Dim MyQuery As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID" & _
                           " FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
                           " WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @taxname AND LedgerMast.DTTax = @dttax ORDER BY LedgerMast.LedgerName"

                Dim MyCommand3 As New SqlCommand(MyQuery, MyConnection2)
                MyCommand3.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                MyCommand3.Parameters.AddWithValue("@taxname", If(TaxName, ""))
                MyCommand3.Parameters.AddWithValue("@dttax", CurVatpc)
                Dim MyReader3 As SqlDataReader
                MyReader3 = MyCommand3.ExecuteReader

                If MyReader3.HasRows Then
                    MyReader3.Read()
                    With DataGridView2
                        ' The new tax row is placed at the top of DataGridView2 and marked "Add"
                        ' with the same type and rate, so later lines with this tax find it in the
                        ' loop above.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = MyReader3.Item("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TaxAmount, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = MyReader3.Item("ledgerid")
                        .Item("taxpercol", 0).Value = CurVatpc
                        .Item("taxtypecol", 0).Value = TaxName
                        .CurrentCell = Nothing
                    End With
                Else
                    ' When no ledger exists for the type and rate, no tax row is added and the
                    ' user is told to create one.
                    MsgBox("Duty Tax Ledger for " & TaxName & " " & Format(CurVatpc, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & TaxName & " " & Format(CurVatpc, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If

        ' Clearing the current cell leaves DataGridView2 with no cell selected after the rows are
        ' updated.
        DataGridView2.CurrentCell = Nothing
        Return Nothing
    End Function

    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Toggles the group panel. Showing it sizes it to fill the form and reloads the group list
        ' each time. Hiding it also hides GroupControl4 and returns focus to the date.
        If Me.GroupControl7.Visible = False Then
            Me.GroupControl7.Visible = True
            Me.GroupControl7.Size = New Size(915, 555)
            Me.GroupControl7.Location = New Point(0, 0)
            'Create Group List
            LoadGroupData()
        Else
            Me.GroupControl7.Visible = False
            Me.GroupControl4.Visible = False
            Me.DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Dos print layouts that GetDosPrintNumber can choose but no file holds: they build PStr
    ''' for the bill with the BRIBERIOSalesBill layout.
    ''' </summary>
    Private Sub GenerateFENDABEXSalesBill(ByVal ExSalesBillID As Integer)
        GenerateBRIBERIOSalesBill(ExSalesBillID)
    End Sub
    Private Sub GenerateSMSSalesBill(ByVal ExSalesBillID As Integer)
        GenerateBRIBERIOSalesBill(ExSalesBillID)
    End Sub
End Class
