' Sums, for each employee of the current company, the days of the attendance rows marked First
' Half, Second Half or Tour between two dates. It shows the grand total under the grid.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptAttPreSum

    Private Sub RptAttPreSum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Attendance Present Summary")
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Counts each employee's present days between the two dates as the month sheet does: each present or tour half adds its days.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The check compares full date and time and stops before the grid is cleared, so a
        ' reversed range leaves the last result on screen.
        If DateEdit1.DateTime > DateEdit2.DateTime Then
            MsgBox("FROM DATE is after TO DATE..!!", MsgBoxStyle.Information, "DATE..?!")
            DateEdit1.Focus()
            Exit Sub
        End If
        Dim Total As Decimal = 0
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Grouping is by name alone, so two employees with the same name share one row.
            Dim Cmd As New SqlCommand("SELECT empmaster.empname, SUM(attendance.days) AS days FROM attendance INNER JOIN empmaster ON attendance.empid=empmaster.empid WHERE attendance.compid=@compid and attendance.present IN ('First Half', 'Second Half', 'Tour') and attendance.date>=@fromdate and attendance.date<=@todate GROUP BY empmaster.empname ORDER BY empmaster.empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("empname"), Rdr("days"))
                    ' A NULL days value becomes an empty string, and Val gives 0 for it; for
                    ' example, rows of 12.5 and 3 give a total of 15.5.
                    Total += Val(Rdr("days") & "")
                End While
            End Using
        End Using
        LabelControl3.Text = "Total : " & Total
    End Sub

End Class
