Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ItemMasterDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ItemMasterRowChangingEvent) Is Nothing) Then
                RaiseEvent ItemMasterRowChanging(Me, New ItemMasterRowChangeEvent(CType(e.Row, ItemMasterRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ItemMasterRowDeletedEvent) Is Nothing) Then
                RaiseEvent ItemMasterRowDeleted(Me, New ItemMasterRowChangeEvent(CType(e.Row, ItemMasterRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ItemMasterRowDeletingEvent) Is Nothing) Then
                RaiseEvent ItemMasterRowDeleting(Me, New ItemMasterRowChangeEvent(CType(e.Row, ItemMasterRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveItemMasterRow(ByVal row As ItemMasterRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            attribute2.FixedValue = "ItemMasterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class TDSCatQueryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnTDSID As Global.System.Data.DataColumn

        Private columnTDSCat As Global.System.Data.DataColumn

        Private columnSectionCode As Global.System.Data.DataColumn

        Private columnPaymentCode As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TDSCatQuery"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TDSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TDSCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSCat
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SectionCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PaymentCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TDSCatQueryRow
            Get
                Return CType(Me.Rows(index), TDSCatQueryRow)
            End Get
        End Property

        Public Event TDSCatQueryRowChanging As TDSCatQueryRowChangeEventHandler

        Public Event TDSCatQueryRowChanged As TDSCatQueryRowChangeEventHandler

        Public Event TDSCatQueryRowDeleting As TDSCatQueryRowChangeEventHandler

        Public Event TDSCatQueryRowDeleted As TDSCatQueryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTDSCatQueryRow(ByVal row As TDSCatQueryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTDSCatQueryRow(ByVal TDSCat As String, ByVal SectionCode As String, ByVal PaymentCode As String) As TDSCatQueryRow
            Dim rowTDSCatQueryRow As TDSCatQueryRow = CType(Me.NewRow, TDSCatQueryRow)
            rowTDSCatQueryRow.ItemArray = New Object() {Nothing, TDSCat, SectionCode, PaymentCode}
            Me.Rows.Add(rowTDSCatQueryRow)
            Return rowTDSCatQueryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByTDSID(ByVal TDSID As Integer) As TDSCatQueryRow
            Return CType(Me.Rows.Find(New Object() {TDSID}), TDSCatQueryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TDSCatQueryDataTable = CType(MyBase.Clone, TDSCatQueryDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TDSCatQueryDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnTDSID = MyBase.Columns("TDSID")
            Me.columnTDSCat = MyBase.Columns("TDSCat")
            Me.columnSectionCode = MyBase.Columns("SectionCode")
            Me.columnPaymentCode = MyBase.Columns("PaymentCode")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnTDSID = New Global.System.Data.DataColumn("TDSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSID)
            Me.columnTDSCat = New Global.System.Data.DataColumn("TDSCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSCat)
            Me.columnSectionCode = New Global.System.Data.DataColumn("SectionCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionCode)
            Me.columnPaymentCode = New Global.System.Data.DataColumn("PaymentCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentCode)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTDSID}, True))
            Me.columnTDSID.AutoIncrement = True
            Me.columnTDSID.AllowDBNull = False
            Me.columnTDSID.ReadOnly = True
            Me.columnTDSID.Unique = True
            Me.columnTDSCat.AllowDBNull = False
            Me.columnTDSCat.MaxLength = 250
            Me.columnSectionCode.AllowDBNull = False
            Me.columnSectionCode.MaxLength = 10
            Me.columnPaymentCode.AllowDBNull = False
            Me.columnPaymentCode.MaxLength = 10
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTDSCatQueryRow() As TDSCatQueryRow
            Return CType(Me.NewRow, TDSCatQueryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TDSCatQueryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TDSCatQueryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TDSCatQueryRowChangedEvent) Is Nothing) Then
                RaiseEvent TDSCatQueryRowChanged(Me, New TDSCatQueryRowChangeEvent(CType(e.Row, TDSCatQueryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TDSCatQueryRowChangingEvent) Is Nothing) Then
                RaiseEvent TDSCatQueryRowChanging(Me, New TDSCatQueryRowChangeEvent(CType(e.Row, TDSCatQueryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TDSCatQueryRowDeletedEvent) Is Nothing) Then
                RaiseEvent TDSCatQueryRowDeleted(Me, New TDSCatQueryRowChangeEvent(CType(e.Row, TDSCatQueryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TDSCatQueryRowDeletingEvent) Is Nothing) Then
                RaiseEvent TDSCatQueryRowDeleting(Me, New TDSCatQueryRowChangeEvent(CType(e.Row, TDSCatQueryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTDSCatQueryRow(ByVal row As TDSCatQueryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            attribute2.FixedValue = "TDSCatQueryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class TDSPayeeListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnTDSID As Global.System.Data.DataColumn

        Private columnPayeeID As Global.System.Data.DataColumn

        Private columnPayeeCat As Global.System.Data.DataColumn

        Private columnThresholdLimitFrom As Global.System.Data.DataColumn

        Private columnLimitTo As Global.System.Data.DataColumn

        Private columnTDS As Global.System.Data.DataColumn

        Private columnSurcharge As Global.System.Data.DataColumn

        Private columnEduCess As Global.System.Data.DataColumn

        Private columnSHECess As Global.System.Data.DataColumn

        Private columnTDSCat As Global.System.Data.DataColumn

        Private columnSalary As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TDSPayeeList"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TDSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PayeeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PayeeCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeCat
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ThresholdLimitFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThresholdLimitFrom
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LimitToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimitTo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TDSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SurchargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurcharge
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property EduCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEduCess
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SHECessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHECess
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TDSCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSCat
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalary
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TDSPayeeListRow
            Get
                Return CType(Me.Rows(index), TDSPayeeListRow)
            End Get
        End Property

        Public Event TDSPayeeListRowChanging As TDSPayeeListRowChangeEventHandler

        Public Event TDSPayeeListRowChanged As TDSPayeeListRowChangeEventHandler

        Public Event TDSPayeeListRowDeleting As TDSPayeeListRowChangeEventHandler

        Public Event TDSPayeeListRowDeleted As TDSPayeeListRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTDSPayeeListRow(ByVal row As TDSPayeeListRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTDSPayeeListRow(ByVal parentTDSCatQueryRowByFK_TDSPayeeList_TDSCat As TDSCatQueryRow, ByVal PayeeID As Integer, ByVal PayeeCat As String, ByVal ThresholdLimitFrom As Decimal, ByVal LimitTo As Decimal, ByVal TDS As Decimal, ByVal Surcharge As Decimal, ByVal EduCess As Decimal, ByVal SHECess As Decimal, ByVal TDSCat As String, ByVal Salary As Boolean) As TDSPayeeListRow
            Dim rowTDSPayeeListRow As TDSPayeeListRow = CType(Me.NewRow, TDSPayeeListRow)
            rowTDSPayeeListRow.ItemArray = New Object() {parentTDSCatQueryRowByFK_TDSPayeeList_TDSCat(0), PayeeID, PayeeCat, ThresholdLimitFrom, LimitTo, TDS, Surcharge, EduCess, SHECess, TDSCat, Salary}
            Me.Rows.Add(rowTDSPayeeListRow)
            Return rowTDSPayeeListRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByPayeeID(ByVal PayeeID As Integer) As TDSPayeeListRow
            Return CType(Me.Rows.Find(New Object() {PayeeID}), TDSPayeeListRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TDSPayeeListDataTable = CType(MyBase.Clone, TDSPayeeListDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TDSPayeeListDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnTDSID = MyBase.Columns("TDSID")
            Me.columnPayeeID = MyBase.Columns("PayeeID")
            Me.columnPayeeCat = MyBase.Columns("PayeeCat")
            Me.columnThresholdLimitFrom = MyBase.Columns("ThresholdLimitFrom")
            Me.columnLimitTo = MyBase.Columns("LimitTo")
            Me.columnTDS = MyBase.Columns("TDS")
            Me.columnSurcharge = MyBase.Columns("Surcharge")
            Me.columnEduCess = MyBase.Columns("EduCess")
            Me.columnSHECess = MyBase.Columns("SHECess")
            Me.columnTDSCat = MyBase.Columns("TDSCat")
            Me.columnSalary = MyBase.Columns("Salary")
        End Sub

    End Class

End Class
