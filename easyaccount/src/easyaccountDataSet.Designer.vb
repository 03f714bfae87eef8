'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("easyaccountDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.Serializable()>  _
Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCalendarMast As CalendarMastDataTable
    
    Private tableNarration As NarrationDataTable
    
    Private tableUnitMast As UnitMastDataTable
    
    Private tableLedMastQuery As LedMastQueryDataTable
    
    Private tableTransData As TransDataDataTable
    
    Private tablePartyMastQuery As PartyMastQueryDataTable
    
    Private tablePartyMast As PartyMastDataTable
    
    Private tableVATMastQuery As VATMastQueryDataTable
    
    Private tableItemMaster As ItemMasterDataTable
    
    Private tableTDSCatQuery As TDSCatQueryDataTable
    
    Private tableTDSPayeeList As TDSPayeeListDataTable
    
    Private tableTDSPayeeListQuery As TDSPayeeListQueryDataTable
    
    Private tableTDSCat As TDSCatDataTable
    
    Private tableTCSCat As TCSCatDataTable
    
    Private tableTCSPayeeList As TCSPayeeListDataTable
    
    Private tableTCSCatQuery As TCSCatQueryDataTable
    
    Private tableTCSPayeeListQuery As TCSPayeeListQueryDataTable
    
    Private tableTDSSalaryList As TDSSalaryListDataTable
    
    Private tableVATMast As VATMastDataTable
    
    Private tableCSTMast As CSTMastDataTable
    
    Private tableCSTMastQuery As CSTMastQueryDataTable
    
    Private tableSTMastQuery As STMastQueryDataTable
    
    Private tableFBTCatQuery As FBTCatQueryDataTable
    
    Private tableFBTListQuery As FBTListQueryDataTable
    
    Private tableExciseMastQuery As ExciseMastQueryDataTable
    
    Private tablecompmast As compmastDataTable
    
    Private tableSTMast As STMastDataTable
    
    Private tableLedgerMast As LedgerMastDataTable
    
    Private tableLedgersList As LedgersListDataTable
    
    Private tableTransDataQuery As TransDataQueryDataTable
    
    Private tableGodownMast As GodownMastDataTable
    
    Private tableItemMasterQuery As ItemMasterQueryDataTable
    
    Private tablePurDCMainQuery As PurDCMainQueryDataTable
    
    Private tablePurOrderMainQuery As PurOrderMainQueryDataTable
    
    Private tableSalesDCMainQuery As SalesDCMainQueryDataTable
    
    Private tableSalesOrderMainQuery As SalesOrderMainQueryDataTable
    
    Private tableEmpMaster As EmpMasterDataTable
    
    Private tableLeaveApply As LeaveApplyDataTable
    
    Private tableLeaveApplySub As LeaveApplySubDataTable
    
    Private tableLeaveMaster As LeaveMasterDataTable
    
    Private tableMastPlace As MastPlaceDataTable
    
    Private tableSalStatement1 As SalStatement1DataTable
    
    Private tableItemMasterMast As ItemMasterMastDataTable
    
    Private tableLedgerMastLedger As LedgerMastLedgerDataTable
    
    Private relationFK_TDSPayeeList_TDSCat As Global.System.Data.DataRelation
    
    Private relationFK_TDSPayeeList_TDSCat2 As Global.System.Data.DataRelation
    
    Private relationFK_TCSPayeeList_TCSCat3 As Global.System.Data.DataRelation
    
    Private relationFK_FBTList_FBTCat3 As Global.System.Data.DataRelation
    
    Private relationFK_TransData_compmast As Global.System.Data.DataRelation
    
    Private relationFK_PartyMast_compmast As Global.System.Data.DataRelation
    
    Private relationFK_PartyMast_compmast1 As Global.System.Data.DataRelation
    
    Private relationFK_LedgerMast_compmast As Global.System.Data.DataRelation
    
    Private relationFK_TransData_compmast1 As Global.System.Data.DataRelation
    
    Private relationFK_PartyMast_LedgerMast As Global.System.Data.DataRelation
    
    Private relationFK_PartyMast_LedgerMast1 As Global.System.Data.DataRelation
    
    Private relationFK_ItemMaster_UnitMast1 As Global.System.Data.DataRelation
    
    Private relationFK_TransData_LedgerMast As Global.System.Data.DataRelation
    
    Private relationFK_TransData_LedgerMast1 As Global.System.Data.DataRelation
    
    Private relationFK_TDSSalaryList_TDSPayeeList1 As Global.System.Data.DataRelation
    
    Private relationFK_TDSSalaryList_TDSPayeeList As Global.System.Data.DataRelation
    
    Private relationFK_TDSSalaryList_TDSCat1 As Global.System.Data.DataRelation
    
    Private relationFK_TDSSalaryList_TDSCat As Global.System.Data.DataRelation
    
    Private relationFK_TCSPayeeList_TCSCat2 As Global.System.Data.DataRelation
    
    Private relationFK_TCSPayeeList_TCSCat1 As Global.System.Data.DataRelation
    
    Private relationFK_TCSPayeeList_TCSCat As Global.System.Data.DataRelation
    
    Private relationFK_TDSPayeeList_TDSCat3 As Global.System.Data.DataRelation
    
    Private relationFK_TDSPayeeList_TDSCat1 As Global.System.Data.DataRelation
    
    Private relationFK_GodownMast_compmast As Global.System.Data.DataRelation
    
    Private relationFK_LeaveApply_EmpMaster As Global.System.Data.DataRelation
    
    Private relationFK_LeaveApplySub_EmpMaster As Global.System.Data.DataRelation
    
    Private relationFK_LeaveApplySub_LeaveApply As Global.System.Data.DataRelation
    
    Private relationFK_SalStatement1_compmast As Global.System.Data.DataRelation
    
    Private relationFK_SalStatement1_EmpMaster As Global.System.Data.DataRelation
    
    Private relationFK_ItemMaster_compmast1 As Global.System.Data.DataRelation
    
    Private relationFK_ItemMaster_UnitMast2 As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("CalendarMast")) Is Nothing) Then
                MyBase.Tables.Add(New CalendarMastDataTable(ds.Tables("CalendarMast")))
            End If
            If (Not (ds.Tables("Narration")) Is Nothing) Then
                MyBase.Tables.Add(New NarrationDataTable(ds.Tables("Narration")))
            End If
            If (Not (ds.Tables("UnitMast")) Is Nothing) Then
                MyBase.Tables.Add(New UnitMastDataTable(ds.Tables("UnitMast")))
            End If
            If (Not (ds.Tables("LedMastQuery")) Is Nothing) Then
                MyBase.Tables.Add(New LedMastQueryDataTable(ds.Tables("LedMastQuery")))
            End If
            If (Not (ds.Tables("TransData")) Is Nothing) Then
                MyBase.Tables.Add(New TransDataDataTable(ds.Tables("TransData")))
            End If
            If (Not (ds.Tables("PartyMastQuery")) Is Nothing) Then
                MyBase.Tables.Add(New PartyMastQueryDataTable(ds.Tables("PartyMastQuery")))
            End If
            If (Not (ds.Tables("PartyMast")) Is Nothing) Then
                MyBase.Tables.Add(New PartyMastDataTable(ds.Tables("PartyMast")))
            End If
            If (Not (ds.Tables("VATMastQuery")) Is Nothing) Then
                MyBase.Tables.Add(New VATMastQueryDataTable(ds.Tables("VATMastQuery")))
            End If
            If (Not (ds.Tables("ItemMaster")) Is Nothing) Then
                MyBase.Tables.Add(New ItemMasterDataTable(ds.Tables("ItemMaster")))
            End If
            If (Not (ds.Tables("TDSCatQuery")) Is Nothing) Then
                MyBase.Tables.Add(New TDSCatQueryDataTable(ds.Tables("TDSCatQuery")))
            End If
            If (Not (ds.Tables("TDSPayeeList")) Is Nothing) Then
                MyBase.Tables.Add(New TDSPayeeListDataTable(ds.Tables("TDSPayeeList")))
            End If
            If (Not (ds.Tables("TDSPayeeListQuery")) Is Nothing) Then
                MyBase.Tables.Add(New TDSPayeeListQueryDataTable(ds.Tables("TDSPayeeListQuery")))
            End If
            If (Not (ds.Tables("TDSCat")) Is Nothing) Then
                MyBase.Tables.Add(New TDSCatDataTable(ds.Tables("TDSCat")))
            End If
            If (Not (ds.Tables("TCSCat")) Is Nothing) Then
                MyBase.Tables.Add(New TCSCatDataTable(ds.Tables("TCSCat")))
            End If
            If (Not (ds.Tables("TCSPayeeList")) Is Nothing) Then
                MyBase.Tables.Add(New TCSPayeeListDataTable(ds.Tables("TCSPayeeList")))
            End If
            If (Not (ds.Tables("TCSCatQuery")) Is Nothing) Then
                MyBase.Tables.Add(New TCSCatQueryDataTable(ds.Tables("TCSCatQuery")))
            End If
            If (Not (ds.Tables("TCSPayeeListQuery")) Is Nothing) Then
                MyBase.Tables.Add(New TCSPayeeListQueryDataTable(ds.Tables("TCSPayeeListQuery")))
            End If
            If (Not (ds.Tables("TDSSalaryList")) Is Nothing) Then
                MyBase.Tables.Add(New TDSSalaryListDataTable(ds.Tables("TDSSalaryList")))
            End If
            If (Not (ds.Tables("VATMast")) Is Nothing) Then
                MyBase.Tables.Add(New VATMastDataTable(ds.Tables("VATMast")))
            End If
            If (Not (ds.Tables("CSTMast")) Is Nothing) Then
                MyBase.Tables.Add(New CSTMastDataTable(ds.Tables("CSTMast")))
            End If
            If (Not (ds.Tables("CSTMastQuery")) Is Nothing) Then
                MyBase.Tables.Add(New CSTMastQueryDataTable(ds.Tables("CSTMastQuery")))
            End If
            If (Not (ds.Tables("STMastQuery")) Is Nothing) Then
                MyBase.Tables.Add(New STMastQueryDataTable(ds.Tables("STMastQuery")))
            End If
            If (Not (ds.Tables("FBTCatQuery")) Is Nothing) Then
                MyBase.Tables.Add(New FBTCatQueryDataTable(ds.Tables("FBTCatQuery")))
            End If
            If (Not (ds.Tables("FBTListQuery")) Is Nothing) Then
                MyBase.Tables.Add(New FBTListQueryDataTable(ds.Tables("FBTListQuery")))
            End If
            If (Not (ds.Tables("ExciseMastQuery")) Is Nothing) Then
                MyBase.Tables.Add(New ExciseMastQueryDataTable(ds.Tables("ExciseMastQuery")))
            End If
            If (Not (ds.Tables("compmast")) Is Nothing) Then
                MyBase.Tables.Add(New compmastDataTable(ds.Tables("compmast")))
            End If
            If (Not (ds.Tables("STMast")) Is Nothing) Then
                MyBase.Tables.Add(New STMastDataTable(ds.Tables("STMast")))
            End If
            If (Not (ds.Tables("LedgerMast")) Is Nothing) Then
                MyBase.Tables.Add(New LedgerMastDataTable(ds.Tables("LedgerMast")))
            End If
            If (Not (ds.Tables("LedgersList")) Is Nothing) Then
                MyBase.Tables.Add(New LedgersListDataTable(ds.Tables("LedgersList")))
            End If
            If (Not (ds.Tables("TransDataQuery")) Is Nothing) Then
                MyBase.Tables.Add(New TransDataQueryDataTable(ds.Tables("TransDataQuery")))
            End If
            If (Not (ds.Tables("GodownMast")) Is Nothing) Then
                MyBase.Tables.Add(New GodownMastDataTable(ds.Tables("GodownMast")))
            End If
            If (Not (ds.Tables("ItemMasterQuery")) Is Nothing) Then
                MyBase.Tables.Add(New ItemMasterQueryDataTable(ds.Tables("ItemMasterQuery")))
            End If
            If (Not (ds.Tables("PurDCMainQuery")) Is Nothing) Then
                MyBase.Tables.Add(New PurDCMainQueryDataTable(ds.Tables("PurDCMainQuery")))
            End If
            If (Not (ds.Tables("PurOrderMainQuery")) Is Nothing) Then
                MyBase.Tables.Add(New PurOrderMainQueryDataTable(ds.Tables("PurOrderMainQuery")))
            End If
            If (Not (ds.Tables("SalesDCMainQuery")) Is Nothing) Then
                MyBase.Tables.Add(New SalesDCMainQueryDataTable(ds.Tables("SalesDCMainQuery")))
            End If
            If (Not (ds.Tables("SalesOrderMainQuery")) Is Nothing) Then
                MyBase.Tables.Add(New SalesOrderMainQueryDataTable(ds.Tables("SalesOrderMainQuery")))
            End If
            If (Not (ds.Tables("EmpMaster")) Is Nothing) Then
                MyBase.Tables.Add(New EmpMasterDataTable(ds.Tables("EmpMaster")))
            End If
            If (Not (ds.Tables("LeaveApply")) Is Nothing) Then
                MyBase.Tables.Add(New LeaveApplyDataTable(ds.Tables("LeaveApply")))
            End If
            If (Not (ds.Tables("LeaveApplySub")) Is Nothing) Then
                MyBase.Tables.Add(New LeaveApplySubDataTable(ds.Tables("LeaveApplySub")))
            End If
            If (Not (ds.Tables("LeaveMaster")) Is Nothing) Then
                MyBase.Tables.Add(New LeaveMasterDataTable(ds.Tables("LeaveMaster")))
            End If
            If (Not (ds.Tables("MastPlace")) Is Nothing) Then
                MyBase.Tables.Add(New MastPlaceDataTable(ds.Tables("MastPlace")))
            End If
            If (Not (ds.Tables("SalStatement1")) Is Nothing) Then
                MyBase.Tables.Add(New SalStatement1DataTable(ds.Tables("SalStatement1")))
            End If
            If (Not (ds.Tables("ItemMasterMast")) Is Nothing) Then
                MyBase.Tables.Add(New ItemMasterMastDataTable(ds.Tables("ItemMasterMast")))
            End If
            If (Not (ds.Tables("LedgerMastLedger")) Is Nothing) Then
                MyBase.Tables.Add(New LedgerMastLedgerDataTable(ds.Tables("LedgerMastLedger")))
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
    Public ReadOnly Property CalendarMast() As CalendarMastDataTable
        Get
            Return Me.tableCalendarMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Narration() As NarrationDataTable
        Get
            Return Me.tableNarration
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UnitMast() As UnitMastDataTable
        Get
            Return Me.tableUnitMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LedMastQuery() As LedMastQueryDataTable
        Get
            Return Me.tableLedMastQuery
        End Get
    End Property
    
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
    Public ReadOnly Property PartyMastQuery() As PartyMastQueryDataTable
        Get
            Return Me.tablePartyMastQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PartyMast() As PartyMastDataTable
        Get
            Return Me.tablePartyMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VATMastQuery() As VATMastQueryDataTable
        Get
            Return Me.tableVATMastQuery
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
    Public ReadOnly Property TDSCatQuery() As TDSCatQueryDataTable
        Get
            Return Me.tableTDSCatQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TDSPayeeList() As TDSPayeeListDataTable
        Get
            Return Me.tableTDSPayeeList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TDSPayeeListQuery() As TDSPayeeListQueryDataTable
        Get
            Return Me.tableTDSPayeeListQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TDSCat() As TDSCatDataTable
        Get
            Return Me.tableTDSCat
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TCSCat() As TCSCatDataTable
        Get
            Return Me.tableTCSCat
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TCSPayeeList() As TCSPayeeListDataTable
        Get
            Return Me.tableTCSPayeeList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TCSCatQuery() As TCSCatQueryDataTable
        Get
            Return Me.tableTCSCatQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TCSPayeeListQuery() As TCSPayeeListQueryDataTable
        Get
            Return Me.tableTCSPayeeListQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TDSSalaryList() As TDSSalaryListDataTable
        Get
            Return Me.tableTDSSalaryList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VATMast() As VATMastDataTable
        Get
            Return Me.tableVATMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CSTMast() As CSTMastDataTable
        Get
            Return Me.tableCSTMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CSTMastQuery() As CSTMastQueryDataTable
        Get
            Return Me.tableCSTMastQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property STMastQuery() As STMastQueryDataTable
        Get
            Return Me.tableSTMastQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FBTCatQuery() As FBTCatQueryDataTable
        Get
            Return Me.tableFBTCatQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FBTListQuery() As FBTListQueryDataTable
        Get
            Return Me.tableFBTListQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ExciseMastQuery() As ExciseMastQueryDataTable
        Get
            Return Me.tableExciseMastQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property compmast() As compmastDataTable
        Get
            Return Me.tablecompmast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property STMast() As STMastDataTable
        Get
            Return Me.tableSTMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LedgerMast() As LedgerMastDataTable
        Get
            Return Me.tableLedgerMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LedgersList() As LedgersListDataTable
        Get
            Return Me.tableLedgersList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransDataQuery() As TransDataQueryDataTable
        Get
            Return Me.tableTransDataQuery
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
    Public ReadOnly Property ItemMasterQuery() As ItemMasterQueryDataTable
        Get
            Return Me.tableItemMasterQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurDCMainQuery() As PurDCMainQueryDataTable
        Get
            Return Me.tablePurDCMainQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurOrderMainQuery() As PurOrderMainQueryDataTable
        Get
            Return Me.tablePurOrderMainQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesDCMainQuery() As SalesDCMainQueryDataTable
        Get
            Return Me.tableSalesDCMainQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesOrderMainQuery() As SalesOrderMainQueryDataTable
        Get
            Return Me.tableSalesOrderMainQuery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EmpMaster() As EmpMasterDataTable
        Get
            Return Me.tableEmpMaster
        End Get
    End Property
    
End Class
