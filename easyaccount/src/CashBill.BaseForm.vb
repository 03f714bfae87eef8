Imports System.Data.SqlClient
Imports easyaccount.InventoryClass
Imports easyaccount.FinancialClass
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form
#Region "Control Designer"
#End Region
End Class
