' Shows the given entry reference number and VType together in one message box.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        ' For example, 42 and "S" display as "42 - S".
        MsgBox(ExEntryRefNo & " - " & VType)
    End Sub

End Class
