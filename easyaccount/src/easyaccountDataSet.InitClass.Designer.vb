Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "easyaccountDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/easyaccountDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCalendarMast = New CalendarMastDataTable()
        MyBase.Tables.Add(Me.tableCalendarMast)
        Me.tableNarration = New NarrationDataTable()
        MyBase.Tables.Add(Me.tableNarration)
        Me.tableUnitMast = New UnitMastDataTable()
        MyBase.Tables.Add(Me.tableUnitMast)
        Me.tableLedMastQuery = New LedMastQueryDataTable()
        MyBase.Tables.Add(Me.tableLedMastQuery)
        Me.tableTransData = New TransDataDataTable()
        MyBase.Tables.Add(Me.tableTransData)
        Me.tablePartyMastQuery = New PartyMastQueryDataTable()
        MyBase.Tables.Add(Me.tablePartyMastQuery)
        Me.tablePartyMast = New PartyMastDataTable()
        MyBase.Tables.Add(Me.tablePartyMast)
        Me.tableVATMastQuery = New VATMastQueryDataTable()
        MyBase.Tables.Add(Me.tableVATMastQuery)
        Me.tableItemMaster = New ItemMasterDataTable()
        MyBase.Tables.Add(Me.tableItemMaster)
        Me.tableTDSCatQuery = New TDSCatQueryDataTable()
        MyBase.Tables.Add(Me.tableTDSCatQuery)
        Me.tableTDSPayeeList = New TDSPayeeListDataTable()
        MyBase.Tables.Add(Me.tableTDSPayeeList)
        Me.tableTDSPayeeListQuery = New TDSPayeeListQueryDataTable()
        MyBase.Tables.Add(Me.tableTDSPayeeListQuery)
        Me.tableTDSCat = New TDSCatDataTable()
        MyBase.Tables.Add(Me.tableTDSCat)
        Me.tableTCSCat = New TCSCatDataTable()
        MyBase.Tables.Add(Me.tableTCSCat)
        Me.tableTCSPayeeList = New TCSPayeeListDataTable()
        MyBase.Tables.Add(Me.tableTCSPayeeList)
        Me.tableTCSCatQuery = New TCSCatQueryDataTable()
        MyBase.Tables.Add(Me.tableTCSCatQuery)
        Me.tableTCSPayeeListQuery = New TCSPayeeListQueryDataTable()
        MyBase.Tables.Add(Me.tableTCSPayeeListQuery)
        Me.tableTDSSalaryList = New TDSSalaryListDataTable()
        MyBase.Tables.Add(Me.tableTDSSalaryList)
        Me.tableVATMast = New VATMastDataTable()
        MyBase.Tables.Add(Me.tableVATMast)
        Me.tableCSTMast = New CSTMastDataTable()
        MyBase.Tables.Add(Me.tableCSTMast)
        Me.tableCSTMastQuery = New CSTMastQueryDataTable()
        MyBase.Tables.Add(Me.tableCSTMastQuery)
        Me.tableSTMastQuery = New STMastQueryDataTable()
        MyBase.Tables.Add(Me.tableSTMastQuery)
        Me.tableFBTCatQuery = New FBTCatQueryDataTable()
        MyBase.Tables.Add(Me.tableFBTCatQuery)
        Me.tableFBTListQuery = New FBTListQueryDataTable()
        MyBase.Tables.Add(Me.tableFBTListQuery)
        Me.tableExciseMastQuery = New ExciseMastQueryDataTable()
        MyBase.Tables.Add(Me.tableExciseMastQuery)
        Me.tablecompmast = New compmastDataTable()
        MyBase.Tables.Add(Me.tablecompmast)
        Me.tableSTMast = New STMastDataTable()
        MyBase.Tables.Add(Me.tableSTMast)
        Me.tableLedgerMast = New LedgerMastDataTable()
        MyBase.Tables.Add(Me.tableLedgerMast)
        Me.tableLedgersList = New LedgersListDataTable()
        MyBase.Tables.Add(Me.tableLedgersList)
        Me.tableTransDataQuery = New TransDataQueryDataTable()
        MyBase.Tables.Add(Me.tableTransDataQuery)
        Me.tableGodownMast = New GodownMastDataTable()
        MyBase.Tables.Add(Me.tableGodownMast)
        Me.tableItemMasterQuery = New ItemMasterQueryDataTable()
        MyBase.Tables.Add(Me.tableItemMasterQuery)
        Me.tablePurDCMainQuery = New PurDCMainQueryDataTable()
        MyBase.Tables.Add(Me.tablePurDCMainQuery)
        Me.tablePurOrderMainQuery = New PurOrderMainQueryDataTable()
        MyBase.Tables.Add(Me.tablePurOrderMainQuery)
        Me.tableSalesDCMainQuery = New SalesDCMainQueryDataTable()
        MyBase.Tables.Add(Me.tableSalesDCMainQuery)
        Me.tableSalesOrderMainQuery = New SalesOrderMainQueryDataTable()
        MyBase.Tables.Add(Me.tableSalesOrderMainQuery)
        Me.tableEmpMaster = New EmpMasterDataTable()
        MyBase.Tables.Add(Me.tableEmpMaster)
        Me.tableLeaveApply = New LeaveApplyDataTable()
        MyBase.Tables.Add(Me.tableLeaveApply)
        Me.tableLeaveApplySub = New LeaveApplySubDataTable()
        MyBase.Tables.Add(Me.tableLeaveApplySub)
        Me.tableLeaveMaster = New LeaveMasterDataTable()
        MyBase.Tables.Add(Me.tableLeaveMaster)
        Me.tableMastPlace = New MastPlaceDataTable()
        MyBase.Tables.Add(Me.tableMastPlace)
        Me.tableSalStatement1 = New SalStatement1DataTable()
        MyBase.Tables.Add(Me.tableSalStatement1)
        Me.tableItemMasterMast = New ItemMasterMastDataTable()
        MyBase.Tables.Add(Me.tableItemMasterMast)
        Me.tableLedgerMastLedger = New LedgerMastLedgerDataTable()
        MyBase.Tables.Add(Me.tableLedgerMastLedger)
        Me.relationFK_TDSPayeeList_TDSCat = New Global.System.Data.DataRelation("FK_TDSPayeeList_TDSCat", New Global.System.Data.DataColumn() {Me.tableTDSCatQuery.TDSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSPayeeList.TDSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSPayeeList_TDSCat)
        Me.relationFK_TDSPayeeList_TDSCat2 = New Global.System.Data.DataRelation("FK_TDSPayeeList_TDSCat2", New Global.System.Data.DataColumn() {Me.tableTDSCatQuery.TDSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSPayeeListQuery.TDSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSPayeeList_TDSCat2)
        Me.relationFK_TCSPayeeList_TCSCat3 = New Global.System.Data.DataRelation("FK_TCSPayeeList_TCSCat3", New Global.System.Data.DataColumn() {Me.tableTCSCatQuery.TCSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTCSPayeeListQuery.TCSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TCSPayeeList_TCSCat3)
        Me.relationFK_FBTList_FBTCat3 = New Global.System.Data.DataRelation("FK_FBTList_FBTCat3", New Global.System.Data.DataColumn() {Me.tableFBTCatQuery.FBTIDColumn}, New Global.System.Data.DataColumn() {Me.tableFBTListQuery.FBTIDColumn}, False)
        Me.Relations.Add(Me.relationFK_FBTList_FBTCat3)
        Me.relationFK_TransData_compmast = New Global.System.Data.DataRelation("FK_TransData_compmast", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tableTransData.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TransData_compmast)
        Me.relationFK_PartyMast_compmast = New Global.System.Data.DataRelation("FK_PartyMast_compmast", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tablePartyMastQuery.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_PartyMast_compmast)
        Me.relationFK_PartyMast_compmast1 = New Global.System.Data.DataRelation("FK_PartyMast_compmast1", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tablePartyMast.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_PartyMast_compmast1)
        Me.relationFK_LedgerMast_compmast = New Global.System.Data.DataRelation("FK_LedgerMast_compmast", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tableLedgerMast.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_LedgerMast_compmast)
        Me.relationFK_TransData_compmast1 = New Global.System.Data.DataRelation("FK_TransData_compmast1", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tableTransDataQuery.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TransData_compmast1)
        Me.relationFK_PartyMast_LedgerMast = New Global.System.Data.DataRelation("FK_PartyMast_LedgerMast", New Global.System.Data.DataColumn() {Me.tableLedgerMast.LedgerIDColumn}, New Global.System.Data.DataColumn() {Me.tablePartyMastQuery.LedgerIDColumn}, False)
        Me.Relations.Add(Me.relationFK_PartyMast_LedgerMast)
        Me.relationFK_PartyMast_LedgerMast1 = New Global.System.Data.DataRelation("FK_PartyMast_LedgerMast1", New Global.System.Data.DataColumn() {Me.tableLedgerMast.LedgerIDColumn}, New Global.System.Data.DataColumn() {Me.tablePartyMast.LedgerIDColumn}, False)
        Me.Relations.Add(Me.relationFK_PartyMast_LedgerMast1)
        Me.relationFK_ItemMaster_UnitMast1 = New Global.System.Data.DataRelation("FK_ItemMaster_UnitMast1", New Global.System.Data.DataColumn() {Me.tableUnitMast.UnitColumn}, New Global.System.Data.DataColumn() {Me.tableItemMasterQuery.UnitColumn}, False)
        Me.Relations.Add(Me.relationFK_ItemMaster_UnitMast1)
        Me.relationFK_TransData_LedgerMast = New Global.System.Data.DataRelation("FK_TransData_LedgerMast", New Global.System.Data.DataColumn() {Me.tableLedgerMast.LedgerIDColumn}, New Global.System.Data.DataColumn() {Me.tableTransData.LedgerIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TransData_LedgerMast)
        Me.relationFK_TransData_LedgerMast1 = New Global.System.Data.DataRelation("FK_TransData_LedgerMast1", New Global.System.Data.DataColumn() {Me.tableLedgerMast.LedgerIDColumn}, New Global.System.Data.DataColumn() {Me.tableTransDataQuery.LedgerIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TransData_LedgerMast1)
        Me.relationFK_TDSSalaryList_TDSPayeeList1 = New Global.System.Data.DataRelation("FK_TDSSalaryList_TDSPayeeList1", New Global.System.Data.DataColumn() {Me.tableTDSPayeeListQuery.PayeeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSSalaryList.PayeeIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSSalaryList_TDSPayeeList1)
        Me.relationFK_TDSSalaryList_TDSPayeeList = New Global.System.Data.DataRelation("FK_TDSSalaryList_TDSPayeeList", New Global.System.Data.DataColumn() {Me.tableTDSPayeeList.PayeeIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSSalaryList.PayeeIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSSalaryList_TDSPayeeList)
        Me.relationFK_TDSSalaryList_TDSCat1 = New Global.System.Data.DataRelation("FK_TDSSalaryList_TDSCat1", New Global.System.Data.DataColumn() {Me.tableTDSCat.TDSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSSalaryList.TDSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSSalaryList_TDSCat1)
        Me.relationFK_TDSSalaryList_TDSCat = New Global.System.Data.DataRelation("FK_TDSSalaryList_TDSCat", New Global.System.Data.DataColumn() {Me.tableTDSCatQuery.TDSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSSalaryList.TDSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSSalaryList_TDSCat)
        Me.relationFK_TCSPayeeList_TCSCat2 = New Global.System.Data.DataRelation("FK_TCSPayeeList_TCSCat2", New Global.System.Data.DataColumn() {Me.tableTCSCat.TCSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTCSPayeeListQuery.TCSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TCSPayeeList_TCSCat2)
        Me.relationFK_TCSPayeeList_TCSCat1 = New Global.System.Data.DataRelation("FK_TCSPayeeList_TCSCat1", New Global.System.Data.DataColumn() {Me.tableTCSCatQuery.TCSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTCSPayeeList.TCSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TCSPayeeList_TCSCat1)
        Me.relationFK_TCSPayeeList_TCSCat = New Global.System.Data.DataRelation("FK_TCSPayeeList_TCSCat", New Global.System.Data.DataColumn() {Me.tableTCSCat.TCSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTCSPayeeList.TCSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TCSPayeeList_TCSCat)
        Me.relationFK_TDSPayeeList_TDSCat3 = New Global.System.Data.DataRelation("FK_TDSPayeeList_TDSCat3", New Global.System.Data.DataColumn() {Me.tableTDSCat.TDSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSPayeeListQuery.TDSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSPayeeList_TDSCat3)
        Me.relationFK_TDSPayeeList_TDSCat1 = New Global.System.Data.DataRelation("FK_TDSPayeeList_TDSCat1", New Global.System.Data.DataColumn() {Me.tableTDSCat.TDSIDColumn}, New Global.System.Data.DataColumn() {Me.tableTDSPayeeList.TDSIDColumn}, False)
        Me.Relations.Add(Me.relationFK_TDSPayeeList_TDSCat1)
        Me.relationFK_GodownMast_compmast = New Global.System.Data.DataRelation("FK_GodownMast_compmast", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tableGodownMast.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_GodownMast_compmast)
        Me.relationFK_LeaveApply_EmpMaster = New Global.System.Data.DataRelation("FK_LeaveApply_EmpMaster", New Global.System.Data.DataColumn() {Me.tableEmpMaster.EmpIDColumn}, New Global.System.Data.DataColumn() {Me.tableLeaveApply.EmpIDColumn}, False)
        Me.Relations.Add(Me.relationFK_LeaveApply_EmpMaster)
        Me.relationFK_LeaveApplySub_EmpMaster = New Global.System.Data.DataRelation("FK_LeaveApplySub_EmpMaster", New Global.System.Data.DataColumn() {Me.tableEmpMaster.EmpIDColumn}, New Global.System.Data.DataColumn() {Me.tableLeaveApplySub.EmpIDColumn}, False)
        Me.Relations.Add(Me.relationFK_LeaveApplySub_EmpMaster)
        Me.relationFK_LeaveApplySub_LeaveApply = New Global.System.Data.DataRelation("FK_LeaveApplySub_LeaveApply", New Global.System.Data.DataColumn() {Me.tableLeaveApply.LeaveAppLIDColumn}, New Global.System.Data.DataColumn() {Me.tableLeaveApplySub.LeaveAppLIDColumn}, False)
        Me.Relations.Add(Me.relationFK_LeaveApplySub_LeaveApply)
        Me.relationFK_SalStatement1_compmast = New Global.System.Data.DataRelation("FK_SalStatement1_compmast", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tableSalStatement1.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_SalStatement1_compmast)
        Me.relationFK_SalStatement1_EmpMaster = New Global.System.Data.DataRelation("FK_SalStatement1_EmpMaster", New Global.System.Data.DataColumn() {Me.tableEmpMaster.EmpIDColumn}, New Global.System.Data.DataColumn() {Me.tableSalStatement1.EmpIDColumn}, False)
        Me.Relations.Add(Me.relationFK_SalStatement1_EmpMaster)
        Me.relationFK_ItemMaster_compmast1 = New Global.System.Data.DataRelation("FK_ItemMaster_compmast1", New Global.System.Data.DataColumn() {Me.tablecompmast.CompIDColumn}, New Global.System.Data.DataColumn() {Me.tableItemMasterMast.CompIDColumn}, False)
        Me.Relations.Add(Me.relationFK_ItemMaster_compmast1)
        Me.relationFK_ItemMaster_UnitMast2 = New Global.System.Data.DataRelation("FK_ItemMaster_UnitMast2", New Global.System.Data.DataColumn() {Me.tableUnitMast.UnitColumn}, New Global.System.Data.DataColumn() {Me.tableItemMasterMast.UnitColumn}, False)
        Me.Relations.Add(Me.relationFK_ItemMaster_UnitMast2)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCalendarMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNarration() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUnitMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLedMastQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePartyMastQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePartyMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeVATMastQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeItemMaster() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTDSCatQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTDSPayeeList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTDSPayeeListQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTDSCat() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTCSCat() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTCSPayeeList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTCSCatQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTCSPayeeListQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTDSSalaryList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeVATMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCSTMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCSTMastQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSTMastQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFBTCatQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFBTListQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeExciseMastQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecompmast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSTMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLedgerMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLedgersList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransDataQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGodownMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeItemMasterQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurDCMainQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePurOrderMainQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesDCMainQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesOrderMainQuery() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEmpMaster() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLeaveApply() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLeaveApplySub() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLeaveMaster() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMastPlace() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalStatement1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeItemMasterMast() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLedgerMastLedger() As Boolean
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
        Dim ds As easyaccountDataSet = New easyaccountDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
End Class
