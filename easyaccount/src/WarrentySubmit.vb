' Holds the form-level state flags and counters for WarrentySubmit, plus a constructor that builds
' the form's controls.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class WarrentySubmit
    Dim modkey As Byte
    ''' <summary>
    ''' Starts at 0 until a supplier is chosen.
    ''' </summary>
    Dim SupplierID As Integer = 0
    Dim ItemMasterGridIDX As Byte
    Dim PriceGrp As String
    Dim ClaimID As Integer
    Dim DataLoad As Boolean
    Dim ShowItemDescription As Boolean = False
    Dim DGVBillLoad As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim ShowPreviousYrBill As Boolean = False
    Dim UseSalesDescFrPurchase As Boolean = False
    ''' <summary>
    ''' With no initializer, this field and DataLoad start False by default.
    ''' </summary>
    Dim UseCustSupList As Boolean

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so it runs first, before anything uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
