' Reopens an existing purchase bill from the daybook: it loads the form settings, sets the
' LoadFrom flag, then reloads the entry's data by its reference number and the caller code.
Imports System.Windows
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Microsoft.Office
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

#Region "Load PurBill Data From Daybook"

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String, ByVal CallFrom As Byte)
        LoadSettings()

        ' LoadFrom is set before DataReload is called, so it is already True while the reload
        ' runs.
        LoadFrom = True
        Call DataReload(ExEntryRefNo, CallFrom)
    End Sub
#End Region

End Class
