Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalStatement1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event SalStatement1RowDeleted As SalStatement1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSalStatement1Row(ByVal row As SalStatement1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSalStatement1Row( _
                    ByVal _Date As Date,  _
                    ByVal Year As String,  _
                    ByVal parentcompmastRowByFK_SalStatement1_compmast As compmastRow,  _
                    ByVal EmpName As String,  _
                    ByVal parentEmpMasterRowByFK_SalStatement1_EmpMaster As EmpMasterRow,  _
                    ByVal Designation As String,  _
                    ByVal PresentDays As Decimal,  _
                    ByVal WeekOffs As Decimal,  _
                    ByVal LveReserve As Decimal,  _
                    ByVal LveDays As Decimal,  _
                    ByVal LOP As Decimal,  _
                    ByVal SalaryDays As Decimal,  _
                    ByVal Basic As Decimal,  _
                    ByVal DA As Decimal,  _
                    ByVal HRA As Decimal,  _
                    ByVal TotSalary As Decimal,  _
                    ByVal GrossSalary As Decimal,  _
                    ByVal LessDebit As Decimal,  _
                    ByVal LessDeposit As Decimal,  _
                    ByVal EPF As Decimal,  _
                    ByVal ESI As Decimal,  _
                    ByVal OtherDed As Decimal,  _
                    ByVal NetSalary As Decimal,  _
                    ByVal ReserveCleared As Boolean,  _
                    ByVal LSS As Decimal) As SalStatement1Row
            Dim rowSalStatement1Row As SalStatement1Row = CType(Me.NewRow,SalStatement1Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, _Date, Year, parentcompmastRowByFK_SalStatement1_compmast(0), EmpName, parentEmpMasterRowByFK_SalStatement1_EmpMaster(0), Designation, PresentDays, WeekOffs, LveReserve, LveDays, LOP, SalaryDays, Basic, DA, HRA, TotSalary, GrossSalary, LessDebit, LessDeposit, EPF, ESI, OtherDed, NetSalary, ReserveCleared, LSS}
            rowSalStatement1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowSalStatement1Row)
            Return rowSalStatement1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPayID(ByVal PayID As Integer) As SalStatement1Row
            Return CType(Me.Rows.Find(New Object() {PayID}),SalStatement1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SalStatement1DataTable = CType(MyBase.Clone,SalStatement1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SalStatement1DataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPayID = MyBase.Columns("PayID")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnYear = MyBase.Columns("Year")
            Me.columnCompID = MyBase.Columns("CompID")
            Me.columnEmpName = MyBase.Columns("EmpName")
            Me.columnEmpID = MyBase.Columns("EmpID")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columnPresentDays = MyBase.Columns("PresentDays")
            Me.columnWeekOffs = MyBase.Columns("WeekOffs")
            Me.columnLveReserve = MyBase.Columns("LveReserve")
            Me.columnLveDays = MyBase.Columns("LveDays")
            Me.columnLOP = MyBase.Columns("LOP")
            Me.columnSalaryDays = MyBase.Columns("SalaryDays")
            Me.columnBasic = MyBase.Columns("Basic")
            Me.columnDA = MyBase.Columns("DA")
            Me.columnHRA = MyBase.Columns("HRA")
            Me.columnTotSalary = MyBase.Columns("TotSalary")
            Me.columnGrossSalary = MyBase.Columns("GrossSalary")
            Me.columnLessDebit = MyBase.Columns("LessDebit")
            Me.columnLessDeposit = MyBase.Columns("LessDeposit")
            Me.columnEPF = MyBase.Columns("EPF")
            Me.columnESI = MyBase.Columns("ESI")
            Me.columnOtherDed = MyBase.Columns("OtherDed")
            Me.columnNetSalary = MyBase.Columns("NetSalary")
            Me.columnReserveCleared = MyBase.Columns("ReserveCleared")
            Me.columnLSS = MyBase.Columns("LSS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPayID = New Global.System.Data.DataColumn("PayID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayID)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Date")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnYear = New Global.System.Data.DataColumn("Year", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear)
            Me.columnCompID = New Global.System.Data.DataColumn("CompID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompID)
            Me.columnEmpName = New Global.System.Data.DataColumn("EmpName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmpName)
            Me.columnEmpID = New Global.System.Data.DataColumn("EmpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmpID)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnPresentDays = New Global.System.Data.DataColumn("PresentDays", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresentDays)
            Me.columnWeekOffs = New Global.System.Data.DataColumn("WeekOffs", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeekOffs)
            Me.columnLveReserve = New Global.System.Data.DataColumn("LveReserve", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLveReserve)
            Me.columnLveDays = New Global.System.Data.DataColumn("LveDays", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLveDays)
            Me.columnLOP = New Global.System.Data.DataColumn("LOP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOP)
            Me.columnSalaryDays = New Global.System.Data.DataColumn("SalaryDays", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalaryDays)
            Me.columnBasic = New Global.System.Data.DataColumn("Basic", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasic)
            Me.columnDA = New Global.System.Data.DataColumn("DA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDA)
            Me.columnHRA = New Global.System.Data.DataColumn("HRA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHRA)
            Me.columnTotSalary = New Global.System.Data.DataColumn("TotSalary", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotSalary)
            Me.columnGrossSalary = New Global.System.Data.DataColumn("GrossSalary", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossSalary)
            Me.columnLessDebit = New Global.System.Data.DataColumn("LessDebit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLessDebit)
            Me.columnLessDeposit = New Global.System.Data.DataColumn("LessDeposit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLessDeposit)
            Me.columnEPF = New Global.System.Data.DataColumn("EPF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPF)
            Me.columnESI = New Global.System.Data.DataColumn("ESI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESI)
            Me.columnOtherDed = New Global.System.Data.DataColumn("OtherDed", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDed)
            Me.columnNetSalary = New Global.System.Data.DataColumn("NetSalary", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetSalary)
            Me.columnReserveCleared = New Global.System.Data.DataColumn("ReserveCleared", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReserveCleared)
            Me.columnLSS = New Global.System.Data.DataColumn("LSS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLSS)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPayID}, true))
            Me.columnPayID.AutoIncrement = true
            Me.columnPayID.AllowDBNull = false
            Me.columnPayID.ReadOnly = true
            Me.columnPayID.Unique = true
            Me.columnDate.AllowDBNull = false
            Me.columnYear.AllowDBNull = false
            Me.columnYear.MaxLength = 50
            Me.columnCompID.AllowDBNull = false
            Me.columnEmpName.AllowDBNull = false
            Me.columnEmpName.MaxLength = 150
            Me.columnEmpID.AllowDBNull = false
            Me.columnDesignation.AllowDBNull = false
            Me.columnDesignation.MaxLength = 150
            Me.columnPresentDays.AllowDBNull = false
            Me.columnWeekOffs.AllowDBNull = false
            Me.columnLveReserve.AllowDBNull = false
            Me.columnLveDays.AllowDBNull = false
            Me.columnLOP.AllowDBNull = false
            Me.columnSalaryDays.AllowDBNull = false
            Me.columnBasic.AllowDBNull = false
            Me.columnDA.AllowDBNull = false
            Me.columnHRA.AllowDBNull = false
            Me.columnTotSalary.AllowDBNull = false
            Me.columnGrossSalary.AllowDBNull = false
            Me.columnLessDebit.AllowDBNull = false
            Me.columnLessDeposit.AllowDBNull = false
            Me.columnEPF.AllowDBNull = false
            Me.columnESI.AllowDBNull = false
            Me.columnOtherDed.AllowDBNull = false
            Me.columnNetSalary.AllowDBNull = false
            Me.columnReserveCleared.AllowDBNull = false
            Me.columnLSS.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSalStatement1Row() As SalStatement1Row
            Return CType(Me.NewRow,SalStatement1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalStatement1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalStatement1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SalStatement1RowChanged(Me, New SalStatement1RowChangeEvent(CType(e.Row,SalStatement1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SalStatement1RowChanging(Me, New SalStatement1RowChangeEvent(CType(e.Row,SalStatement1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SalStatement1RowDeleted(Me, New SalStatement1RowChangeEvent(CType(e.Row,SalStatement1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SalStatement1RowDeleting(Me, New SalStatement1RowChangeEvent(CType(e.Row,SalStatement1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSalStatement1Row(ByVal row As SalStatement1Row)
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
            attribute2.FixedValue = "SalStatement1DataTable"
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
    Partial Public Class ItemMasterMastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnCommissionSale As Global.System.Data.DataColumn
        
        Private columnCommodityCode As Global.System.Data.DataColumn
        
        Private columnCompID As Global.System.Data.DataColumn
        
        Private columnCurDamageStock As Global.System.Data.DataColumn
        
        Private columnCurDamageVal As Global.System.Data.DataColumn
        
        Private columnCurStock As Global.System.Data.DataColumn
        
        Private columnCurStockVal As Global.System.Data.DataColumn
        
        Private columnDecimal As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnDutyType As Global.System.Data.DataColumn
        
        Private columnInnerUnit As Global.System.Data.DataColumn
        
        Private columnIsExciseStock As Global.System.Data.DataColumn
        
        Private columnIsKit As Global.System.Data.DataColumn
        
        Private columnItemCode As Global.System.Data.DataColumn
        
        Private columnItemID As Global.System.Data.DataColumn
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnItemNo As Global.System.Data.DataColumn
        
        Private columnMRP As Global.System.Data.DataColumn
        
        Private columnMRPPer As Global.System.Data.DataColumn
        
        Private columnMainUnit As Global.System.Data.DataColumn
        
        Private columnManufacturer As Global.System.Data.DataColumn
        
        Private columnPurAlertQty As Global.System.Data.DataColumn
        
        Private columnPurPer As Global.System.Data.DataColumn
        
        Private columnPurchaseRate As Global.System.Data.DataColumn
        
        Private columnSalesPer As Global.System.Data.DataColumn
        
        Private columnSalesRate As Global.System.Data.DataColumn
        
        Private columnStockValue As Global.System.Data.DataColumn
        
        Private columnUnit As Global.System.Data.DataColumn
        
        Private columnUnitNos As Global.System.Data.DataColumn
        
        Private columnUnitType As Global.System.Data.DataColumn
        
        Private columnVATPer As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ItemMasterMast"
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
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommissionSaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommissionSale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommodityCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommodityCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurDamageStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurDamageStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurDamageValColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurDamageVal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurStockValColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurStockVal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecimalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecimal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DutyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDutyType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InnerUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInnerUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsExciseStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsExciseStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsKitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsKit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMRP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MRPPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMRPPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MainUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ManufacturerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnManufacturer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurAlertQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurAlertQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchaseRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StockValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStockValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitNosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitNos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATPer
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ItemMasterMastRow
            Get
                Return CType(Me.Rows(index),ItemMasterMastRow)
            End Get
        End Property
        
        Public Event ItemMasterMastRowChanging As ItemMasterMastRowChangeEventHandler
        
        Public Event ItemMasterMastRowChanged As ItemMasterMastRowChangeEventHandler
        
        Public Event ItemMasterMastRowDeleting As ItemMasterMastRowChangeEventHandler
        
        Public Event ItemMasterMastRowDeleted As ItemMasterMastRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddItemMasterMastRow(ByVal row As ItemMasterMastRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
