Partial Class AcDBNote
    Inherits System.Windows.Forms.Form

End Class
