' Runs the text in TextBox1 as one command on a new connection from the MyConnectionString
' setting, binds any returned rows to DataGridView1 and reports a count in LabelControl1.
Imports System.Data.SqlClient

''' <summary>
''' Runs the SQL typed in the box on the program's database and shows what it returns.
''' </summary>
Public Class SQLWindow

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Try
            Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
                Con.Open()
                Dim Table As New DataTable
                Using Dr As SqlDataReader = New SqlCommand(TextBox1.Text, Con).ExecuteReader()
                    Table.Load(Dr)
                    DataGridView1.DataSource = Table
                    ' A statement with no result set leaves Table without columns, so the label
                    ' shows RecordsAffected instead; an UPDATE touching 3 rows shows "3 Row(s)
                    ' Affected".
                    LabelControl1.Text = If(Table.Columns.Count > 0, Table.Rows.Count & " Row(s)", Dr.RecordsAffected & " Row(s) Affected")
                End Using
            End Using
        Catch ex As SqlException
            MessageBox.Show(ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
