' Builds a fixed-column plain-text sales bill for one bill ID and shows it in TextBox2. It reads
' the header row from SalesBillMain, then the item rows from salesbillDetail and the charge rows
' from salesbillsub, each ordered by slno. Everything is appended to the shared PStr string in
' page order. A running line count pads blank lines so that the charges section starts at a set
' position on the page.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Win32
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form


    Private Sub GenerateBRIBERIOSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' PStr is a class-level buffer, so it is cleared here to keep text from an earlier call
        ' out of this bill.
        PStr = ""
        Dim LineNo As Integer = 0
        Dim conStr As String
        conStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlQry As String = ""
        Dim sqlReader As SqlDataReader
        Dim sqlCmd As SqlCommand
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Using con As New SqlConnection(conStr)
            con.Open()
            sqlQry = "SELECT * " & _
                     "FROM SalesBillMain " & _
                     "WHERE SalesBillID=" & ExSalesBillID
            sqlCmd = New SqlCommand(sqlQry, con)
            ' With CloseConnection the connection closes when this reader closes, and the Using
            ' block also disposes it on exit.
            sqlReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' If no header row matches, PStr stays empty and TextBox2 ends up blank.
            If sqlReader.HasRows Then
                With sqlReader
                    .Read()
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    ' This escape sequence is sent to the printer along with the text, and the
                    ' matching ESC F at the end of the bill closes it.
                    PStr = PStr & CurBalance.Replicate(" ", 5) & Chr(27) & "E" & GetPrintName(.Item("customerid")) & vbNewLine
                    ' Padding to 68 characters puts the bill number at a fixed column, for example
                    ' column 78 after a 20-character street, counting the 5 leading spaces.
                    PStr = PStr & CurBalance.Replicate(" ", 5) & .Item("street") & CurBalance.Replicate(" ", 68 - .Item("street").ToString.Length) & Chr(14) & Format(.Item("salesbillrefno"), 0) & Chr(18) & vbNewLine
                    PStr = PStr & CurBalance.Replicate(" ", 5) & .Item("area") & vbNewLine
                    PStr = PStr & CurBalance.Replicate(" ", 5) & .Item("place") & CurBalance.Replicate(" ", 68 - .Item("place").ToString.Length) & Format(.Item("salesdate"), CSDateFormat) & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & CurBalance.Replicate(" ", 14) & .Item("manpo") & CurBalance.Replicate(" ", 24 - .Item("manpo").ToString.Length) & .Item("PODate") & CurBalance.Replicate(" ", 34 - .Item("PODate").ToString.Length) & .Item("agent") & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & CurBalance.Replicate(" ", 14) & .Item("transportname") & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    ' The counter starts at 20 for the header block, and the footer padding below
                    ' is measured from this value.
                    LineNo = 20
                    i = 0
                    sqlCmd = New SqlCommand("SELECT * FROM salesbillDetail WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", con)
                    With sqlCmd
                        sqlReader = .ExecuteReader(CommandBehavior.CloseConnection)
                    End With
                    ' Each row is serial, description padded to 48, then qty, price and amount
                    ' right-aligned in 12-character fields. The padding uses the raw ToString
                    ' length, not the formatted length.
                    With sqlReader
                        If .HasRows Then
                            j = 1
                            While sqlReader.Read()
                                PStr = PStr & CurBalance.Replicate(" ", 1) & Format(j, 0) & CurBalance.Replicate(" ", 4 - j.ToString.Length) & .Item("description") & CurBalance.Replicate(" ", 48 - .Item("description").ToString.Length) & CurBalance.Replicate(" ", 12 - .Item("qty").ToString.Length) & Format(.Item("qty"), 0) & CurBalance.Replicate(" ", 12 - .Item("price").ToString.Length) & Format(.Item("price"), CSGenDecNos) & CurBalance.Replicate(" ", 12 - .Item("amount").ToString.Length) & Format(.Item("amount"), CSGenDecNos) & vbNewLine
                                ' i accumulates the total quantity printed on the totals line, so
                                ' qty must convert to a number.
                                i = i + .Item("qty")
                                j = j + 1
                                LineNo = LineNo + 1
                            End While
                        End If
                    End With

                    PStr = PStr & vbNewLine
                    LineNo = LineNo + 1
                    PStr = PStr & vbNewLine
                    LineNo = LineNo + 1

                    ' The bound is evaluated once. For example, with 5 items LineNo is 27, and if
                    ' GetSalesSubBillLine returns 3 the loop adds 15 blank lines (27 to 41). If
                    ' LineNo is already past the bound, none are added.
                    For k = LineNo To 44 - GetSalesSubBillLine()
                        PStr = PStr & vbNewLine
                        LineNo = LineNo + 1
                    Next
                    sqlCmd = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", con)
                    With sqlCmd
                        sqlReader = .ExecuteReader(CommandBehavior.CloseConnection)
                    End With
                    With sqlReader
                        If .HasRows Then
                            While sqlReader.Read()
                                PStr = PStr & CurBalance.Replicate(" ", 7) & .Item("ledgername") & CurBalance.Replicate(" ", 66 - .Item("ledgername").ToString.Length) & CurBalance.Replicate(" ", 12 - .Item("amount").ToString.Length) & Format(.Item("amount"), CSGenDecNos) & vbNewLine
                                LineNo = LineNo + 1
                            End While
                        End If
                    End With
                    PStr = PStr & vbNewLine
                    LineNo = LineNo + 1
                    ' The outer With still refers to the first reader, so remarks and later fields
                    ' come from the SalesBillMain row.
                    PStr = PStr & CurBalance.Replicate(" ", 7) & .Item("remarks") & vbNewLine
                    LineNo = LineNo + 1
                    PStr = PStr & vbNewLine
                    LineNo = LineNo + 1
                    ' The totals line aligns the quantity sum i and billamount under the detail
                    ' qty and amount columns.
                    PStr = PStr & CurBalance.Replicate(" ", 49) & CurBalance.Replicate(" ", 12 - i.ToString.Length) & Format(i, 0) & CurBalance.Replicate(" ", 11) & CurBalance.Replicate(" ", 12 - .Item("billamount").ToString.Length) & Format(.Item("billamount"), CSGenDecNos) & vbNewLine
                    PStr = PStr & vbNewLine
                    ' The bill amount is also printed in words, in upper case.
                    PStr = PStr & CurBalance.Replicate(" ", 6) & UCase(AmtInWord(.Item("billamount"), True)) & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & vbNewLine
                    PStr = PStr & CurBalance.Replicate(" ", 12) & .Item("receiptno") & vbNewLine
                    PStr = PStr & vbNewLine

                    PStr = PStr & CurBalance.Replicate(" ", 42) & .Item("packingdetails") & Chr(27) & "F" & vbNewLine

                End With
            End If

        End Using
        ' Only TextBox2 receives the bill text, while TextBox1 was just cleared at the start.
        TextBox2.Text = PStr

    End Sub

End Class
