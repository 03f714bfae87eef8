Partial Class WarrentySubmit
    Inherits System.Windows.Forms.Form

End Class
