Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesBillItemLastPricesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SalesBillItemLastPricesRow
            Get
                Return CType(Me.Rows(index),SalesBillItemLastPricesRow)
            End Get
        End Property
        
        Public Event SalesBillItemLastPricesRowChanging As SalesBillItemLastPricesRowChangeEventHandler
        
        Public Event SalesBillItemLastPricesRowChanged As SalesBillItemLastPricesRowChangeEventHandler
        
        Public Event SalesBillItemLastPricesRowDeleting As SalesBillItemLastPricesRowChangeEventHandler
        
        Public Event SalesBillItemLastPricesRowDeleted As SalesBillItemLastPricesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSalesBillItemLastPricesRow(ByVal row As SalesBillItemLastPricesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSalesBillItemLastPricesRow(ByVal SalesBillRefNo As Integer, ByVal SalesDate As Date, ByVal Price As Decimal) As SalesBillItemLastPricesRow
            Dim rowSalesBillItemLastPricesRow As SalesBillItemLastPricesRow = CType(Me.NewRow,SalesBillItemLastPricesRow)
            Dim columnValuesArray() As Object = New Object() {SalesBillRefNo, SalesDate, Price}
            rowSalesBillItemLastPricesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSalesBillItemLastPricesRow)
            Return rowSalesBillItemLastPricesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SalesBillItemLastPricesDataTable = CType(MyBase.Clone,SalesBillItemLastPricesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SalesBillItemLastPricesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSalesBillRefNo = MyBase.Columns("SalesBillRefNo")
            Me.columnSalesDate = MyBase.Columns("SalesDate")
            Me.columnPrice = MyBase.Columns("Price")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSalesBillRefNo = New Global.System.Data.DataColumn("SalesBillRefNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesBillRefNo)
            Me.columnSalesDate = New Global.System.Data.DataColumn("SalesDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesDate)
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnSalesBillRefNo.AllowDBNull = false
            Me.columnSalesDate.AllowDBNull = false
            Me.columnPrice.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSalesBillItemLastPricesRow() As SalesBillItemLastPricesRow
            Return CType(Me.NewRow,SalesBillItemLastPricesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesBillItemLastPricesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesBillItemLastPricesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SalesBillItemLastPricesRowChangedEvent) Is Nothing) Then
                RaiseEvent SalesBillItemLastPricesRowChanged(Me, New SalesBillItemLastPricesRowChangeEvent(CType(e.Row,SalesBillItemLastPricesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SalesBillItemLastPricesRowChangingEvent) Is Nothing) Then
                RaiseEvent SalesBillItemLastPricesRowChanging(Me, New SalesBillItemLastPricesRowChangeEvent(CType(e.Row,SalesBillItemLastPricesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SalesBillItemLastPricesRowDeletedEvent) Is Nothing) Then
                RaiseEvent SalesBillItemLastPricesRowDeleted(Me, New SalesBillItemLastPricesRowChangeEvent(CType(e.Row,SalesBillItemLastPricesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SalesBillItemLastPricesRowDeletingEvent) Is Nothing) Then
                RaiseEvent SalesBillItemLastPricesRowDeleting(Me, New SalesBillItemLastPricesRowChangeEvent(CType(e.Row,SalesBillItemLastPricesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSalesBillItemLastPricesRow(ByVal row As SalesBillItemLastPricesRow)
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
            attribute2.FixedValue = "SalesBillItemLastPricesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TransDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableTransData As TransDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransData = CType(Me.Table,TransDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableTransData.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableTransData.DateColumn),Date)
            End Get
            Set
                Me(Me.tableTransData.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryRefno() As Integer
            Get
                Return CType(Me(Me.tableTransData.EntryRefnoColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.EntryRefnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransID() As Integer
            Get
                Return CType(Me(Me.tableTransData.TransIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.TransIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryDirectly() As Boolean
            Get
                Return CType(Me(Me.tableTransData.EntryDirectlyColumn),Boolean)
            End Get
            Set
                Me(Me.tableTransData.EntryDirectlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Debit() As Decimal
            Get
                Return CType(Me(Me.tableTransData.DebitColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransData.DebitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Credit() As Decimal
            Get
                Return CType(Me(Me.tableTransData.CreditColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransData.CreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableTransData.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableTransData.LedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransData.NarrationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration' in table 'TransData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransData.NarrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherType() As String
            Get
                Return CType(Me(Me.tableTransData.VoucherTypeColumn),String)
            End Get
            Set
                Me(Me.tableTransData.VoucherTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherName() As String
            Get
                Return CType(Me(Me.tableTransData.VoucherNameColumn),String)
            End Get
            Set
                Me(Me.tableTransData.VoucherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNarrationNull() As Boolean
            Return Me.IsNull(Me.tableTransData.NarrationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNarrationNull()
            Me(Me.tableTransData.NarrationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PurOrderSelDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tablePurOrderSelDetail As PurOrderSelDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurOrderSelDetail = CType(Me.Table,PurOrderSelDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tablePurOrderSelDetail.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tablePurOrderSelDetail.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablePurOrderSelDetail.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablePurOrderSelDetail.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tablePurOrderSelDetail.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePurOrderSelDetail.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurOrdID() As Integer
            Get
                Return CType(Me(Me.tablePurOrderSelDetail.PurOrdIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePurOrderSelDetail.PurOrdIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PurBillMainRow
        Inherits Global.System.Data.DataRow
        
        Private tablePurBillMain As PurBillMainDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurBillMain = CType(Me.Table,PurBillMainDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurBillID() As Integer
            Get
                Return CType(Me(Me.tablePurBillMain.PurBillIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePurBillMain.PurBillIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurBillNo() As String
            Get
                Return CType(Me(Me.tablePurBillMain.PurBillNoColumn),String)
            End Get
            Set
                Me(Me.tablePurBillMain.PurBillNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurBillDate() As Date
            Get
                Return CType(Me(Me.tablePurBillMain.PurBillDateColumn),Date)
            End Get
            Set
                Me(Me.tablePurBillMain.PurBillDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillAmount() As Decimal
            Get
                Return CType(Me(Me.tablePurBillMain.BillAmountColumn),Decimal)
            End Get
            Set
                Me(Me.tablePurBillMain.BillAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillReturnAmt() As Decimal
            Get
                Return CType(Me(Me.tablePurBillMain.BillReturnAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tablePurBillMain.BillReturnAmtColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesBillMainRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesBillMain As SalesBillMainDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesBillMain = CType(Me.Table,SalesBillMainDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesBillID() As Integer
            Get
                Return CType(Me(Me.tableSalesBillMain.SalesBillIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesBillMain.SalesBillIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesDate() As Date
            Get
                Return CType(Me(Me.tableSalesBillMain.SalesDateColumn),Date)
            End Get
            Set
                Me(Me.tableSalesBillMain.SalesDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillAmount() As Decimal
            Get
                Return CType(Me(Me.tableSalesBillMain.BillAmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalesBillMain.BillAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillReturnAmt() As Decimal
            Get
                Return CType(Me(Me.tableSalesBillMain.BillReturnAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalesBillMain.BillReturnAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesBillRefNo() As Integer
            Get
                Return CType(Me(Me.tableSalesBillMain.SalesBillRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesBillMain.SalesBillRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsPartAmt() As Boolean
            Get
                Return CType(Me(Me.tableSalesBillMain.IsPartAmtColumn),Boolean)
            End Get
            Set
                Me(Me.tableSalesBillMain.IsPartAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartAmt() As Decimal
            Get
                Return CType(Me(Me.tableSalesBillMain.PartAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalesBillMain.PartAmtColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PurBillDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tablePurBillDetail As PurBillDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurBillDetail = CType(Me.Table,PurBillDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tablePurBillDetail.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tablePurBillDetail.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablePurBillDetail.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablePurBillDetail.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tablePurBillDetail.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePurBillDetail.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Price() As Decimal
            Get
                Return CType(Me(Me.tablePurBillDetail.PriceColumn),Decimal)
            End Get
            Set
                Me(Me.tablePurBillDetail.PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PriceUnit() As String
            Get
                Return CType(Me(Me.tablePurBillDetail.PriceUnitColumn),String)
            End Get
            Set
                Me(Me.tablePurBillDetail.PriceUnitColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesBillDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesBillDetail As SalesBillDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesBillDetail = CType(Me.Table,SalesBillDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableSalesBillDetail.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableSalesBillDetail.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSalesBillDetail.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableSalesBillDetail.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableSalesBillDetail.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesBillDetail.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Price() As Decimal
            Get
                Return CType(Me(Me.tableSalesBillDetail.PriceColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalesBillDetail.PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PriceUnit() As String
            Get
                Return CType(Me(Me.tableSalesBillDetail.PriceUnitColumn),String)
            End Get
            Set
                Me(Me.tableSalesBillDetail.PriceUnitColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesOrderSelDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesOrderSelDetail As SalesOrderSelDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesOrderSelDetail = CType(Me.Table,SalesOrderSelDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableSalesOrderSelDetail.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableSalesOrderSelDetail.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableSalesOrderSelDetail.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableSalesOrderSelDetail.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableSalesOrderSelDetail.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesOrderSelDetail.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesOrdID() As Integer
            Get
                Return CType(Me(Me.tableSalesOrderSelDetail.SalesOrdIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesOrderSelDetail.SalesOrdIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SubOrderFinishItemRow
        Inherits Global.System.Data.DataRow
        
        Private tableSubOrderFinishItem As SubOrderFinishItemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSubOrderFinishItem = CType(Me.Table,SubOrderFinishItemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubOrderID() As Integer
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.SubOrderIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.SubOrderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubOrderNo() As Integer
            Get
                Return CType(Me(Me.tableSubOrderFinishItem.SubOrderNoColumn),Integer)
            End Get
            Set
                Me(Me.tableSubOrderFinishItem.SubOrderNoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
