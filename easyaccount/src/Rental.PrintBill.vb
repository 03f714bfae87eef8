' Prints and looks up rental bills for the Rental form. Clicking the customer combo fills it with
' the distinct customer names in RentalMain for the current company and accounting year. Clicking
' the bill combo then lists that customer's bill numbers, so a customer must be chosen first. The
' print handler either builds a fixed-column text bill into the shared PStr string through
' GenerateSalesBill and saves it to a temp file, or opens a Crystal Report with the log-on and
' parameters set. The item grid's discount editor recalculates the row amount and totals, then
' moves entry to the next row or to the add/less grid.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration

Partial Public Class Rental
    Inherits System.Windows.Forms.Form


    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Returns the highest entryrefno among 'Rental' vouchers for this company and year, plus one.
    ''' It returns 1 when there are none, e.g. a top value of 57 gives 58. If an error comes before
    ''' the assignment, it shows the message and returns 0, the Integer default.
    ''' </summary>
    Private Function LoadRentalNo() As Integer
        Dim connectionString As String
        Dim cmd As SqlCommand
        Dim strsql As String
        Dim lngRentalNo As Integer
        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using sqlConnection1 As New SqlConnection(connectionString)
                sqlConnection1.Open()
                ' The company id passes through Val, so non-numeric text becomes 0. The year is a
                ' parameter, and a Nothing year is sent as an empty string (see the If below).
                strsql = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Rental' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@year order by entryrefno DESC"
                cmd = New SqlCommand(strsql, sqlConnection1)
                cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                Using reader = cmd.ExecuteReader
                    If reader.HasRows Then
                        reader.Read()
                        ' The + 1 is applied to the field's Object value before Val converts the
                        ' result to a number.
                        lngRentalNo = Val(reader("entryrefno") + 1)
                    Else
                        lngRentalNo = 1
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return lngRentalNo
    End Function

    ''' <summary>
    ''' Reloads the customer list with distinct names (GROUP BY) for the company and year. Both
    ''' lists are cleared only when rows come back, so an empty result leaves the old items in
    ''' place.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Dim connectionString As String
        Dim sqlConnection1 As SqlConnection
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim strsql As String
        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            sqlConnection1 = New SqlConnection(connectionString)
            sqlConnection1.Open()
            strsql = "SELECT customername FROM RentalMain WHERE year=@year and compid=" & GeneralSetting.MyCompanyID & " group by customername"
            cmd = New SqlCommand(strsql, sqlConnection1)
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                Me.ComboBoxEdit2.Properties.Items.Clear()
                ' Clearing the bill-number list forces it to be refilled by ComboBoxEdit3_Click
                ' for whichever customer is chosen next.
                Me.ComboBoxEdit3.Properties.Items.Clear()
                Do While reader.Read()
                    Me.ComboBoxEdit2.Properties.Items.Add(reader("customername"))
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' The reader or connection can still be Nothing here if opening or executing threw,
            ' hence the checks.
            If reader IsNot Nothing Then reader.Close()
            If sqlConnection1 IsNot Nothing Then sqlConnection1.Close()
        End Try
    End Sub

    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        ' Bill numbers are filtered by the chosen customer, so with no customer text nothing is
        ' queried and the list keeps its items.
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Dim connectionString As String
        Dim sqlConnection1 As SqlConnection
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim strsql As String
        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            sqlConnection1 = New SqlConnection(connectionString)
            sqlConnection1.Open()
            ' GROUP BY gives each RentalBillRefNo once for this customer, year and company.
            strsql = "SELECT RentalBillRefNo FROM RentalMain WHERE customername=@customername and year=@year and compid=" & GeneralSetting.MyCompanyID & " group by RentalBillRefNo"
            cmd = New SqlCommand(strsql, sqlConnection1)
            cmd.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                Me.ComboBoxEdit3.Properties.Items.Clear()
                Do While reader.Read()
                    Me.ComboBoxEdit3.Properties.Items.Add(reader("RentalBillRefNo"))
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If reader IsNot Nothing Then reader.Close()
            If sqlConnection1 IsNot Nothing Then sqlConnection1.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Passes the position of the chosen item in the list, not the bill number text. This is -1
    ''' when the selection is cleared.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        DataReload(ComboBoxEdit3.SelectedIndex, 0, ComboBoxEdit11.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus to the next editor, fixing the keyboard entry order.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then DateEdit7.Focus()
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit28.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab in the discount editor rejects negatives with a flashing status message and
    ''' returns to TextEdit23. Otherwise it recomputes the current row's amount, refreshes tax and
    ''' totals, and moves on.
    ''' </summary>
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit14.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!", MsgBoxStyle.Information, "SCHEME DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Exit Sub
                End If

                With DataGridView1
                    TextEdit14.Properties.Mask.EditMask = TextMask(2)
                    ' Both TextEdit23 and TextEdit14 must hold numeric text here, because CDec
                    ' raises an exception otherwise. The amount is built from the row's unit,
                    ' price, qty and decimal-place columns plus DisType.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                                                          .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                                                          .Item("qtycol", .CurrentRow.Index).Value, _
                                                                                          .Item("pricecol", .CurrentRow.Index).Value, _
                                                                                          .Item("mainunitcol", .CurrentRow.Index).Value, _
                                                                                          .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                                                          .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                                                          .Item("unittypecol", .CurrentRow.Index).Value, _
                                                                                          CDec(TextEdit23.Text), CDec(TextEdit14.Text), .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    ' The row amount is written before these two calls, so they work from the
                    ' updated value.
                    FindTaxLedger()
                    TotalCalc()
                    ' For bills other than DC, reaching the last row appends a new row and starts
                    ' its olditemidcol at 0. Focus then goes to the next row's item code.
                    If ComboBoxEdit10.Text <> "DC Bill" Then
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()

                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentRow is already the new row at this point. Moving to row index 3,
                        ' for example, sets its slnocol to 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    Else
                        ' For a DC Bill no rows are added. On the last row, focus leaves this grid
                        ' for DataGridView2's addlesscol, and a row is created there first if the
                        ' grid is empty.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            DataGridView1.CurrentCell = Nothing
                            If DataGridView2.RowCount = 0 Then DataGridView2.Rows.Add()
                            DataGridView2.CurrentCell = DataGridView2("addlesscol", 0)
                            DGVItemMaster.Visible = False
                        Else
                            .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                        End If


                    End If

                    ' Once the entry is accepted, the blinking message timer is stopped and the
                    ' status label hidden.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in the discount editor while its value is negative.
    ''' </summary>
    Private Sub TextEdit14_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit14.Validating
        If Val(TextEdit14.Text) < 0 Then
            e.Cancel = True
            TextEdit14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reuses the print button's handler, so the rights check and format choice apply from the menu
    ''' too.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton5.PerformClick()
    End Sub


    ''' <summary>
    ''' Each tick flips both labels together based on LabelControl24's state, making them blink
    ''' while Timer2 runs.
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
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Needs the "RPrint" right, and does nothing when CSInvUseDealerOpt is set. Any
    ''' SalesPrintFormat other than the three listed prints nothing.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If


        Dim objWriter As System.IO.StreamWriter

        TextBox1.Text = ""
        TextBox2.Text = ""

        If CompSetModule.CSInvUseDealerOpt = True Then Exit Sub
        If SalesPrintFormat = "Dos Print" Then
            GroupControl11.Visible = True
            ' Fills PStr and TextBox2 for the current RentalBillID. GroupControl11 is then
            ' enlarged to cover the form.
            GenerateSalesBill(RentalBillID)


            GroupControl11.Size = New Size(915, 602)
            GroupControl11.Location = New Point(0, 0)


            ' Opening the StreamWriter on a path overwrites any earlier SalesBill.txt in the temp
            ' folder.
            objWriter = New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt"))
            objWriter.WriteLine(PStr)
            objWriter.Close()


        ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then
            Dim crtable As Table
            Dim crtables As Tables
            Dim crlogoninfo As TableLogOnInfo

            Dim rptdocument As ReportDocument
            rptdocument = New ReportDocument()
            ' The report file is loaded relative to the application's startup folder.
            rptdocument.FileName = Application.StartupPath & "\Reports\SaleBillCrR.rpt"
            rptdocument.ReportOptions.EnableSaveDataWithReport = False

            crtables = rptdocument.Database.Tables
            ' Log-on has to be applied to each table of the report. An exact match on
            ' ".\SQLEXPRESS" switches to integrated security with blank credentials, and any other
            ' server uses the stored SQL user and password.
            For Each crtable In crtables
                crlogoninfo = crtable.LogOnInfo
                crlogoninfo.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                crlogoninfo.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()
                If crlogoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    crlogoninfo.ConnectionInfo.Password = ""
                    crlogoninfo.ConnectionInfo.UserID = ""
                    crlogoninfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    crlogoninfo.ConnectionInfo.Password = CompSetModule.SQLPassword
                    crlogoninfo.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    crlogoninfo.ConnectionInfo.IntegratedSecurity = False
                End If

                crtable.ApplyLogOnInfo(crlogoninfo)

            Next

            ' The same id feeds both id parameters. Salesno joins the company prefix and the bill
            ' number text, e.g. prefix "R/" and "15" give "R/15".
            rptdocument.SetParameterValue("RentalBillID", RentalBillID)
            rptdocument.SetParameterValue("RentalBillID1", RentalBillID)
            rptdocument.SetParameterValue("Salesno", GetSalesBillPrefix & TextEdit26.Text)
            rptdocument.SetParameterValue("LedBankID", BankID)

            ' The report viewer is shown modelessly, so the print handler returns at once.
            With RptForm
                .Text = "RENTAL BILL NO : " & TextEdit26.Text & " PRINT"
                .CrystalReportViewer1.ReportSource = rptdocument
                .Show()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Reads rentalprefix from the first compmast row for the company and returns an empty string
    ''' when there is no row. It has no error handling of its own.
    ''' </summary>
    Private Function GetSalesBillPrefix() As String
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim strSql As String
        Dim RetStr As String
        RetStr = ""
        Dim connectionString As String
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Using sqlconnection1 As New SqlConnection(connectionString)
            sqlconnection1.Open()

            strSql = "SELECT rentalprefix FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID
            cmd = New SqlCommand(strSql, sqlconnection1)
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    .Read()
                    RetStr = .Item("rentalprefix")
                End If
            End With
        End Using
        Return RetStr
    End Function
    ''' <summary>
    ''' Builds the text bill in PStr from the RentalMain header, the RentalDetail item lines and the
    ''' RentalSub ledger lines, then copies it to TextBox2. With no header row, PStr stays empty.
    ''' </summary>
    Private Sub GenerateSalesBill(ByVal ExRentalBillID As Integer)

        TextBox1.Text = ""
        TextBox2.Text = ""
        PStr = ""
        Dim remainingLines As Integer

        remainingLines = 0

        Dim cmd As System.Data.SqlClient.SqlCommand

        Dim reader2 As System.Data.SqlClient.SqlDataReader

        Dim strSql As String
        strSql = ""
        Dim connectionString As String
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Using conn As New SqlConnection(connectionString)
            conn.Open()

            strSql = "SELECT * FROM RentalMain WHERE RentalBillID=" & ExRentalBillID
            cmd = New SqlCommand(strSql, conn)
            reader2 = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader2
                If .HasRows Then
                    Dim reader3 As SqlDataReader
                    Dim cmd3 As SqlCommand
                    Dim totalqty As Integer
                    Dim i, k As Integer
                    .Read()
                    ' The nine blank lines form the top margin before the customer block.
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf

                    ' The printer control characters sent here are paired with the Chr(27) & "F"
                    ' written after the packing details at the end.
                    PStr = PStr + CurBalance.Replicate(" ", 5) & Chr(27) & "E" & GetPrintName(.Item("customerid")) & vbCrLf

                    ' The pad count is 68 minus the street length, so a 20-character street gets
                    ' 48 spaces. The bill number then starts 73 characters in, wrapped in two more
                    ' control characters.
                    PStr += CurBalance.Replicate(" ", 5) & .Item("street") & CurBalance.Replicate(" ", 68 - .Item("street").ToString.Length) & Chr(14) & Format(.Item("RentalBillRefNo"), "0") & Chr(18) & vbCrLf
                    PStr += CurBalance.Replicate(" ", 5) & .Item("area") & vbCrLf
                    PStr += CurBalance.Replicate(" ", 5) & .Item("place") & CurBalance.Replicate(" ", 68 - .Item("place").ToString.Length) & Format(.Item("salesdate"), CompSetModule.CSDateFormat) & vbCrLf

                    PStr += vbCrLf
                    PStr += vbCrLf

                    PStr += vbCrLf

                    ' Pads of 24 and 34 after a 14-space indent put PODate at column 38 and agent
                    ' at column 72.
                    PStr += CurBalance.Replicate(" ", 14) & .Item("manpo") & CurBalance.Replicate(" ", 24 - .Item("manpo").ToString.Length) & .Item("PODate") & CurBalance.Replicate(" ", 34 - .Item("PODate").ToString.Length) & .Item("agent") & vbCrLf

                    PStr += vbCrLf
                    PStr += CurBalance.Replicate(" ", 14) & .Item("transportname") & vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf

                    ' The line counter starts at 20 and grows with each item and footer line. It
                    ' later decides how many blank lines are added before the ledger lines.
                    remainingLines = 20
                    i = 0
                    cmd3 = New SqlCommand("SELECT * FROM RentalDetail WHERE RentalBillID=" & ExRentalBillID & " ORDER BY slno", conn)
                    reader3 = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                    With reader3
                        If reader3.HasRows Then
                            ' totalqty holds the printed serial number from 1, while i adds up
                            ' each line's qty for the footer total.
                            totalqty = 1
                            Do While reader3.Read
                                ' The serial is padded to 4 and the description to 48. Qty, price
                                ' and amount are right-aligned in 12-character fields, with the
                                ' padding taken from the raw value's length before formatting,
                                ' e.g. qty 5 gets 11 spaces.
                                PStr += CurBalance.Replicate(" ", 1) & Format(totalqty, "0") & CurBalance.Replicate(" ", 4 - totalqty.ToString.Length) & reader3("description") & CurBalance.Replicate(" ", 48 - reader3("description").ToString.Length) & CurBalance.Replicate(" ", 12 - reader3("qty").ToString.Length) & Format(reader3("qty"), "0") & CurBalance.Replicate(" ", 12 - reader3("price").ToString.Length) & Format(reader3("price"), CompSetModule.CSGenDecNos) & CurBalance.Replicate(" ", 12 - reader3("amount").ToString.Length) & Format(reader3("amount"), CompSetModule.CSGenDecNos) & vbCrLf

                                i += reader3("qty")
                                totalqty += 1
                                remainingLines += 1
                            Loop
                        End If
                    End With

                    PStr += vbCrLf
                    remainingLines += 1
                    PStr += vbCrLf
                    remainingLines += 1

                    ' Pads with blank lines up to 44 minus the sub-bill lines. For example, 5
                    ' items give a counter of 27, and a return of 3 adds lines for k = 27 to 41,
                    ' which is 15. A counter already past the limit adds none.
                    For k = remainingLines To 44 - GetSalesSubBillLine()
                        PStr += vbCrLf
                        remainingLines += 1
                    Next
                    cmd3 = New SqlCommand("SELECT * FROM RentalSub WHERE RentalBillID=" & ExRentalBillID & " ORDER BY slno", conn)
                    reader3 = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                    With reader3
                        If reader3.HasRows Then
                            Do While reader3.Read
                                ' Each ledger line indents 7, pads the name to 66, then
                                ' right-aligns the amount in 12 characters.
                                PStr += CurBalance.Replicate(" ", 7) & reader3("ledgername") & CurBalance.Replicate(" ", 66 - reader3("ledgername").ToString.Length) & CurBalance.Replicate(" ", 12 - reader3("amount").ToString.Length) & Format(reader3("amount"), CompSetModule.CSGenDecNos) & vbCrLf
                                remainingLines += 1
                            Loop
                        End If
                    End With
                    PStr += vbCrLf
                    remainingLines += 1

                    PStr += CurBalance.Replicate(" ", 7) & .Item("remarks") & vbCrLf
                    remainingLines += 1
                    PStr += vbCrLf
                    remainingLines += 1
                    ' The total quantity i ends at column 61, and the bill amount is right-aligned
                    ' in the next 12 characters after 11 spaces.
                    PStr += CurBalance.Replicate(" ", 49) & CurBalance.Replicate(" ", 12 - i.ToString.Length) & Format(i, "0") & CurBalance.Replicate(" ", 11) & CurBalance.Replicate(" ", 12 - .Item("billamount").ToString.Length) & Format(.Item("billamount"), CompSetModule.CSGenDecNos) & vbCrLf
                    PStr += vbCrLf
                    ' The bill amount is printed in words, uppercased, on its own line.
                    PStr += CurBalance.Replicate(" ", 6) + UCase(AmtInWord(.Item("billamount"), True)) + vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf

                    PStr += CurBalance.Replicate(" ", 12) & .Item("receiptno") & vbCrLf
                    PStr += vbCrLf

                    PStr += CurBalance.Replicate(" ", 42) & .Item("packingdetails") & Chr(27) & "F" & vbCrLf

                End If
            End With

        End Using
        ' The print handler writes this same PStr to the temp file after this returns.
        TextBox2.Text = PStr

    End Sub

End Class
