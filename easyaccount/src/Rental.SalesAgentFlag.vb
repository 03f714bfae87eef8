' Reads the salesagent flag for the current company from compmast, using the connection string
' from the app settings and the company ID in GeneralSetting.
Imports System.Data.SqlClient
Imports GeneralFunction
Imports GeneralModule
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Rental
    Inherits Form

    Private Function IsSalesAgentAccount() As Boolean
        Dim myConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim returnValue As Boolean
        Using sqlConnection As New SqlConnection(myConnString)
            sqlConnection.Open()
            Dim sqlReader As SqlDataReader
            Dim CMD As New SqlCommand("SELECT salesagent FROM compmast WHERE compid=@compid", sqlConnection)
            CMD.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            sqlReader = CMD.ExecuteReader(CommandBehavior.CloseConnection)
            With sqlReader
                ' With no matching row, the function returns False, the default for a Boolean.
                If .HasRows Then
                    .Read()
                    ' Only the first row is read, and its value is converted to Boolean, so a
                    ' DBNull value would throw.
                    returnValue = .Item("salesagent")
                End If
            End With
        End Using
        Return returnValue
    End Function

End Class
