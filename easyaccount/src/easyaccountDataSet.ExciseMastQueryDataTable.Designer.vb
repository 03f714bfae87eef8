Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FBTListQueryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FBTListQueryRowChangingEvent) Is Nothing) Then
                RaiseEvent FBTListQueryRowChanging(Me, New FBTListQueryRowChangeEvent(CType(e.Row,FBTListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FBTListQueryRowDeletedEvent) Is Nothing) Then
                RaiseEvent FBTListQueryRowDeleted(Me, New FBTListQueryRowChangeEvent(CType(e.Row,FBTListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FBTListQueryRowDeletingEvent) Is Nothing) Then
                RaiseEvent FBTListQueryRowDeleting(Me, New FBTListQueryRowChangeEvent(CType(e.Row,FBTListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFBTListQueryRow(ByVal row As FBTListQueryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As easyaccountDataSet = New easyaccountDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FBTListQueryDataTable"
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
    Public Class ExciseMastQueryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnExciseID As Global.System.Data.DataColumn
        
        Private columnExciseDuty As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnCalcMethod As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ExciseMastQuery"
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
        Public ReadOnly Property ExciseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExciseID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExciseDutyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExciseDuty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CalcMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ExciseMastQueryRow
            Get
                Return CType(Me.Rows(index),ExciseMastQueryRow)
            End Get
        End Property
        
        Public Event ExciseMastQueryRowChanging As ExciseMastQueryRowChangeEventHandler
        
        Public Event ExciseMastQueryRowChanged As ExciseMastQueryRowChangeEventHandler
        
        Public Event ExciseMastQueryRowDeleting As ExciseMastQueryRowChangeEventHandler
        
        Public Event ExciseMastQueryRowDeleted As ExciseMastQueryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddExciseMastQueryRow(ByVal row As ExciseMastQueryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddExciseMastQueryRow(ByVal ExciseDuty As String, ByVal Tax As Decimal, ByVal CalcMethod As String, ByVal Active As Boolean) As ExciseMastQueryRow
            Dim rowExciseMastQueryRow As ExciseMastQueryRow = CType(Me.NewRow,ExciseMastQueryRow)
            rowExciseMastQueryRow.ItemArray = New Object() {Nothing, ExciseDuty, Tax, CalcMethod, Active}
            Me.Rows.Add(rowExciseMastQueryRow)
            Return rowExciseMastQueryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByExciseID(ByVal ExciseID As Integer) As ExciseMastQueryRow
            Return CType(Me.Rows.Find(New Object() {ExciseID}),ExciseMastQueryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ExciseMastQueryDataTable = CType(MyBase.Clone,ExciseMastQueryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ExciseMastQueryDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnExciseID = MyBase.Columns("ExciseID")
            Me.columnExciseDuty = MyBase.Columns("ExciseDuty")
            Me.columnTax = MyBase.Columns("Tax")
            Me.columnCalcMethod = MyBase.Columns("CalcMethod")
            Me.columnActive = MyBase.Columns("Active")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnExciseID = New Global.System.Data.DataColumn("ExciseID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExciseID)
            Me.columnExciseDuty = New Global.System.Data.DataColumn("ExciseDuty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExciseDuty)
            Me.columnTax = New Global.System.Data.DataColumn("Tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax)
            Me.columnCalcMethod = New Global.System.Data.DataColumn("CalcMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcMethod)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnExciseID}, true))
            Me.columnExciseID.AutoIncrement = true
            Me.columnExciseID.AllowDBNull = false
            Me.columnExciseID.ReadOnly = true
            Me.columnExciseID.Unique = true
            Me.columnExciseDuty.AllowDBNull = false
            Me.columnExciseDuty.MaxLength = 250
            Me.columnTax.AllowDBNull = false
            Me.columnCalcMethod.AllowDBNull = false
            Me.columnCalcMethod.MaxLength = 50
            Me.columnActive.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewExciseMastQueryRow() As ExciseMastQueryRow
            Return CType(Me.NewRow,ExciseMastQueryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ExciseMastQueryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ExciseMastQueryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ExciseMastQueryRowChangedEvent) Is Nothing) Then
                RaiseEvent ExciseMastQueryRowChanged(Me, New ExciseMastQueryRowChangeEvent(CType(e.Row,ExciseMastQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ExciseMastQueryRowChangingEvent) Is Nothing) Then
                RaiseEvent ExciseMastQueryRowChanging(Me, New ExciseMastQueryRowChangeEvent(CType(e.Row,ExciseMastQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ExciseMastQueryRowDeletedEvent) Is Nothing) Then
                RaiseEvent ExciseMastQueryRowDeleted(Me, New ExciseMastQueryRowChangeEvent(CType(e.Row,ExciseMastQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ExciseMastQueryRowDeletingEvent) Is Nothing) Then
                RaiseEvent ExciseMastQueryRowDeleting(Me, New ExciseMastQueryRowChangeEvent(CType(e.Row,ExciseMastQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveExciseMastQueryRow(ByVal row As ExciseMastQueryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As easyaccountDataSet = New easyaccountDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ExciseMastQueryDataTable"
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
    Partial Public Class compmastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCompID As Global.System.Data.DataColumn
        
        Private columncompname As Global.System.Data.DataColumn
        
        Private columnstreet As Global.System.Data.DataColumn
        
        Private columnarea As Global.System.Data.DataColumn
        
        Private columnplace As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnpincode As Global.System.Data.DataColumn
        
        Private columnphone As Global.System.Data.DataColumn
        
        Private columnmobile As Global.System.Data.DataColumn
        
        Private columnweb As Global.System.Data.DataColumn
        
        Private columnfax As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnFinYearFrom As Global.System.Data.DataColumn
        
        Private columnFinYearTo As Global.System.Data.DataColumn
        
        Private columnBooksBeginFrom As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnSecurity As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnLastEntryDate As Global.System.Data.DataColumn
        
        Private columnFromYear As Global.System.Data.DataColumn
        
        Private columnToYear As Global.System.Data.DataColumn
        
        Private columnCurYear As Global.System.Data.DataColumn
        
        Private columnCurCulInfo As Global.System.Data.DataColumn
        
        Private columnCompType As Global.System.Data.DataColumn
        
        Private columnIntegAccWithInv As Global.System.Data.DataColumn
        
        Private columnCurrencyName As Global.System.Data.DataColumn
        
        Private columnCurrencySymbol As Global.System.Data.DataColumn
        
        Private columnDecSymbol As Global.System.Data.DataColumn
        
        Private columnDigitFormat As Global.System.Data.DataColumn
        
        Private columnNoOfDec As Global.System.Data.DataColumn
        
        Private columnInExOrPL As Global.System.Data.DataColumn
        
        Private columnUseDrCr As Global.System.Data.DataColumn
        
        Private columnPurAlert As Global.System.Data.DataColumn
        
        Private columnPrintCashBillImm As Global.System.Data.DataColumn
        
        Private columnMaterialSepSlNo As Global.System.Data.DataColumn
        
        Private columnDealerOpt As Global.System.Data.DataColumn
        
        Private columnMultiGodown As Global.System.Data.DataColumn
        
        Private columnMultiPrice As Global.System.Data.DataColumn
        
        Private columnDeductRawKit As Global.System.Data.DataColumn
        
        Private columnCashBillSepSlNo As Global.System.Data.DataColumn
        
        Private columnUseRemarks As Global.System.Data.DataColumn
        
        Private columnNegStock As Global.System.Data.DataColumn
        
        Private columnMaintainBatch As Global.System.Data.DataColumn
        
        Private columnUsePOStoCash As Global.System.Data.DataColumn
        
        Private columnUpdateSalesPrice As Global.System.Data.DataColumn
        
        Private columnUpdatePurPrice As Global.System.Data.DataColumn
        
        Private columnShowLastPrice As Global.System.Data.DataColumn
        
        Private columnBillNoPrefix As Global.System.Data.DataColumn
        
        Private columnEnableVat As Global.System.Data.DataColumn
        
        Private columnAdjustOutCSTinVAT As Global.System.Data.DataColumn
        
        Private columnVATCountry As Global.System.Data.DataColumn
        
        Private columnVATState As Global.System.Data.DataColumn
        
        Private columnTIN As Global.System.Data.DataColumn
        
        Private columnCST As Global.System.Data.DataColumn
        
        Private columnEnableST As Global.System.Data.DataColumn
        
        Private columnSTRegNo As Global.System.Data.DataColumn
        
        Private columnSTDateofReg As Global.System.Data.DataColumn
        
        Private columnSTAssesseCode As Global.System.Data.DataColumn
        
        Private columnSTProvidedSTName As Global.System.Data.DataColumn
        
        Private columnSTServiceTax As Global.System.Data.DataColumn
        
        Private columnSTEduCess As Global.System.Data.DataColumn
        
        Private columnSTSheCess As Global.System.Data.DataColumn
        
        Private columnSTEnableEduCess As Global.System.Data.DataColumn
        
        Private columnSTEnableSheCess As Global.System.Data.DataColumn
        
        Private columnSTDivisionCode As Global.System.Data.DataColumn
        
        Private columnSTDivisionName As Global.System.Data.DataColumn
        
        Private columnSTRangeCode As Global.System.Data.DataColumn
        
        Private columnSTRangeName As Global.System.Data.DataColumn
        
        Private columnSTCommCode As Global.System.Data.DataColumn
        
        Private columnSTCommName As Global.System.Data.DataColumn
        
        Private columnSTBankCode As Global.System.Data.DataColumn
        
        Private columnSTBankName As Global.System.Data.DataColumn
        
        Private columnSTBankAdd As Global.System.Data.DataColumn
        
        Private columnEnableTDS As Global.System.Data.DataColumn
        
        Private columnTDSSurchargeEnable As Global.System.Data.DataColumn
        
        Private columnTDSEduCessEnable As Global.System.Data.DataColumn
        
        Private columnTDSSheCessEnable As Global.System.Data.DataColumn
        
        Private columnTDSTaxAssessNo As Global.System.Data.DataColumn
        
        Private columnTDSITCircle As Global.System.Data.DataColumn
        
        Private columnTDSDeductorType As Global.System.Data.DataColumn
        
        Private columnTDSResPersonName As Global.System.Data.DataColumn
        
        Private columnTDSDesignation As Global.System.Data.DataColumn
        
        Private columnTDSStreet As Global.System.Data.DataColumn
        
        Private columnTDSArea As Global.System.Data.DataColumn
        
        Private columnTDSPlace As Global.System.Data.DataColumn
        
        Private columnTDSPincode As Global.System.Data.DataColumn
        
        Private columnTDSCountry As Global.System.Data.DataColumn
        
        Private columnTDSState As Global.System.Data.DataColumn
        
        Private columnEnableTCS As Global.System.Data.DataColumn
        
        Private columnTCSSurchargeEnable As Global.System.Data.DataColumn
        
        Private columnTCSEduCessEnable As Global.System.Data.DataColumn
        
        Private columnTCSSheCessEnable As Global.System.Data.DataColumn
        
        Private columnTCSTaxAssessNo As Global.System.Data.DataColumn
        
        Private columnTCSITCircle As Global.System.Data.DataColumn
        
        Private columnTCSDeductorType As Global.System.Data.DataColumn
        
        Private columnTCSResPersonName As Global.System.Data.DataColumn
        
        Private columnTCSDesignation As Global.System.Data.DataColumn
        
        Private columnTCSStreet As Global.System.Data.DataColumn
        
        Private columnTCSArea As Global.System.Data.DataColumn
        
        Private columnTCSPlace As Global.System.Data.DataColumn
        
        Private columnTCSPincode As Global.System.Data.DataColumn
        
        Private columnTCSCountry As Global.System.Data.DataColumn
        
        Private columnTCSState As Global.System.Data.DataColumn
        
        Private columnEnableExcise As Global.System.Data.DataColumn
        
        Private columnExPanRegNo As Global.System.Data.DataColumn
        
        Private columnExComm As Global.System.Data.DataColumn
        
        Private columnExReport As Global.System.Data.DataColumn
        
        Private columnExSurchargeEnable As Global.System.Data.DataColumn
        
        Private columnExEduCessEnable As Global.System.Data.DataColumn
        
        Private columnExSheCessEnable As Global.System.Data.DataColumn
        
        Private columnExRangeCode As Global.System.Data.DataColumn
        
        Private columnExRangeName As Global.System.Data.DataColumn
        
        Private columnExRangeAddress As Global.System.Data.DataColumn
        
        Private columnExDivCode As Global.System.Data.DataColumn
        
        Private columnExDivName As Global.System.Data.DataColumn
        
        Private columnExDivAddress As Global.System.Data.DataColumn
        
        Private columnEnableFBT As Global.System.Data.DataColumn
        
        Private columnFBTAssesseCat As Global.System.Data.DataColumn
        
        Private columnFBTAssesseType As Global.System.Data.DataColumn
        
        Private columnFBTClause As Global.System.Data.DataColumn
        
        Private columnFBTTax As Global.System.Data.DataColumn
        
        Private columnFBTSurchargeEnable As Global.System.Data.DataColumn
        
        Private columnFBTEduCessEnable As Global.System.Data.DataColumn
        
        Private columnFBTSheCessEnable As Global.System.Data.DataColumn
        
        Private columnEnableBCTT As Global.System.Data.DataColumn
        
        Private columnSTAbatement As Global.System.Data.DataColumn
        
        Private columnIsSample As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "compmast"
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
        Public ReadOnly Property CompIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property compnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property streetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property areaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnarea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property placeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pincodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpincode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property phoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property webColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FinYearFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinYearFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FinYearToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinYearTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BooksBeginFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBooksBeginFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecurityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurity
            End Get
        End Property
        
    End Class
    
End Class
