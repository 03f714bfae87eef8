' Two numbering helpers for the cash bill form, each opening its own connection from the
' configured connection string and filtering by company ID and current accounting year. One
' proposes the next journal entry number from the highest stored one; the other reports whether a
' given sales bill number is already used.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    Private Function LoadJournalNo() As Integer
        Try

            Dim online_constring As String
            online_constring = ConfigurationManager.AppSettings("MyConnectionString")
            Using online_con As New SqlClient.SqlConnection(online_constring)
                online_con.Open()
                Dim QRY As String

                ' TOP 1 with descending order returns only the highest journal number, so if the
                ' highest is 41 the result is 42, and a company-year with no journal rows starts
                ' at 1.
                QRY = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=@compid and year=@year order by entryrefno DESC"
                Dim cmd = New SqlCommand(QRY, online_con)
                cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                Using RS As SqlDataReader = cmd.ExecuteReader
                    If RS.HasRows = True Then
                        RS.Read()
                        Return RS.Item("entryrefno") + 1
                    Else
                        Return 1
                    End If
                End Using
                online_con.Close()
            End Using
        Catch ex As Exception
            ' After any failure the error is shown and the function ends without a Return, so the
            ' caller gets the Integer default 0.
            MessageBox.Show(Err.Number & " - " & Err.Description)

        End Try
    End Function
    Private Function IsNextSalesBillNoFound(ByVal ExSalesBillNo As Integer) As Boolean

        Dim online_constring As String
        online_constring = ConfigurationManager.AppSettings("MyConnectionString")

        Using online_con As New SqlClient.SqlConnection(online_constring)
            online_con.Open()
            Dim Qrystr As String = ""
            ' When SeparateCashBillNo is False, all bills share one number sequence, so the check
            ' ignores creditcash; otherwise only 'Cash Bill' rows count as a clash.
            If SeparateCashBillNo = False Then

                Qrystr = "SELECT Salesbillrefno FROM Salesbillmain WHERE salesbillrefno=@billno and isotherbill='False' and CompID =@compid and  year=@year ORDER BY Salesbillrefno DESC"
            Else
                Qrystr = "SELECT Salesbillrefno FROM Salesbillmain WHERE salesbillrefno=@billno and creditcash='Cash Bill' and isotherbill='False' and CompID =@compid and  year=@year ORDER BY Salesbillrefno DESC"
            End If
            Dim cmd = New SqlClient.SqlCommand(Qrystr, online_con)
            cmd.Parameters.AddWithValue("@billno", ExSalesBillNo)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            Dim rs1 As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Any matching row means the number is taken; the row's value itself is not read.
            If rs1.HasRows = True Then
                rs1.Read()
                Return True
            Else
                Return False
            End If
        End Using


    End Function

End Class
