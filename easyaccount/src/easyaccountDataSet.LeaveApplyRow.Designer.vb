Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PurOrderMainQueryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate() As Date
            Get
                Return CType(Me(Me.tablePurOrderMainQuery.OrderDateColumn),Date)
            End Get
            Set
                Me(Me.tablePurOrderMainQuery.OrderDateColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesDCMainQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesDCMainQuery As SalesDCMainQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesDCMainQuery = CType(Me.Table,SalesDCMainQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesDCID() As Integer
            Get
                Return CType(Me(Me.tableSalesDCMainQuery.SalesDCIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesDCMainQuery.SalesDCIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCRefNo() As Integer
            Get
                Return CType(Me(Me.tableSalesDCMainQuery.DCRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesDCMainQuery.DCRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCNo() As String
            Get
                Return CType(Me(Me.tableSalesDCMainQuery.DCNoColumn),String)
            End Get
            Set
                Me(Me.tableSalesDCMainQuery.DCNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDCUsed() As Boolean
            Get
                Return CType(Me(Me.tableSalesDCMainQuery.IsDCUsedColumn),Boolean)
            End Get
            Set
                Me(Me.tableSalesDCMainQuery.IsDCUsedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCDate() As Date
            Get
                Return CType(Me(Me.tableSalesDCMainQuery.DCDateColumn),Date)
            End Get
            Set
                Me(Me.tableSalesDCMainQuery.DCDateColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesOrderMainQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesOrderMainQuery As SalesOrderMainQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesOrderMainQuery = CType(Me.Table,SalesOrderMainQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesOrdID() As Integer
            Get
                Return CType(Me(Me.tableSalesOrderMainQuery.SalesOrdIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesOrderMainQuery.SalesOrdIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesOrderNo() As Integer
            Get
                Return CType(Me(Me.tableSalesOrderMainQuery.SalesOrderNoColumn),Integer)
            End Get
            Set
                Me(Me.tableSalesOrderMainQuery.SalesOrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsOrderUsed() As Boolean
            Get
                Return CType(Me(Me.tableSalesOrderMainQuery.IsOrderUsedColumn),Boolean)
            End Get
            Set
                Me(Me.tableSalesOrderMainQuery.IsOrderUsedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDate() As Date
            Get
                Return CType(Me(Me.tableSalesOrderMainQuery.OrderDateColumn),Date)
            End Get
            Set
                Me(Me.tableSalesOrderMainQuery.OrderDateColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EmpMasterRow
        Inherits Global.System.Data.DataRow
        
        Private tableEmpMaster As EmpMasterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmpMaster = CType(Me.Table,EmpMasterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpID() As Integer
            Get
                Return CType(Me(Me.tableEmpMaster.EmpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableEmpMaster.EmpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpName() As String
            Get
                Return CType(Me(Me.tableEmpMaster.EmpNameColumn),String)
            End Get
            Set
                Me(Me.tableEmpMaster.EmpNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLeaveApplyRows() As LeaveApplyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_LeaveApply_EmpMaster")),LeaveApplyRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLeaveApplySubRows() As LeaveApplySubRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_LeaveApplySub_EmpMaster")),LeaveApplySubRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSalStatement1Rows() As SalStatement1Row()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_SalStatement1_EmpMaster")),SalStatement1Row())
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LeaveApplyRow
        Inherits Global.System.Data.DataRow
        
        Private tableLeaveApply As LeaveApplyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLeaveApply = CType(Me.Table,LeaveApplyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveAppLID() As Integer
            Get
                Return CType(Me(Me.tableLeaveApply.LeaveAppLIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApply.LeaveAppLIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveAppNo() As Integer
            Get
                Return CType(Me(Me.tableLeaveApply.LeaveAppNoColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApply.LeaveAppNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveDate() As Date
            Get
                Return CType(Me(Me.tableLeaveApply.LeaveDateColumn),Date)
            End Get
            Set
                Me(Me.tableLeaveApply.LeaveDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpID() As Integer
            Get
                Return CType(Me(Me.tableLeaveApply.EmpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApply.EmpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpCode() As String
            Get
                Return CType(Me(Me.tableLeaveApply.EmpCodeColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApply.EmpCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpName() As String
            Get
                Return CType(Me(Me.tableLeaveApply.EmpNameColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApply.EmpNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Designation() As String
            Get
                Return CType(Me(Me.tableLeaveApply.DesignationColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApply.DesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableLeaveApply.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'LeaveApply' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeaveApply.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpTitle() As String
            Get
                Return CType(Me(Me.tableLeaveApply.EmpTitleColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApply.EmpTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsApproved() As Boolean
            Get
                Return CType(Me(Me.tableLeaveApply.IsApprovedColumn),Boolean)
            End Get
            Set
                Me(Me.tableLeaveApply.IsApprovedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApproveBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableLeaveApply.ApproveByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApproveBy' in table 'LeaveApply' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeaveApply.ApproveByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApproveID() As Integer
            Get
                Return CType(Me(Me.tableLeaveApply.ApproveIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApply.ApproveIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApproveOn() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLeaveApply.ApproveOnColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApproveOn' in table 'LeaveApply' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeaveApply.ApproveOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Comments() As String
            Get
                Try 
                    Return CType(Me(Me.tableLeaveApply.CommentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comments' in table 'LeaveApply' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeaveApply.CommentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveType() As String
            Get
                Return CType(Me(Me.tableLeaveApply.LeaveTypeColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApply.LeaveTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsAttendance() As Boolean
            Get
                Return CType(Me(Me.tableLeaveApply.IsAttendanceColumn),Boolean)
            End Get
            Set
                Me(Me.tableLeaveApply.IsAttendanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpMasterRow() As EmpMasterRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_LeaveApply_EmpMaster")),EmpMasterRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_LeaveApply_EmpMaster"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tableLeaveApply.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tableLeaveApply.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApproveByNull() As Boolean
            Return Me.IsNull(Me.tableLeaveApply.ApproveByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApproveByNull()
            Me(Me.tableLeaveApply.ApproveByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApproveOnNull() As Boolean
            Return Me.IsNull(Me.tableLeaveApply.ApproveOnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApproveOnNull()
            Me(Me.tableLeaveApply.ApproveOnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableLeaveApply.CommentsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommentsNull()
            Me(Me.tableLeaveApply.CommentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLeaveApplySubRows() As LeaveApplySubRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_LeaveApplySub_LeaveApply")),LeaveApplySubRow())
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LeaveApplySubRow
        Inherits Global.System.Data.DataRow
        
        Private tableLeaveApplySub As LeaveApplySubDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLeaveApplySub = CType(Me.Table,LeaveApplySubDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveAppLID() As Integer
            Get
                Return CType(Me(Me.tableLeaveApplySub.LeaveAppLIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApplySub.LeaveAppLIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveAppNo() As Integer
            Get
                Return CType(Me(Me.tableLeaveApplySub.LeaveAppNoColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApplySub.LeaveAppNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpID() As Integer
            Get
                Return CType(Me(Me.tableLeaveApplySub.EmpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveApplySub.EmpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableLeaveApplySub.DateColumn),Date)
            End Get
            Set
                Me(Me.tableLeaveApplySub.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Days() As Decimal
            Get
                Return CType(Me(Me.tableLeaveApplySub.DaysColumn),Decimal)
            End Get
            Set
                Me(Me.tableLeaveApplySub.DaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Assign() As String
            Get
                Return CType(Me(Me.tableLeaveApplySub.AssignColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApplySub.AssignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason() As String
            Get
                Return CType(Me(Me.tableLeaveApplySub.ReasonColumn),String)
            End Get
            Set
                Me(Me.tableLeaveApplySub.ReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SlNo() As Byte
            Get
                Return CType(Me(Me.tableLeaveApplySub.SlNoColumn),Byte)
            End Get
            Set
                Me(Me.tableLeaveApplySub.SlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsAttendance() As Boolean
            Get
                Return CType(Me(Me.tableLeaveApplySub.IsAttendanceColumn),Boolean)
            End Get
            Set
                Me(Me.tableLeaveApplySub.IsAttendanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpMasterRow() As EmpMasterRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_LeaveApplySub_EmpMaster")),EmpMasterRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_LeaveApplySub_EmpMaster"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveApplyRow() As LeaveApplyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_LeaveApplySub_LeaveApply")),LeaveApplyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_LeaveApplySub_LeaveApply"))
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LeaveMasterRow
        Inherits Global.System.Data.DataRow
        
        Private tableLeaveMaster As LeaveMasterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLeaveMaster = CType(Me.Table,LeaveMasterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveID() As Integer
            Get
                Return CType(Me(Me.tableLeaveMaster.LeaveIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLeaveMaster.LeaveIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveName() As String
            Get
                Return CType(Me(Me.tableLeaveMaster.LeaveNameColumn),String)
            End Get
            Set
                Me(Me.tableLeaveMaster.LeaveNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveShort() As String
            Get
                Try 
                    Return CType(Me(Me.tableLeaveMaster.LeaveShortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaveShort' in table 'LeaveMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeaveMaster.LeaveShortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaveShortNull() As Boolean
            Return Me.IsNull(Me.tableLeaveMaster.LeaveShortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaveShortNull()
            Me(Me.tableLeaveMaster.LeaveShortColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MastPlaceRow
        Inherits Global.System.Data.DataRow
        
        Private tableMastPlace As MastPlaceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMastPlace = CType(Me.Table,MastPlaceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Place() As String
            Get
                Return CType(Me(Me.tableMastPlace.PlaceColumn),String)
            End Get
            Set
                Me(Me.tableMastPlace.PlaceColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SalStatement1Row
        Inherits Global.System.Data.DataRow
        
        Private tableSalStatement1 As SalStatement1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalStatement1 = CType(Me.Table,SalStatement1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayID() As Integer
            Get
                Return CType(Me(Me.tableSalStatement1.PayIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalStatement1.PayIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableSalStatement1.DateColumn),Date)
            End Get
            Set
                Me(Me.tableSalStatement1.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableSalStatement1.YearColumn),String)
            End Get
            Set
                Me(Me.tableSalStatement1.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableSalStatement1.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalStatement1.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpName() As String
            Get
                Return CType(Me(Me.tableSalStatement1.EmpNameColumn),String)
            End Get
            Set
                Me(Me.tableSalStatement1.EmpNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmpID() As Integer
            Get
                Return CType(Me(Me.tableSalStatement1.EmpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSalStatement1.EmpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Designation() As String
            Get
                Return CType(Me(Me.tableSalStatement1.DesignationColumn),String)
            End Get
            Set
                Me(Me.tableSalStatement1.DesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentDays() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.PresentDaysColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.PresentDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WeekOffs() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.WeekOffsColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.WeekOffsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LveReserve() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.LveReserveColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.LveReserveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LveDays() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.LveDaysColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.LveDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LOP() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.LOPColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.LOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalaryDays() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.SalaryDaysColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.SalaryDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Basic() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.BasicColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.BasicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DA() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.DAColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HRA() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.HRAColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.HRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotSalary() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.TotSalaryColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.TotSalaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrossSalary() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.GrossSalaryColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.GrossSalaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LessDebit() As Decimal
            Get
                Return CType(Me(Me.tableSalStatement1.LessDebitColumn),Decimal)
            End Get
            Set
                Me(Me.tableSalStatement1.LessDebitColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
