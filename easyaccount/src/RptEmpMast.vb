' Lists the current company's active employees, ordered by slno and then by name, with the joining
' date shown in CSDateFormat.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptEmpMast

    Private Sub RptEmpMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Employee Master Report")
        ' Running the button's handler here fills the grid as soon as the form opens, and later
        ' clicks reload it.
        SimpleButton1.PerformClick()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        DataGridView1.Rows.Clear()
        ' The format takes effect because doj is added as its raw value, not as text.
        DataGridView1.Columns("DOJCol").DefaultCellStyle.Format = CSDateFormat
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT empcode, empname, designation, department, doj, mobile FROM empmaster WHERE compid=@compid and active='True' ORDER BY slno, empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("empcode"), Rdr("empname"), Rdr("designation"), Rdr("department"), Rdr("doj"), Rdr("mobile"))
                End While
            End Using
        End Using
    End Sub

End Class
