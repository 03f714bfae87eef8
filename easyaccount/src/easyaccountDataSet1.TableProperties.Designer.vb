Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("easyaccountDataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    Private tableTransData As TransDataDataTable
    
    Private tablePurOrderSelDetail As PurOrderSelDetailDataTable
    
    Private tablePurBillMain As PurBillMainDataTable
    
    Private tableSalesBillMain As SalesBillMainDataTable
    
    Private tablePurBillDetail As PurBillDetailDataTable
    
    Private tableSalesBillDetail As SalesBillDetailDataTable
    
    Private tableSalesOrderSelDetail As SalesOrderSelDetailDataTable
    
    Private tableSubOrderFinishItem As SubOrderFinishItemDataTable
    
    Private tableSubOrderSubItem As SubOrderSubItemDataTable
    
    Private tableCalendarMast As CalendarMastDataTable
    
    Private tableFinYear As FinYearDataTable
    
    Private tableSubInDCMain As SubInDCMainDataTable
    
    Private tableSubOrder As SubOrderDataTable
    
    Private tablePurBillAllDetail As PurBillAllDetailDataTable
    
    Private tableAllBoxStock As AllBoxStockDataTable
    
    Private tableCostCentMast As CostCentMastDataTable
    
    Private tableItemMaster As ItemMasterDataTable
    
    Private tableJobCardOrder As JobCardOrderDataTable
    
    Private tableGodownMast As GodownMastDataTable
    
    Private tableJobCardInfo As JobCardInfoDataTable
    
    Private tableCallMain As CallMainDataTable
    
    Private tableCustReceipt As CustReceiptDataTable
    
    Private tableClaimSubmitSub As ClaimSubmitSubDataTable
    
    Private tableClaimSub As ClaimSubDataTable
    
    Private tablePurBillItemLastPrices As PurBillItemLastPricesDataTable
    
    Private tableSalesBillItemLastPrices As SalesBillItemLastPricesDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TransData")) Is Nothing) Then
                MyBase.Tables.Add(New TransDataDataTable(ds.Tables("TransData")))
            End If
            If (Not (ds.Tables("PurOrderSelDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PurOrderSelDetailDataTable(ds.Tables("PurOrderSelDetail")))
            End If
            If (Not (ds.Tables("PurBillMain")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillMainDataTable(ds.Tables("PurBillMain")))
            End If
            If (Not (ds.Tables("SalesBillMain")) Is Nothing) Then
                MyBase.Tables.Add(New SalesBillMainDataTable(ds.Tables("SalesBillMain")))
            End If
            If (Not (ds.Tables("PurBillDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillDetailDataTable(ds.Tables("PurBillDetail")))
            End If
            If (Not (ds.Tables("SalesBillDetail")) Is Nothing) Then
                MyBase.Tables.Add(New SalesBillDetailDataTable(ds.Tables("SalesBillDetail")))
            End If
            If (Not (ds.Tables("SalesOrderSelDetail")) Is Nothing) Then
                MyBase.Tables.Add(New SalesOrderSelDetailDataTable(ds.Tables("SalesOrderSelDetail")))
            End If
            If (Not (ds.Tables("SubOrderFinishItem")) Is Nothing) Then
                MyBase.Tables.Add(New SubOrderFinishItemDataTable(ds.Tables("SubOrderFinishItem")))
            End If
            If (Not (ds.Tables("SubOrderSubItem")) Is Nothing) Then
                MyBase.Tables.Add(New SubOrderSubItemDataTable(ds.Tables("SubOrderSubItem")))
            End If
            If (Not (ds.Tables("CalendarMast")) Is Nothing) Then
                MyBase.Tables.Add(New CalendarMastDataTable(ds.Tables("CalendarMast")))
            End If
            If (Not (ds.Tables("FinYear")) Is Nothing) Then
                MyBase.Tables.Add(New FinYearDataTable(ds.Tables("FinYear")))
            End If
            If (Not (ds.Tables("SubInDCMain")) Is Nothing) Then
                MyBase.Tables.Add(New SubInDCMainDataTable(ds.Tables("SubInDCMain")))
            End If
            If (Not (ds.Tables("SubOrder")) Is Nothing) Then
                MyBase.Tables.Add(New SubOrderDataTable(ds.Tables("SubOrder")))
            End If
            If (Not (ds.Tables("PurBillAllDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillAllDetailDataTable(ds.Tables("PurBillAllDetail")))
            End If
            If (Not (ds.Tables("AllBoxStock")) Is Nothing) Then
                MyBase.Tables.Add(New AllBoxStockDataTable(ds.Tables("AllBoxStock")))
            End If
            If (Not (ds.Tables("CostCentMast")) Is Nothing) Then
                MyBase.Tables.Add(New CostCentMastDataTable(ds.Tables("CostCentMast")))
            End If
            If (Not (ds.Tables("ItemMaster")) Is Nothing) Then
                MyBase.Tables.Add(New ItemMasterDataTable(ds.Tables("ItemMaster")))
            End If
            If (Not (ds.Tables("JobCardOrder")) Is Nothing) Then
                MyBase.Tables.Add(New JobCardOrderDataTable(ds.Tables("JobCardOrder")))
            End If
            If (Not (ds.Tables("GodownMast")) Is Nothing) Then
                MyBase.Tables.Add(New GodownMastDataTable(ds.Tables("GodownMast")))
            End If
            If (Not (ds.Tables("JobCardInfo")) Is Nothing) Then
                MyBase.Tables.Add(New JobCardInfoDataTable(ds.Tables("JobCardInfo")))
            End If
            If (Not (ds.Tables("CallMain")) Is Nothing) Then
                MyBase.Tables.Add(New CallMainDataTable(ds.Tables("CallMain")))
            End If
            If (Not (ds.Tables("CustReceipt")) Is Nothing) Then
                MyBase.Tables.Add(New CustReceiptDataTable(ds.Tables("CustReceipt")))
            End If
            If (Not (ds.Tables("ClaimSubmitSub")) Is Nothing) Then
                MyBase.Tables.Add(New ClaimSubmitSubDataTable(ds.Tables("ClaimSubmitSub")))
            End If
            If (Not (ds.Tables("ClaimSub")) Is Nothing) Then
                MyBase.Tables.Add(New ClaimSubDataTable(ds.Tables("ClaimSub")))
            End If
            If (Not (ds.Tables("PurBillItemLastPrices")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillItemLastPricesDataTable(ds.Tables("PurBillItemLastPrices")))
            End If
            If (Not (ds.Tables("SalesBillItemLastPrices")) Is Nothing) Then
                MyBase.Tables.Add(New SalesBillItemLastPricesDataTable(ds.Tables("SalesBillItemLastPrices")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransData() As TransDataDataTable
        Get
            Return Me.tableTransData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurOrderSelDetail() As PurOrderSelDetailDataTable
        Get
            Return Me.tablePurOrderSelDetail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurBillMain() As PurBillMainDataTable
        Get
            Return Me.tablePurBillMain
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesBillMain() As SalesBillMainDataTable
        Get
            Return Me.tableSalesBillMain
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurBillDetail() As PurBillDetailDataTable
        Get
            Return Me.tablePurBillDetail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesBillDetail() As SalesBillDetailDataTable
        Get
            Return Me.tableSalesBillDetail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesOrderSelDetail() As SalesOrderSelDetailDataTable
        Get
            Return Me.tableSalesOrderSelDetail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubOrderFinishItem() As SubOrderFinishItemDataTable
        Get
            Return Me.tableSubOrderFinishItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubOrderSubItem() As SubOrderSubItemDataTable
        Get
            Return Me.tableSubOrderSubItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CalendarMast() As CalendarMastDataTable
        Get
            Return Me.tableCalendarMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FinYear() As FinYearDataTable
        Get
            Return Me.tableFinYear
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubInDCMain() As SubInDCMainDataTable
        Get
            Return Me.tableSubInDCMain
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubOrder() As SubOrderDataTable
        Get
            Return Me.tableSubOrder
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurBillAllDetail() As PurBillAllDetailDataTable
        Get
            Return Me.tablePurBillAllDetail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AllBoxStock() As AllBoxStockDataTable
        Get
            Return Me.tableAllBoxStock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CostCentMast() As CostCentMastDataTable
        Get
            Return Me.tableCostCentMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ItemMaster() As ItemMasterDataTable
        Get
            Return Me.tableItemMaster
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobCardOrder() As JobCardOrderDataTable
        Get
            Return Me.tableJobCardOrder
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GodownMast() As GodownMastDataTable
        Get
            Return Me.tableGodownMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobCardInfo() As JobCardInfoDataTable
        Get
            Return Me.tableJobCardInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CallMain() As CallMainDataTable
        Get
            Return Me.tableCallMain
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CustReceipt() As CustReceiptDataTable
        Get
            Return Me.tableCustReceipt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClaimSubmitSub() As ClaimSubmitSubDataTable
        Get
            Return Me.tableClaimSubmitSub
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClaimSub() As ClaimSubDataTable
        Get
            Return Me.tableClaimSub
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurBillItemLastPrices() As PurBillItemLastPricesDataTable
        Get
            Return Me.tablePurBillItemLastPrices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesBillItemLastPrices() As SalesBillItemLastPricesDataTable
        Get
            Return Me.tableSalesBillItemLastPrices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As easyaccountDataSet1 = CType(MyBase.Clone,easyaccountDataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TransData")) Is Nothing) Then
                MyBase.Tables.Add(New TransDataDataTable(ds.Tables("TransData")))
            End If
            If (Not (ds.Tables("PurOrderSelDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PurOrderSelDetailDataTable(ds.Tables("PurOrderSelDetail")))
            End If
            If (Not (ds.Tables("PurBillMain")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillMainDataTable(ds.Tables("PurBillMain")))
            End If
            If (Not (ds.Tables("SalesBillMain")) Is Nothing) Then
                MyBase.Tables.Add(New SalesBillMainDataTable(ds.Tables("SalesBillMain")))
            End If
            If (Not (ds.Tables("PurBillDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillDetailDataTable(ds.Tables("PurBillDetail")))
            End If
            If (Not (ds.Tables("SalesBillDetail")) Is Nothing) Then
                MyBase.Tables.Add(New SalesBillDetailDataTable(ds.Tables("SalesBillDetail")))
            End If
            If (Not (ds.Tables("SalesOrderSelDetail")) Is Nothing) Then
                MyBase.Tables.Add(New SalesOrderSelDetailDataTable(ds.Tables("SalesOrderSelDetail")))
            End If
            If (Not (ds.Tables("SubOrderFinishItem")) Is Nothing) Then
                MyBase.Tables.Add(New SubOrderFinishItemDataTable(ds.Tables("SubOrderFinishItem")))
            End If
            If (Not (ds.Tables("SubOrderSubItem")) Is Nothing) Then
                MyBase.Tables.Add(New SubOrderSubItemDataTable(ds.Tables("SubOrderSubItem")))
            End If
            If (Not (ds.Tables("CalendarMast")) Is Nothing) Then
                MyBase.Tables.Add(New CalendarMastDataTable(ds.Tables("CalendarMast")))
            End If
            If (Not (ds.Tables("FinYear")) Is Nothing) Then
                MyBase.Tables.Add(New FinYearDataTable(ds.Tables("FinYear")))
            End If
            If (Not (ds.Tables("SubInDCMain")) Is Nothing) Then
                MyBase.Tables.Add(New SubInDCMainDataTable(ds.Tables("SubInDCMain")))
            End If
            If (Not (ds.Tables("SubOrder")) Is Nothing) Then
                MyBase.Tables.Add(New SubOrderDataTable(ds.Tables("SubOrder")))
            End If
            If (Not (ds.Tables("PurBillAllDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillAllDetailDataTable(ds.Tables("PurBillAllDetail")))
            End If
            If (Not (ds.Tables("AllBoxStock")) Is Nothing) Then
                MyBase.Tables.Add(New AllBoxStockDataTable(ds.Tables("AllBoxStock")))
            End If
            If (Not (ds.Tables("CostCentMast")) Is Nothing) Then
                MyBase.Tables.Add(New CostCentMastDataTable(ds.Tables("CostCentMast")))
            End If
            If (Not (ds.Tables("ItemMaster")) Is Nothing) Then
                MyBase.Tables.Add(New ItemMasterDataTable(ds.Tables("ItemMaster")))
            End If
            If (Not (ds.Tables("JobCardOrder")) Is Nothing) Then
                MyBase.Tables.Add(New JobCardOrderDataTable(ds.Tables("JobCardOrder")))
            End If
            If (Not (ds.Tables("GodownMast")) Is Nothing) Then
                MyBase.Tables.Add(New GodownMastDataTable(ds.Tables("GodownMast")))
            End If
            If (Not (ds.Tables("JobCardInfo")) Is Nothing) Then
                MyBase.Tables.Add(New JobCardInfoDataTable(ds.Tables("JobCardInfo")))
            End If
            If (Not (ds.Tables("CallMain")) Is Nothing) Then
                MyBase.Tables.Add(New CallMainDataTable(ds.Tables("CallMain")))
            End If
            If (Not (ds.Tables("CustReceipt")) Is Nothing) Then
                MyBase.Tables.Add(New CustReceiptDataTable(ds.Tables("CustReceipt")))
            End If
            If (Not (ds.Tables("ClaimSubmitSub")) Is Nothing) Then
                MyBase.Tables.Add(New ClaimSubmitSubDataTable(ds.Tables("ClaimSubmitSub")))
            End If
            If (Not (ds.Tables("ClaimSub")) Is Nothing) Then
                MyBase.Tables.Add(New ClaimSubDataTable(ds.Tables("ClaimSub")))
            End If
            If (Not (ds.Tables("PurBillItemLastPrices")) Is Nothing) Then
                MyBase.Tables.Add(New PurBillItemLastPricesDataTable(ds.Tables("PurBillItemLastPrices")))
            End If
            If (Not (ds.Tables("SalesBillItemLastPrices")) Is Nothing) Then
                MyBase.Tables.Add(New SalesBillItemLastPricesDataTable(ds.Tables("SalesBillItemLastPrices")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
