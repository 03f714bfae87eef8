' Maintains the current company's godowns. A grid lists them by name, double-clicking a row loads
' it into the entry boxes, and the buttons save, delete or clear the entry. GodownID ties these
' steps together: ClearEntry sets it to 0, so the next save inserts, while a double-click sets it
' to the row's id, so save updates that godown and delete targets it. After each save or delete
' the entry is cleared and the grid is reloaded from the database.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class GodownMast

    ' 0 for a new godown; the picked godown's id while one is being edited.
    Dim GodownID As Integer = 0

    Private Sub GodownMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Godown Master")
        ClearEntry()
        LoadGodowns()
    End Sub

    Private Sub LoadGodowns()
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT * FROM godownmast WHERE compid=@compid ORDER BY godownname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' Cells are filled by position as name, place, street, area, pincode and id,
                    ' while the double-click reads them by column name, so the designer's column
                    ' order must match this call.
                    DataGridView1.Rows.Add(Rdr("godownname"), Rdr("place"), Rdr("street"), Rdr("area"), Rdr("pincode"), Rdr("godownid"))
                End While
            End Using
        End Using
    End Sub

    Private Sub ClearEntry()
        GodownID = 0
        TextEdit1.Text = "" : TextEdit2.Text = "" : TextEdit3.Text = "" : TextEdit4.Text = "" : TextEdit5.Text = ""
        TextEdit1.Focus()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click on the header row gives a row index of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        With DataGridView1
            GodownID = .Item("GodownIDCol", e.RowIndex).Value
            ' Appending an empty string turns a null cell into empty text before it reaches the
            ' box.
            TextEdit1.Text = .Item("GodownNameCol", e.RowIndex).Value & ""
            TextEdit2.Text = .Item("StreetCol", e.RowIndex).Value & ""
            TextEdit3.Text = .Item("AreaCol", e.RowIndex).Value & ""
            TextEdit4.Text = .Item("PlaceCol", e.RowIndex).Value & ""
            TextEdit5.Text = .Item("PincodeCol", e.RowIndex).Value & ""
        End With
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' A new godown needs the RSave right, and an edit of a picked godown needs RModify.
        If HaveRight(Me.Name, IIf(GodownID = 0, "RSave", "RModify")) = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If Trim(TextEdit1.Text) = "" Then
            MsgBox("Please Type GODOWN NAME..!!", MsgBoxStyle.Information, "GODOWN NAME..?!")
            TextEdit1.Focus()
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' The name must be unique within the company. Leaving out the godown's own id lets an
            ' edited godown keep its name: saving godown 5 as Main does not clash with itself, but
            ' any other godown called Main stops the save.
            Dim Cmd As New SqlCommand("SELECT COUNT(*) FROM godownmast WHERE godownname=@godownname and compid=@compid and godownid<>@godownid", Con)
            Cmd.Parameters.AddWithValue("@godownname", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@godownid", GodownID)
            If CInt(Cmd.ExecuteScalar()) > 0 Then
                MsgBox("This GODOWN NAME Already Exists..!!", MsgBoxStyle.Information, "GODOWN NAME..?!")
                TextEdit1.Focus()
                Exit Sub
            End If
            ' These parameters join the three from the count, so one command serves both the
            ' insert and the update, and each statement uses only the names it needs.
            Cmd.Parameters.AddWithValue("@street", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@area", Trim(TextEdit3.Text))
            Cmd.Parameters.AddWithValue("@place", Trim(TextEdit4.Text))
            Cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit5.Text))
            If GodownID = 0 Then
                Cmd.CommandText = "INSERT INTO [dbo].[GodownMast] ([GodownName], [Street], [Area], [Place], [Pincode], [CompID]) VALUES (@godownname, @street, @area, @place, @pincode, @compid)"
            Else
                ' The update matches on godownid alone, so compid keeps its stored value.
                Cmd.CommandText = "UPDATE godownmast SET godownname=@godownname, street=@street, area=@area, place=@place, pincode=@pincode WHERE godownid=@godownid"
            End If
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Saved Successfully..!!")
        ClearEntry()
        LoadGodowns()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Delete works only on a godown picked from the list, because a cleared entry leaves
        ' GodownID at 0.
        If GodownID = 0 Then
            MsgBox("Please Select GODOWN from the List..!!", MsgBoxStyle.Information, "GODOWN..?!")
            Exit Sub
        End If
        If MsgBox("Are You Sure to DELETE this Godown..??", MsgBoxStyle.YesNo, "DELETE,,?!") = MsgBoxResult.No Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' A godown that a transfer names stays.
            Dim Cmd As New SqlCommand("SELECT COUNT(*) FROM gtransmain WHERE frgodownid=@godownid or togodownid=@godownid", Con)
            Cmd.Parameters.AddWithValue("@godownid", GodownID)
            If CInt(Cmd.ExecuteScalar()) > 0 Then
                MsgBox("This Godown is Used in Entries..! Not able to Delete..!!", MsgBoxStyle.Information, "DELETE..?!")
                Exit Sub
            End If
            ' Reusing the command keeps the @godownid parameter from the check for the delete.
            Cmd.CommandText = "DELETE FROM godownmast WHERE godownid=@godownid"
            Cmd.ExecuteNonQuery()
        End Using
        ClearEntry()
        LoadGodowns()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ClearEntry()
    End Sub

End Class
