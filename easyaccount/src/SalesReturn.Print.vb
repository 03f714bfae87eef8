' Prints a sales return as raw text on a text-mode printer, and also fills the bill grid when a
' bill is picked from the lookup grid. The print button checks the user's right and reads a layout
' number from genoptions. A layout routine then appends printer text for SalesReturnID to the
' shared string PStr. That text is written to SalesReturn.txt in the temp folder and, when
' CSInvPrintCashBill is set, copied to the prn device through cmd. PStr is cleared before the
' layout runs because GenerateCalraFenSaleeBill only appends to it.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Printing.PrintDocument
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pressing Enter on a row of the lookup grid copies that bill's number, date, amount and id
    ''' into the current row of DGVBills. Date and amount are formatted with CSDateFormat and
    ''' CSGenDecNos. Focus then moves to the return amount cell, and Timer1 and the status label are
    ''' turned off.
    ''' </summary>
    Private Sub DGVSalesBillMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVSalesBillMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            With DGVBills
                .Item("billnocol1", .CurrentRow.Index).Value = DGVSalesBillMain.Item("billnocol2", DGVSalesBillMain.CurrentRow.Index).Value
                .Item("Billdatecol1", .CurrentRow.Index).Value = Format(DGVSalesBillMain.Item("Billdatecol2", DGVSalesBillMain.CurrentRow.Index).Value, CSDateFormat)
                .Item("Billamtcol1", .CurrentRow.Index).Value = Format(DGVSalesBillMain.Item("Billamtcol2", DGVSalesBillMain.CurrentRow.Index).Value, CSGenDecNos)
                .Item("billidcol1", .CurrentRow.Index).Value = DGVSalesBillMain.Item("billidcol2", DGVSalesBillMain.CurrentRow.Index).Value
                ' TextEdit11 is read back from the grid cell just written, so it shows the same
                ' bill number.
                TextEdit11.Text = .Item("billnocol1", .CurrentRow.Index).Value
                .CurrentCell = .Item("returnamtcol1", .CurrentRow.Index)

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Reads dosprintno from the first row of genoptions on a fresh connection. If the table has no
    ''' rows, the function ends without a Return, so VB gives the Integer default 0. The Return
    ''' inside Using still disposes the connection.
    ''' </summary>
    Private Function GetDosPrintNumber() As Integer
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(ConStr)
            MyConnection.Open()
            Dim SqlStr As String
            Dim ExecuteReaderPrint As SqlDataReader
            SqlStr = "SELECT dosprintno FROM genoptions"
            Dim sqlfrmcmd As SqlCommand = New SqlCommand(SqlStr, MyConnection)
            ExecuteReaderPrint = sqlfrmcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ExecuteReaderPrint
                If .HasRows Then
                    .Read()
                    Return (!dosprintno)
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' The right is checked before anything else, so a user without RPrint gets no file and no
    ''' printout.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        TextBox1.Text = "" 'bmargin
        TextBox2.Text = "" 'Tmargin
        ' Only "Dos Print" builds output. "Plain A4", "Report" and any other value leave the sub
        ' without printing.
        If SalesPrintFormat = "Dos Print" Then
            GroupControl11.Visible = True
            ' VB does not fall through between cases, so 1 to 4 and 6 to 8 do nothing. Only 5 and
            ' 9 add to PStr, and any other number, including 0, prints an empty PStr.
            PStr = ""
            Select Case (GetDosPrintNumber())
                Case 1
                Case 2
                Case 3
                Case 4
                Case 5
                    ' Layout 5 uses SalesReturnID, the return currently loaded on this form.
                    Call GenerateMitedorSalesReturn(SalesReturnID)
                Case 6
                Case 7
                Case 8
                Case 9
                    ' Layout 9 is the routine below. It also copies the finished text into
                    ' TextBox2.
                    Call GenerateCalraFenSaleeBill(SalesReturnID)
            End Select
            ' GroupControl11 is sized to GroupControl1 and placed at the origin, so it covers that
            ' area while printing.
            GroupControl11.Size = GroupControl1.Size
            GroupControl11.Location = New Point(0, 0)
            Dim OutFile As StreamWriter
            'SalesReturn
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesReturn.txt")
            ' StreamWriter on a path creates or overwrites the file, so each print replaces the
            ' previous text. WriteLine adds one line break after PStr.
            OutFile = New StreamWriter(PrintFile)
            OutFile.WriteLine(PStr)
            OutFile.Close()

            ' When CSInvPrintCashBill is off, the file is still written but nothing is sent to the
            ' printer.
            If CSInvPrintCashBill = True Then
                Dim myProcess As New System.Diagnostics.Process()

                myProcess.StartInfo.FileName = "cmd.exe"
                ' "type file > prn" copies the file to the PRN device unchanged, so the control
                ' characters in PStr reach the printer. The quotes keep a temp path with spaces as
                ' one argument.
                myProcess.StartInfo.Arguments = "/c type """ & PrintFile & """ > prn"
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.ErrorDialog = False
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                myProcess.Start()
                ' Dispose only releases this handle. It does not wait for cmd or stop it, so
                ' printing goes on after the sub returns.
                myProcess.Dispose()
            End If
            Exit Sub
        ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Appends one printed sales return to PStr. It reads the SalesReturnMain row, the company
    ''' address, the customer's party record, the item lines, the SalesReturnSub ledger lines, and
    ''' finally the totals and amount in words.
    ''' </summary>
    Private Sub GenerateCalraFenSaleeBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = "" 'bmargin
        TextBox2.Text = "" 'Tmargin
        ' Control sequences sent raw to the printer ahead of the header. They are repeated five
        ' times.
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"
        PStr = PStr & Chr(27) & "j" & "8"

        Dim ConStr As String
        Dim ExecuteReaderCMast As SqlDataReader
        Dim ExecuteReaderPrint As SqlDataReader
        Dim LNoOfLines As Integer = 0

        ConStr = ConfigurationManager.AppSettings("MyConnectionString")

        ' Later commands run on MyConnection while ExecuteReaderPrint is still open. That needs
        ' Multiple Active Result Sets enabled in MyConnectionString.
        Using MyConnection As New SqlConnection(ConStr)
            MyConnection.Open()
            Dim SqlMainStr As String = ""
            SqlMainStr = "SELECT * FROM SalesReturnMain WHERE SalesReturnID=@salesreturnid"
            Dim sqlfrmcmdMain As SqlCommand = New SqlCommand(SqlMainStr, MyConnection)
            sqlfrmcmdMain.Parameters.AddWithValue("@salesreturnid", ExSalesBillID)
            ExecuteReaderPrint = sqlfrmcmdMain.ExecuteReader(CommandBehavior.CloseConnection)
            With ExecuteReaderPrint
                ' If no SalesReturnMain row matches, only the leading control sequences stay in
                ' PStr, and TextBox2 gets just those.
                If .HasRows Then
                    .Read()
                    Dim LStr As String
                    PStr = PStr & Chr(27) & "E" & FT(2, MyCompanyName, 50) & vbCrLf

                    Dim SqlCompAddr As String = "SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=@compid"
                    Dim sqlcomaddrcmd As SqlCommand = New SqlCommand(SqlCompAddr, MyConnection)
                    sqlcomaddrcmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim ExecuteReaderCompAddr As SqlDataReader = sqlcomaddrcmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With ExecuteReaderCompAddr
                        ' Without a compmast row for MyCompanyID, the address block is skipped and
                        ' the header runs straight into the divider.
                        If .HasRows Then
                            .Read()
                            LStr = UCase(!place & " - " & !pincode) 'Convert place to all upper
                            PStr = PStr & FT(2, UCase(!street), 50) & vbCrLf
                            PStr = PStr & FT(2, LStr, 50) & vbCrLf
                            PStr = PStr & Chr(15) & FT(1, "TIN : " & !tin, 40) & FT(3, "PHONE : " & !phone, 40) & vbCrLf
                            PStr = PStr & FT(1, "CST : " & !cst, 40) & FT(3, "MOBILE : " & !mobile, 38) & Chr(27) & "F" & vbCrLf
                            PStr = PStr & vbCrLf
                        End If
                    End With
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' "TO : " takes 5 columns and the name field 51, so "Bill No" starts at column
                    ' 57. The five spaces on the next line align the place under the name.
                    PStr = PStr & "TO : " & FT(1, UCase(!customername), 51) & "Bill No   : " & FormatNumber(!salesreturnrefno, 0) & vbCrLf
                    ' This With block has ended, so !place and !returndate come from the
                    ' SalesReturnMain row, not from compmast.
                    PStr = PStr & "     " & FT(1, UCase(!place), 51) & "Bill Date : " & Format(!returndate, "dd/MM/yyyy") & vbCrLf

                    Dim SqlPartyCode As String = "SELECT mobile, tin FROM partymast WHERE partyid=@partyid and compid=@compid"
                    Dim SqlPartyCodeCommand As SqlCommand = New SqlCommand(SqlPartyCode, MyConnection)
                    ' The party lookup is keyed by Customerid from the main row together with
                    ' MyCompanyID.
                    SqlPartyCodeCommand.Parameters.AddWithValue("@partyid", ExecuteReaderPrint("Customerid"))
                    SqlPartyCodeCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                    ExecuteReaderCMast = SqlPartyCodeCommand.ExecuteReader(CommandBehavior.CloseConnection)
                    With ExecuteReaderCMast
                        If .HasRows Then
                            .Read()
                            ' !tin is the party's TIN from the inner With, while creditcash is
                            ' read explicitly from the outer main row. If no party row exists,
                            ' this line is not printed.
                            PStr += "     " & FT(1, "TIN : " & !tin, 51) & "Bill Type : " & UCase(ExecuteReaderPrint!creditcash) & vbCrLf
                            LNoOfLines += 1
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    LNoOfLines += 4
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty          Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    LNoOfLines += 3
                    Dim TotalQty As Integer = 0
                    Dim i As Integer = 0
                    'Alternative itemAliasName
                    Dim SqlItems As String = "SELECT SalesReturnDetail.vatper, SalesReturnDetail.itemname, SalesReturnDetail.qty, SalesReturnDetail.qtyunit, SalesReturnDetail.price, SalesReturnDetail.amount, itemmaster.manufacturer, itemmaster.localname, SalesReturnDetail.itemcode, SalesReturnDetail.description, SalesReturnDetail.unittype, SalesReturnDetail.decplace FROM SalesReturnDetail INNER JOIN itemmaster ON SalesReturnDetail.itemid=itemmaster.itemid WHERE SalesReturnDetail.salesreturnid=@salesreturnid ORDER BY SalesReturnDetail.slno"
                    Dim SqlItemsCommand As SqlCommand = New SqlCommand(SqlItems, MyConnection)
                    SqlItemsCommand.Parameters.AddWithValue("@salesreturnid", ExSalesBillID)
                    ExecuteReaderCMast = SqlItemsCommand.ExecuteReader(CommandBehavior.CloseConnection)
                    With ExecuteReaderCMast
                        If .HasRows Then
                            Dim LSlno As Integer = 1
                            Do While ExecuteReaderCMast.Read()
                                ' "Multiple" unit items print qty with decplace decimals. For
                                ' example, 2.5 with decplace 3 prints "2.500". Other items print
                                ' qty with no decimals. In both cases the widths 4+2+42+7+1+4+9+11
                                ' add to 80 columns.
                                If ExecuteReaderCMast("unittype") = "Multiple" Then
                                    PStr = PStr & FT(1, LSlno, 4) & "  " & FT(1, ExecuteReaderCMast!localname, 42) & _
                                            FT(3, FormatNumber(ExecuteReaderCMast!qty, ExecuteReaderCMast!decplace), 7) & " " & _
                                            FT(1, ExecuteReaderCMast!qtyunit, 4) & _
                                            FT(3, FormatNumber(ExecuteReaderCMast!price, 2), 9) & _
                                            FT(3, FormatNumber(ExecuteReaderCMast!amount, 2), 11) & vbCrLf
                                Else
                                    PStr = PStr & FT(1, LSlno, 4) & "  " & FT(1, ExecuteReaderCMast!localname, 42) & _
                                            FT(3, FormatNumber(ExecuteReaderCMast!qty, 0), 7) & " " & _
                                            FT(1, ExecuteReaderCMast!qtyunit, 4) & _
                                            FT(3, FormatNumber(ExecuteReaderCMast!price, 2), 9) & _
                                            FT(3, FormatNumber(ExecuteReaderCMast!amount, 2), 11) & vbCrLf
                                End If
                                ' TotalQty is an Integer, so each running sum is rounded to a
                                ' whole number as it is stored.
                                TotalQty = TotalQty + ExecuteReaderCMast!qty
                                LSlno = LSlno + 1
                                LNoOfLines += 1
                                ' i counts item rows and is printed later as "No of Items".
                                i = i + 1
                            Loop
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    'For Sub Footer
                    Dim sqlSubFstr As String = "SELECT * FROM SalesReturnSub WHERE salesreturnid=@salesreturnid ORDER BY slno"
                    Dim sqlSubFcmd As SqlCommand = New SqlCommand(sqlSubFstr, MyConnection)
                    sqlSubFcmd.Parameters.AddWithValue("@salesreturnid", ExSalesBillID)
                    ExecuteReaderCMast = sqlSubFcmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With ExecuteReaderCMast
                        If .HasRows Then
                            Do While ExecuteReaderCMast.Read()
                                ' Each SalesReturnSub row prints a ledger name and amount, in slno
                                ' order, between the item lines and the round off.
                                PStr = PStr & FT(3, ExecuteReaderCMast("ledgername"), 43) & FT(1, " ", 25) & FT(3, FormatNumber(ExecuteReaderCMast("amount"), 2), 11) & vbCrLf
                            Loop
                        End If
                    End With
                    ' roff is read from the main row. CDec needs a number there, and the line
                    ' prints only when it is nonzero.
                    If CDec(!roff) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(!roff, 2), 11) & vbCrLf
                    End If

                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                    ' The total line pairs the summed quantity with billamount from the main row.
                    PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, TotalQty, 7) & FT(3, FormatNumber(!billamount, 2), 15) & vbCrLf
                    PStr = PStr & Chr(15) & "No of Items : " & i & vbCrLf
                    ' The amount in words is split at 70 characters. For example, 95 characters
                    ' print as the first 70, then the last 25 on an indented second line.
                    Dim LTotAmtInWord As Integer = Len(UCase(AmtInWord(!billamount, True)))
                    PStr = PStr & "Rupees : " & FT(1, (Strings.Left(UCase(AmtInWord(!billamount, True)), 70)), 70) & vbCrLf
                    If LTotAmtInWord > 70 Then
                        PStr = PStr & "         " & FT(1, (Strings.Right(UCase(AmtInWord(!billamount, True)), LTotAmtInWord - 70)), 70) & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & FT(3, ("For " & MyCompanyName), 80) & vbCrLf
                    ' These footer lines are fixed text and print the same for every company.
                    PStr = PStr & "E&OE. Subject to Tiruchengodu Jurisdiction." & vbCrLf
                    PStr = PStr & "GOODS ONCE SOLD CAN NOT BE TAKEN BACK" & vbCrLf
                    ' After the footer, 14 line breaks follow to feed the paper.
                    PStr = PStr & Chr(18) & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                End If
            End With

        End Using
        ' TextBox2 was cleared at the start, so after this it holds only this run's output.
        Me.TextBox2.Text = PStr
    End Sub
End Class
