' Produces a printed sales bill in one of two ways. In the text-mode path, a generator chosen by
' number builds the whole bill into the shared field PStr. That text is written to a temp file
' and, when a setting allows, piped to the PRN device. GenerateMireLiaSalesBill is one such
' generator: it reads the bill header, company address, item lines and ledger charges from SQL
' Server and lays them out on a fixed-length page with printer control codes. In the report path,
' a Crystal Reports document is pointed at the configured server and shown in a modal viewer. The
' generator must run before the file is written, because the file takes PStr as last set.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region " Feature Functions "

    ''' <summary>
    ''' Builds the bill text for one SalesBillID into PStr and copies it to TextBox2. If no
    ''' SalesBillMain row matches, PStr stays empty and TextBox2 is cleared. i counts printed lines
    ''' so the gap before the ledger charges can be padded to a fixed page length.
    ''' </summary>
    Private Sub GenerateMireLiaSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""

        Dim AccessString As String

        PStr = ""

        Dim i As Integer = 0
        AccessString = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn1 As New SqlConnection(AccessString)
            Conn1.Open()
            Dim Reader1 As SqlDataReader
            Dim Cmd1 As SqlCommand
            Dim SqlStr1 As String = ""
            SqlStr1 = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            Cmd1 = New SqlCommand(SqlStr1, Conn1)
            Reader1 = Cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader1.HasRows = True Then
                With Reader1
                    ' Reader1 stays on this one main row for the whole method. The later .Item
                    ' calls for roff and billamount read from it, because the nested With blocks
                    ' for the other readers have closed by then.
                    .Read()

                    Dim ComReader As SqlDataReader
                    Dim ComCmd As SqlCommand
                    ComCmd = New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID, Conn1)
                    ComReader = ComCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With ComReader
                        If ComReader.HasRows = True Then
                            ComReader.Read()
                            ' Chr(27)&"E" is the ESC/P code for emphasized print. This header
                            ' block is printed only when the company row exists, and only then
                            ' does i grow by 5. Without that row the bill starts at the dashed
                            ' rule.
                            PStr = PStr & Chr(27) & "E" & FT(1, " ", 19) & "-" & FT(2, "CREDIT BILL", 9) & "-" & FT(1, " ", 4) & FT(3, "MOBILE :" & ComReader("mobile"), 18) & Chr(13) & Chr(10)
                            PStr = PStr & Chr(10)
                            PStr = PStr & FT(2, UCase(GeneralSetting.MyCompanyName), 50) & Chr(13) & Chr(10)
                            PStr = PStr & FT(2, UCase(ComReader("street") & " " & ComReader("area")), 50) & Chr(13) & Chr(10)
                            Dim TStr As String = UCase(ComReader("place") & " - " & ComReader("pincode"))
                            PStr = PStr & FT(2, TStr, 50) & Chr(13) & Chr(10)
                            PStr = PStr & FT(2, "TIN NO : " & ComReader("tin"), 50) & Chr(13) & Chr(10)
                            i = i + 5
                        End If
                    End With
                    ' Chr(15) switches the printer to condensed pitch so the 80-column layout
                    ' fits. Chr(18) cancels it again at the closing rule.
                    PStr = PStr & Chr(15) & CurBalance.Replicate("-", 80) & Chr(13) & Chr(10)
                    PStr = PStr & "TO : " & FT(1, UCase(Reader1("customername")), 54) & "Bill No    " & FormatNumber(Reader1("salesbillrefno"), 0) & Chr(13) & Chr(10)
                    PStr = PStr & "     " & FT(1, UCase(Reader1("place")), 54) & "Bill Date  " & Format(Reader1("salesdate"), "dd/MM/yyyy") & Chr(13) & Chr(10)
                    PStr = PStr & Chr(13) & Chr(10)
                    i = i + 4
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(13) & Chr(10)
                    PStr = PStr & "SNo.  Particulars                                   Qty/Unit     Rate     Amount" & Chr(13) & Chr(10)
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(13) & Chr(10)
                    i = i + 3

                    Dim j As Integer
                    Dim SaleReader As SqlDataReader
                    Dim SaleCmd As SqlCommand

                    Dim RecTot As Decimal = 0
                    Dim RowCounter As Integer = 0

                    ' Items come out in slno order. Because of the inner join, a detail row with
                    ' no matching itemmaster row is neither printed nor counted.
                    SaleCmd = New SqlCommand("SELECT salesbillDetail.vatper, salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.qtyunit, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, salesbilldetail.itemcode, salesbilldetail.description, salesbilldetail.unittype, salesbilldetail.decplace FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", Conn1)
                    SaleReader = SaleCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With SaleReader
                        If SaleReader.HasRows = True Then
                            Dim p As Integer = 1
                            While SaleReader.Read
                                ' For "Multiple" units the quantity is shown with decplace
                                ' decimals, so qty 2.5 with decplace 3 prints as 2.500. All other
                                ' unit types show the quantity with no decimals.
                                If SaleReader("unittype") = "Multiple" Then
                                    PStr = PStr & FT(3, p, 4) & "  " & FT(1, SaleReader("itemcode") & " " & SaleReader("itemname") & " " & SaleReader("description"), 42) & FT(3, FormatNumber(SaleReader("qty"), CInt(SaleReader("decplace")), ), 7) & " " & FT(1, SaleReader("qtyunit"), 4) _
                                    & FT(3, FormatNumber(SaleReader("price"), 2), 9) & FT(3, FormatNumber(SaleReader("amount"), 2), 11) & Chr(13) & Chr(10)
                                Else
                                    PStr = PStr & FT(3, p, 4) & "  " & FT(1, SaleReader("itemcode") & " " & SaleReader("itemname") & " " & SaleReader("description"), 42) & FT(3, FormatNumber(SaleReader("qty"), 0), 7) & " " & FT(1, SaleReader("qtyunit"), 4) _
                                & FT(3, FormatNumber(SaleReader("price"), 2), 9) & FT(3, FormatNumber(SaleReader("amount"), 2), 11) & Chr(13) & Chr(10)
                                End If
                                ' RecTot is a Decimal, so a fractional quantity total is kept
                                ' when it is stored.
                                RecTot = RecTot + SaleReader("qty")
                                ' p is the printed serial number, i the running page line count,
                                ' and RowCounter the count shown later as "No of Items". p and
                                ' RowCounter always advance together.
                                p = p + 1
                                i = i + 1
                                RowCounter = RowCounter + 1
                            End While
                        End If
                    End With

                    ' Pads with blank lines up to a bound that shrinks as GetSalesSubBillLine
                    ' grows. Example: with the company header and 5 items, i is 5+4+3+5 = 17. If
                    ' GetSalesSubBillLine returns 3, the bound is 34-14 = 20, so 4 blank lines are
                    ' added. If i is already past the bound, none are added.
                    For j = i To 34 - (GetSalesSubBillLine + 11)
                        PStr = PStr & Chr(13) & Chr(10)
                    Next

                    ' Each salesbillsub row prints one line with the ledger name and amount. These
                    ' lines are not added to i; the padding above instead subtracts
                    ' GetSalesSubBillLine from its bound.
                    SaleCmd = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", Conn1)
                    SaleReader = SaleCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With SaleReader
                        If SaleReader.HasRows = True Then
                            While SaleReader.Read
                                PStr = PStr & FT(3, SaleReader("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(SaleReader("amount"), 2), 11) & Chr(13) & Chr(10)
                            End While
                        End If
                    End With

                    ' The round-off line appears only when roff is non-zero, so a bill with zero
                    ' rounding has one line fewer.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(.Item("roff"), 2), 11) & Chr(13) & Chr(10)
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & Chr(13) & Chr(10)
                    ' RecTot, the total quantity of all item lines, is printed beside the bill
                    ' amount.
                    PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, RecTot, 7) & FT(3, FormatNumber(.Item("billamount"), 2), 15) & Chr(13) & Chr(10)
                    PStr = PStr & Chr(15) & "No of Items : " & RowCounter & Chr(13) & Chr(10)
                    ' The amount in words is split at 70 characters. Example: a 95-character
                    ' phrase prints its first 70 characters after "Rupees :", then its last 25 on
                    ' an indented second line.
                    Dim StrLen As Integer = Len(UCase(AmtInWord(.Item("billamount"), True)))
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(.Item("billamount"), True)), 70), 70) & Chr(13) & Chr(10)
                    If StrLen > 70 Then
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(.Item("billamount"), True)), StrLen - 70), 70) & Chr(13) & Chr(10)
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(13) & Chr(10)
                    PStr = PStr & FT(3, "For " & GeneralSetting.MyCompanyName, 80) & Chr(13) & Chr(10)
                    PStr = PStr & Chr(13) & Chr(10)
                    ' Chr(18) cancels condensed pitch and ESC F cancels emphasized print, so the
                    ' printer is back in normal mode for the next job.
                    PStr = PStr & Chr(18) & Chr(27) & "F" & Chr(13) & Chr(10)
                    PStr = PStr & Chr(13) & Chr(10)
                End With
            End If
        End Using
        TextBox2.Text = PStr
    End Sub

#End Region


#Region " Button Functions "

    ''' <summary>
    ''' Prints the current bill in the style chosen by SalesPrintFormat. "Dos Print" builds text and
    ''' optionally sends it to the printer; "Plain A4" and "Report" both use the same Crystal
    ''' report.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        If SalesPrintFormat = "Dos Print" Then
            GroupControl11.Visible = True
            ' GetDosPrintNumber picks the layout. Any number outside 1 to 10 runs no generator, so
            ' PStr keeps whatever it held before.
            Dim PrintNumber As Integer = GetDosPrintNumber()

            If PrintNumber = 1 Then
                GenerateBRIBERIOSalesBill(SalesBillID)
            ElseIf PrintNumber = 2 Then
                GenerateFENDABEXSalesBill(SalesBillID)
            ElseIf PrintNumber = 3 Then
                GenerateCalmenixSalesBill(SalesBillID)
            ElseIf PrintNumber = 4 Then
                GenerateSCASalesBill(SalesBillID)
            ElseIf PrintNumber = 5 Then
                GenerateMitedorSalesBill(SalesBillID)
            ElseIf PrintNumber = 6 Then
                GenerateMireLiaSalesBill(SalesBillID)
            ElseIf PrintNumber = 7 Then
                GenerateSMSSalesBill(SalesBillID)
            ElseIf PrintNumber = 8 Then
                GenerateLordebexSalesBill(SalesBillID)
            ElseIf PrintNumber = 9 Then
                GenerateCalraFenSaleeBill(SalesBillID)
            ElseIf PrintNumber = 10 Then
                GeneratePelvilorAgenciesSaleeBill(SalesBillID)
            End If

            ' GroupControl11 is made to cover GroupControl1 from the top-left corner, so the text
            ' preview fills the same area.
            GroupControl11.Size = GroupControl1.Size
            GroupControl11.Location = New Point(0, 0)

            ' The file name in the temp folder is fixed, and StreamWriter(path) overwrites it each
            ' time, so only the latest bill is kept there.
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt")
            Dim vStrmReader As New System.IO.StreamWriter(PrintFile)
            vStrmReader.WriteLine(PStr)
            vStrmReader.Close()

            ' The rights check runs only when direct printing is enabled, and only after the file
            ' is written. Exit Sub here also skips hiding PanelControl2.
            If CompSetModule.CSInvPrintCashBill = True Then
                If HaveRight(Me.Name, "RPrint") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
                    Exit Sub
                End If

                Dim myProcess As New System.Diagnostics.Process()
                myProcess.StartInfo.FileName = "cmd.exe" ' Call Win Command Prompt
                ' "type ... > prn" copies the file raw to the PRN device, so the control codes
                ' reach the printer unchanged. /c makes cmd exit once the copy ends.
                myProcess.StartInfo.Arguments = "/c type """ & PrintFile & """ > prn" 'Pass Arguments to Command
                myProcess.StartInfo.UseShellExecute = False ' Do Not Use Shell
                myProcess.StartInfo.ErrorDialog = False ' Dont Display Dialog
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                myProcess.Start()
                ' Dispose releases only the Process object. It neither waits for the copy to
                ' finish nor stops it.
                myProcess.Dispose()

            End If


        ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then
            Dim repdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            repdoc.FileName = Application.StartupPath & "\Reports\SaleBillCrM.rpt"
            repdoc.ReportOptions.EnableSaveDataWithReport = False
            Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table

            For Each CrTable In repdoc.Database.Tables
                crtableLogoninfo = CrTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
                crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
                ' Only the exact server name ".\SQLEXPRESS" uses Windows authentication. Any other
                ' name uses the stored SQL user name and password.
                If crtableLogoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    crtableLogoninfo.ConnectionInfo.Password = ""
                    crtableLogoninfo.ConnectionInfo.UserID = ""
                    crtableLogoninfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    crtableLogoninfo.ConnectionInfo.Password = SQLPassword
                    crtableLogoninfo.ConnectionInfo.UserID = SQLUserName
                    crtableLogoninfo.ConnectionInfo.IntegratedSecurity = False
                End If
                CrTable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            Dim PrntType As String = ""
            ' Maps the selected copy type to a label for the report. An index outside 0 to 3
            ' leaves PrntType empty.
            If RadioGroup1.SelectedIndex = 0 Then
                PrntType = "Original"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                PrntType = "Duplicate"
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                PrntType = "Triplicate"
            ElseIf RadioGroup1.SelectedIndex = 3 Then
                PrntType = "Transport Copy"
            End If

            ' The same bill ID feeds two report parameters, SalesBillID and SalesBillID1.
            repdoc.SetParameterValue("SalesBillID", SalesBillID)
            repdoc.SetParameterValue("SalesBillID1", SalesBillID)
            repdoc.SetParameterValue("Salesno", GetSalesBillPrefix & TextEdit26.Text)
            repdoc.SetParameterValue("LedBankID", BankID)
            repdoc.SetParameterValue("PrintType", PrntType)

            With RptForm
                .Text = "SALES BILL NO : " & TextEdit26.Text & " PRINT"
                .CrystalReportViewer1.ReportSource = repdoc
                ' ShowDialog blocks until the viewer closes. Clearing ReportSource, closing and
                ' disposing the document therefore happen only after the user is done.
                .ShowDialog()
                .CrystalReportViewer1.ReportSource = Nothing
            End With
            repdoc.Close()
            repdoc.Dispose()

        End If

        ' Runs after either print path, and also when SalesPrintFormat matches neither.
        PanelControl2.Visible = False
    End Sub


#End Region


End Class
