' Shows the current company's active employees with their salary figures and a net salary total,
' reloading the list each time its button is clicked.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class ESalList

    Private Sub ESalList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Employee Salary List")
        ' Clicking the button from Load fills the list as soon as the form opens, and the same
        ' button reruns the query later.
        SimpleButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Lists the company's active employees with their salary parts and the total net salary.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim Total As Decimal = 0
        ' Clears the rows first, so a rerun replaces the list instead of appending a second copy.
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT empcode, empname, designation, salarytype, basicsalary, da, hra, netsalary FROM empmaster WHERE compid=@compid and active='True' ORDER BY slno, empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' Appending "" turns a DBNull into an empty string, which Val reads as 0, so a
                    ' missing hra shows as 0 rather than failing.
                    DataGridView1.Rows.Add(Rdr("empcode"), Rdr("empname"), Rdr("designation"), Rdr("salarytype"), Val(Rdr("basicsalary") & ""), Val(Rdr("da") & ""), Val(Rdr("hra") & ""), Val(Rdr("netsalary") & ""))
                    Total += Val(Rdr("netsalary") & "")
                End While
            End Using
        End Using
        ' The total uses the default Decimal-to-string form, for example "Total : 12500.5".
        LabelControl1.Text = "Total : " & Total
    End Sub

End Class
