' Maintains the current company's cost centres. A grid bound to a typed dataset shows them, and
' CostID records which row is being edited. A CostID of 0 means a new entry, so Save inserts. A
' non-zero CostID means a row was clicked, so Save updates that row and Delete becomes available.
' Every save, delete or refresh reloads the grid and resets the form to new-entry mode.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class CostCentreMast
    ''' <summary>
    ''' Holds 0 when no row is selected. Otherwise it holds the costid of the clicked grid row.
    ''' </summary>
    Dim CostID As Integer

    Private Sub CostCentreMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The adapter's connection string must be set before the first fill, which LoadCostCentres
        ' does next.
        Me.TACostCentMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("Cost Centre Master")
        LoadCostCentres()
    End Sub

    Private Sub LoadCostCentres()
        Me.TACostCentMast.FillByCostCentre(Me.EasyaccountDataSet11.CostCentMast, MyCompanyID)
        ' CostID is reset after every reload, so the next Save inserts unless a row is clicked
        ' again.
        CostID = 0
        TextEdit1.Text = ""
        TextEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        LoadCostCentres()
    End Sub

    Private Sub CostCentMastDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CostCentMastDataGridView.CellClick
        ' A click on the column header gives RowIndex -1, which has no data row to read.
        If e.RowIndex < 0 Then Exit Sub
        With CostCentMastDataGridView
            CostID = .Item("CostIDCol", e.RowIndex).Value
            TextEdit1.Text = .Item("CostCentreCol", e.RowIndex).Value
        End With
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Trim(TextEdit1.Text) = "" Then
            MsgBox("Please Type COST CENTRE..!!", MsgBoxStyle.Information, "COST CENTRE..?!")
            TextEdit1.Focus()
            Exit Sub
        End If
        ' A new entry needs the RSave right, and an edit of a selected row needs RModify.
        If HaveRight(Me.Name, IIf(CostID = 0, "RSave", "RModify")) = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("INSERT INTO costcentmast (costcentre, compid) VALUES (@costcentre, @compid)", Con)
            ' The update also filters on compid, so it cannot change another company's row. Both
            ' texts receive all three parameters; the insert simply leaves @costid unused.
            If CostID > 0 Then Cmd.CommandText = "UPDATE costcentmast SET costcentre=@costcentre WHERE costid=@costid and compid=@compid"
            Cmd.Parameters.AddWithValue("@costcentre", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@costid", CostID)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Saved Successfully..!!")
        LoadCostCentres()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' With nothing selected, Delete does nothing and shows no message.
        If CostID = 0 Then Exit Sub
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!") = MsgBoxResult.No Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("DELETE FROM costcentmast WHERE costid=@costid and compid=@compid", Con)
            Cmd.Parameters.AddWithValue("@costid", CostID)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Deleted Successfully..!!")
        ' Reloading clears CostID, so a second Delete click does nothing until another row is
        ' selected.
        LoadCostCentres()
    End Sub

End Class
