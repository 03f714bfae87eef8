' Computes the next voucher number for Payment and Service entries of the current company and
' accounting year. Each function reads the highest entryrefno of its voucher type from transdata
' and adds one, or starts at 1 when no row matches. On any error it shows the error in a message
' box and returns 0, so callers should treat 0 as a failed lookup.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    Private Function LoadPaymentNo() As Integer
        ' Set first so that the exception path returns 0.
        LoadPaymentNo = 0

        Dim curno As Integer = 0

        Try
            Dim condb As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using Mycon As New SqlConnection(condb)
                Mycon.Open()

                Dim sqlstr As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Payment' and compid=@compid and year=@year order by entryrefno DESC"
                Dim sqlcmd As New SqlCommand(sqlstr, Mycon)
                sqlcmd.Parameters.AddWithValue("@compid", CStr(GeneralSetting.MyCompanyID))
                ' When the current year is Nothing, an empty string is sent instead, so only rows
                ' with an empty year match.
                sqlcmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, String.Empty))
                Dim dread As SqlDataReader = sqlcmd.ExecuteReader()
                If dread.HasRows = True Then
                    dread.Read()
                    ' Adds one to the highest stored number, so 41 gives 42; Val then CInt turn
                    ' the result into an Integer.
                    curno = CInt(Val(dread.Item("entryrefno") + 1))
                Else
                    curno = 1
                End If

                Mycon.Close()

                LoadPaymentNo = curno
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    Private Function LoadSalesNo() As Integer
        LoadSalesNo = 0

        Try
            Dim condb As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using Mycon As New SqlConnection(condb)
                Mycon.Open()

                Dim sqlstr As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Service' and compid=@compid and year=@year order by entryrefno DESC"
                Dim sqlcmd As New SqlCommand(sqlstr, Mycon)
                ' The company id goes through Val first, so numeric text such as "07" is sent as
                ' "7".
                sqlcmd.Parameters.AddWithValue("@compid", CStr(Val(GeneralSetting.MyCompanyID)))
                sqlcmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, String.Empty))
                Using dread As SqlDataReader = sqlcmd.ExecuteReader()
                    If dread.HasRows = True Then
                        dread.Read()
                        LoadSalesNo = CInt(Val(dread.Item("entryrefno") + 1))
                    Else
                        ' No Service voucher exists yet for this company and year, so numbering
                        ' starts at 1.
                        LoadSalesNo = 1
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

End Class
