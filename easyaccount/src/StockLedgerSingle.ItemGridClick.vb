' Adds to the StockLedgerSingle form a handler for content clicks in the DGVItemMaster grid; its
' body is empty, so those clicks take no action here.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports CrystalDecisions
Imports System.Drawing.Printing
Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' CellContentClick fires only when a cell's content, such as a button or link, is clicked, not
    ''' on every click inside the cell.
    ''' </summary>
    Private Sub DGVItemMaster_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItemMaster.CellContentClick

    End Sub
End Class
