Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CallMainDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCallID = New Global.System.Data.DataColumn("CallID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCallID)
            Me.columnCallNumber = New Global.System.Data.DataColumn("CallNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCallNumber)
            Me.columnCustomerID = New Global.System.Data.DataColumn("CustomerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerID)
            Me.columnCustomerName = New Global.System.Data.DataColumn("CustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
            Me.columnStreet = New Global.System.Data.DataColumn("Street", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStreet)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnPlace = New Global.System.Data.DataColumn("Place", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlace)
            Me.columnPincode = New Global.System.Data.DataColumn("Pincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPincode)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Date")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnComplaint = New Global.System.Data.DataColumn("Complaint", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplaint)
            Me.columnCallReceivedBy = New Global.System.Data.DataColumn("CallReceivedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCallReceivedBy)
            Me.columnCallType = New Global.System.Data.DataColumn("CallType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCallType)
            Me.columnIsMaterialRecd = New Global.System.Data.DataColumn("IsMaterialRecd", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsMaterialRecd)
            Me.columnCompID = New Global.System.Data.DataColumn("CompID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompID)
            Me.columnYear = New Global.System.Data.DataColumn("Year", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear)
            Me.columnReportID = New Global.System.Data.DataColumn("ReportID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportID)
            Me.columnServiceEngineer = New Global.System.Data.DataColumn("ServiceEngineer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceEngineer)
            Me.columnEmpID = New Global.System.Data.DataColumn("EmpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmpID)
            Me.columnCallNumberStr = New Global.System.Data.DataColumn("CallNumberStr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCallNumberStr)
            Me.columnLedgerID = New Global.System.Data.DataColumn("LedgerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCallID}, true))
            Me.columnCallID.AutoIncrement = true
            Me.columnCallID.AllowDBNull = false
            Me.columnCallID.ReadOnly = true
            Me.columnCallID.Unique = true
            Me.columnCallNumber.AllowDBNull = false
            Me.columnCustomerID.AllowDBNull = false
            Me.columnCustomerName.AllowDBNull = false
            Me.columnCustomerName.MaxLength = 250
            Me.columnStreet.AllowDBNull = false
            Me.columnStreet.MaxLength = 250
            Me.columnArea.AllowDBNull = false
            Me.columnArea.MaxLength = 250
            Me.columnPlace.AllowDBNull = false
            Me.columnPlace.MaxLength = 250
            Me.columnPincode.AllowDBNull = false
            Me.columnPincode.MaxLength = 50
            Me.columnDate.AllowDBNull = false
            Me.columnComplaint.AllowDBNull = false
            Me.columnComplaint.MaxLength = 2147483647
            Me.columnCallReceivedBy.AllowDBNull = false
            Me.columnCallReceivedBy.MaxLength = 150
            Me.columnCallType.AllowDBNull = false
            Me.columnCallType.MaxLength = 2147483647
            Me.columnIsMaterialRecd.AllowDBNull = false
            Me.columnCompID.AllowDBNull = false
            Me.columnYear.AllowDBNull = false
            Me.columnYear.MaxLength = 50
            Me.columnReportID.AllowDBNull = false
            Me.columnServiceEngineer.AllowDBNull = false
            Me.columnServiceEngineer.MaxLength = 150
            Me.columnEmpID.AllowDBNull = false
            Me.columnCallNumberStr.AllowDBNull = false
            Me.columnCallNumberStr.MaxLength = 10
            Me.columnLedgerID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCallMainRow() As CallMainRow
            Return CType(Me.NewRow,CallMainRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CallMainRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CallMainRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CallMainRowChanged(Me, New CallMainRowChangeEvent(CType(e.Row,CallMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CallMainRowChanging(Me, New CallMainRowChangeEvent(CType(e.Row,CallMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CallMainRowDeleted(Me, New CallMainRowChangeEvent(CType(e.Row,CallMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CallMainRowDeleting(Me, New CallMainRowChangeEvent(CType(e.Row,CallMainRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCallMainRow(ByVal row As CallMainRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As easyaccountDataSet1 = New easyaccountDataSet1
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
            attribute2.FixedValue = "CallMainDataTable"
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
    Partial Public Class CustReceiptDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnReceiptID As Global.System.Data.DataColumn
        
        Private columnReceiptRefNo As Global.System.Data.DataColumn
        
        Private columnCustomerName As Global.System.Data.DataColumn
        
        Private columnStreet As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnPlace As Global.System.Data.DataColumn
        
        Private columnPincode As Global.System.Data.DataColumn
        
        Private columnCustomerID As Global.System.Data.DataColumn
        
        Private columnCustLedgerID As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnBankCashLedgerName As Global.System.Data.DataColumn
        
        Private columnBankCashLedgerID As Global.System.Data.DataColumn
        
        Private columnChqDDNo As Global.System.Data.DataColumn
        
        Private columnChqDDDate As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnReceiptAmt As Global.System.Data.DataColumn
        
        Private columnPayType As Global.System.Data.DataColumn
        
        Private columnCompID As Global.System.Data.DataColumn
        
        Private columnYear As Global.System.Data.DataColumn
        
        Private columnTransID As Global.System.Data.DataColumn
        
        Private columnEntryRefNo As Global.System.Data.DataColumn
        
        Private columnNarration As Global.System.Data.DataColumn
        
        Private columnPartyBank As Global.System.Data.DataColumn
        
        Private columnHoldChq As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CustReceipt"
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
        Public ReadOnly Property ReceiptIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptRefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptRefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerName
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustLedgerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustLedgerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankCashLedgerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankCashLedgerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankCashLedgerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankCashLedgerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChqDDNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChqDDNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChqDDDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChqDDDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EntryRefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntryRefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NarrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PartyBankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyBank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HoldChqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoldChq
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CustReceiptRow
            Get
                Return CType(Me.Rows(index),CustReceiptRow)
            End Get
        End Property
        
        Public Event CustReceiptRowChanging As CustReceiptRowChangeEventHandler
        
        Public Event CustReceiptRowChanged As CustReceiptRowChangeEventHandler
        
        Public Event CustReceiptRowDeleting As CustReceiptRowChangeEventHandler
        
        Public Event CustReceiptRowDeleted As CustReceiptRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCustReceiptRow(ByVal row As CustReceiptRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCustReceiptRow(ByVal ReceiptRefNo As Integer, ByVal CustomerName As String, ByVal Street As String, ByVal Area As String, ByVal Place As String, ByVal Pincode As String, ByVal CustomerID As Integer, ByVal CustLedgerID As Integer, ByVal _Date As Date, ByVal BankCashLedgerName As String, ByVal BankCashLedgerID As Integer, ByVal ChqDDNo As String, ByVal ChqDDDate As Date, ByVal Amount As Decimal, ByVal ReceiptAmt As Decimal, ByVal PayType As String, ByVal CompID As Integer, ByVal Year As String, ByVal TransID As Integer, ByVal EntryRefNo As Integer, ByVal Narration As String, ByVal PartyBank As String, ByVal HoldChq As Boolean) As CustReceiptRow
            Dim rowCustReceiptRow As CustReceiptRow = CType(Me.NewRow,CustReceiptRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ReceiptRefNo, CustomerName, Street, Area, Place, Pincode, CustomerID, CustLedgerID, _Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, ReceiptAmt, PayType, CompID, Year, TransID, EntryRefNo, Narration, PartyBank, HoldChq}
            rowCustReceiptRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCustReceiptRow)
            Return rowCustReceiptRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByReceiptID(ByVal ReceiptID As Integer) As CustReceiptRow
            Return CType(Me.Rows.Find(New Object() {ReceiptID}),CustReceiptRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CustReceiptDataTable = CType(MyBase.Clone,CustReceiptDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CustReceiptDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnReceiptID = MyBase.Columns("ReceiptID")
            Me.columnReceiptRefNo = MyBase.Columns("ReceiptRefNo")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnStreet = MyBase.Columns("Street")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnPlace = MyBase.Columns("Place")
            Me.columnPincode = MyBase.Columns("Pincode")
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnCustLedgerID = MyBase.Columns("CustLedgerID")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnBankCashLedgerName = MyBase.Columns("BankCashLedgerName")
            Me.columnBankCashLedgerID = MyBase.Columns("BankCashLedgerID")
            Me.columnChqDDNo = MyBase.Columns("ChqDDNo")
            Me.columnChqDDDate = MyBase.Columns("ChqDDDate")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnReceiptAmt = MyBase.Columns("ReceiptAmt")
            Me.columnPayType = MyBase.Columns("PayType")
            Me.columnCompID = MyBase.Columns("CompID")
            Me.columnYear = MyBase.Columns("Year")
            Me.columnTransID = MyBase.Columns("TransID")
            Me.columnEntryRefNo = MyBase.Columns("EntryRefNo")
            Me.columnNarration = MyBase.Columns("Narration")
            Me.columnPartyBank = MyBase.Columns("PartyBank")
            Me.columnHoldChq = MyBase.Columns("HoldChq")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnReceiptID = New Global.System.Data.DataColumn("ReceiptID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptID)
            Me.columnReceiptRefNo = New Global.System.Data.DataColumn("ReceiptRefNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptRefNo)
            Me.columnCustomerName = New Global.System.Data.DataColumn("CustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
            Me.columnStreet = New Global.System.Data.DataColumn("Street", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStreet)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnPlace = New Global.System.Data.DataColumn("Place", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlace)
            Me.columnPincode = New Global.System.Data.DataColumn("Pincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPincode)
            Me.columnCustomerID = New Global.System.Data.DataColumn("CustomerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerID)
            Me.columnCustLedgerID = New Global.System.Data.DataColumn("CustLedgerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustLedgerID)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Date")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnBankCashLedgerName = New Global.System.Data.DataColumn("BankCashLedgerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankCashLedgerName)
            Me.columnBankCashLedgerID = New Global.System.Data.DataColumn("BankCashLedgerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankCashLedgerID)
            Me.columnChqDDNo = New Global.System.Data.DataColumn("ChqDDNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChqDDNo)
            Me.columnChqDDDate = New Global.System.Data.DataColumn("ChqDDDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChqDDDate)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnReceiptAmt = New Global.System.Data.DataColumn("ReceiptAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptAmt)
            Me.columnPayType = New Global.System.Data.DataColumn("PayType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayType)
            Me.columnCompID = New Global.System.Data.DataColumn("CompID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompID)
            Me.columnYear = New Global.System.Data.DataColumn("Year", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear)
            Me.columnTransID = New Global.System.Data.DataColumn("TransID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransID)
            Me.columnEntryRefNo = New Global.System.Data.DataColumn("EntryRefNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntryRefNo)
            Me.columnNarration = New Global.System.Data.DataColumn("Narration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration)
            Me.columnPartyBank = New Global.System.Data.DataColumn("PartyBank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyBank)
            Me.columnHoldChq = New Global.System.Data.DataColumn("HoldChq", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoldChq)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnReceiptID}, true))
            Me.columnReceiptID.AutoIncrement = true
            Me.columnReceiptID.AllowDBNull = false
            Me.columnReceiptID.ReadOnly = true
            Me.columnReceiptID.Unique = true
            Me.columnReceiptRefNo.AllowDBNull = false
            Me.columnCustomerName.AllowDBNull = false
            Me.columnCustomerName.MaxLength = 250
            Me.columnStreet.MaxLength = 250
            Me.columnArea.MaxLength = 150
            Me.columnPlace.AllowDBNull = false
            Me.columnPlace.MaxLength = 50
            Me.columnPincode.MaxLength = 10
            Me.columnCustomerID.AllowDBNull = false
            Me.columnCustLedgerID.AllowDBNull = false
            Me.columnDate.AllowDBNull = false
            Me.columnBankCashLedgerName.AllowDBNull = false
            Me.columnBankCashLedgerName.MaxLength = 250
            Me.columnBankCashLedgerID.AllowDBNull = false
            Me.columnChqDDNo.MaxLength = 10
            Me.columnAmount.AllowDBNull = false
            Me.columnReceiptAmt.AllowDBNull = false
            Me.columnPayType.AllowDBNull = false
            Me.columnPayType.MaxLength = 50
            Me.columnCompID.AllowDBNull = false
            Me.columnYear.AllowDBNull = false
            Me.columnYear.MaxLength = 10
            Me.columnTransID.AllowDBNull = false
            Me.columnEntryRefNo.AllowDBNull = false
            Me.columnNarration.AllowDBNull = false
            Me.columnNarration.MaxLength = 250
            Me.columnPartyBank.AllowDBNull = false
            Me.columnPartyBank.MaxLength = 150
            Me.columnHoldChq.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCustReceiptRow() As CustReceiptRow
            Return CType(Me.NewRow,CustReceiptRow)
        End Function
        
    End Class
    
End Class
