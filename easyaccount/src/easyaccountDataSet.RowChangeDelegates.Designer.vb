Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub PartyMastRowChangeEventHandler(ByVal sender As Object, ByVal e As PartyMastRowChangeEvent)
    
    Public Delegate Sub PurDCMainQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As PurDCMainQueryRowChangeEvent)
    
    Public Delegate Sub PurOrderMainQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As PurOrderMainQueryRowChangeEvent)
    
    Public Delegate Sub STMastQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As STMastQueryRowChangeEvent)
    
    Public Delegate Sub STMastRowChangeEventHandler(ByVal sender As Object, ByVal e As STMastRowChangeEvent)
    
    Public Delegate Sub SalStatement1RowChangeEventHandler(ByVal sender As Object, ByVal e As SalStatement1RowChangeEvent)
    
    Public Delegate Sub SalesDCMainQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As SalesDCMainQueryRowChangeEvent)
    
    Public Delegate Sub SalesOrderMainQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As SalesOrderMainQueryRowChangeEvent)
    
    Public Delegate Sub TCSCatQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As TCSCatQueryRowChangeEvent)
    
    Public Delegate Sub TCSCatRowChangeEventHandler(ByVal sender As Object, ByVal e As TCSCatRowChangeEvent)
    
    Public Delegate Sub TCSPayeeListQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As TCSPayeeListQueryRowChangeEvent)
    
    Public Delegate Sub TCSPayeeListRowChangeEventHandler(ByVal sender As Object, ByVal e As TCSPayeeListRowChangeEvent)
    
    Public Delegate Sub TDSCatQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As TDSCatQueryRowChangeEvent)
    
    Public Delegate Sub TDSCatRowChangeEventHandler(ByVal sender As Object, ByVal e As TDSCatRowChangeEvent)
    
    Public Delegate Sub TDSPayeeListQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As TDSPayeeListQueryRowChangeEvent)
    
    Public Delegate Sub TDSPayeeListRowChangeEventHandler(ByVal sender As Object, ByVal e As TDSPayeeListRowChangeEvent)
    
    Public Delegate Sub TDSSalaryListRowChangeEventHandler(ByVal sender As Object, ByVal e As TDSSalaryListRowChangeEvent)
    
    Public Delegate Sub TransDataQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As TransDataQueryRowChangeEvent)
    
    Public Delegate Sub TransDataRowChangeEventHandler(ByVal sender As Object, ByVal e As TransDataRowChangeEvent)
    
    Public Delegate Sub UnitMastRowChangeEventHandler(ByVal sender As Object, ByVal e As UnitMastRowChangeEvent)
    
    Public Delegate Sub VATMastQueryRowChangeEventHandler(ByVal sender As Object, ByVal e As VATMastQueryRowChangeEvent)
    
    Public Delegate Sub VATMastRowChangeEventHandler(ByVal sender As Object, ByVal e As VATMastRowChangeEvent)
    
    Public Delegate Sub compmastRowChangeEventHandler(ByVal sender As Object, ByVal e As compmastRowChangeEvent)
End Class
