' Lets the user set a sort number for each ledger of the current company and saves those numbers.
' LoadSortNos fills the grid with name, sort number and ledger ID, in that positional order. The
' save handler checks the modify right, confirms that every sort number is numeric before writing,
' and updates each ledger separately. It then reloads so that the grid shows the new order.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class LedgerSort

    Private Sub LedgerSort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Ledger Name Sorting")
        LoadSortNos()
    End Sub

    Private Sub LoadSortNos()
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Ledgers with equal sort numbers are listed by name.
            Dim Cmd As New SqlCommand("SELECT ledgerid AS id, ledgername AS name, sortno FROM ledgermast WHERE compid=@compid ORDER BY sortno, ledgername", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("name"), Rdr("sortno"), Rdr("id"))
                End While
            End Using
        End Using
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        For Each Row As DataGridViewRow In DataGridView1.Rows
            ' Duplicate numbers pass this check; those ledgers are then ordered by name.
            If Not IsNumeric(Row.Cells("SortNoCol").Value) Then
                MsgBox("Please Type SORT NUMBER for " & Row.Cells("LedgerNameCol").Value & "..!!", MsgBoxStyle.Information, "SORT NUMBER..?!")
                DataGridView1.CurrentCell = Row.Cells("SortNoCol")
                Exit Sub
            End If
        Next
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Each row is its own statement with no transaction, so rows written before a failing
            ' one stay saved.
            Dim Cmd As New SqlCommand("UPDATE ledgermast SET sortno=@sortno WHERE ledgerid=@id and compid=@compid", Con)
            For Each Row As DataGridViewRow In DataGridView1.Rows
                Cmd.Parameters.Clear()
                ' IsNumeric accepts fractions, and CInt rounds half to even: 2.5 becomes 2 and 3.5
                ' becomes 4.
                Cmd.Parameters.AddWithValue("@sortno", CInt(Row.Cells("SortNoCol").Value))
                Cmd.Parameters.AddWithValue("@id", Row.Cells("LedgerIDCol").Value)
                Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                Cmd.ExecuteNonQuery()
            Next
        End Using
        MsgBox("Saved Successfully..!!")
        LoadSortNos()
    End Sub

End Class
