' Extends the JobBill form with a daybook load routine that only shows its arguments in a message
' box.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        ' For example, ExEntryRefNo 42 and VType "Sales" display "42 - Sales".
        MsgBox(ExEntryRefNo & " - " & VType)
    End Sub

End Class
