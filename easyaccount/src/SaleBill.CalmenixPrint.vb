' Builds a plain-text sales invoice for one bill and puts it in TextBox2, sized as a
' 79-character-wide box of fixed-width columns. The bill header row is read first and stays open
' on the main reader while the company address, the detail lines and the salesbillsub rows are
' read one after another with short-lived readers on the same connection. All text is appended to
' the shared field PStr, so the method resets it before building. The detail section is padded
' with blank rows to a fixed height before the totals and the footer are added.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.io
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient.SqlCommand
Imports System.Data.SqlClient.SqlDataReader
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.Configuration

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills PStr for the sales bill whose SalesBillID equals ExSalesBillID. If that bill has no
    ''' row, PStr stays empty and TextBox2 is cleared.
    ''' </summary>
    Private Sub GenerateCalmenixSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' PStr is a shared field that every step appends to, so without this reset the text of the
        ' previous bill would come before this one.
        PStr = ""
        Dim TmpLine As Integer
        Dim ConStr As String
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(ConStr)
            MyConnection.Open()
            Dim MyDataReader As SqlClient.SqlDataReader
            Dim MyCommand As SqlClient.SqlCommand
            Dim SSQL As String = ""
            ' The bill id is an Integer, so it is added to the query as digits.
            SSQL = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            MyCommand = New SqlClient.SqlCommand(SSQL, MyConnection)
            ' With CloseConnection, closing this reader also closes the connection. The Using
            ' block disposes the connection either way.
            MyDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If MyDataReader.HasRows = True Then
                With MyDataReader
                    Dim TmpDataRead As SqlDataReader
                    Dim TmpDataRead1 As SqlDataReader
                    Dim TmpCmd As SqlCommand
                    Dim TmpCmd1 As SqlCommand

                    Dim TmpQty As Decimal
                    Dim TmpSubUnit As Integer

                    Dim TmpCon As Integer
                    Dim TmpStr As String
                    ' Only one header row is read. Its columns supply the customer, transport,
                    ' totals and round-off values used to the end of the method.
                    .Read()
                    '===> Start Company Address
                    TmpCmd = New SqlClient.SqlCommand("SELECT street, area, place, pincode, phone, mobile FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID, MyConnection)
                    TmpDataRead = TmpCmd.ExecuteReader()
                    With TmpDataRead
                        If TmpDataRead.HasRows = True Then
                            TmpDataRead.Read()
                            PStr = PStr & GeneralSetting.FT(3, "PHONE :" & TmpDataRead.Item("phone"), 79) & vbCrLf
                            PStr = PStr & GeneralSetting.FT(3, "MOBILE :" & TmpDataRead.Item("mobile"), 79) & vbCrLf

                            'Company Name
                            PStr = PStr & Chr(27) & "E" & Chr(14) & GeneralSetting.FT(2, UCase(GeneralSetting.MyCompanyName), 40) & Chr(18) & vbCrLf
                            PStr = PStr & GeneralSetting.FT(2, "CLOTH MERCHANT", 79) & vbCrLf
                            PStr = PStr & GeneralSetting.FT(2, UCase(Trim(TmpDataRead.Item("street"))), 79) & vbCrLf
                            PStr = PStr & GeneralSetting.FT(2, UCase(Trim(TmpDataRead.Item("area"))), 79) & vbCrLf
                            ' Place and pincode are joined with " - ". For example, place "abc"
                            ' and pincode "123" give "ABC - 123".
                            TmpStr = UCase((TmpDataRead("place") & " - " & TmpDataRead("pincode")))
                            PStr = PStr & GeneralSetting.FT(2, TmpStr, 79) & vbCrLf
                        End If
                    End With
                    ' This reader is closed before the next command is executed on the same
                    ' connection.
                    TmpDataRead.Close()
                    '===> End Company Address

                    PStr = PStr & "|-----------------------------------------------------------------------------|" & vbCrLf
                    'Print Customer Details
                    PStr = PStr & "|" & GeneralSetting.FT(1, "CUSTOMER", 44) & "|" & GeneralSetting.FT(1, "INVOICE NO   :", 14) & GeneralSetting.FT(1, FormatNumber((MyDataReader.Item("salesbillrefno")), 0), 18) & "|" & vbCrLf
                    PStr = PStr & "|" & GeneralSetting.FT(1, GetPrintName(MyDataReader.Item("customerid")), 44) & "|" & GeneralSetting.FT(1, " ", 32) & "|" & vbCrLf
                    ' salesdate is formatted as dd/MM/yyyy. podate on the agent row is printed as
                    ' stored.
                    PStr = PStr & "|" & GeneralSetting.FT(1, (MyDataReader.Item("street")), 44) & "|" & GeneralSetting.FT(1, "INVOICE DATE :", 14) & GeneralSetting.FT(1, Format((MyDataReader.Item("salesdate")), "dd/MM/yyyy"), 18) & "|" & vbCrLf
                    PStr = PStr & "|" & GeneralSetting.FT(1, (MyDataReader.Item("area")), 44) & "|" & GeneralSetting.FT(1, " ", 32) & "|" & vbCrLf

                    PStr = PStr & "|" & GeneralSetting.FT(1, (MyDataReader.Item("place")), 44) & "|" & GeneralSetting.FT(1, "ORDER NOS    :", 14) & GeneralSetting.FT(1, (MyDataReader.Item("MANPO")), 18) & "|" & vbCrLf
                    PStr = PStr & "|" & GeneralSetting.FT(1, " ", 44) & "|" & GeneralSetting.FT(1, " ", 32) & "|" & vbCrLf
                    PStr = PStr & "|" & GeneralSetting.FT(1, ("AGENT NAME :" & MyDataReader.Item("agent")), 44) & "|" & GeneralSetting.FT(1, "DATE         :", 14) & GeneralSetting.FT(1, (MyDataReader.Item("podate")), 18) & "|" & vbCrLf
                    PStr = PStr & "|-----------------------------------------------------------------------------|" & vbCrLf
                    ' The widths add up to 79: 21 for the leading label, 24 for the transport, 14
                    ' for " DESTINATION :", 19 for the destination and 1 for the closing pipe.
                    PStr = PStr & "|GOODS SENT THROUGH :" & GeneralSetting.FT(1, (MyDataReader.Item("transportname")), 24) & " DESTINATION :" & GeneralSetting.FT(1, (MyDataReader.Item("destination")), 19) & "|" & vbCrLf
                    ' Each label here is 12 characters with its pipe, plus a 66-character value
                    ' and the closing pipe.
                    PStr = PStr & "| LR.NO    :" & GeneralSetting.FT(1, (MyDataReader.Item("receiptno")), 66) & "|" & vbCrLf
                    PStr = PStr & "| LR.DATE  :" & GeneralSetting.FT(1, (MyDataReader.Item("lrdate")), 66) & "|" & vbCrLf
                    PStr = PStr & "| WEIGHT   :" & GeneralSetting.FT(1, FormatNumber((MyDataReader.Item("weight")), 3), 66) & "|" & vbCrLf
                    PStr = PStr & "| CHARGE   :" & GeneralSetting.FT(1, FormatNumber((MyDataReader.Item("charge")), 2), 66) & "|" & vbCrLf
                    PStr = PStr & "| BALE NOS :" & GeneralSetting.FT(1, (MyDataReader.Item("packingdetails")), 66) & "|" & vbCrLf

                    PStr = PStr & "|-----------------------------------------------------------------------------|" & vbCrLf
                    'Print Heading Details
                    PStr = PStr & "|  RATE  |           DESCRIPTION               | PCS |   MTR   |    AMOUNT    |" & vbCrLf
                    PStr = PStr & "|-----------------------------------------------------------------------------|" & vbCrLf

                    ' TmpLine counts the body rows printed so far. The padding loop uses it to
                    ' keep the table at a fixed height.
                    TmpLine = 0
                    ' Nothing assigned to a Decimal gives 0, so the metre total starts at zero.
                    TmpQty = Nothing
                    TmpSubUnit = 0
                    TmpCmd1 = New SqlClient.SqlCommand("SELECT * FROM salesbillDetail WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", MyConnection)
                    TmpDataRead1 = TmpCmd1.ExecuteReader()
                    If TmpDataRead1.HasRows = True Then

                        ' TmpCon is 1 only for the first detail row. The price and item name are
                        ' therefore printed once, on an extra row taken from the first detail row,
                        ' and every row after that shows only its description, pieces, metres and
                        ' amount.
                        TmpCon = 1
                        'Bill Details
                        While TmpDataRead1.Read()
                            If TmpCon = 1 Then
                                PStr = PStr & "|" & GeneralSetting.FT(3, FormatNumber(TmpDataRead1.Item("price"), 2), 7) & " |"
                                PStr = PStr & GeneralSetting.FT(1, TmpDataRead1.Item("itemname"), 37) & "|" & GeneralSetting.FT(3, " ", 4) & " |" & GeneralSetting.FT(1, " ", 8) & " |" & GeneralSetting.FT(1, " ", 13) & " |" & vbCrLf
                                TmpLine = TmpLine + 1
                            End If
                            PStr = PStr & "|" & GeneralSetting.FT(3, " ", 7) & " |"
                            PStr = PStr & GeneralSetting.FT(1, TmpDataRead1.Item("description"), 37) & "|" & GeneralSetting.FT(3, TmpDataRead1.Item("subunit"), 4) & " |" & GeneralSetting.FT(3, FormatNumber(TmpDataRead1.Item("qty"), 2), 8) & " |" & GeneralSetting.FT(3, FormatNumber(TmpDataRead1.Item("amount"), 2), 13) & " |" & vbCrLf
                            ' Pieces and metres are summed here for the SUB TOTAL row, but the
                            ' amount on that row comes from the header's subtotal column, not from
                            ' these lines.
                            TmpQty = TmpQty + TmpDataRead1.Item("qty")
                            TmpSubUnit = TmpSubUnit + TmpDataRead1.Item("subunit")
                            TmpCon = TmpCon + 1
                            TmpLine = TmpLine + 1
                        End While
                    End If

                    ' The bounds are fixed when the loop starts, so the increment of TmpLine
                    ' inside it does not change the count. For example, three detail rows give
                    ' TmpLine = 4. If GetSalesSubBillLine returns 3, i runs from 4 to 20 and 17
                    ' blank rows are added. If TmpLine is already past the upper bound, no rows
                    ' are added.
                    For i As Integer = TmpLine To 23 - (GetSalesSubBillLine())
                        PStr = PStr & "|        |                                     |     |         |              |" & vbCrLf
                        TmpLine = TmpLine + 1
                    Next
                    ' Short dashes are drawn under the pieces, metres and amount columns only.
                    PStr = PStr & "|" & GeneralSetting.FT(3, " ", 8) & "|" & GeneralSetting.FT(3, " ", 37) & "|" & GeneralSetting.FT(3, "-----", 5) & "|" & GeneralSetting.FT(3, "---------", 9) & "|" & GeneralSetting.FT(3, "--------------", 14) & "|" & vbCrLf
                    PStr = PStr & "|" & GeneralSetting.FT(3, " ", 8) & "|" & GeneralSetting.FT(3, "SUB TOTAL ", 37) & "|" & GeneralSetting.FT(3, TmpSubUnit, 4) & " |" & GeneralSetting.FT(3, FormatNumber(TmpQty, 2), 8) & " |" & GeneralSetting.FT(3, FormatNumber(MyDataReader.Item("subtotal"), 2), 13) & " |" & vbCrLf
                    PStr = PStr & "|        |                                     |     |         |              |" & vbCrLf
                    'BillSub Details
                    TmpDataRead1.Close()
                    TmpCmd1 = New SqlClient.SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", MyConnection)
                    TmpDataRead1 = TmpCmd1.ExecuteReader()
                    With TmpDataRead1
                        If TmpDataRead1.HasRows = True Then
                            While TmpDataRead1.Read()
                                ' Each salesbillsub row prints its ledger name and amount. TmpLine
                                ' still counts these rows, but nothing reads it after the padding
                                ' loop.
                                PStr = PStr & "|" & GeneralSetting.FT(3, " ", 8) & "|" & GeneralSetting.FT(3, TmpDataRead1.Item("ledgername"), 36) & " |" & GeneralSetting.FT(3, " ", 5) & "|" & GeneralSetting.FT(3, " ", 9) & "|" & GeneralSetting.FT(3, FormatNumber(TmpDataRead1.Item("amount"), 2), 13) & " |" & vbCrLf
                                TmpLine = TmpLine + 1
                            End While
                        End If
                    End With
                    TmpDataRead1.Close()

                    ' The sign of roff chooses the label, and the value keeps its own sign, so
                    ' ROUND OFF LESS shows a negative amount. A zero round-off prints a blank row,
                    ' so the footer is always one row lower either way.
                    If MyDataReader.Item("roff") < 0 Then
                        PStr = PStr & "|" & GeneralSetting.FT(3, " ", 8) & "|" & GeneralSetting.FT(3, "ROUND OFF LESS", 36) & " |" & GeneralSetting.FT(3, " ", 5) & "|" & GeneralSetting.FT(3, " ", 9) & "|" & GeneralSetting.FT(3, FormatNumber(MyDataReader.Item("roff"), 2), 13) & " |" & vbCrLf
                    ElseIf MyDataReader.Item("roff") > 0 Then
                        PStr = PStr & "|" & GeneralSetting.FT(3, " ", 8) & "|" & GeneralSetting.FT(3, "ROUND OFF ADD", 36) & " |" & GeneralSetting.FT(3, " ", 5) & "|" & GeneralSetting.FT(3, " ", 9) & "|" & GeneralSetting.FT(3, FormatNumber(MyDataReader.Item("roff"), 2), 13) & " |" & vbCrLf
                    Else
                        PStr = PStr & "|        |                                     |     |         |              |" & vbCrLf
                    End If

                    PStr = PStr & "|-----------------------------------------------------------------------------|" & vbCrLf
                    PStr = PStr & "|" & GeneralSetting.FT(3, " ", 9) & GeneralSetting.FT(3, "TOTAL", 37) & "|" & GeneralSetting.FT(3, " ", 5) & "|" & GeneralSetting.FT(3, " ", 9) & "|" & GeneralSetting.FT(3, FormatNumber(MyDataReader.Item("billamount"), 2), 13) & " |" & vbCrLf
                    PStr = PStr & "|-----------------------------------------------------------------------------|" & vbCrLf
                    ' TmpCon is reused here to hold the length of the upper-cased amount in words.
                    ' This decides whether a second words row is needed.
                    TmpCon = Len(UCase(AmtInWord(MyDataReader.Item("billamount"), True)))
                    ' The label takes 19 characters with its pipe, which leaves 59 for the words
                    ' and 1 for the closing pipe.
                    PStr = PStr & "| AMOUNT IN WORDS :" & GeneralSetting.FT(1, Strings.Left(UCase(AmtInWord(MyDataReader.Item("billamount"), True)), 59), 59) & "|" & vbCrLf
                    ' A second row is added only when the words run past 59 characters. It carries
                    ' everything after the 59th character; for example, 90 characters give 59 here
                    ' and the last 31 below.
                    If TmpCon > 59 Then
                        PStr = PStr & "|                  " & GeneralSetting.FT(1, Strings.Right(UCase(AmtInWord(MyDataReader.Item("billamount"), True)), TmpCon - 59), 59) & "|" & vbCrLf
                    End If
                    PStr = PStr & "|" & GeneralSetting.FT(1, " ", 77) & "|" & vbCrLf
                    ' The box is closed with equals signs, followed by an ESC F control sequence.
                    PStr = PStr & "==============================================================================" & Chr(27) & "F" & vbCrLf
                    ' The footer puts the jurisdiction note in 39 characters on the left and "FOR"
                    ' plus the company name in 40 on the right.
                    PStr = PStr & GeneralSetting.FT(1, "* Subject to Erode Jurisdiction", 39) & GeneralSetting.FT(3, "FOR " & GeneralSetting.MyCompanyName, 40) & vbCrLf
                End With
            End If
        End Using
        ' This is outside the Using block, so TextBox2 is set even when no bill row was found.
        TextBox2.Text = PStr
    End Sub
End Class
