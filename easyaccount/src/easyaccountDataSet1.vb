' Defines strongly typed DataTable classes nested in the easyaccountDataSet1 DataSet: job card
' orders, godown master records and job card info. A table built fresh creates its columns and
' constraints in InitClass. A table rebuilt by deserialization or Clone instead rebinds its cached
' column fields by name in InitVars. Rows come from the base NewRow, which calls
' NewRowFromBuilder, so every row is the table's typed row class, and the Add...Row helpers fill
' ItemArray in column order. Base row events are re-raised as typed events only when a handler is
' attached, and GetTypedTableSchema supplies the table's XML schema to the XML serializer.
Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class JobCardOrderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Deserialization constructor. The base restores columns and rows from the stream, then
        ''' InitVars must run so the typed column properties refer to those restored columns rather
        ''' than staying unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns the DataColumn cached by InitClass or InitVars, so typed
        ''' row code and callers can reach a column without a lookup by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JobCardIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobCardID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JobCardNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobCardNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RawItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRawItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JobItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobItem
            End Get
        End Property
        
        ''' <summary>
        ''' Rows.Count also counts rows in the Deleted state, because they stay in Rows until
        ''' AcceptChanges. Browsable(false) hides it from property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast holds because NewRowFromBuilder makes every row a JobCardOrderRow. An index
        ''' outside 0 to Count-1 throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As JobCardOrderRow
            Get
                Return CType(Me.Rows(index),JobCardOrderRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The row must come from this table's NewJobCardOrderRow. Rows.Add throws if the row
        ''' already belongs to a table, and it checks the null and unique rules when the row is
        ''' added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddJobCardOrderRow(ByVal row As JobCardOrderRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and attaches a row in one call. The caller never supplies JobCardID,
        ''' because the table generates it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddJobCardOrderRow(ByVal JobCardNo As Integer, ByVal OrderDate As Date, ByVal RawItem As String, ByVal ItemID As Integer, ByVal JobItem As String) As JobCardOrderRow
            Dim rowJobCardOrderRow As JobCardOrderRow = CType(Me.NewRow,JobCardOrderRow)
            ' Entries follow the column order set in InitClass: JobCardID, JobCardNo, OrderDate,
            ' RawItem, ItemID, JobItem. The leading Nothing leaves JobCardID at the AutoIncrement
            ' value NewRow assigned. No seed or step is set, so the defaults apply: in a fresh
            ' table the first added row gets 0 and the next gets 1.
            Dim columnValuesArray() As Object = New Object() {Nothing, JobCardNo, OrderDate, RawItem, ItemID, JobItem}
            ' ItemArray converts each value to its column type and throws if it can't. A RawItem
            ' longer than 150 characters or a JobItem longer than 250 characters also throws here.
            rowJobCardOrderRow.ItemArray = columnValuesArray
            ' Adding the row checks AllowDBNull and the JobCardID unique constraint, and raises
            ' RowChanging/RowChanged with the Add action.
            Me.Rows.Add(rowJobCardOrderRow)
            Return rowJobCardOrderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByJobCardID(ByVal JobCardID As Integer) As JobCardOrderRow
            ' Rows.Find searches on the primary key, which the UniqueConstraint in InitClass set
            ' to JobCardID. It returns Nothing when no row has that key.
            Return CType(Me.Rows.Find(New Object() {JobCardID}),JobCardOrderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the untyped Rows collection, deleted rows included, so For Each items
            ' must be cast to JobCardOrderRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone calls CreateInstance and copies this table's schema into the new
            ' instance. The cast succeeds because CreateInstance returns this type, and InitVars
            ' then points the new table's column fields at its own columns.
            Dim cln As JobCardOrderDataTable = CType(MyBase.Clone,JobCardOrderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base Clone and Copy logic build the typed subclass instead of a plain
            ' DataTable.
            Return New JobCardOrderDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds the column fields by name after Clone or deserialization. A string lookup in
        ''' DataColumnCollection returns Nothing for an unknown name, so these names must match
        ''' those in InitClass exactly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnJobCardID = MyBase.Columns("JobCardID")
            Me.columnJobCardNo = MyBase.Columns("JobCardNo")
            Me.columnOrderDate = MyBase.Columns("OrderDate")
            Me.columnRawItem = MyBase.Columns("RawItem")
            Me.columnItemID = MyBase.Columns("ItemID")
            Me.columnJobItem = MyBase.Columns("JobItem")
        End Sub
        
        ''' <summary>
        ''' Builds the schema for a fresh table. The order of the Columns.Add calls fixes the column
        ''' order that AddJobCardOrderRow's value array relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnJobCardID = New Global.System.Data.DataColumn("JobCardID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobCardID)
            Me.columnJobCardNo = New Global.System.Data.DataColumn("JobCardNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobCardNo)
            Me.columnOrderDate = New Global.System.Data.DataColumn("OrderDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate)
            Me.columnRawItem = New Global.System.Data.DataColumn("RawItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRawItem)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnJobItem = New Global.System.Data.DataColumn("JobItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobItem)
            ' Passing True as the last argument makes JobCardID the table's PrimaryKey, which
            ' FindByJobCardID depends on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnJobCardID}, true))
            ' JobCardID values come from the AutoIncrement counter. Because the column is
            ' ReadOnly, a value can't be changed once its row is in the table.
            Me.columnJobCardID.AutoIncrement = true
            Me.columnJobCardID.AllowDBNull = false
            Me.columnJobCardID.ReadOnly = true
            Me.columnJobCardID.Unique = true
            ' Every column is non-nullable, so adding a row with any value unset throws when the
            ' row is added.
            Me.columnJobCardNo.AllowDBNull = false
            Me.columnOrderDate.AllowDBNull = false
            Me.columnRawItem.AllowDBNull = false
            Me.columnRawItem.MaxLength = 150
            Me.columnItemID.AllowDBNull = false
            Me.columnJobItem.AllowDBNull = false
            Me.columnJobItem.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewJobCardOrderRow() As JobCardOrderRow
            Return CType(Me.NewRow,JobCardOrderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base NewRow calls this, which is why every row in this table is a
            ' JobCardOrderRow.
            Return New JobCardOrderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' The base uses this type when it creates row arrays, so those arrays hold typed rows.
            Return GetType(JobCardOrderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base raises the untyped RowChanged first. The hidden event field is Nothing
            ' while no handler is attached, so the typed event args are built only when someone
            ' listens.
            MyBase.OnRowChanged(e)
            If (Not (Me.JobCardOrderRowChangedEvent) Is Nothing) Then
                RaiseEvent JobCardOrderRowChanged(Me, New JobCardOrderRowChangeEvent(CType(e.Row,JobCardOrderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before a proposed add or edit is applied, and e.Action tells which kind of
            ' change it is.
            MyBase.OnRowChanging(e)
            If (Not (Me.JobCardOrderRowChangingEvent) Is Nothing) Then
                RaiseEvent JobCardOrderRowChanging(Me, New JobCardOrderRowChangeEvent(CType(e.Row,JobCardOrderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires after Delete. A row that already existed in the table stays in Rows in the
            ' Deleted state, and its current values can no longer be read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.JobCardOrderRowDeletedEvent) Is Nothing) Then
                RaiseEvent JobCardOrderRowDeleted(Me, New JobCardOrderRowChangeEvent(CType(e.Row,JobCardOrderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before Delete is applied, while the row's values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.JobCardOrderRowDeletingEvent) Is Nothing) Then
                RaiseEvent JobCardOrderRowDeleting(Me, New JobCardOrderRowChangeEvent(CType(e.Row,JobCardOrderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveJobCardOrderRow(ByVal row As JobCardOrderRow)
            ' Rows.Remove detaches the row outright. Unlike Delete, it leaves no Deleted row for a
            ' data adapter to send as a delete.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway data set instance supplies the schema added to xs and the namespace
            ' value used in attribute1.
            Dim ds As easyaccountDataSet1 = New easyaccountDataSet1()
            xs.Add(ds.GetSchemaSerializable)
            ' The first wildcard allows zero or more inline XML Schema elements. Decimal.MaxValue
            ' makes MaxOccurs unbounded.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires exactly one element from the diffgram namespace, which
            ' holds the row data with its change states.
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
            attribute2.FixedValue = "JobCardOrderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class GodownMastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The cached column fields are set in InitClass for a fresh table and reset by name in
        ''' InitVars after Clone or deserialization.
        ''' </summary>
        Private columnGodownID As Global.System.Data.DataColumn
        
        Private columnGodownName As Global.System.Data.DataColumn
        
        Private columnStreet As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnPlace As Global.System.Data.DataColumn
        
        Private columnPincode As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' TableName is set before InitClass runs. BeginInit/EndInit bracket the schema build
            ' so column and constraint setup is finished when EndInit runs.
            MyBase.New
            Me.TableName = "GodownMast"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its data set's value. Where they match, this table keeps its own value.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString form, which is the culture name.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied in every case.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GodownIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGodownID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GodownNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGodownName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PincodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPincode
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As GodownMastRow
            Get
                Return CType(Me.Rows(index),GodownMastRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed events. Each handler receives a GodownMastRowChangeEvent that wraps the typed row
        ''' and the DataRowAction.
        ''' </summary>
        Public Event GodownMastRowChanging As GodownMastRowChangeEventHandler
        
        Public Event GodownMastRowChanged As GodownMastRowChangeEventHandler
        
        Public Event GodownMastRowDeleting As GodownMastRowChangeEventHandler
        
        Public Event GodownMastRowDeleted As GodownMastRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddGodownMastRow(ByVal row As GodownMastRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Only GodownName is required. Passing Nothing for Street, Area, Place or Pincode leaves
        ''' that column at its unset value, which is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddGodownMastRow(ByVal GodownName As String, ByVal Street As String, ByVal Area As String, ByVal Place As String, ByVal Pincode As String) As GodownMastRow
            Dim rowGodownMastRow As GodownMastRow = CType(Me.NewRow,GodownMastRow)
            ' Order matches InitClass: GodownID, GodownName, Street, Area, Place, Pincode. The
            ' leading Nothing keeps the AutoIncrement GodownID that NewRow assigned.
            Dim columnValuesArray() As Object = New Object() {Nothing, GodownName, Street, Area, Place, Pincode}
            rowGodownMastRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGodownMastRow)
            Return rowGodownMastRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByGodownID(ByVal GodownID As Integer) As GodownMastRow
            ' GodownID is the primary key set by the UniqueConstraint in InitClass. Find returns
            ' Nothing when no row has that key.
            Return CType(Me.Rows.Find(New Object() {GodownID}),GodownMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The same Clone path as in JobCardOrderDataTable: the base builds the copy through
            ' CreateInstance, then InitVars rebinds its column fields.
            Dim cln As GodownMastDataTable = CType(MyBase.Clone,GodownMastDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GodownMastDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Names must match those in InitClass, because an unknown name leaves the field set to
            ' Nothing.
            Me.columnGodownID = MyBase.Columns("GodownID")
            Me.columnGodownName = MyBase.Columns("GodownName")
            Me.columnStreet = MyBase.Columns("Street")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnPlace = MyBase.Columns("Place")
            Me.columnPincode = MyBase.Columns("Pincode")
        End Sub
        
        ''' <summary>
        ''' Columns are added in the order that AddGodownMastRow's value array expects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGodownID = New Global.System.Data.DataColumn("GodownID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGodownID)
            Me.columnGodownName = New Global.System.Data.DataColumn("GodownName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGodownName)
            Me.columnStreet = New Global.System.Data.DataColumn("Street", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStreet)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnPlace = New Global.System.Data.DataColumn("Place", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlace)
            Me.columnPincode = New Global.System.Data.DataColumn("Pincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPincode)
            ' Passing True makes GodownID the PrimaryKey used by FindByGodownID.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGodownID}, true))
            ' GodownID is generated, non-null, unique and read-only once its row is added to the
            ' table.
            Me.columnGodownID.AutoIncrement = true
            Me.columnGodownID.AllowDBNull = false
            Me.columnGodownID.ReadOnly = true
            Me.columnGodownID.Unique = true
            ' GodownName is the only non-nullable column apart from the key, limited to 150
            ' characters.
            Me.columnGodownName.AllowDBNull = false
            Me.columnGodownName.MaxLength = 150
            ' The address columns allow DBNull. Assigning a longer string throws; for example, an
            ' 11-character Pincode breaks the limit of 10. Because Pincode is a string column,
            ' leading zeros are kept.
            Me.columnStreet.MaxLength = 250
            Me.columnArea.MaxLength = 250
            Me.columnPlace.MaxLength = 150
            Me.columnPincode.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewGodownMastRow() As GodownMastRow
            ' Returns a detached row that already holds the next GodownID. At least GodownName
            ' must be set before the row is added.
            Return CType(Me.NewRow,GodownMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Called by the base NewRow, so every row in this table is a GodownMastRow.
            Return New GodownMastRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GodownMastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The untyped RowChanged fires first. The typed event is raised only when its hidden
            ' backing field holds a handler.
            MyBase.OnRowChanged(e)
            If (Not (Me.GodownMastRowChangedEvent) Is Nothing) Then
                RaiseEvent GodownMastRowChanged(Me, New GodownMastRowChangeEvent(CType(e.Row,GodownMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before a proposed add or edit is applied.
            MyBase.OnRowChanging(e)
            If (Not (Me.GodownMastRowChangingEvent) Is Nothing) Then
                RaiseEvent GodownMastRowChanging(Me, New GodownMastRowChangeEvent(CType(e.Row,GodownMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires after Delete, when the row's current values can no longer be read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.GodownMastRowDeletedEvent) Is Nothing) Then
                RaiseEvent GodownMastRowDeleted(Me, New GodownMastRowChangeEvent(CType(e.Row,GodownMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before Delete is applied, while the row's values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.GodownMastRowDeletingEvent) Is Nothing) Then
                RaiseEvent GodownMastRowDeleting(Me, New GodownMastRowChangeEvent(CType(e.Row,GodownMastRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveGodownMastRow(ByVal row As GodownMastRow)
            ' Detaches the row instead of marking it Deleted, so a data adapter has no delete to
            ' send for it.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As easyaccountDataSet1 = New easyaccountDataSet1()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded MaxOccurs on the inline-schema wildcard.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' Exactly one diffgram element is required, and it carries the rows.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "GodownMastDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class JobCardInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "JobCardInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
