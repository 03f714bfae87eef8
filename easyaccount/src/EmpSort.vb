' Lets the user reorder the current company's employees by typing a sort number beside each name,
' then writes the numbers to empmaster.slno. The grid is filled from the database on load and
' again after each save. Saving needs the RModify right and a numeric number on every row.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class EmpSort

    Private Sub EmpSort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Employee Name Sorting")
        LoadSortNos()
    End Sub

    ''' <summary>
    ''' The order the attendance sheet lists employees in (empmaster.slno).
    ''' </summary>
    Private Sub LoadSortNos()
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT empid, empname, slno FROM empmaster WHERE compid=@compid ORDER BY slno, empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' Values go in by position as name, sort number and id, while the save reads
                    ' cells by column name, so the grid's column order must match this call.
                    DataGridView1.Rows.Add(Rdr("empname"), Rdr("slno"), Rdr("empid"))
                End While
            End Using
        End Using
        DataGridView1.Columns("EmpNameCol").ReadOnly = True
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        For Each Row As DataGridViewRow In DataGridView1.Rows
            ' Every row is checked before any update runs, so one blank or non-numeric entry stops
            ' the whole save.
            If Not IsNumeric(Row.Cells("SortNoCol").Value) Then
                MsgBox("Please Type SORT NUMBER for " & Row.Cells("EmpNameCol").Value & "..!!", MsgBoxStyle.Information, "SORT NUMBER..?!")
                DataGridView1.CurrentCell = Row.Cells("SortNoCol")
                Exit Sub
            End If
        Next
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("UPDATE empmaster SET slno=@slno WHERE empid=@empid", Con)
            For Each Row As DataGridViewRow In DataGridView1.Rows
                Cmd.Parameters.Clear()
                ' CInt rounds a decimal entry to the nearest even number, so 2.5 is stored as 2
                ' and 3.5 as 4.
                Cmd.Parameters.AddWithValue("@slno", CInt(Row.Cells("SortNoCol").Value))
                Cmd.Parameters.AddWithValue("@empid", Row.Cells("EmpIDCol").Value)
                Cmd.ExecuteNonQuery()
            Next
        End Using
        MsgBox("Saved Successfully..!!")
        ' Reloading shows the saved order, and rows with equal numbers fall back to name order.
        LoadSortNos()
    End Sub

End Class
