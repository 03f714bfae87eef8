Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.compmastRowChangingEvent) Is Nothing) Then
                RaiseEvent compmastRowChanging(Me, New compmastRowChangeEvent(CType(e.Row,compmastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.compmastRowDeletedEvent) Is Nothing) Then
                RaiseEvent compmastRowDeleted(Me, New compmastRowChangeEvent(CType(e.Row,compmastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.compmastRowDeletingEvent) Is Nothing) Then
                RaiseEvent compmastRowDeleting(Me, New compmastRowChangeEvent(CType(e.Row,compmastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovecompmastRow(ByVal row As compmastRow)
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
            attribute2.FixedValue = "compmastDataTable"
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
    Public Class STMastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSTID As Global.System.Data.DataColumn
        
        Private columnSTCode As Global.System.Data.DataColumn
        
        Private columnSTName As Global.System.Data.DataColumn
        
        Private columnTaxAcNo As Global.System.Data.DataColumn
        
        Private columnFineIntAcNo As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnCess As Global.System.Data.DataColumn
        
        Private columnSHECess As Global.System.Data.DataColumn
        
        Private columnAbatement As Global.System.Data.DataColumn
        
        Private columnNotificationNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "STMast"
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
        Public ReadOnly Property STIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxAcNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxAcNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FineIntAcNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFineIntAcNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SHECessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHECess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AbatementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbatement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotificationNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotificationNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As STMastRow
            Get
                Return CType(Me.Rows(index),STMastRow)
            End Get
        End Property
        
        Public Event STMastRowChanging As STMastRowChangeEventHandler
        
        Public Event STMastRowChanged As STMastRowChangeEventHandler
        
        Public Event STMastRowDeleting As STMastRowChangeEventHandler
        
        Public Event STMastRowDeleted As STMastRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSTMastRow(ByVal row As STMastRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSTMastRow( _
                    ByVal STCode As String,  _
                    ByVal STName As String,  _
                    ByVal TaxAcNo As String,  _
                    ByVal FineIntAcNo As String,  _
                    ByVal Tax As Decimal,  _
                    ByVal Cess As Decimal,  _
                    ByVal SHECess As Decimal,  _
                    ByVal Abatement As Decimal,  _
                    ByVal NotificationNo As String) As STMastRow
            Dim rowSTMastRow As STMastRow = CType(Me.NewRow,STMastRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, STCode, STName, TaxAcNo, FineIntAcNo, Tax, Cess, SHECess, Abatement, NotificationNo}
            rowSTMastRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSTMastRow)
            Return rowSTMastRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySTID(ByVal STID As Integer) As STMastRow
            Return CType(Me.Rows.Find(New Object() {STID}),STMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STMastDataTable = CType(MyBase.Clone,STMastDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STMastDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTID = MyBase.Columns("STID")
            Me.columnSTCode = MyBase.Columns("STCode")
            Me.columnSTName = MyBase.Columns("STName")
            Me.columnTaxAcNo = MyBase.Columns("TaxAcNo")
            Me.columnFineIntAcNo = MyBase.Columns("FineIntAcNo")
            Me.columnTax = MyBase.Columns("Tax")
            Me.columnCess = MyBase.Columns("Cess")
            Me.columnSHECess = MyBase.Columns("SHECess")
            Me.columnAbatement = MyBase.Columns("Abatement")
            Me.columnNotificationNo = MyBase.Columns("NotificationNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTID = New Global.System.Data.DataColumn("STID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTID)
            Me.columnSTCode = New Global.System.Data.DataColumn("STCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTCode)
            Me.columnSTName = New Global.System.Data.DataColumn("STName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTName)
            Me.columnTaxAcNo = New Global.System.Data.DataColumn("TaxAcNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxAcNo)
            Me.columnFineIntAcNo = New Global.System.Data.DataColumn("FineIntAcNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFineIntAcNo)
            Me.columnTax = New Global.System.Data.DataColumn("Tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax)
            Me.columnCess = New Global.System.Data.DataColumn("Cess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCess)
            Me.columnSHECess = New Global.System.Data.DataColumn("SHECess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHECess)
            Me.columnAbatement = New Global.System.Data.DataColumn("Abatement", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbatement)
            Me.columnNotificationNo = New Global.System.Data.DataColumn("NotificationNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotificationNo)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSTID}, true))
            Me.columnSTID.AutoIncrement = true
            Me.columnSTID.AllowDBNull = false
            Me.columnSTID.ReadOnly = true
            Me.columnSTID.Unique = true
            Me.columnSTCode.MaxLength = 10
            Me.columnSTName.AllowDBNull = false
            Me.columnSTName.MaxLength = 250
            Me.columnTaxAcNo.MaxLength = 10
            Me.columnFineIntAcNo.MaxLength = 10
            Me.columnTax.AllowDBNull = false
            Me.columnCess.AllowDBNull = false
            Me.columnSHECess.AllowDBNull = false
            Me.columnNotificationNo.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSTMastRow() As STMastRow
            Return CType(Me.NewRow,STMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STMastRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.STMastRowChangedEvent) Is Nothing) Then
                RaiseEvent STMastRowChanged(Me, New STMastRowChangeEvent(CType(e.Row,STMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.STMastRowChangingEvent) Is Nothing) Then
                RaiseEvent STMastRowChanging(Me, New STMastRowChangeEvent(CType(e.Row,STMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.STMastRowDeletedEvent) Is Nothing) Then
                RaiseEvent STMastRowDeleted(Me, New STMastRowChangeEvent(CType(e.Row,STMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.STMastRowDeletingEvent) Is Nothing) Then
                RaiseEvent STMastRowDeleting(Me, New STMastRowChangeEvent(CType(e.Row,STMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSTMastRow(ByVal row As STMastRow)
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
            attribute2.FixedValue = "STMastDataTable"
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
    Partial Public Class LedgerMastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLedgerID As Global.System.Data.DataColumn
        
        Private columnLedgerName As Global.System.Data.DataColumn
        
        Private columnGroupID As Global.System.Data.DataColumn
        
        Private columnCompID As Global.System.Data.DataColumn
        
        Private columnReserved As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnLedgerType As Global.System.Data.DataColumn
        
        Private columnIsDutyTax As Global.System.Data.DataColumn
        
        Private columnDutyTaxType As Global.System.Data.DataColumn
        
        Private columnDTName As Global.System.Data.DataColumn
        
        Private columnDTTax As Global.System.Data.DataColumn
        
        Private columnCalcMethod As Global.System.Data.DataColumn
        
        Private columnDTIgnoreTDS As Global.System.Data.DataColumn
        
        Private columnDutyTaxID As Global.System.Data.DataColumn
        
        Private columnDTIsSalesTax As Global.System.Data.DataColumn
        
        Private columnIsVat As Global.System.Data.DataColumn
        
        Private columnVATClass As Global.System.Data.DataColumn
        
        Private columnVATPer As Global.System.Data.DataColumn
        
        Private columnVATID As Global.System.Data.DataColumn
        
        Private columnIsSVAT As Global.System.Data.DataColumn
        
        Private columnIsST As Global.System.Data.DataColumn
        
        Private columnSTCat As Global.System.Data.DataColumn
        
        Private columnSTID As Global.System.Data.DataColumn
        
        Private columnIsTCS As Global.System.Data.DataColumn
        
        Private columnIsTDS As Global.System.Data.DataColumn
        
        Private columnTDSDedColType As Global.System.Data.DataColumn
        
        Private columnTDSIsLower As Global.System.Data.DataColumn
        
        Private columnTDSSection As Global.System.Data.DataColumn
        
        Private columnTDSLowerRate As Global.System.Data.DataColumn
        
        Private columnTDSIgnoreLimit As Global.System.Data.DataColumn
        
        Private columnIsExcise As Global.System.Data.DataColumn
        
        Private columnExReg As Global.System.Data.DataColumn
        
        Private columnExRange As Global.System.Data.DataColumn
        
        Private columnExDiv As Global.System.Data.DataColumn
        
        Private columnExComm As Global.System.Data.DataColumn
        
        Private columnExPurchase As Global.System.Data.DataColumn
        
        Private columnIsFBT As Global.System.Data.DataColumn
        
        Private columnFBTCat As Global.System.Data.DataColumn
        
        Private columnFBTSection As Global.System.Data.DataColumn
        
        Private columnFBTID As Global.System.Data.DataColumn
        
        Private columnIsDepri As Global.System.Data.DataColumn
        
        Private columnIstDepri As Global.System.Data.DataColumn
        
        Private columnIIndDepri As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LedgerMast"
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
        Public ReadOnly Property LedgerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReservedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReserved
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LedgerTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLedgerType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsDutyTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDutyTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DutyTaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDutyTaxType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DTNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDTName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DTTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDTTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CalcMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DTIgnoreTDSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDTIgnoreTDS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DutyTaxIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDutyTaxID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DTIsSalesTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDTIsSalesTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsVatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsVat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATClass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSVATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsTCSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsTCS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsTDSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsTDS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSDedColTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSDedColType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSIsLowerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSIsLower
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSSectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSSection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSLowerRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSLowerRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSIgnoreLimitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSIgnoreLimit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsExciseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsExcise
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExReg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExRangeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExRange
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExDivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExDiv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExCommColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExComm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExPurchaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExPurchase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsFBTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsFBT
            End Get
        End Property
        
    End Class
    
End Class
