' Works out the next voucher number for this form by reading the highest entryrefno in transdata
' for the current company and accounting year and adding one. The two functions differ only in
' voucher type ('Receipt' or 'Service') and in how the company id is passed. Each opens its own
' connection from the MyConnectionString app setting and only reads data.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Math
Imports System.Configuration
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class WarrentyDelivery
    Inherits System.Windows.Forms.Form

    Private Function LoadReceiptNo() As Integer
        Dim rnumber As Integer = 0
        Dim newrno As Integer = 0
        Try
            Dim myConnection As SqlConnection
            Dim myCommand As SqlCommand
            Dim mysqlstr As String
            Dim myreader As SqlDataReader
            Dim myConnectionstr As String
            myConnectionstr = ConfigurationManager.AppSettings("MyConnectionString")
            myConnection = New SqlConnection(myConnectionstr)
            Using myConnection
                myConnection.Open()
                mysqlstr = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Receipt' and compid=@compid and year=@year order by entryrefno DESC"
                myCommand = New SqlCommand(mysqlstr, myConnection)
                myCommand.Parameters.AddWithValue("@compid", CStr(MyCompanyID))
                ' A Nothing CurAcYear is sent as an empty string, so the parameter always has a
                ' value.
                myCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                myreader = myCommand.ExecuteReader
                If myreader.HasRows Then
                    myreader.Read()
                    ' The top row holds the largest entryrefno, so for example 41 gives 42; Val
                    ' turns the late-bound sum into a number.
                    newrno = Val(myreader("entryrefno") + 1)
                Else
                    ' No earlier receipt for this company and year, so numbering starts at 1.
                    newrno = 1
                End If
                myConnection.Close()
                Return newrno
            End Using
        Catch ex As Exception
            ' After an error the function ends without a Return, so the caller gets the Integer
            ' default of 0.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    Private Function LoadSalesNo() As Integer
        Dim newrno As Integer = 0
        Try
            Dim myConnection As SqlConnection
            Dim myCommand As SqlCommand
            Dim mysqlstr As String
            Dim myreader As SqlDataReader
            Dim myConnectionstr As String
            myConnectionstr = ConfigurationManager.AppSettings("MyConnectionString")
            myConnection = New SqlConnection(myConnectionstr)
            Using myConnection
                myConnection.Open()
                mysqlstr = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Service' and compid=@compid and year=@year order by entryrefno DESC"
                myCommand = New SqlCommand(mysqlstr, myConnection)
                ' Here the company id is sent as a number from Val, while LoadReceiptNo sends it
                ' as text.
                myCommand.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                myCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                myreader = myCommand.ExecuteReader
                Using myreader
                    If myreader.HasRows Then
                        myreader.Read()
                        newrno = Val(myreader("entryrefno") + 1)
                    Else
                        newrno = 1
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        ' Reached after errors too, so 0 comes back when the lookup failed before a number was
        ' set.
        Return newrno
    End Function
End Class
