Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ItemMasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableItemMaster.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableItemMaster.ItemIDColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSCatQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableTDSCatQuery As TDSCatQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTDSCatQuery = CType(Me.Table,TDSCatQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSID() As Integer
            Get
                Return CType(Me(Me.tableTDSCatQuery.TDSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSCatQuery.TDSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCat() As String
            Get
                Return CType(Me(Me.tableTDSCatQuery.TDSCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSCatQuery.TDSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SectionCode() As String
            Get
                Return CType(Me(Me.tableTDSCatQuery.SectionCodeColumn),String)
            End Get
            Set
                Me(Me.tableTDSCatQuery.SectionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentCode() As String
            Get
                Return CType(Me(Me.tableTDSCatQuery.PaymentCodeColumn),String)
            End Get
            Set
                Me(Me.tableTDSCatQuery.PaymentCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSPayeeListRows() As TDSPayeeListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSPayeeList_TDSCat")),TDSPayeeListRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSPayeeListQueryRows() As TDSPayeeListQueryRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSPayeeList_TDSCat2")),TDSPayeeListQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSSalaryListRows() As TDSSalaryListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSSalaryList_TDSCat")),TDSSalaryListRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSPayeeListRow
        Inherits Global.System.Data.DataRow
        
        Private tableTDSPayeeList As TDSPayeeListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTDSPayeeList = CType(Me.Table,TDSPayeeListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSID() As Integer
            Get
                Return CType(Me(Me.tableTDSPayeeList.TDSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSPayeeList.TDSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeID() As Integer
            Get
                Return CType(Me(Me.tableTDSPayeeList.PayeeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSPayeeList.PayeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeCat() As String
            Get
                Return CType(Me(Me.tableTDSPayeeList.PayeeCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSPayeeList.PayeeCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThresholdLimitFrom() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeList.ThresholdLimitFromColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeList.ThresholdLimitFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LimitTo() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeList.LimitToColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeList.LimitToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDS() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeList.TDSColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeList.TDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surcharge() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeList.SurchargeColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeList.SurchargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EduCess() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeList.EduCessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeList.EduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeList.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeList.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCat() As String
            Get
                Return CType(Me(Me.tableTDSPayeeList.TDSCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSPayeeList.TDSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Salary() As Boolean
            Get
                Return CType(Me(Me.tableTDSPayeeList.SalaryColumn),Boolean)
            End Get
            Set
                Me(Me.tableTDSPayeeList.SalaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCatQueryRow() As TDSCatQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat")),TDSCatQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCatRow() As TDSCatRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat1")),TDSCatRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSSalaryListRows() As TDSSalaryListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSSalaryList_TDSPayeeList")),TDSSalaryListRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSPayeeListQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableTDSPayeeListQuery As TDSPayeeListQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTDSPayeeListQuery = CType(Me.Table,TDSPayeeListQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSID() As Integer
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.TDSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.TDSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeID() As Integer
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.PayeeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.PayeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeCat() As String
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.PayeeCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.PayeeCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThresholdLimitFrom() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.ThresholdLimitFromColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.ThresholdLimitFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LimitTo() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.LimitToColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.LimitToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDS() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.TDSColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.TDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surcharge() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.SurchargeColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.SurchargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EduCess() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.EduCessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.EduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCat() As String
            Get
                Return CType(Me(Me.tableTDSPayeeListQuery.TDSCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSPayeeListQuery.TDSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCatQueryRow() As TDSCatQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat2")),TDSCatQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat2"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCatRow() As TDSCatRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat3")),TDSCatRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSPayeeList_TDSCat3"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSSalaryListRows() As TDSSalaryListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSSalaryList_TDSPayeeList1")),TDSSalaryListRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSCatRow
        Inherits Global.System.Data.DataRow
        
        Private tableTDSCat As TDSCatDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTDSCat = CType(Me.Table,TDSCatDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSID() As Integer
            Get
                Return CType(Me(Me.tableTDSCat.TDSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSCat.TDSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCat() As String
            Get
                Return CType(Me(Me.tableTDSCat.TDSCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSCat.TDSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SectionCode() As String
            Get
                Return CType(Me(Me.tableTDSCat.SectionCodeColumn),String)
            End Get
            Set
                Me(Me.tableTDSCat.SectionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentCode() As String
            Get
                Return CType(Me(Me.tableTDSCat.PaymentCodeColumn),String)
            End Get
            Set
                Me(Me.tableTDSCat.PaymentCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSSalaryListRows() As TDSSalaryListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSSalaryList_TDSCat1")),TDSSalaryListRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSPayeeListQueryRows() As TDSPayeeListQueryRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSPayeeList_TDSCat3")),TDSPayeeListQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTDSPayeeListRows() As TDSPayeeListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TDSPayeeList_TDSCat1")),TDSPayeeListRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TCSCatRow
        Inherits Global.System.Data.DataRow
        
        Private tableTCSCat As TCSCatDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTCSCat = CType(Me.Table,TCSCatDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSID() As Integer
            Get
                Return CType(Me(Me.tableTCSCat.TCSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTCSCat.TCSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCat() As String
            Get
                Return CType(Me(Me.tableTCSCat.TCSCatColumn),String)
            End Get
            Set
                Me(Me.tableTCSCat.TCSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SectionCode() As String
            Get
                Return CType(Me(Me.tableTCSCat.SectionCodeColumn),String)
            End Get
            Set
                Me(Me.tableTCSCat.SectionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentCode() As String
            Get
                Return CType(Me(Me.tableTCSCat.PaymentCodeColumn),String)
            End Get
            Set
                Me(Me.tableTCSCat.PaymentCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTCSPayeeListQueryRows() As TCSPayeeListQueryRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TCSPayeeList_TCSCat2")),TCSPayeeListQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTCSPayeeListRows() As TCSPayeeListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TCSPayeeList_TCSCat")),TCSPayeeListRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TCSPayeeListRow
        Inherits Global.System.Data.DataRow
        
        Private tableTCSPayeeList As TCSPayeeListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTCSPayeeList = CType(Me.Table,TCSPayeeListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSID() As Integer
            Get
                Return CType(Me(Me.tableTCSPayeeList.TCSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTCSPayeeList.TCSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeID() As Integer
            Get
                Return CType(Me(Me.tableTCSPayeeList.PayeeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTCSPayeeList.PayeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeCat() As String
            Get
                Return CType(Me(Me.tableTCSPayeeList.PayeeCatColumn),String)
            End Get
            Set
                Me(Me.tableTCSPayeeList.PayeeCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThresholdLimitFrom() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeList.ThresholdLimitFromColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeList.ThresholdLimitFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LimitTo() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeList.LimitToColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeList.LimitToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCS() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeList.TCSColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeList.TCSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surcharge() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeList.SurchargeColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeList.SurchargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EduCess() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeList.EduCessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeList.EduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeList.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeList.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCat() As String
            Get
                Return CType(Me(Me.tableTCSPayeeList.TCSCatColumn),String)
            End Get
            Set
                Me(Me.tableTCSPayeeList.TCSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCatQueryRow() As TCSCatQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat1")),TCSCatQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCatRow() As TCSCatRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat")),TCSCatRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TCSCatQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableTCSCatQuery As TCSCatQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTCSCatQuery = CType(Me.Table,TCSCatQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSID() As Integer
            Get
                Return CType(Me(Me.tableTCSCatQuery.TCSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTCSCatQuery.TCSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCat() As String
            Get
                Return CType(Me(Me.tableTCSCatQuery.TCSCatColumn),String)
            End Get
            Set
                Me(Me.tableTCSCatQuery.TCSCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SectionCode() As String
            Get
                Return CType(Me(Me.tableTCSCatQuery.SectionCodeColumn),String)
            End Get
            Set
                Me(Me.tableTCSCatQuery.SectionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentCode() As String
            Get
                Return CType(Me(Me.tableTCSCatQuery.PaymentCodeColumn),String)
            End Get
            Set
                Me(Me.tableTCSCatQuery.PaymentCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTCSPayeeListQueryRows() As TCSPayeeListQueryRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TCSPayeeList_TCSCat3")),TCSPayeeListQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTCSPayeeListRows() As TCSPayeeListRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TCSPayeeList_TCSCat1")),TCSPayeeListRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TCSPayeeListQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableTCSPayeeListQuery As TCSPayeeListQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTCSPayeeListQuery = CType(Me.Table,TCSPayeeListQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSID() As Integer
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.TCSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.TCSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeID() As Integer
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.PayeeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.PayeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeCat() As String
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.PayeeCatColumn),String)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.PayeeCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThresholdLimitFrom() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.ThresholdLimitFromColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.ThresholdLimitFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LimitTo() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.LimitToColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.LimitToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCS() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.TCSColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.TCSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surcharge() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.SurchargeColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.SurchargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EduCess() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.EduCessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.EduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCat() As String
            Get
                Return CType(Me(Me.tableTCSPayeeListQuery.TCSCatColumn),String)
            End Get
            Set
                Me(Me.tableTCSPayeeListQuery.TCSCatColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
