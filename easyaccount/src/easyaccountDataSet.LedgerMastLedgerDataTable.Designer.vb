Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ItemMasterMastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddItemMasterMastRow(ByVal Active As Boolean, ByVal CommissionSale As Boolean, ByVal CommodityCode As String, ByVal parentcompmastRowByFK_ItemMaster_compmast1 As compmastRow, ByVal CurDamageStock As Decimal, ByVal CurDamageVal As Decimal, ByVal CurStock As Decimal, ByVal CurStockVal As Decimal, ByVal _Decimal As Byte, ByVal Description As String, ByVal DutyType As String, ByVal InnerUnit As String, ByVal IsExciseStock As Boolean, ByVal IsKit As Boolean, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemNo As String, ByVal MRP As Decimal, ByVal MRPPer As String, ByVal MainUnit As String, ByVal Manufacturer As String, ByVal PurAlertQty As Decimal, ByVal PurPer As String, ByVal PurchaseRate As Decimal, ByVal SalesPer As String, ByVal SalesRate As Decimal, ByVal StockValue As Decimal, ByVal parentUnitMastRowByFK_ItemMaster_UnitMast2 As UnitMastRow, ByVal UnitNos As Integer, ByVal UnitType As String, ByVal VATPer As Decimal) As ItemMasterMastRow
            Dim rowItemMasterMastRow As ItemMasterMastRow = CType(Me.NewRow,ItemMasterMastRow)
            Dim columnValuesArray() As Object = New Object() {Active, CommissionSale, CommodityCode, parentcompmastRowByFK_ItemMaster_compmast1(0), CurDamageStock, CurDamageVal, CurStock, CurStockVal, _Decimal, Description, DutyType, InnerUnit, IsExciseStock, IsKit, ItemCode, Nothing, ItemName, ItemNo, MRP, MRPPer, MainUnit, Manufacturer, PurAlertQty, PurPer, PurchaseRate, SalesPer, SalesRate, StockValue, parentUnitMastRowByFK_ItemMaster_UnitMast2(0), UnitNos, UnitType, VATPer}
            rowItemMasterMastRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowItemMasterMastRow)
            Return rowItemMasterMastRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByItemID(ByVal ItemID As Integer) As ItemMasterMastRow
            Return CType(Me.Rows.Find(New Object() {ItemID}),ItemMasterMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ItemMasterMastDataTable = CType(MyBase.Clone,ItemMasterMastDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ItemMasterMastDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnActive = MyBase.Columns("Active")
            Me.columnCommissionSale = MyBase.Columns("CommissionSale")
            Me.columnCommodityCode = MyBase.Columns("CommodityCode")
            Me.columnCompID = MyBase.Columns("CompID")
            Me.columnCurDamageStock = MyBase.Columns("CurDamageStock")
            Me.columnCurDamageVal = MyBase.Columns("CurDamageVal")
            Me.columnCurStock = MyBase.Columns("CurStock")
            Me.columnCurStockVal = MyBase.Columns("CurStockVal")
            Me.columnDecimal = MyBase.Columns("Decimal")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnDutyType = MyBase.Columns("DutyType")
            Me.columnInnerUnit = MyBase.Columns("InnerUnit")
            Me.columnIsExciseStock = MyBase.Columns("IsExciseStock")
            Me.columnIsKit = MyBase.Columns("IsKit")
            Me.columnItemCode = MyBase.Columns("ItemCode")
            Me.columnItemID = MyBase.Columns("ItemID")
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnItemNo = MyBase.Columns("ItemNo")
            Me.columnMRP = MyBase.Columns("MRP")
            Me.columnMRPPer = MyBase.Columns("MRPPer")
            Me.columnMainUnit = MyBase.Columns("MainUnit")
            Me.columnManufacturer = MyBase.Columns("Manufacturer")
            Me.columnPurAlertQty = MyBase.Columns("PurAlertQty")
            Me.columnPurPer = MyBase.Columns("PurPer")
            Me.columnPurchaseRate = MyBase.Columns("PurchaseRate")
            Me.columnSalesPer = MyBase.Columns("SalesPer")
            Me.columnSalesRate = MyBase.Columns("SalesRate")
            Me.columnStockValue = MyBase.Columns("StockValue")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnUnitNos = MyBase.Columns("UnitNos")
            Me.columnUnitType = MyBase.Columns("UnitType")
            Me.columnVATPer = MyBase.Columns("VATPer")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnCommissionSale = New Global.System.Data.DataColumn("CommissionSale", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommissionSale)
            Me.columnCommodityCode = New Global.System.Data.DataColumn("CommodityCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommodityCode)
            Me.columnCompID = New Global.System.Data.DataColumn("CompID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompID)
            Me.columnCurDamageStock = New Global.System.Data.DataColumn("CurDamageStock", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurDamageStock)
            Me.columnCurDamageVal = New Global.System.Data.DataColumn("CurDamageVal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurDamageVal)
            Me.columnCurStock = New Global.System.Data.DataColumn("CurStock", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurStock)
            Me.columnCurStockVal = New Global.System.Data.DataColumn("CurStockVal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurStockVal)
            Me.columnDecimal = New Global.System.Data.DataColumn("Decimal", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDecimal.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Decimal")
            Me.columnDecimal.ExtendedProperties.Add("Generator_UserColumnName", "Decimal")
            MyBase.Columns.Add(Me.columnDecimal)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnDutyType = New Global.System.Data.DataColumn("DutyType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDutyType)
            Me.columnInnerUnit = New Global.System.Data.DataColumn("InnerUnit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInnerUnit)
            Me.columnIsExciseStock = New Global.System.Data.DataColumn("IsExciseStock", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsExciseStock)
            Me.columnIsKit = New Global.System.Data.DataColumn("IsKit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsKit)
            Me.columnItemCode = New Global.System.Data.DataColumn("ItemCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnItemNo = New Global.System.Data.DataColumn("ItemNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNo)
            Me.columnMRP = New Global.System.Data.DataColumn("MRP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMRP)
            Me.columnMRPPer = New Global.System.Data.DataColumn("MRPPer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMRPPer)
            Me.columnMainUnit = New Global.System.Data.DataColumn("MainUnit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainUnit)
            Me.columnManufacturer = New Global.System.Data.DataColumn("Manufacturer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManufacturer)
            Me.columnPurAlertQty = New Global.System.Data.DataColumn("PurAlertQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurAlertQty)
            Me.columnPurPer = New Global.System.Data.DataColumn("PurPer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurPer)
            Me.columnPurchaseRate = New Global.System.Data.DataColumn("PurchaseRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseRate)
            Me.columnSalesPer = New Global.System.Data.DataColumn("SalesPer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesPer)
            Me.columnSalesRate = New Global.System.Data.DataColumn("SalesRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesRate)
            Me.columnStockValue = New Global.System.Data.DataColumn("StockValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStockValue)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnUnitNos = New Global.System.Data.DataColumn("UnitNos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitNos)
            Me.columnUnitType = New Global.System.Data.DataColumn("UnitType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitType)
            Me.columnVATPer = New Global.System.Data.DataColumn("VATPer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATPer)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnItemID}, true))
            Me.columnActive.AllowDBNull = false
            Me.columnCommissionSale.AllowDBNull = false
            Me.columnCommodityCode.MaxLength = 50
            Me.columnCompID.AllowDBNull = false
            Me.columnCurDamageStock.AllowDBNull = false
            Me.columnCurDamageVal.AllowDBNull = false
            Me.columnCurStock.AllowDBNull = false
            Me.columnCurStockVal.AllowDBNull = false
            Me.columnDecimal.AllowDBNull = false
            Me.columnDescription.MaxLength = 2147483647
            Me.columnDutyType.AllowDBNull = false
            Me.columnDutyType.MaxLength = 50
            Me.columnInnerUnit.MaxLength = 100
            Me.columnIsExciseStock.AllowDBNull = false
            Me.columnIsKit.AllowDBNull = false
            Me.columnItemCode.AllowDBNull = false
            Me.columnItemCode.MaxLength = 250
            Me.columnItemID.AutoIncrement = true
            Me.columnItemID.AllowDBNull = false
            Me.columnItemID.ReadOnly = true
            Me.columnItemID.Unique = true
            Me.columnItemName.AllowDBNull = false
            Me.columnItemName.MaxLength = 250
            Me.columnItemNo.MaxLength = 50
            Me.columnMRP.AllowDBNull = false
            Me.columnMRPPer.AllowDBNull = false
            Me.columnMRPPer.MaxLength = 100
            Me.columnMainUnit.MaxLength = 100
            Me.columnManufacturer.MaxLength = 150
            Me.columnPurAlertQty.AllowDBNull = false
            Me.columnPurPer.AllowDBNull = false
            Me.columnPurPer.MaxLength = 100
            Me.columnPurchaseRate.AllowDBNull = false
            Me.columnSalesPer.AllowDBNull = false
            Me.columnSalesPer.MaxLength = 100
            Me.columnSalesRate.AllowDBNull = false
            Me.columnStockValue.AllowDBNull = false
            Me.columnUnit.AllowDBNull = false
            Me.columnUnit.MaxLength = 100
            Me.columnUnitNos.AllowDBNull = false
            Me.columnUnitType.AllowDBNull = false
            Me.columnUnitType.MaxLength = 10
            Me.columnVATPer.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewItemMasterMastRow() As ItemMasterMastRow
            Return CType(Me.NewRow,ItemMasterMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ItemMasterMastRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ItemMasterMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ItemMasterMastRowChangedEvent) Is Nothing) Then
                RaiseEvent ItemMasterMastRowChanged(Me, New ItemMasterMastRowChangeEvent(CType(e.Row,ItemMasterMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ItemMasterMastRowChangingEvent) Is Nothing) Then
                RaiseEvent ItemMasterMastRowChanging(Me, New ItemMasterMastRowChangeEvent(CType(e.Row,ItemMasterMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ItemMasterMastRowDeletedEvent) Is Nothing) Then
                RaiseEvent ItemMasterMastRowDeleted(Me, New ItemMasterMastRowChangeEvent(CType(e.Row,ItemMasterMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ItemMasterMastRowDeletingEvent) Is Nothing) Then
                RaiseEvent ItemMasterMastRowDeleting(Me, New ItemMasterMastRowChangeEvent(CType(e.Row,ItemMasterMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveItemMasterMastRow(ByVal row As ItemMasterMastRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As easyaccountDataSet = New easyaccountDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ItemMasterMastDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class LedgerMastLedgerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLedgerID As Global.System.Data.DataColumn
        
        Private columnLedgerName As Global.System.Data.DataColumn
        
        Private columnSubGroup As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
            Me.TableName = "LedgerMastLedger"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LedgerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LedgerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SubGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As LedgerMastLedgerRow
            Get
                Return CType(Me.Rows(index),LedgerMastLedgerRow)
            End Get
        End Property
        
        Public Event LedgerMastLedgerRowChanging As LedgerMastLedgerRowChangeEventHandler
        
        Public Event LedgerMastLedgerRowChanged As LedgerMastLedgerRowChangeEventHandler
        
        Public Event LedgerMastLedgerRowDeleting As LedgerMastLedgerRowChangeEventHandler
        
        Public Event LedgerMastLedgerRowDeleted As LedgerMastLedgerRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddLedgerMastLedgerRow(ByVal row As LedgerMastLedgerRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddLedgerMastLedgerRow(ByVal LedgerName As String, ByVal SubGroup As String) As LedgerMastLedgerRow
            Dim rowLedgerMastLedgerRow As LedgerMastLedgerRow = CType(Me.NewRow,LedgerMastLedgerRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LedgerName, SubGroup}
            rowLedgerMastLedgerRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLedgerMastLedgerRow)
            Return rowLedgerMastLedgerRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByLedgerID(ByVal LedgerID As Integer) As LedgerMastLedgerRow
            Return CType(Me.Rows.Find(New Object() {LedgerID}),LedgerMastLedgerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LedgerMastLedgerDataTable = CType(MyBase.Clone,LedgerMastLedgerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LedgerMastLedgerDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnLedgerID = MyBase.Columns("LedgerID")
            Me.columnLedgerName = MyBase.Columns("LedgerName")
            Me.columnSubGroup = MyBase.Columns("SubGroup")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnLedgerID = New Global.System.Data.DataColumn("LedgerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerID)
            Me.columnLedgerName = New Global.System.Data.DataColumn("LedgerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerName)
            Me.columnSubGroup = New Global.System.Data.DataColumn("SubGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubGroup)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnLedgerID}, true))
            Me.columnLedgerID.AutoIncrement = true
            Me.columnLedgerID.AllowDBNull = false
            Me.columnLedgerID.ReadOnly = true
            Me.columnLedgerID.Unique = true
            Me.columnLedgerName.AllowDBNull = false
            Me.columnLedgerName.MaxLength = 250
            Me.columnSubGroup.AllowDBNull = false
            Me.columnSubGroup.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewLedgerMastLedgerRow() As LedgerMastLedgerRow
            Return CType(Me.NewRow,LedgerMastLedgerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LedgerMastLedgerRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LedgerMastLedgerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LedgerMastLedgerRowChangedEvent) Is Nothing) Then
                RaiseEvent LedgerMastLedgerRowChanged(Me, New LedgerMastLedgerRowChangeEvent(CType(e.Row,LedgerMastLedgerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LedgerMastLedgerRowChangingEvent) Is Nothing) Then
                RaiseEvent LedgerMastLedgerRowChanging(Me, New LedgerMastLedgerRowChangeEvent(CType(e.Row,LedgerMastLedgerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LedgerMastLedgerRowDeletedEvent) Is Nothing) Then
                RaiseEvent LedgerMastLedgerRowDeleted(Me, New LedgerMastLedgerRowChangeEvent(CType(e.Row,LedgerMastLedgerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LedgerMastLedgerRowDeletingEvent) Is Nothing) Then
                RaiseEvent LedgerMastLedgerRowDeleting(Me, New LedgerMastLedgerRowChangeEvent(CType(e.Row,LedgerMastLedgerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveLedgerMastLedgerRow(ByVal row As LedgerMastLedgerRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
