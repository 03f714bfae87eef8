Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SalStatement1Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LessDeposit() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.LessDepositColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.LessDepositColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EPF() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.EPFColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.EPFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ESI() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.ESIColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.ESIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherDed() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.OtherDedColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.OtherDedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetSalary() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.NetSalaryColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.NetSalaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReserveCleared() As Boolean
            Get
                Return CType(Me(Me.tableSalStatement1.ReserveClearedColumn),Boolean)
            End Get
            Set
                Me(Me.tableSalStatement1.ReserveClearedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LSS() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.LSSColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.LSSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compmastRow() As compmastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SalStatement1_compmast")),compmastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SalStatement1_compmast"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpMasterRow() As EmpMasterRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SalStatement1_EmpMaster")),EmpMasterRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SalStatement1_EmpMaster"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ItemMasterMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableItemMasterMast As ItemMasterMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableItemMasterMast = CType(Me.Table,ItemMasterMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableItemMasterMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableItemMasterMast.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CommissionSale() As Boolean
            Get
                Return CType(Me(Me.tableItemMasterMast.CommissionSaleColumn),Boolean)
            End Get
            Set
                Me(Me.tableItemMasterMast.CommissionSaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CommodityCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableItemMasterMast.CommodityCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommodityCode' in table 'ItemMasterMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItemMasterMast.CommodityCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableItemMasterMast.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableItemMasterMast.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurDamageStock() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.CurDamageStockColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.CurDamageStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurDamageVal() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.CurDamageValColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.CurDamageValColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurStock() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.CurStockColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.CurStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurStockVal() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.CurStockValColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.CurStockValColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Decimal() As Byte
            Get
                Return CType(Me(Me.tableItemMasterMast.DecimalColumn),Byte)
            End Get
            Set
                Me(Me.tableItemMasterMast.DecimalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableItemMasterMast.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'ItemMasterMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItemMasterMast.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DutyType() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.DutyTypeColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.DutyTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InnerUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableItemMasterMast.InnerUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InnerUnit' in table 'ItemMasterMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItemMasterMast.InnerUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsExciseStock() As Boolean
            Get
                Return CType(Me(Me.tableItemMasterMast.IsExciseStockColumn),Boolean)
            End Get
            Set
                Me(Me.tableItemMasterMast.IsExciseStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsKit() As Boolean
            Get
                Return CType(Me(Me.tableItemMasterMast.IsKitColumn),Boolean)
            End Get
            Set
                Me(Me.tableItemMasterMast.IsKitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableItemMasterMast.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableItemMasterMast.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableItemMasterMast.ItemNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNo' in table 'ItemMasterMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItemMasterMast.ItemNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MRP() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.MRPColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.MRPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MRPPer() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.MRPPerColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.MRPPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableItemMasterMast.MainUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainUnit' in table 'ItemMasterMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItemMasterMast.MainUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Manufacturer() As String
            Get
                Try 
                    Return CType(Me(Me.tableItemMasterMast.ManufacturerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Manufacturer' in table 'ItemMasterMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItemMasterMast.ManufacturerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurAlertQty() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.PurAlertQtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.PurAlertQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurPer() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.PurPerColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.PurPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchaseRate() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.PurchaseRateColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.PurchaseRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesPer() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.SalesPerColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.SalesPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesRate() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.SalesRateColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.SalesRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StockValue() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.StockValueColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.StockValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.UnitColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.UnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitNos() As Integer
            Get
                Return CType(Me(Me.tableItemMasterMast.UnitNosColumn),Integer)
            End Get
            Set
                Me(Me.tableItemMasterMast.UnitNosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitType() As String
            Get
                Return CType(Me(Me.tableItemMasterMast.UnitTypeColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterMast.UnitTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATPer() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterMast.VATPerColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterMast.VATPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compmastRow() As compmastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_ItemMaster_compmast1")),compmastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_ItemMaster_compmast1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitMastRow() As UnitMastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_ItemMaster_UnitMast2")),UnitMastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_ItemMaster_UnitMast2"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommodityCodeNull() As Boolean
            Return Me.IsNull(Me.tableItemMasterMast.CommodityCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommodityCodeNull()
            Me(Me.tableItemMasterMast.CommodityCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableItemMasterMast.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableItemMasterMast.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInnerUnitNull() As Boolean
            Return Me.IsNull(Me.tableItemMasterMast.InnerUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInnerUnitNull()
            Me(Me.tableItemMasterMast.InnerUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNoNull() As Boolean
            Return Me.IsNull(Me.tableItemMasterMast.ItemNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNoNull()
            Me(Me.tableItemMasterMast.ItemNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMainUnitNull() As Boolean
            Return Me.IsNull(Me.tableItemMasterMast.MainUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMainUnitNull()
            Me(Me.tableItemMasterMast.MainUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsManufacturerNull() As Boolean
            Return Me.IsNull(Me.tableItemMasterMast.ManufacturerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetManufacturerNull()
            Me(Me.tableItemMasterMast.ManufacturerColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LedgerMastLedgerRow
        Inherits Global.System.Data.DataRow
        
        Private tableLedgerMastLedger As LedgerMastLedgerDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLedgerMastLedger = CType(Me.Table,LedgerMastLedgerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMastLedger.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMastLedger.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableLedgerMastLedger.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableLedgerMastLedger.LedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubGroup() As String
            Get
                Return CType(Me(Me.tableLedgerMastLedger.SubGroupColumn),String)
            End Get
            Set
                Me(Me.tableLedgerMastLedger.SubGroupColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CalendarMastRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CalendarMastRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CalendarMastRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CalendarMastRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NarrationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As NarrationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As NarrationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As NarrationRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UnitMastRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As UnitMastRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As UnitMastRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As UnitMastRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LedMastQueryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LedMastQueryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LedMastQueryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LedMastQueryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TransDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TransDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TransDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TransDataRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PartyMastQueryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PartyMastQueryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PartyMastQueryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PartyMastQueryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PartyMastRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PartyMastRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PartyMastRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PartyMastRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VATMastQueryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As VATMastQueryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VATMastQueryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As VATMastQueryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ItemMasterRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ItemMasterRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ItemMasterRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ItemMasterRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSCatQueryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TDSCatQueryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TDSCatQueryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TDSCatQueryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSPayeeListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TDSPayeeListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TDSPayeeListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TDSPayeeListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
