Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LedgerMastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event LedgerMastRowChanging As LedgerMastRowChangeEventHandler
        
        Public Event LedgerMastRowChanged As LedgerMastRowChangeEventHandler
        
        Public Event LedgerMastRowDeleting As LedgerMastRowChangeEventHandler
        
        Public Event LedgerMastRowDeleted As LedgerMastRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTSectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTSection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsDepriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDepri
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IstDepriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIstDepri
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IIndDepriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIIndDepri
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As LedgerMastRow
            Get
                Return CType(Me.Rows(index),LedgerMastRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLedgerMastRow(ByVal row As LedgerMastRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLedgerMastRow( _
                    ByVal LedgerName As String,  _
                    ByVal GroupID As Integer,  _
                    ByVal parentcompmastRowByFK_LedgerMast_compmast As compmastRow,  _
                    ByVal Reserved As Boolean,  _
                    ByVal Active As Boolean,  _
                    ByVal LedgerType As String,  _
                    ByVal IsDutyTax As Boolean,  _
                    ByVal DutyTaxType As String,  _
                    ByVal DTName As String,  _
                    ByVal DTTax As Decimal,  _
                    ByVal CalcMethod As String,  _
                    ByVal DTIgnoreTDS As Boolean,  _
                    ByVal DutyTaxID As Integer,  _
                    ByVal DTIsSalesTax As Boolean,  _
                    ByVal IsVat As Boolean,  _
                    ByVal VATClass As String,  _
                    ByVal VATPer As Decimal,  _
                    ByVal VATID As Integer,  _
                    ByVal IsSVAT As Boolean,  _
                    ByVal IsST As Boolean,  _
                    ByVal STCat As String,  _
                    ByVal STID As Integer,  _
                    ByVal IsTCS As Boolean,  _
                    ByVal IsTDS As Boolean,  _
                    ByVal TDSDedColType As String,  _
                    ByVal TDSIsLower As Boolean,  _
                    ByVal TDSSection As String,  _
                    ByVal TDSLowerRate As Decimal,  _
                    ByVal TDSIgnoreLimit As Boolean,  _
                    ByVal IsExcise As Boolean,  _
                    ByVal ExReg As String,  _
                    ByVal ExRange As String,  _
                    ByVal ExDiv As String,  _
                    ByVal ExComm As String,  _
                    ByVal ExPurchase As String,  _
                    ByVal IsFBT As Boolean,  _
                    ByVal FBTCat As String,  _
                    ByVal FBTSection As String,  _
                    ByVal FBTID As Integer,  _
                    ByVal IsDepri As Boolean,  _
                    ByVal IstDepri As Decimal,  _
                    ByVal IIndDepri As Decimal) As LedgerMastRow
            Dim rowLedgerMastRow As LedgerMastRow = CType(Me.NewRow,LedgerMastRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LedgerName, GroupID, parentcompmastRowByFK_LedgerMast_compmast(0), Reserved, Active, LedgerType, IsDutyTax, DutyTaxType, DTName, DTTax, CalcMethod, DTIgnoreTDS, DutyTaxID, DTIsSalesTax, IsVat, VATClass, VATPer, VATID, IsSVAT, IsST, STCat, STID, IsTCS, IsTDS, TDSDedColType, TDSIsLower, TDSSection, TDSLowerRate, TDSIgnoreLimit, IsExcise, ExReg, ExRange, ExDiv, ExComm, ExPurchase, IsFBT, FBTCat, FBTSection, FBTID, IsDepri, IstDepri, IIndDepri}
            rowLedgerMastRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLedgerMastRow)
            Return rowLedgerMastRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByLedgerID(ByVal LedgerID As Integer) As LedgerMastRow
            Return CType(Me.Rows.Find(New Object() {LedgerID}),LedgerMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LedgerMastDataTable = CType(MyBase.Clone,LedgerMastDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LedgerMastDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLedgerID = MyBase.Columns("LedgerID")
            Me.columnLedgerName = MyBase.Columns("LedgerName")
            Me.columnGroupID = MyBase.Columns("GroupID")
            Me.columnCompID = MyBase.Columns("CompID")
            Me.columnReserved = MyBase.Columns("Reserved")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnLedgerType = MyBase.Columns("LedgerType")
            Me.columnIsDutyTax = MyBase.Columns("IsDutyTax")
            Me.columnDutyTaxType = MyBase.Columns("DutyTaxType")
            Me.columnDTName = MyBase.Columns("DTName")
            Me.columnDTTax = MyBase.Columns("DTTax")
            Me.columnCalcMethod = MyBase.Columns("CalcMethod")
            Me.columnDTIgnoreTDS = MyBase.Columns("DTIgnoreTDS")
            Me.columnDutyTaxID = MyBase.Columns("DutyTaxID")
            Me.columnDTIsSalesTax = MyBase.Columns("DTIsSalesTax")
            Me.columnIsVat = MyBase.Columns("IsVat")
            Me.columnVATClass = MyBase.Columns("VATClass")
            Me.columnVATPer = MyBase.Columns("VATPer")
            Me.columnVATID = MyBase.Columns("VATID")
            Me.columnIsSVAT = MyBase.Columns("IsSVAT")
            Me.columnIsST = MyBase.Columns("IsST")
            Me.columnSTCat = MyBase.Columns("STCat")
            Me.columnSTID = MyBase.Columns("STID")
            Me.columnIsTCS = MyBase.Columns("IsTCS")
            Me.columnIsTDS = MyBase.Columns("IsTDS")
            Me.columnTDSDedColType = MyBase.Columns("TDSDedColType")
            Me.columnTDSIsLower = MyBase.Columns("TDSIsLower")
            Me.columnTDSSection = MyBase.Columns("TDSSection")
            Me.columnTDSLowerRate = MyBase.Columns("TDSLowerRate")
            Me.columnTDSIgnoreLimit = MyBase.Columns("TDSIgnoreLimit")
            Me.columnIsExcise = MyBase.Columns("IsExcise")
            Me.columnExReg = MyBase.Columns("ExReg")
            Me.columnExRange = MyBase.Columns("ExRange")
            Me.columnExDiv = MyBase.Columns("ExDiv")
            Me.columnExComm = MyBase.Columns("ExComm")
            Me.columnExPurchase = MyBase.Columns("ExPurchase")
            Me.columnIsFBT = MyBase.Columns("IsFBT")
            Me.columnFBTCat = MyBase.Columns("FBTCat")
            Me.columnFBTSection = MyBase.Columns("FBTSection")
            Me.columnFBTID = MyBase.Columns("FBTID")
            Me.columnIsDepri = MyBase.Columns("IsDepri")
            Me.columnIstDepri = MyBase.Columns("IstDepri")
            Me.columnIIndDepri = MyBase.Columns("IIndDepri")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLedgerID = New Global.System.Data.DataColumn("LedgerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerID)
            Me.columnLedgerName = New Global.System.Data.DataColumn("LedgerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerName)
            Me.columnGroupID = New Global.System.Data.DataColumn("GroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupID)
            Me.columnCompID = New Global.System.Data.DataColumn("CompID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompID)
            Me.columnReserved = New Global.System.Data.DataColumn("Reserved", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReserved)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnLedgerType = New Global.System.Data.DataColumn("LedgerType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerType)
            Me.columnIsDutyTax = New Global.System.Data.DataColumn("IsDutyTax", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDutyTax)
            Me.columnDutyTaxType = New Global.System.Data.DataColumn("DutyTaxType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDutyTaxType)
            Me.columnDTName = New Global.System.Data.DataColumn("DTName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTName)
            Me.columnDTTax = New Global.System.Data.DataColumn("DTTax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTTax)
            Me.columnCalcMethod = New Global.System.Data.DataColumn("CalcMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcMethod)
            Me.columnDTIgnoreTDS = New Global.System.Data.DataColumn("DTIgnoreTDS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTIgnoreTDS)
            Me.columnDutyTaxID = New Global.System.Data.DataColumn("DutyTaxID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDutyTaxID)
            Me.columnDTIsSalesTax = New Global.System.Data.DataColumn("DTIsSalesTax", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTIsSalesTax)
            Me.columnIsVat = New Global.System.Data.DataColumn("IsVat", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsVat)
            Me.columnVATClass = New Global.System.Data.DataColumn("VATClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATClass)
            Me.columnVATPer = New Global.System.Data.DataColumn("VATPer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATPer)
            Me.columnVATID = New Global.System.Data.DataColumn("VATID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATID)
            Me.columnIsSVAT = New Global.System.Data.DataColumn("IsSVAT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSVAT)
            Me.columnIsST = New Global.System.Data.DataColumn("IsST", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsST)
            Me.columnSTCat = New Global.System.Data.DataColumn("STCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTCat)
            Me.columnSTID = New Global.System.Data.DataColumn("STID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTID)
            Me.columnIsTCS = New Global.System.Data.DataColumn("IsTCS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsTCS)
            Me.columnIsTDS = New Global.System.Data.DataColumn("IsTDS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsTDS)
            Me.columnTDSDedColType = New Global.System.Data.DataColumn("TDSDedColType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSDedColType)
            Me.columnTDSIsLower = New Global.System.Data.DataColumn("TDSIsLower", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSIsLower)
            Me.columnTDSSection = New Global.System.Data.DataColumn("TDSSection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSSection)
            Me.columnTDSLowerRate = New Global.System.Data.DataColumn("TDSLowerRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSLowerRate)
            Me.columnTDSIgnoreLimit = New Global.System.Data.DataColumn("TDSIgnoreLimit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSIgnoreLimit)
            Me.columnIsExcise = New Global.System.Data.DataColumn("IsExcise", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsExcise)
            Me.columnExReg = New Global.System.Data.DataColumn("ExReg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExReg)
            Me.columnExRange = New Global.System.Data.DataColumn("ExRange", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExRange)
            Me.columnExDiv = New Global.System.Data.DataColumn("ExDiv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExDiv)
            Me.columnExComm = New Global.System.Data.DataColumn("ExComm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExComm)
            Me.columnExPurchase = New Global.System.Data.DataColumn("ExPurchase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExPurchase)
            Me.columnIsFBT = New Global.System.Data.DataColumn("IsFBT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsFBT)
            Me.columnFBTCat = New Global.System.Data.DataColumn("FBTCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTCat)
            Me.columnFBTSection = New Global.System.Data.DataColumn("FBTSection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTSection)
            Me.columnFBTID = New Global.System.Data.DataColumn("FBTID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTID)
            Me.columnIsDepri = New Global.System.Data.DataColumn("IsDepri", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDepri)
            Me.columnIstDepri = New Global.System.Data.DataColumn("IstDepri", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIstDepri)
            Me.columnIIndDepri = New Global.System.Data.DataColumn("IIndDepri", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIIndDepri)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnLedgerID}, true))
            Me.columnLedgerID.AutoIncrement = true
            Me.columnLedgerID.AllowDBNull = false
            Me.columnLedgerID.ReadOnly = true
            Me.columnLedgerID.Unique = true
            Me.columnLedgerName.AllowDBNull = false
            Me.columnLedgerName.MaxLength = 250
            Me.columnGroupID.AllowDBNull = false
            Me.columnCompID.AllowDBNull = false
            Me.columnReserved.AllowDBNull = false
            Me.columnActive.AllowDBNull = false
            Me.columnLedgerType.MaxLength = 250
            Me.columnIsDutyTax.AllowDBNull = false
            Me.columnDutyTaxType.MaxLength = 50
            Me.columnDTName.MaxLength = 250
            Me.columnDTTax.AllowDBNull = false
            Me.columnCalcMethod.MaxLength = 50
            Me.columnDTIgnoreTDS.AllowDBNull = false
            Me.columnDutyTaxID.AllowDBNull = false
            Me.columnIsVat.AllowDBNull = false
            Me.columnVATClass.MaxLength = 250
            Me.columnVATPer.AllowDBNull = false
            Me.columnVATID.AllowDBNull = false
            Me.columnIsSVAT.AllowDBNull = false
            Me.columnIsST.AllowDBNull = false
            Me.columnSTCat.MaxLength = 250
            Me.columnSTID.AllowDBNull = false
            Me.columnIsTCS.AllowDBNull = false
            Me.columnIsTDS.AllowDBNull = false
            Me.columnTDSDedColType.MaxLength = 50
            Me.columnTDSIsLower.AllowDBNull = false
            Me.columnTDSSection.MaxLength = 10
            Me.columnTDSIgnoreLimit.AllowDBNull = false
            Me.columnIsExcise.AllowDBNull = false
            Me.columnExReg.MaxLength = 250
            Me.columnExRange.MaxLength = 250
            Me.columnExDiv.MaxLength = 250
            Me.columnExComm.MaxLength = 250
            Me.columnExPurchase.MaxLength = 50
            Me.columnIsFBT.AllowDBNull = false
            Me.columnFBTCat.MaxLength = 250
            Me.columnFBTSection.MaxLength = 50
            Me.columnFBTID.AllowDBNull = false
            Me.columnIsDepri.AllowDBNull = false
            Me.columnIstDepri.AllowDBNull = false
            Me.columnIIndDepri.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLedgerMastRow() As LedgerMastRow
            Return CType(Me.NewRow,LedgerMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LedgerMastRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LedgerMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LedgerMastRowChangedEvent) Is Nothing) Then
                RaiseEvent LedgerMastRowChanged(Me, New LedgerMastRowChangeEvent(CType(e.Row,LedgerMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LedgerMastRowChangingEvent) Is Nothing) Then
                RaiseEvent LedgerMastRowChanging(Me, New LedgerMastRowChangeEvent(CType(e.Row,LedgerMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LedgerMastRowDeletedEvent) Is Nothing) Then
                RaiseEvent LedgerMastRowDeleted(Me, New LedgerMastRowChangeEvent(CType(e.Row,LedgerMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LedgerMastRowDeletingEvent) Is Nothing) Then
                RaiseEvent LedgerMastRowDeleting(Me, New LedgerMastRowChangeEvent(CType(e.Row,LedgerMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLedgerMastRow(ByVal row As LedgerMastRow)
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
            attribute2.FixedValue = "LedgerMastDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class LedgersListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLedgerName As Global.System.Data.DataColumn
        
        Private columnSubGroup As Global.System.Data.DataColumn
        
        Private columnPrimaryGrp As Global.System.Data.DataColumn
        
        Private columnSubPrimary As Global.System.Data.DataColumn
        
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnOpBalance As Global.System.Data.DataColumn
        
        Private columnDrCr As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnLedgerID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LedgersList"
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
        Public ReadOnly Property LedgerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrimaryGrpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryGrp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubPrimaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubPrimary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OpBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DrCrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDrCr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LedgerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As LedgersListRow
            Get
                Return CType(Me.Rows(index),LedgersListRow)
            End Get
        End Property
        
        Public Event LedgersListRowChanging As LedgersListRowChangeEventHandler
        
        Public Event LedgersListRowChanged As LedgersListRowChangeEventHandler
        
    End Class
    
End Class
