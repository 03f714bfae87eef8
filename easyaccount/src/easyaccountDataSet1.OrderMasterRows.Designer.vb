Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SubOrderFinishItemRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate() As Date
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.OrderDateColumn),Date)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.OrderDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Decimal
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.QtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyUnit() As String
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.QtyUnitColumn),String)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.QtyUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Process() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubOrderFinishItem.ProcessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Process' in table 'SubOrderFinishItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.ProcessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProcessNull() As Boolean
            Return Me.IsNull(Me.tableSubOrderFinishItem.ProcessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProcessNull()
            Me(Me.tableSubOrderFinishItem.ProcessColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SubOrderSubItemRow
        Inherits Global.System.Data.DataRow
        
        Private tableSubOrderSubItem As SubOrderSubItemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSubOrderSubItem = CType(Me.Table,SubOrderSubItemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableSubOrderSubItem.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableSubOrderSubItem.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSubOrderSubItem.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableSubOrderSubItem.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableSubOrderSubItem.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrderSubItem.ItemIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CalendarMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableCalendarMast As CalendarMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCalendarMast = CType(Me.Table,CalendarMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Calendar() As String
            Get
                Return CType(Me(Me.tableCalendarMast.CalendarColumn),String)
            End Get
            Set
                Me(Me.tableCalendarMast.CalendarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableCalendarMast.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'CalendarMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalendarMast.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Shared() As Boolean
            Get
                Return CType(Me(Me.tableCalendarMast.SharedColumn),Boolean)
            End Get
            Set
                Me(Me.tableCalendarMast.SharedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCalendarMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableCalendarMast.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableCalendarMast.UserNameColumn),String)
            End Get
            Set
                Me(Me.tableCalendarMast.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserID() As Integer
            Get
                Return CType(Me(Me.tableCalendarMast.UserIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCalendarMast.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableCalendarMast.YearColumn),String)
            End Get
            Set
                Me(Me.tableCalendarMast.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalendarID() As Integer
            Get
                Return CType(Me(Me.tableCalendarMast.CalendarIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCalendarMast.CalendarIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableCalendarMast.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableCalendarMast.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FinYearRow
        Inherits Global.System.Data.DataRow
        
        Private tableFinYear As FinYearDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFinYear = CType(Me.Table,FinYearDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompName() As String
            Get
                Return CType(Me(Me.tableFinYear.CompNameColumn),String)
            End Get
            Set
                Me(Me.tableFinYear.CompNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableFinYear.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableFinYear.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearStartFrom() As Date
            Get
                Return CType(Me(Me.tableFinYear.YearStartFromColumn),Date)
            End Get
            Set
                Me(Me.tableFinYear.YearStartFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearEndTo() As Date
            Get
                Return CType(Me(Me.tableFinYear.YearEndToColumn),Date)
            End Get
            Set
                Me(Me.tableFinYear.YearEndToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableFinYear.YearColumn),String)
            End Get
            Set
                Me(Me.tableFinYear.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastEntryDate() As Date
            Get
                Return CType(Me(Me.tableFinYear.LastEntryDateColumn),Date)
            End Get
            Set
                Me(Me.tableFinYear.LastEntryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerFlag() As Byte
            Get
                Return CType(Me(Me.tableFinYear.LedgerFlagColumn),Byte)
            End Get
            Set
                Me(Me.tableFinYear.LedgerFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemFlag() As Byte
            Get
                Return CType(Me(Me.tableFinYear.ItemFlagColumn),Byte)
            End Get
            Set
                Me(Me.tableFinYear.ItemFlagColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SubInDCMainRow
        Inherits Global.System.Data.DataRow
        
        Private tableSubInDCMain As SubInDCMainDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSubInDCMain = CType(Me.Table,SubInDCMainDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCRefNo() As Integer
            Get
                Return CType(Me(Me.tableSubInDCMain.DCRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableSubInDCMain.DCRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContractorName() As String
            Get
                Return CType(Me(Me.tableSubInDCMain.ContractorNameColumn),String)
            End Get
            Set
                Me(Me.tableSubInDCMain.ContractorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableSubInDCMain.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableSubInDCMain.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSubInDCMain.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableSubInDCMain.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Decimal
            Get
                Return CType(Me(Me.tableSubInDCMain.QtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableSubInDCMain.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyUnit() As String
            Get
                Return CType(Me(Me.tableSubInDCMain.QtyUnitColumn),String)
            End Get
            Set
                Me(Me.tableSubInDCMain.QtyUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubDCID() As Integer
            Get
                Return CType(Me(Me.tableSubInDCMain.SubDCIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubInDCMain.SubDCIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SubOrderRow
        Inherits Global.System.Data.DataRow
        
        Private tableSubOrder As SubOrderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSubOrder = CType(Me.Table,SubOrderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCRefNo() As Integer
            Get
                Return CType(Me(Me.tableSubOrder.DCRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrder.DCRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCRefDate() As Date
            Get
                Return CType(Me(Me.tableSubOrder.DCRefDateColumn),Date)
            End Get
            Set
                Me(Me.tableSubOrder.DCRefDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContractorName() As String
            Get
                Return CType(Me(Me.tableSubOrder.ContractorNameColumn),String)
            End Get
            Set
                Me(Me.tableSubOrder.ContractorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubDCID() As Integer
            Get
                Return CType(Me(Me.tableSubOrder.SubDCIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrder.SubDCIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableSubOrder.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableSubOrder.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSubOrder.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableSubOrder.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Decimal
            Get
                Return CType(Me(Me.tableSubOrder.QtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableSubOrder.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyUnit() As String
            Get
                Return CType(Me(Me.tableSubOrder.QtyUnitColumn),String)
            End Get
            Set
                Me(Me.tableSubOrder.QtyUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableSubOrder.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrder.ItemIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PurBillAllDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tablePurBillAllDetail As PurBillAllDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurBillAllDetail = CType(Me.Table,PurBillAllDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tablePurBillAllDetail.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'PurBillAllDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurBillAllDetail.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePurBillAllDetail.QtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'PurBillAllDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePurBillAllDetail.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePurBillAllDetail.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tablePurBillAllDetail.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tablePurBillAllDetail.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tablePurBillAllDetail.QtyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AllBoxStockRow
        Inherits Global.System.Data.DataRow
        
        Private tableAllBoxStock As AllBoxStockDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAllBoxStock = CType(Me.Table,AllBoxStockDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllBoxStock.ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'AllBoxStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllBoxStock.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllBoxStock.ItemCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode' in table 'AllBoxStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllBoxStock.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllBoxStock.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'AllBoxStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllBoxStock.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllBoxStock.QtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'AllBoxStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllBoxStock.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableAllBoxStock.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNameNull()
            Me(Me.tableAllBoxStock.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCodeNull() As Boolean
            Return Me.IsNull(Me.tableAllBoxStock.ItemCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCodeNull()
            Me(Me.tableAllBoxStock.ItemCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableAllBoxStock.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableAllBoxStock.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableAllBoxStock.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableAllBoxStock.QtyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CostCentMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableCostCentMast As CostCentMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCostCentMast = CType(Me.Table,CostCentMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostID() As Integer
            Get
                Return CType(Me(Me.tableCostCentMast.CostIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCostCentMast.CostIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostCentre() As String
            Get
                Return CType(Me(Me.tableCostCentMast.CostCentreColumn),String)
            End Get
            Set
                Me(Me.tableCostCentMast.CostCentreColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ItemMasterRow
        Inherits Global.System.Data.DataRow
        
        Private tableItemMaster As ItemMasterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableItemMaster = CType(Me.Table,ItemMasterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableItemMaster.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableItemMaster.ItemCodeColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class JobCardOrderRow
        Inherits Global.System.Data.DataRow
        
        Private tableJobCardOrder As JobCardOrderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJobCardOrder = CType(Me.Table,JobCardOrderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JobCardID() As Integer
            Get
                Return CType(Me(Me.tableJobCardOrder.JobCardIDColumn),Integer)
            End Get
            Set
                Me(Me.tableJobCardOrder.JobCardIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JobCardNo() As Integer
            Get
                Return CType(Me(Me.tableJobCardOrder.JobCardNoColumn),Integer)
            End Get
            Set
                Me(Me.tableJobCardOrder.JobCardNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate() As Date
            Get
                Return CType(Me(Me.tableJobCardOrder.OrderDateColumn),Date)
            End Get
            Set
                Me(Me.tableJobCardOrder.OrderDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RawItem() As String
            Get
                Return CType(Me(Me.tableJobCardOrder.RawItemColumn),String)
            End Get
            Set
                Me(Me.tableJobCardOrder.RawItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableJobCardOrder.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableJobCardOrder.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JobItem() As String
            Get
                Return CType(Me(Me.tableJobCardOrder.JobItemColumn),String)
            End Get
            Set
                Me(Me.tableJobCardOrder.JobItemColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class GodownMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableGodownMast As GodownMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGodownMast = CType(Me.Table,GodownMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GodownID() As Integer
            Get
                Return CType(Me(Me.tableGodownMast.GodownIDColumn),Integer)
            End Get
            Set
                Me(Me.tableGodownMast.GodownIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
