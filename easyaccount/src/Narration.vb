' Lists narrations and narrows the list as the user types. The adapter's connection string is set
' from app settings before the first fill, and clearing the search box reloads the full list.
Imports System.Configuration
Public Class Narration

    Private Sub Narration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("Narration List")
        Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
        Else
            ' Each keystroke reruns the query with the trimmed text.
            Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, Trim(TextEdit1.Text))
        End If
    End Sub

End Class
