Partial Public Class Kit
    Inherits System.Windows.Forms.Form

End Class
