Partial Class SubInDC
    Inherits System.Windows.Forms.Form

End Class
