Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LeaveApply() As LeaveApplyDataTable
        Get
            Return Me.tableLeaveApply
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LeaveApplySub() As LeaveApplySubDataTable
        Get
            Return Me.tableLeaveApplySub
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LeaveMaster() As LeaveMasterDataTable
        Get
            Return Me.tableLeaveMaster
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MastPlace() As MastPlaceDataTable
        Get
            Return Me.tableMastPlace
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalStatement1() As SalStatement1DataTable
        Get
            Return Me.tableSalStatement1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ItemMasterMast() As ItemMasterMastDataTable
        Get
            Return Me.tableItemMasterMast
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LedgerMastLedger() As LedgerMastLedgerDataTable
        Get
            Return Me.tableLedgerMastLedger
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
        Dim cln As easyaccountDataSet = CType(MyBase.Clone,easyaccountDataSet)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCalendarMast = CType(MyBase.Tables("CalendarMast"),CalendarMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCalendarMast) Is Nothing) Then
                Me.tableCalendarMast.InitVars
            End If
        End If
        Me.tableNarration = CType(MyBase.Tables("Narration"),NarrationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNarration) Is Nothing) Then
                Me.tableNarration.InitVars
            End If
        End If
        Me.tableUnitMast = CType(MyBase.Tables("UnitMast"),UnitMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUnitMast) Is Nothing) Then
                Me.tableUnitMast.InitVars
            End If
        End If
        Me.tableLedMastQuery = CType(MyBase.Tables("LedMastQuery"),LedMastQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLedMastQuery) Is Nothing) Then
                Me.tableLedMastQuery.InitVars
            End If
        End If
        Me.tableTransData = CType(MyBase.Tables("TransData"),TransDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransData) Is Nothing) Then
                Me.tableTransData.InitVars
            End If
        End If
        Me.tablePartyMastQuery = CType(MyBase.Tables("PartyMastQuery"),PartyMastQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePartyMastQuery) Is Nothing) Then
                Me.tablePartyMastQuery.InitVars
            End If
        End If
        Me.tablePartyMast = CType(MyBase.Tables("PartyMast"),PartyMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePartyMast) Is Nothing) Then
                Me.tablePartyMast.InitVars
            End If
        End If
        Me.tableVATMastQuery = CType(MyBase.Tables("VATMastQuery"),VATMastQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVATMastQuery) Is Nothing) Then
                Me.tableVATMastQuery.InitVars
            End If
        End If
        Me.tableItemMaster = CType(MyBase.Tables("ItemMaster"),ItemMasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableItemMaster) Is Nothing) Then
                Me.tableItemMaster.InitVars
            End If
        End If
        Me.tableTDSCatQuery = CType(MyBase.Tables("TDSCatQuery"),TDSCatQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTDSCatQuery) Is Nothing) Then
                Me.tableTDSCatQuery.InitVars
            End If
        End If
        Me.tableTDSPayeeList = CType(MyBase.Tables("TDSPayeeList"),TDSPayeeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTDSPayeeList) Is Nothing) Then
                Me.tableTDSPayeeList.InitVars
            End If
        End If
        Me.tableTDSPayeeListQuery = CType(MyBase.Tables("TDSPayeeListQuery"),TDSPayeeListQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTDSPayeeListQuery) Is Nothing) Then
                Me.tableTDSPayeeListQuery.InitVars
            End If
        End If
        Me.tableTDSCat = CType(MyBase.Tables("TDSCat"),TDSCatDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTDSCat) Is Nothing) Then
                Me.tableTDSCat.InitVars
            End If
        End If
        Me.tableTCSCat = CType(MyBase.Tables("TCSCat"),TCSCatDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTCSCat) Is Nothing) Then
                Me.tableTCSCat.InitVars
            End If
        End If
        Me.tableTCSPayeeList = CType(MyBase.Tables("TCSPayeeList"),TCSPayeeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTCSPayeeList) Is Nothing) Then
                Me.tableTCSPayeeList.InitVars
            End If
        End If
        Me.tableTCSCatQuery = CType(MyBase.Tables("TCSCatQuery"),TCSCatQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTCSCatQuery) Is Nothing) Then
                Me.tableTCSCatQuery.InitVars
            End If
        End If
        Me.tableTCSPayeeListQuery = CType(MyBase.Tables("TCSPayeeListQuery"),TCSPayeeListQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTCSPayeeListQuery) Is Nothing) Then
                Me.tableTCSPayeeListQuery.InitVars
            End If
        End If
        Me.tableTDSSalaryList = CType(MyBase.Tables("TDSSalaryList"),TDSSalaryListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTDSSalaryList) Is Nothing) Then
                Me.tableTDSSalaryList.InitVars
            End If
        End If
        Me.tableVATMast = CType(MyBase.Tables("VATMast"),VATMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVATMast) Is Nothing) Then
                Me.tableVATMast.InitVars
            End If
        End If
        Me.tableCSTMast = CType(MyBase.Tables("CSTMast"),CSTMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCSTMast) Is Nothing) Then
                Me.tableCSTMast.InitVars
            End If
        End If
        Me.tableCSTMastQuery = CType(MyBase.Tables("CSTMastQuery"),CSTMastQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCSTMastQuery) Is Nothing) Then
                Me.tableCSTMastQuery.InitVars
            End If
        End If
        Me.tableSTMastQuery = CType(MyBase.Tables("STMastQuery"),STMastQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSTMastQuery) Is Nothing) Then
                Me.tableSTMastQuery.InitVars
            End If
        End If
        Me.tableFBTCatQuery = CType(MyBase.Tables("FBTCatQuery"),FBTCatQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFBTCatQuery) Is Nothing) Then
                Me.tableFBTCatQuery.InitVars
            End If
        End If
        Me.tableFBTListQuery = CType(MyBase.Tables("FBTListQuery"),FBTListQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFBTListQuery) Is Nothing) Then
                Me.tableFBTListQuery.InitVars
            End If
        End If
        Me.tableExciseMastQuery = CType(MyBase.Tables("ExciseMastQuery"),ExciseMastQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExciseMastQuery) Is Nothing) Then
                Me.tableExciseMastQuery.InitVars
            End If
        End If
        Me.tablecompmast = CType(MyBase.Tables("compmast"),compmastDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecompmast) Is Nothing) Then
                Me.tablecompmast.InitVars
            End If
        End If
        Me.tableSTMast = CType(MyBase.Tables("STMast"),STMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSTMast) Is Nothing) Then
                Me.tableSTMast.InitVars
            End If
        End If
        Me.tableLedgerMast = CType(MyBase.Tables("LedgerMast"),LedgerMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLedgerMast) Is Nothing) Then
                Me.tableLedgerMast.InitVars
            End If
        End If
        Me.tableLedgersList = CType(MyBase.Tables("LedgersList"),LedgersListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLedgersList) Is Nothing) Then
                Me.tableLedgersList.InitVars
            End If
        End If
        Me.tableTransDataQuery = CType(MyBase.Tables("TransDataQuery"),TransDataQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransDataQuery) Is Nothing) Then
                Me.tableTransDataQuery.InitVars
            End If
        End If
        Me.tableGodownMast = CType(MyBase.Tables("GodownMast"),GodownMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGodownMast) Is Nothing) Then
                Me.tableGodownMast.InitVars
            End If
        End If
        Me.tableItemMasterQuery = CType(MyBase.Tables("ItemMasterQuery"),ItemMasterQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableItemMasterQuery) Is Nothing) Then
                Me.tableItemMasterQuery.InitVars
            End If
        End If
        Me.tablePurDCMainQuery = CType(MyBase.Tables("PurDCMainQuery"),PurDCMainQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurDCMainQuery) Is Nothing) Then
                Me.tablePurDCMainQuery.InitVars
            End If
        End If
        Me.tablePurOrderMainQuery = CType(MyBase.Tables("PurOrderMainQuery"),PurOrderMainQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePurOrderMainQuery) Is Nothing) Then
                Me.tablePurOrderMainQuery.InitVars
            End If
        End If
        Me.tableSalesDCMainQuery = CType(MyBase.Tables("SalesDCMainQuery"),SalesDCMainQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesDCMainQuery) Is Nothing) Then
                Me.tableSalesDCMainQuery.InitVars
            End If
        End If
        Me.tableSalesOrderMainQuery = CType(MyBase.Tables("SalesOrderMainQuery"),SalesOrderMainQueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesOrderMainQuery) Is Nothing) Then
                Me.tableSalesOrderMainQuery.InitVars
            End If
        End If
        Me.tableEmpMaster = CType(MyBase.Tables("EmpMaster"),EmpMasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmpMaster) Is Nothing) Then
                Me.tableEmpMaster.InitVars
            End If
        End If
        Me.tableLeaveApply = CType(MyBase.Tables("LeaveApply"),LeaveApplyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLeaveApply) Is Nothing) Then
                Me.tableLeaveApply.InitVars
            End If
        End If
        Me.tableLeaveApplySub = CType(MyBase.Tables("LeaveApplySub"),LeaveApplySubDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLeaveApplySub) Is Nothing) Then
                Me.tableLeaveApplySub.InitVars
            End If
        End If
        Me.tableLeaveMaster = CType(MyBase.Tables("LeaveMaster"),LeaveMasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLeaveMaster) Is Nothing) Then
                Me.tableLeaveMaster.InitVars
            End If
        End If
        Me.tableMastPlace = CType(MyBase.Tables("MastPlace"),MastPlaceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMastPlace) Is Nothing) Then
                Me.tableMastPlace.InitVars
            End If
        End If
        Me.tableSalStatement1 = CType(MyBase.Tables("SalStatement1"),SalStatement1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalStatement1) Is Nothing) Then
                Me.tableSalStatement1.InitVars
            End If
        End If
        Me.tableItemMasterMast = CType(MyBase.Tables("ItemMasterMast"),ItemMasterMastDataTable)
        If (initTable = true) Then
            If (Not (Me.tableItemMasterMast) Is Nothing) Then
                Me.tableItemMasterMast.InitVars
            End If
        End If
        Me.tableLedgerMastLedger = CType(MyBase.Tables("LedgerMastLedger"),LedgerMastLedgerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLedgerMastLedger) Is Nothing) Then
                Me.tableLedgerMastLedger.InitVars
            End If
        End If
        Me.relationFK_TDSPayeeList_TDSCat = Me.Relations("FK_TDSPayeeList_TDSCat")
        Me.relationFK_TDSPayeeList_TDSCat2 = Me.Relations("FK_TDSPayeeList_TDSCat2")
        Me.relationFK_TCSPayeeList_TCSCat3 = Me.Relations("FK_TCSPayeeList_TCSCat3")
        Me.relationFK_FBTList_FBTCat3 = Me.Relations("FK_FBTList_FBTCat3")
        Me.relationFK_TransData_compmast = Me.Relations("FK_TransData_compmast")
        Me.relationFK_PartyMast_compmast = Me.Relations("FK_PartyMast_compmast")
        Me.relationFK_PartyMast_compmast1 = Me.Relations("FK_PartyMast_compmast1")
        Me.relationFK_LedgerMast_compmast = Me.Relations("FK_LedgerMast_compmast")
        Me.relationFK_TransData_compmast1 = Me.Relations("FK_TransData_compmast1")
        Me.relationFK_PartyMast_LedgerMast = Me.Relations("FK_PartyMast_LedgerMast")
        Me.relationFK_PartyMast_LedgerMast1 = Me.Relations("FK_PartyMast_LedgerMast1")
        Me.relationFK_ItemMaster_UnitMast1 = Me.Relations("FK_ItemMaster_UnitMast1")
        Me.relationFK_TransData_LedgerMast = Me.Relations("FK_TransData_LedgerMast")
        Me.relationFK_TransData_LedgerMast1 = Me.Relations("FK_TransData_LedgerMast1")
        Me.relationFK_TDSSalaryList_TDSPayeeList1 = Me.Relations("FK_TDSSalaryList_TDSPayeeList1")
        Me.relationFK_TDSSalaryList_TDSPayeeList = Me.Relations("FK_TDSSalaryList_TDSPayeeList")
        Me.relationFK_TDSSalaryList_TDSCat1 = Me.Relations("FK_TDSSalaryList_TDSCat1")
        Me.relationFK_TDSSalaryList_TDSCat = Me.Relations("FK_TDSSalaryList_TDSCat")
        Me.relationFK_TCSPayeeList_TCSCat2 = Me.Relations("FK_TCSPayeeList_TCSCat2")
        Me.relationFK_TCSPayeeList_TCSCat1 = Me.Relations("FK_TCSPayeeList_TCSCat1")
        Me.relationFK_TCSPayeeList_TCSCat = Me.Relations("FK_TCSPayeeList_TCSCat")
        Me.relationFK_TDSPayeeList_TDSCat3 = Me.Relations("FK_TDSPayeeList_TDSCat3")
        Me.relationFK_TDSPayeeList_TDSCat1 = Me.Relations("FK_TDSPayeeList_TDSCat1")
        Me.relationFK_GodownMast_compmast = Me.Relations("FK_GodownMast_compmast")
        Me.relationFK_LeaveApply_EmpMaster = Me.Relations("FK_LeaveApply_EmpMaster")
        Me.relationFK_LeaveApplySub_EmpMaster = Me.Relations("FK_LeaveApplySub_EmpMaster")
        Me.relationFK_LeaveApplySub_LeaveApply = Me.Relations("FK_LeaveApplySub_LeaveApply")
        Me.relationFK_SalStatement1_compmast = Me.Relations("FK_SalStatement1_compmast")
        Me.relationFK_SalStatement1_EmpMaster = Me.Relations("FK_SalStatement1_EmpMaster")
        Me.relationFK_ItemMaster_compmast1 = Me.Relations("FK_ItemMaster_compmast1")
        Me.relationFK_ItemMaster_UnitMast2 = Me.Relations("FK_ItemMaster_UnitMast2")
    End Sub
End Class
