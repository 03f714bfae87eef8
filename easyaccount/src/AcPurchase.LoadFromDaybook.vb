' Prepares the form for an existing daybook entry by calling LoadSettings, then loading that
' entry's data, then setting LoadFrom to True.
Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

End Class
