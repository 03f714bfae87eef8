Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TCSPayeeListQueryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SHECessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHECess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSCat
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As TCSPayeeListQueryRow
            Get
                Return CType(Me.Rows(index),TCSPayeeListQueryRow)
            End Get
        End Property
        
        Public Event TCSPayeeListQueryRowChanging As TCSPayeeListQueryRowChangeEventHandler
        
        Public Event TCSPayeeListQueryRowChanged As TCSPayeeListQueryRowChangeEventHandler
        
        Public Event TCSPayeeListQueryRowDeleting As TCSPayeeListQueryRowChangeEventHandler
        
        Public Event TCSPayeeListQueryRowDeleted As TCSPayeeListQueryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTCSPayeeListQueryRow(ByVal row As TCSPayeeListQueryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTCSPayeeListQueryRow(ByVal PayeeID As Integer, ByVal PayeeCat As String, ByVal ThresholdLimitFrom As Decimal, ByVal LimitTo As Decimal, ByVal TCS As Decimal, ByVal Surcharge As Decimal, ByVal EduCess As Decimal, ByVal SHECess As Decimal, ByVal TCSCat As String) As TCSPayeeListQueryRow
            Dim rowTCSPayeeListQueryRow As TCSPayeeListQueryRow = CType(Me.NewRow,TCSPayeeListQueryRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, PayeeID, PayeeCat, ThresholdLimitFrom, LimitTo, TCS, Surcharge, EduCess, SHECess, TCSCat}
            rowTCSPayeeListQueryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTCSPayeeListQueryRow)
            Return rowTCSPayeeListQueryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPayeeID(ByVal PayeeID As Integer) As TCSPayeeListQueryRow
            Return CType(Me.Rows.Find(New Object() {PayeeID}),TCSPayeeListQueryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TCSPayeeListQueryDataTable = CType(MyBase.Clone,TCSPayeeListQueryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TCSPayeeListQueryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTCSID = MyBase.Columns("TCSID")
            Me.columnPayeeID = MyBase.Columns("PayeeID")
            Me.columnPayeeCat = MyBase.Columns("PayeeCat")
            Me.columnThresholdLimitFrom = MyBase.Columns("ThresholdLimitFrom")
            Me.columnLimitTo = MyBase.Columns("LimitTo")
            Me.columnTCS = MyBase.Columns("TCS")
            Me.columnSurcharge = MyBase.Columns("Surcharge")
            Me.columnEduCess = MyBase.Columns("EduCess")
            Me.columnSHECess = MyBase.Columns("SHECess")
            Me.columnTCSCat = MyBase.Columns("TCSCat")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTCSID = New Global.System.Data.DataColumn("TCSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSID)
            Me.columnPayeeID = New Global.System.Data.DataColumn("PayeeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeID)
            Me.columnPayeeCat = New Global.System.Data.DataColumn("PayeeCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeCat)
            Me.columnThresholdLimitFrom = New Global.System.Data.DataColumn("ThresholdLimitFrom", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThresholdLimitFrom)
            Me.columnLimitTo = New Global.System.Data.DataColumn("LimitTo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimitTo)
            Me.columnTCS = New Global.System.Data.DataColumn("TCS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCS)
            Me.columnSurcharge = New Global.System.Data.DataColumn("Surcharge", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSurcharge)
            Me.columnEduCess = New Global.System.Data.DataColumn("EduCess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEduCess)
            Me.columnSHECess = New Global.System.Data.DataColumn("SHECess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHECess)
            Me.columnTCSCat = New Global.System.Data.DataColumn("TCSCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSCat)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPayeeID}, true))
            Me.columnTCSID.AutoIncrement = true
            Me.columnTCSID.AllowDBNull = false
            Me.columnTCSID.ReadOnly = true
            Me.columnPayeeID.AllowDBNull = false
            Me.columnPayeeID.Unique = true
            Me.columnPayeeCat.AllowDBNull = false
            Me.columnPayeeCat.MaxLength = 250
            Me.columnThresholdLimitFrom.AllowDBNull = false
            Me.columnLimitTo.AllowDBNull = false
            Me.columnTCS.AllowDBNull = false
            Me.columnSurcharge.AllowDBNull = false
            Me.columnEduCess.AllowDBNull = false
            Me.columnSHECess.AllowDBNull = false
            Me.columnTCSCat.AllowDBNull = false
            Me.columnTCSCat.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTCSPayeeListQueryRow() As TCSPayeeListQueryRow
            Return CType(Me.NewRow,TCSPayeeListQueryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TCSPayeeListQueryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TCSPayeeListQueryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TCSPayeeListQueryRowChangedEvent) Is Nothing) Then
                RaiseEvent TCSPayeeListQueryRowChanged(Me, New TCSPayeeListQueryRowChangeEvent(CType(e.Row,TCSPayeeListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TCSPayeeListQueryRowChangingEvent) Is Nothing) Then
                RaiseEvent TCSPayeeListQueryRowChanging(Me, New TCSPayeeListQueryRowChangeEvent(CType(e.Row,TCSPayeeListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TCSPayeeListQueryRowDeletedEvent) Is Nothing) Then
                RaiseEvent TCSPayeeListQueryRowDeleted(Me, New TCSPayeeListQueryRowChangeEvent(CType(e.Row,TCSPayeeListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TCSPayeeListQueryRowDeletingEvent) Is Nothing) Then
                RaiseEvent TCSPayeeListQueryRowDeleting(Me, New TCSPayeeListQueryRowChangeEvent(CType(e.Row,TCSPayeeListQueryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTCSPayeeListQueryRow(ByVal row As TCSPayeeListQueryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "TCSPayeeListQueryDataTable"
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
    Partial Public Class TDSSalaryListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTDSID As Global.System.Data.DataColumn
        
        Private columnPayeeID As Global.System.Data.DataColumn
        
        Private columnPayeeCat As Global.System.Data.DataColumn
        
        Private columnFromSalary As Global.System.Data.DataColumn
        
        Private columnToSalary As Global.System.Data.DataColumn
        
        Private columnFixAmount As Global.System.Data.DataColumn
        
        Private columnTDS As Global.System.Data.DataColumn
        
        Private columnSlNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TDSSalaryList"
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
        Public ReadOnly Property TDSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayeeCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FromSalaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFromSalary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToSalaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToSalary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FixAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFixAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SlNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSlNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TDSSalaryListRow
            Get
                Return CType(Me.Rows(index),TDSSalaryListRow)
            End Get
        End Property
        
        Public Event TDSSalaryListRowChanging As TDSSalaryListRowChangeEventHandler
        
        Public Event TDSSalaryListRowChanged As TDSSalaryListRowChangeEventHandler
        
        Public Event TDSSalaryListRowDeleting As TDSSalaryListRowChangeEventHandler
        
        Public Event TDSSalaryListRowDeleted As TDSSalaryListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTDSSalaryListRow(ByVal row As TDSSalaryListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTDSSalaryListRow(ByVal parentTDSCatRowByFK_TDSSalaryList_TDSCat1 As TDSCatRow, ByVal parentTDSPayeeListQueryRowByFK_TDSSalaryList_TDSPayeeList1 As TDSPayeeListQueryRow, ByVal PayeeCat As String, ByVal FromSalary As Decimal, ByVal ToSalary As Decimal, ByVal FixAmount As Decimal, ByVal TDS As Decimal, ByVal SlNo As Byte) As TDSSalaryListRow
            Dim rowTDSSalaryListRow As TDSSalaryListRow = CType(Me.NewRow,TDSSalaryListRow)
            Dim columnValuesArray() As Object = New Object() {parentTDSCatRowByFK_TDSSalaryList_TDSCat1(0), parentTDSPayeeListQueryRowByFK_TDSSalaryList_TDSPayeeList1(1), PayeeCat, FromSalary, ToSalary, FixAmount, TDS, SlNo}
            rowTDSSalaryListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTDSSalaryListRow)
            Return rowTDSSalaryListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TDSSalaryListDataTable = CType(MyBase.Clone,TDSSalaryListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TDSSalaryListDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTDSID = MyBase.Columns("TDSID")
            Me.columnPayeeID = MyBase.Columns("PayeeID")
            Me.columnPayeeCat = MyBase.Columns("PayeeCat")
            Me.columnFromSalary = MyBase.Columns("FromSalary")
            Me.columnToSalary = MyBase.Columns("ToSalary")
            Me.columnFixAmount = MyBase.Columns("FixAmount")
            Me.columnTDS = MyBase.Columns("TDS")
            Me.columnSlNo = MyBase.Columns("SlNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTDSID = New Global.System.Data.DataColumn("TDSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSID)
            Me.columnPayeeID = New Global.System.Data.DataColumn("PayeeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeID)
            Me.columnPayeeCat = New Global.System.Data.DataColumn("PayeeCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayeeCat)
            Me.columnFromSalary = New Global.System.Data.DataColumn("FromSalary", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromSalary)
            Me.columnToSalary = New Global.System.Data.DataColumn("ToSalary", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToSalary)
            Me.columnFixAmount = New Global.System.Data.DataColumn("FixAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFixAmount)
            Me.columnTDS = New Global.System.Data.DataColumn("TDS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDS)
            Me.columnSlNo = New Global.System.Data.DataColumn("SlNo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSlNo)
            Me.columnTDSID.AllowDBNull = false
            Me.columnPayeeID.AllowDBNull = false
            Me.columnPayeeCat.AllowDBNull = false
            Me.columnPayeeCat.MaxLength = 250
            Me.columnFromSalary.AllowDBNull = false
            Me.columnToSalary.AllowDBNull = false
            Me.columnFixAmount.AllowDBNull = false
            Me.columnTDS.AllowDBNull = false
            Me.columnSlNo.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTDSSalaryListRow() As TDSSalaryListRow
            Return CType(Me.NewRow,TDSSalaryListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TDSSalaryListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TDSSalaryListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TDSSalaryListRowChangedEvent) Is Nothing) Then
                RaiseEvent TDSSalaryListRowChanged(Me, New TDSSalaryListRowChangeEvent(CType(e.Row,TDSSalaryListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TDSSalaryListRowChangingEvent) Is Nothing) Then
                RaiseEvent TDSSalaryListRowChanging(Me, New TDSSalaryListRowChangeEvent(CType(e.Row,TDSSalaryListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TDSSalaryListRowDeletedEvent) Is Nothing) Then
                RaiseEvent TDSSalaryListRowDeleted(Me, New TDSSalaryListRowChangeEvent(CType(e.Row,TDSSalaryListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TDSSalaryListRowDeletingEvent) Is Nothing) Then
                RaiseEvent TDSSalaryListRowDeleting(Me, New TDSSalaryListRowChangeEvent(CType(e.Row,TDSSalaryListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTDSSalaryListRow(ByVal row As TDSSalaryListRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
