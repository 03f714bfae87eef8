Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTransData = CType(MyBase.Tables("TransData"),TransDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransData) Is Nothing) Then
                Me.tableTransData.InitVars
            End If
        End If
        Me.tablePurOrderSelDetail = CType(MyBase.Tables("PurOrderSelDetail"),PurOrderSelDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurOrderSelDetail) Is Nothing) Then
                Me.tablePurOrderSelDetail.InitVars
            End If
        End If
        Me.tablePurBillMain = CType(MyBase.Tables("PurBillMain"),PurBillMainDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurBillMain) Is Nothing) Then
                Me.tablePurBillMain.InitVars
            End If
        End If
        Me.tableSalesBillMain = CType(MyBase.Tables("SalesBillMain"),SalesBillMainDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesBillMain) Is Nothing) Then
                Me.tableSalesBillMain.InitVars
            End If
        End If
        Me.tablePurBillDetail = CType(MyBase.Tables("PurBillDetail"),PurBillDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurBillDetail) Is Nothing) Then
                Me.tablePurBillDetail.InitVars
            End If
        End If
        Me.tableSalesBillDetail = CType(MyBase.Tables("SalesBillDetail"),SalesBillDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesBillDetail) Is Nothing) Then
                Me.tableSalesBillDetail.InitVars
            End If
        End If
        Me.tableSalesOrderSelDetail = CType(MyBase.Tables("SalesOrderSelDetail"),SalesOrderSelDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesOrderSelDetail) Is Nothing) Then
                Me.tableSalesOrderSelDetail.InitVars
            End If
        End If
        Me.tableSubOrderFinishItem = CType(MyBase.Tables("SubOrderFinishItem"),SubOrderFinishItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSubOrderFinishItem) Is Nothing) Then
                Me.tableSubOrderFinishItem.InitVars
            End If
        End If
        Me.tableSubOrderSubItem = CType(MyBase.Tables("SubOrderSubItem"),SubOrderSubItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSubOrderSubItem) Is Nothing) Then
                Me.tableSubOrderSubItem.InitVars
            End If
        End If
        Me.tableCalendarMast = CType(MyBase.Tables("CalendarMast"),CalendarMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCalendarMast) Is Nothing) Then
                Me.tableCalendarMast.InitVars
            End If
        End If
        Me.tableFinYear = CType(MyBase.Tables("FinYear"),FinYearDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFinYear) Is Nothing) Then
                Me.tableFinYear.InitVars
            End If
        End If
        Me.tableSubInDCMain = CType(MyBase.Tables("SubInDCMain"),SubInDCMainDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSubInDCMain) Is Nothing) Then
                Me.tableSubInDCMain.InitVars
            End If
        End If
        Me.tableSubOrder = CType(MyBase.Tables("SubOrder"),SubOrderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSubOrder) Is Nothing) Then
                Me.tableSubOrder.InitVars
            End If
        End If
        Me.tablePurBillAllDetail = CType(MyBase.Tables("PurBillAllDetail"),PurBillAllDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurBillAllDetail) Is Nothing) Then
                Me.tablePurBillAllDetail.InitVars
            End If
        End If
        Me.tableAllBoxStock = CType(MyBase.Tables("AllBoxStock"),AllBoxStockDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAllBoxStock) Is Nothing) Then
                Me.tableAllBoxStock.InitVars
            End If
        End If
        Me.tableCostCentMast = CType(MyBase.Tables("CostCentMast"),CostCentMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCostCentMast) Is Nothing) Then
                Me.tableCostCentMast.InitVars
            End If
        End If
        Me.tableItemMaster = CType(MyBase.Tables("ItemMaster"),ItemMasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableItemMaster) Is Nothing) Then
                Me.tableItemMaster.InitVars
            End If
        End If
        Me.tableJobCardOrder = CType(MyBase.Tables("JobCardOrder"),JobCardOrderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobCardOrder) Is Nothing) Then
                Me.tableJobCardOrder.InitVars
            End If
        End If
        Me.tableGodownMast = CType(MyBase.Tables("GodownMast"),GodownMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGodownMast) Is Nothing) Then
                Me.tableGodownMast.InitVars
            End If
        End If
        Me.tableJobCardInfo = CType(MyBase.Tables("JobCardInfo"),JobCardInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobCardInfo) Is Nothing) Then
                Me.tableJobCardInfo.InitVars
            End If
        End If
        Me.tableCallMain = CType(MyBase.Tables("CallMain"),CallMainDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCallMain) Is Nothing) Then
                Me.tableCallMain.InitVars
            End If
        End If
        Me.tableCustReceipt = CType(MyBase.Tables("CustReceipt"),CustReceiptDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustReceipt) Is Nothing) Then
                Me.tableCustReceipt.InitVars
            End If
        End If
        Me.tableClaimSubmitSub = CType(MyBase.Tables("ClaimSubmitSub"),ClaimSubmitSubDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClaimSubmitSub) Is Nothing) Then
                Me.tableClaimSubmitSub.InitVars
            End If
        End If
        Me.tableClaimSub = CType(MyBase.Tables("ClaimSub"),ClaimSubDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClaimSub) Is Nothing) Then
                Me.tableClaimSub.InitVars
            End If
        End If
        Me.tablePurBillItemLastPrices = CType(MyBase.Tables("PurBillItemLastPrices"),PurBillItemLastPricesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurBillItemLastPrices) Is Nothing) Then
                Me.tablePurBillItemLastPrices.InitVars
            End If
        End If
        Me.tableSalesBillItemLastPrices = CType(MyBase.Tables("SalesBillItemLastPrices"),SalesBillItemLastPricesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesBillItemLastPrices) Is Nothing) Then
                Me.tableSalesBillItemLastPrices.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "easyaccountDataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/easyaccountDataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTransData = New TransDataDataTable()
        MyBase.Tables.Add(Me.tableTransData)
        Me.tablePurOrderSelDetail = New PurOrderSelDetailDataTable()
        MyBase.Tables.Add(Me.tablePurOrderSelDetail)
        Me.tablePurBillMain = New PurBillMainDataTable()
        MyBase.Tables.Add(Me.tablePurBillMain)
        Me.tableSalesBillMain = New SalesBillMainDataTable()
        MyBase.Tables.Add(Me.tableSalesBillMain)
        Me.tablePurBillDetail = New PurBillDetailDataTable()
        MyBase.Tables.Add(Me.tablePurBillDetail)
        Me.tableSalesBillDetail = New SalesBillDetailDataTable()
        MyBase.Tables.Add(Me.tableSalesBillDetail)
        Me.tableSalesOrderSelDetail = New SalesOrderSelDetailDataTable()
        MyBase.Tables.Add(Me.tableSalesOrderSelDetail)
        Me.tableSubOrderFinishItem = New SubOrderFinishItemDataTable()
        MyBase.Tables.Add(Me.tableSubOrderFinishItem)
        Me.tableSubOrderSubItem = New SubOrderSubItemDataTable()
        MyBase.Tables.Add(Me.tableSubOrderSubItem)
        Me.tableCalendarMast = New CalendarMastDataTable()
        MyBase.Tables.Add(Me.tableCalendarMast)
        Me.tableFinYear = New FinYearDataTable()
        MyBase.Tables.Add(Me.tableFinYear)
        Me.tableSubInDCMain = New SubInDCMainDataTable()
        MyBase.Tables.Add(Me.tableSubInDCMain)
        Me.tableSubOrder = New SubOrderDataTable()
        MyBase.Tables.Add(Me.tableSubOrder)
        Me.tablePurBillAllDetail = New PurBillAllDetailDataTable()
        MyBase.Tables.Add(Me.tablePurBillAllDetail)
        Me.tableAllBoxStock = New AllBoxStockDataTable()
        MyBase.Tables.Add(Me.tableAllBoxStock)
        Me.tableCostCentMast = New CostCentMastDataTable()
        MyBase.Tables.Add(Me.tableCostCentMast)
        Me.tableItemMaster = New ItemMasterDataTable()
        MyBase.Tables.Add(Me.tableItemMaster)
        Me.tableJobCardOrder = New JobCardOrderDataTable()
        MyBase.Tables.Add(Me.tableJobCardOrder)
        Me.tableGodownMast = New GodownMastDataTable()
        MyBase.Tables.Add(Me.tableGodownMast)
        Me.tableJobCardInfo = New JobCardInfoDataTable()
        MyBase.Tables.Add(Me.tableJobCardInfo)
        Me.tableCallMain = New CallMainDataTable()
        MyBase.Tables.Add(Me.tableCallMain)
        Me.tableCustReceipt = New CustReceiptDataTable()
        MyBase.Tables.Add(Me.tableCustReceipt)
        Me.tableClaimSubmitSub = New ClaimSubmitSubDataTable()
        MyBase.Tables.Add(Me.tableClaimSubmitSub)
        Me.tableClaimSub = New ClaimSubDataTable()
        MyBase.Tables.Add(Me.tableClaimSub)
        Me.tablePurBillItemLastPrices = New PurBillItemLastPricesDataTable()
        MyBase.Tables.Add(Me.tablePurBillItemLastPrices)
        Me.tableSalesBillItemLastPrices = New SalesBillItemLastPricesDataTable()
        MyBase.Tables.Add(Me.tableSalesBillItemLastPrices)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurOrderSelDetail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurBillMain() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesBillMain() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurBillDetail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesBillDetail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesOrderSelDetail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSubOrderFinishItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSubOrderSubItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCalendarMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFinYear() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSubInDCMain() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSubOrder() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurBillAllDetail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAllBoxStock() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCostCentMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeItemMaster() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeJobCardOrder() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGodownMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeJobCardInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCallMain() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCustReceipt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClaimSubmitSub() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClaimSub() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurBillItemLastPrices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesBillItemLastPrices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As easyaccountDataSet1 = New easyaccountDataSet1()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransDataDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLedgerID As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnEntryRefno As Global.System.Data.DataColumn
        
        Private columnTransID As Global.System.Data.DataColumn
        
        Private columnEntryDirectly As Global.System.Data.DataColumn
        
        Private columnDebit As Global.System.Data.DataColumn
        
        Private columnCredit As Global.System.Data.DataColumn
        
        Private columnLedgerName As Global.System.Data.DataColumn
        
        Private columnNarration As Global.System.Data.DataColumn
        
        Private columnVoucherType As Global.System.Data.DataColumn
        
        Private columnVoucherName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TransData"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LedgerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EntryRefnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntryRefno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EntryDirectlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntryDirectly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LedgerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NarrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoucherTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoucherNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TransDataRow
            Get
                Return CType(Me.Rows(index),TransDataRow)
            End Get
        End Property
        
        Public Event TransDataRowChanging As TransDataRowChangeEventHandler
        
        Public Event TransDataRowChanged As TransDataRowChangeEventHandler
        
        Public Event TransDataRowDeleting As TransDataRowChangeEventHandler
        
        Public Event TransDataRowDeleted As TransDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransDataRow(ByVal row As TransDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTransDataRow(ByVal LedgerID As Integer, ByVal _Date As Date, ByVal EntryRefno As Integer, ByVal EntryDirectly As Boolean, ByVal Debit As Decimal, ByVal Credit As Decimal, ByVal LedgerName As String, ByVal Narration As String, ByVal VoucherType As String, ByVal VoucherName As String) As TransDataRow
            Dim rowTransDataRow As TransDataRow = CType(Me.NewRow,TransDataRow)
            rowTransDataRow.ItemArray = New Object() {LedgerID, _Date, EntryRefno, Nothing, EntryDirectly, Debit, Credit, LedgerName, Narration, VoucherType, VoucherName}
            Me.Rows.Add(rowTransDataRow)
            Return rowTransDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTransID(ByVal TransID As Integer) As TransDataRow
            Return CType(Me.Rows.Find(New Object() {TransID}),TransDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TransDataDataTable = CType(MyBase.Clone,TransDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TransDataDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLedgerID = MyBase.Columns("LedgerID")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnEntryRefno = MyBase.Columns("EntryRefno")
            Me.columnTransID = MyBase.Columns("TransID")
            Me.columnEntryDirectly = MyBase.Columns("EntryDirectly")
            Me.columnDebit = MyBase.Columns("Debit")
            Me.columnCredit = MyBase.Columns("Credit")
            Me.columnLedgerName = MyBase.Columns("LedgerName")
            Me.columnNarration = MyBase.Columns("Narration")
            Me.columnVoucherType = MyBase.Columns("VoucherType")
            Me.columnVoucherName = MyBase.Columns("VoucherName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLedgerID = New Global.System.Data.DataColumn("LedgerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerID)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Date")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnEntryRefno = New Global.System.Data.DataColumn("EntryRefno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntryRefno)
            Me.columnTransID = New Global.System.Data.DataColumn("TransID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransID)
            Me.columnEntryDirectly = New Global.System.Data.DataColumn("EntryDirectly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntryDirectly)
            Me.columnDebit = New Global.System.Data.DataColumn("Debit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebit)
            Me.columnCredit = New Global.System.Data.DataColumn("Credit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredit)
            Me.columnLedgerName = New Global.System.Data.DataColumn("LedgerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerName)
            Me.columnNarration = New Global.System.Data.DataColumn("Narration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration)
            Me.columnVoucherType = New Global.System.Data.DataColumn("VoucherType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherType)
            Me.columnVoucherName = New Global.System.Data.DataColumn("VoucherName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTransID}, true))
            Me.columnLedgerID.AllowDBNull = false
            Me.columnDate.AllowDBNull = false
            Me.columnEntryRefno.AllowDBNull = false
            Me.columnTransID.AutoIncrement = true
            Me.columnTransID.AllowDBNull = false
            Me.columnTransID.ReadOnly = true
            Me.columnTransID.Unique = true
            Me.columnEntryDirectly.AllowDBNull = false
            Me.columnDebit.AllowDBNull = false
            Me.columnCredit.AllowDBNull = false
            Me.columnLedgerName.AllowDBNull = false
            Me.columnLedgerName.MaxLength = 250
            Me.columnNarration.MaxLength = 250
            Me.columnVoucherType.AllowDBNull = false
            Me.columnVoucherType.MaxLength = 50
            Me.columnVoucherName.AllowDBNull = false
            Me.columnVoucherName.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransDataRow() As TransDataRow
            Return CType(Me.NewRow,TransDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TransDataRowChanged(Me, New TransDataRowChangeEvent(CType(e.Row,TransDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TransDataRowChanging(Me, New TransDataRowChangeEvent(CType(e.Row,TransDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TransDataRowDeleted(Me, New TransDataRowChangeEvent(CType(e.Row,TransDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TransDataRowDeleting(Me, New TransDataRowChangeEvent(CType(e.Row,TransDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransDataRow(ByVal row As TransDataRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
