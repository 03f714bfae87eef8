' Loads settings, then an existing daybook entry by reference number and voucher type, and sets
' LoadFrom afterwards.
Imports System.Data.OleDb
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    'INSTANT LOAD FROM DAYBOOK
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo, VType)
        LoadFrom = True
    End Sub
End Class
