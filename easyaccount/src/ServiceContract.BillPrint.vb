' Handles keyboard flow and pickers on the service contract entry form, recalculates a grid row
' when its discount is confirmed, and prints a service bill. Choosing a customer in ComboBoxEdit2
' lists that customer's bill numbers in ComboBoxEdit3, and the chosen index goes to DataReload.
' Printing starts in ToolStripButton5_Click, which checks the RPrint right before doing anything
' else. It then either builds a fixed-width text bill with GenerateSalesBill in the form-level
' PStr string and writes it to a temp file, or opens a Crystal report with its table logons and
' parameters set. Form-level values such as ServiceLedgerID, ServiceBillID and PStr are shared
' between these handlers.
Imports System.Configuration
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports System
Imports System.IO

Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        ' Key codes 13 and 9 are Enter and Tab; either one moves on to the bill type picker.
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            ComboBoxEdit9.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' A cleared selection gives -1, which would make the Items lookup below throw.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        ' Each list entry is a LedList whose ItemData holds the ledger ID kept in ServiceLedgerID.
        Dim Led As LedList = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
        ServiceLedgerID = Led.ItemData
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ' Opening the dropdown on focus lets the user choose a bill type from the keyboard without
        ' clicking.
        ComboBoxEdit9.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            ' The cash ledger check runs for every bill type, not only cash bills; leaving early
            ' keeps focus here so the user cannot reach the date field.
            If IsCashLedgerFound() = False Then
                MsgBox("CASH Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If

            ' The bill type is matched by exact text, so only "Cash Bill" looks up the cash ledger
            ' ID.
            If ComboBoxEdit9.Text = "Cash Bill" Then
                FindCashLedgerID()
            End If
            DateEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        ' Val gives 0 for blank or non-numeric text, so those inputs also cancel validation, and
        ' focus stays until a positive number is typed.
        If Val(TextEdit26.Text) <= 0 Then
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the next service entry number: the highest entryrefno for this company and year plus
    ''' one, e.g. 57 gives 58, or 1 when none exist; after an exception the message is shown and the
    ''' function returns the default 0.
    ''' </summary>
    Private Function LoadSalesNo() As Integer
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlClient.SqlConnection(connectionString)
                MyCon.Open()
                Dim sqlstr As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Service' and compid=@compid and year=@year order by entryrefno DESC"
                Dim MyCmd As New SqlClient.SqlCommand(sqlstr, MyCon)
                MyCmd.Parameters.AddWithValue("@compid", Val(GeneralSetting.MyCompanyID))
                ' If(CurAcYear, "") passes an empty string when CurAcYear is Nothing, so the
                ' parameter always has a value.
                MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Dim MyDR As SqlClient.SqlDataReader = MyCmd.ExecuteReader
                Using MyDR
                    If MyDR.HasRows Then
                        MyDR.Read()
                        Return Val(MyDR("entryrefno") + 1)
                    Else
                        Return 1
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' The customer list is rebuilt on every click from the distinct customer names in
    ''' SerContractMain for the current year and company.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlClient.SqlConnection(connectionString)
            MyCon.Open()
            Dim MyCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT customername FROM SerContractMain WHERE year=@year and compid=@compid group by customername", MyCon)
            MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim MyDr As SqlClient.SqlDataReader = MyCmd.ExecuteReader
            If MyDr.HasRows = True Then
                ' Both lists are cleared only when rows come back, so with no rows the old entries
                ' stay; clearing ComboBoxEdit3 drops bill numbers of the previously chosen
                ' customer.
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While MyDr.Read
                    ComboBoxEdit2.Properties.Items.Add(MyDr("customername"))
                Loop
            End If
            End Using
        Catch ex As Exception
            MsgBox((Err.Description & " - " & Err.Number))
        End Try
    End Sub

    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        ' Bill numbers are listed per customer, so there is nothing to query until a customer is
        ' chosen.
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlClient.SqlConnection(connectionString)
            MyCon.Open()
            ' Grouping returns each ServiceBillRefno once even when a bill has several rows.
            Dim MyCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT ServiceBillRefno FROM SerContractMain WHERE customername=@customername and year=@year and compid=@compid group by ServiceBillRefno", MyCon)
            MyCmd.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim MyDr As SqlClient.SqlDataReader = MyCmd.ExecuteReader
            If MyDr.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While MyDr.Read
                    ComboBoxEdit3.Properties.Items.Add(MyDr("ServiceBillRefno"))
                Loop
            End If
            End Using
        Catch ex As Exception
            MsgBox((Err.Description & " - " & Err.Number))
        End Try
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' The list index, not the bill number text, goes to DataReload together with
        ' ComboBoxEdit11's text; the index is -1 when the selection is cleared.
        DataReload(ComboBoxEdit3.SelectedIndex, 0, ComboBoxEdit11.Text)
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then

            If e.KeyCode = 13 Or e.KeyCode = 9 Then
                ' Only negative values are refused, so a zero discount is accepted; the status
                ' label, blinking through Timer1, and the message box both name the current row's
                ' item, and focus goes back to TextEdit23.
                If Val(TextEdit14.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!", MsgBoxStyle.Information, "SCHEME DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Exit Sub
                End If
            End If

            With DataGridView1
                TextEdit14.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The row amount is worked out by CurBalance.AmountCalc from the row's unit,
                ' quantity, price and decimal columns, the TextEdit23 value, this discount and the
                ' form's DisType.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, TextEdit14.Text, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                ' Tax ledger and totals are refreshed only after the new amount is written into
                ' the row.
                FindTaxLedger()
                TotalCalc()
                ' When the last row is being edited, a blank row with olditemidcol 0 is appended,
                ' so the cursor always has a next row to move into.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                ' Moving the current cell also moves CurrentRow, so the next line numbers the
                ' newly current row: leaving row index 2 puts the cursor on index 3, which gets
                ' slno 4.
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With

            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False

        End If
    End Sub


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The menu item reuses the print button's handler, so the same rights check applies.
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick shows or hides both labels together, making them blink while Timer2 runs.
        If LabelControl24.Visible = False Then
            LabelControl24.Visible = True : LabelControl25.Visible = True
        Else
            LabelControl24.Visible = False : LabelControl25.Visible = False
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The RPrint right is checked first, so users without it see only the message.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        TextBox1.Text = ""
        TextBox2.Text = ""

        ' Nothing is printed when CSInvUseDealerOpt is True; the click then only clears the two
        ' text boxes.
        If CSInvUseDealerOpt = False Then
            ' "Dos Print" builds the text bill, shows it in GroupControl11 stretched from the
            ' top-left corner, and writes it to SalesBill.txt in the temp folder, replacing any
            ' earlier file.
            If SalesPrintFormat = "Dos Print" Then
                GroupControl11.Visible = True
                GenerateSalesBill(ServiceBillID)
                GroupControl11.Size = New System.Drawing.Size(915, 602)
                GroupControl11.Location = New System.Drawing.Point(0, 0)

                Dim OUT As StreamWriter = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt"))
                OUT.WriteLine(PStr)
                OUT.Close()
            ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then

                ' "Plain A4" and "Report" both open the same report file from the Reports folder
                ' under the startup path; any other format value prints nothing.
                Dim MyRD As New CrystalDecisions.CrystalReports.Engine.ReportDocument

                MyRD.FileName = Application.StartupPath & "\Reports\SaleBillCrS.rpt"
                ' Without saved data the report reads its rows from the database when it is shown.
                MyRD.ReportOptions.EnableSaveDataWithReport = False

                Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
                Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
                Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
                myTables = MyRD.Database.Tables
                ' Every table in the report is pointed at the current server and database; the
                ' local ".\SQLEXPRESS" instance uses Windows integrated security with blank
                ' credentials, and any other server uses the stored SQL login.
                For Each myTable In myTables
                    myTableLogonInfo = myTable.LogOnInfo
                    myTableLogonInfo.ConnectionInfo.ServerName = GetServerName()
                    myTableLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                    If myTableLogonInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                        myTableLogonInfo.ConnectionInfo.Password = ""
                        myTableLogonInfo.ConnectionInfo.UserID = ""
                        myTableLogonInfo.ConnectionInfo.IntegratedSecurity = True
                    Else
                        myTableLogonInfo.ConnectionInfo.Password = CompSetModule.SQLPassword
                        myTableLogonInfo.ConnectionInfo.UserID = CompSetModule.SQLUserName
                        myTableLogonInfo.ConnectionInfo.IntegratedSecurity = False
                    End If
                    myTable.ApplyLogOnInfo(myTableLogonInfo)
                Next myTable

                ' The same ServiceBillID fills two report parameters; the bill number shown is the
                ' service prefix followed by TextEdit26, e.g. "SB" and "45" give "SB45".
                MyRD.SetParameterValue("ServiceBillID", ServiceBillID)
                MyRD.SetParameterValue("ServiceBillID1", ServiceBillID)
                MyRD.SetParameterValue("Salesno", GetSalesBillPrefix() & TextEdit26.Text)
                MyRD.SetParameterValue("LedBankID", BankID)

                ' RptForm is shown modelessly, so the entry form stays usable while the report is
                ' open.
                With RptForm
                    .Text = "SALES BILL NO : " & TextEdit26.Text & " PRINT"
                    .CrystalReportViewer1.ReportSource = MyRD
                    .Show()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the current company's serviceprefix, or an empty string when no compmast row
    ''' matches.
    ''' </summary>
    Private Function GetSalesBillPrefix() As String
        GetSalesBillPrefix = ""
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlClient.SqlConnection(connectionString)
            MyCon.Open()
            Dim MyCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT serviceprefix FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID, MyCon)
            ' CloseConnection closes the connection when the reader closes; the Using block also
            ' disposes it.
            Dim MyDR As SqlClient.SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyDR
                If .HasRows Then
                    .Read()
                    GetSalesBillPrefix = .Item("serviceprefix")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Builds the fixed-width text bill for one ServiceBillID in PStr from its SerContractMain
    ''' header, SerContractDetail item lines and SerContractSub ledger lines, then copies it into
    ''' TextBox2.
    ''' </summary>
    Private Sub GenerateSalesBill(ByVal ExServiceBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""
        Dim linecount As Integer = 0
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlClient.SqlConnection(connectionString)
            MyCon.Open()
            Dim MyCmd As SqlClient.SqlCommand
            Dim sqlstr As String = ""
            sqlstr = "SELECT * FROM SerContractMain WHERE ServiceBillID=" & ExServiceBillID
            MyCmd = New SqlClient.SqlCommand(sqlstr, MyCon)
            Dim MyDR As SqlClient.SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' When no header row matches, PStr stays empty and only TextBox2 is cleared.
            If MyDR.HasRows = True Then
                'Start Generate Sales Bill
                Dim MyCmdSub As SqlClient.SqlCommand
                Dim MyDRSub As SqlClient.SqlDataReader
                With MyDR
                    .Read()

                    'Name and Address Print
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    ' Chr(27) & "E" is the ESC E printer command; the ESC F written at the end of
                    ' the bill closes it.
                    PStr += CurBalance.Replicate(" ", 5) & Chr(27) & "E" & GetPrintName(.Item("customerid")) & vbCrLf
                    ' The street is padded out to 68 columns after the five-space indent, so the
                    ' bill number starts in the same column on every bill; a 20-character street
                    ' gets 48 spaces.
                    PStr += CurBalance.Replicate(" ", 5) & .Item("street") & CurBalance.Replicate(" ", 68 - .Item("street").ToString.Length) & Chr(14) & Format(.Item("ServiceBillRefno"), "0") & Chr(18) & vbCrLf
                    PStr += CurBalance.Replicate(" ", 5) & .Item("area") & vbCrLf   'Address Line1
                    PStr += CurBalance.Replicate(" ", 5) & .Item("place") & CurBalance.Replicate(" ", 68 - .Item("place").ToString.Length) & Format(.Item("date"), CSDateFormat) & vbCrLf

                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += CurBalance.Replicate(" ", 14) & .Item("manpo") & CurBalance.Replicate(" ", 24 - .Item("manpo").ToString.Length) & .Item("PODate") & CurBalance.Replicate(" ", 34 - .Item("PODate").ToString.Length) & .Item("agent") & vbCrLf
                    PStr += vbCrLf
                    PStr += CurBalance.Replicate(" ", 14) & .Item("transportname") & vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf

                    ' The running line count starts at 20 for the header block and grows with
                    ' every line added below.
                    linecount = 20

                    Dim salesqty As Integer = 0
                    Dim cnt, NewHead As Integer
                    MyCmdSub = New SqlClient.SqlCommand("SELECT * FROM SerContractDetail WHERE ServiceBillID=" & ExServiceBillID & " ORDER BY slno", MyCon)
                    MyDRSub = MyCmdSub.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyDRSub
                        If .HasRows = True Then
                            NewHead = 1
                            Do While .Read
                                'Detail Item print
                                PStr += CurBalance.Replicate(" ", 1) & Format(NewHead, "0") & CurBalance.Replicate(" ", 4 - NewHead.ToString.Length) & MyDRSub.Item("description") & CurBalance.Replicate(" ", 48 - MyDRSub.Item("description").ToString.Length) & CurBalance.Replicate(" ", 12 - MyDRSub.Item("qty").ToString.Length) & Format(MyDRSub.Item("qty"), "0") & CurBalance.Replicate(" ", 12 - MyDRSub.Item("price").ToString.Length) & Format(MyDRSub.Item("price"), CSGenDecNos) & CurBalance.Replicate(" ", 12 - MyDRSub.Item("amount").ToString.Length) & Format(MyDRSub.Item("amount"), CSGenDecNos) & vbCrLf
                                ' The quantities are summed into salesqty for the total line
                                ' printed later.
                                salesqty += MyDRSub.Item("qty")
                                NewHead += 1
                                linecount += 1
                            Loop
                        End If
                    End With
                    PStr += vbCrLf
                    linecount += 1
                    PStr += vbCrLf
                    linecount += 1
                    ' Blank lines are added until the count passes 44 minus GetSalesSubBillLine(),
                    ' so the ledger lines start at a fixed position: with five items the count is
                    ' 27, and a result of 4 adds 14 lines; if the count is already past the limit,
                    ' none are added.
                    For cnt = linecount To 44 - GetSalesSubBillLine()
                        PStr += vbCrLf
                        linecount += 1
                    Next

                    MyCmdSub = New SqlClient.SqlCommand("SELECT * FROM SerContractSub WHERE ServiceBillID=" & ExServiceBillID & " ORDER BY slno", MyCon)
                    MyDRSub = MyCmdSub.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyDRSub
                        If .HasRows = True Then
                            Do While .Read
                                ' Each ledger line is indented 7 columns, with the name padded to
                                ' 66 and the amount right-aligned in 12.
                                PStr += CurBalance.Replicate(" ", 7) & MyDRSub.Item("ledgername") & CurBalance.Replicate(" ", 66 - MyDRSub.Item("ledgername").ToString.Length) & CurBalance.Replicate(" ", 12 - MyDRSub.Item("amount").ToString.Length) & Format(MyDRSub.Item("amount"), CSGenDecNos) & vbCrLf
                                linecount += 1
                            Loop
                        End If
                    End With
                    PStr += vbCrLf
                    linecount += 1
                    PStr += CurBalance.Replicate(" ", 7) & .Item("remarks") & vbCrLf
                    linecount += 1
                    PStr += vbCrLf
                    linecount += 1

                    ' The total line puts salesqty right-aligned in 12 columns after 49 spaces,
                    ' then an 11-space gap and billamount right-aligned in 12.
                    PStr += CurBalance.Replicate(" ", 49) & CurBalance.Replicate(" ", 12 - salesqty.ToString.Length) & Format(salesqty, "0") & CurBalance.Replicate(" ", 11) & CurBalance.Replicate(" ", 12 - .Item("billamount").ToString.Length) & Format(.Item("billamount"), CSGenDecNos) & vbCrLf
                    PStr += vbCrLf
                    ' The bill amount is also printed in upper-case words.
                    PStr += CurBalance.Replicate(" ", 6) & UCase(AmtInWord(.Item("billamount"), True)) & vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += CurBalance.Replicate(" ", 12) & .Item("receiptno") & vbCrLf
                    PStr += vbCrLf
                    ' ESC F here closes the ESC E opened on the customer name line.
                    PStr += CurBalance.Replicate(" ", 42) & .Item("packingdetails") & Chr(27) & "F" & vbCrLf


                End With
            End If
        End Using
        ' TextBox2 shows the finished text, while PStr keeps it for the caller to write to the
        ' temp file.
        TextBox2.Text = PStr

    End Sub


End Class
