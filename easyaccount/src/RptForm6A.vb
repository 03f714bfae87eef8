' Totals the wages and EPF of the salary statements between two dates for each employee marked for
' PF, grouped by PF number and name. The EPF grand total is shown under the grid.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptForm6A

    Private Sub RptForm6A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Form 6A")
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' The year's PF contribution of each PF member: wages and EPF of the salary statements between the two dates.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Exits before the grid is cleared, so a reversed range leaves the earlier result shown.
        If DateEdit1.DateTime > DateEdit2.DateTime Then
            MsgBox("FROM DATE is after TO DATE..!!", MsgBoxStyle.Information, "DATE..?!")
            DateEdit1.Focus()
            Exit Sub
        End If
        Dim Total As Decimal = 0
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Wages are the summed grosssalary, and because grouping is on pfno and name, one name
            ' under two PF numbers gives two rows.
            Dim Cmd As New SqlCommand("SELECT empmaster.pfno, empmaster.empname, SUM(salstatement1.grosssalary) AS wages, SUM(salstatement1.epf) AS epf FROM salstatement1 INNER JOIN empmaster ON salstatement1.empid=empmaster.empid WHERE salstatement1.compid=@compid and empmaster.applypf='True' and salstatement1.date>=@fromdate and salstatement1.date<=@todate GROUP BY empmaster.pfno, empmaster.empname ORDER BY empmaster.empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("pfno"), Rdr("empname"), Rdr("wages"), Rdr("epf"))
                    ' Only EPF enters the total, not wages: EPF of 1800 and 1200 gives Total :
                    ' 3000, and a NULL counts as 0 through Val.
                    Total += Val(Rdr("epf") & "")
                End While
            End Using
        End Using
        LabelControl3.Text = "Total : " & Total
    End Sub

End Class
