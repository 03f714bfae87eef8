''' <summary>
''' Shows an error's module, its source and line, and its description on three lines of one text
''' box.
''' </summary>
Public Class ErrForm

    Friend Sub LoadSettings(ByVal ModuleName As String, ByVal ErrSource As String, ByVal ErrLine As Integer, ByVal ErrDescription As String)
        Me.Text = FText("Error")
        TextBox1.Text = ModuleName & vbCrLf & ErrSource & " (" & ErrLine & ")" & vbCrLf & ErrDescription
    End Sub

End Class
