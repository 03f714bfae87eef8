Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Public Partial Class TCSPayeeListQueryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCatQueryRow() As TCSCatQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat3")),TCSCatQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat3"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCatRow() As TCSCatRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat2")),TCSCatRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TCSPayeeList_TCSCat2"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TDSSalaryListRow
        Inherits Global.System.Data.DataRow
        
        Private tableTDSSalaryList As TDSSalaryListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTDSSalaryList = CType(Me.Table,TDSSalaryListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSID() As Integer
            Get
                Return CType(Me(Me.tableTDSSalaryList.TDSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSSalaryList.TDSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeID() As Integer
            Get
                Return CType(Me(Me.tableTDSSalaryList.PayeeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTDSSalaryList.PayeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeeCat() As String
            Get
                Return CType(Me(Me.tableTDSSalaryList.PayeeCatColumn),String)
            End Get
            Set
                Me(Me.tableTDSSalaryList.PayeeCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FromSalary() As Decimal
            Get
                Return CType(Me(Me.tableTDSSalaryList.FromSalaryColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSSalaryList.FromSalaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToSalary() As Decimal
            Get
                Return CType(Me(Me.tableTDSSalaryList.ToSalaryColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSSalaryList.ToSalaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FixAmount() As Decimal
            Get
                Return CType(Me(Me.tableTDSSalaryList.FixAmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSSalaryList.FixAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDS() As Decimal
            Get
                Return CType(Me(Me.tableTDSSalaryList.TDSColumn),Decimal)
            End Get
            Set
                Me(Me.tableTDSSalaryList.TDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SlNo() As Byte
            Get
                Return CType(Me(Me.tableTDSSalaryList.SlNoColumn),Byte)
            End Get
            Set
                Me(Me.tableTDSSalaryList.SlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSPayeeListQueryRow() As TDSPayeeListQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSSalaryList_TDSPayeeList1")),TDSPayeeListQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSSalaryList_TDSPayeeList1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSPayeeListRow() As TDSPayeeListRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSSalaryList_TDSPayeeList")),TDSPayeeListRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSSalaryList_TDSPayeeList"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCatRow() As TDSCatRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSSalaryList_TDSCat1")),TDSCatRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSSalaryList_TDSCat1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCatQueryRow() As TDSCatQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TDSSalaryList_TDSCat")),TDSCatQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TDSSalaryList_TDSCat"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VATMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableVATMast As VATMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVATMast = CType(Me.Table,VATMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATDesc() As String
            Get
                Return CType(Me(Me.tableVATMast.VATDescColumn),String)
            End Get
            Set
                Me(Me.tableVATMast.VATDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATID() As Integer
            Get
                Return CType(Me(Me.tableVATMast.VATIDColumn),Integer)
            End Get
            Set
                Me(Me.tableVATMast.VATIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATPer() As Decimal
            Get
                Return CType(Me(Me.tableVATMast.VATPerColumn),Decimal)
            End Get
            Set
                Me(Me.tableVATMast.VATPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Freight() As Boolean
            Get
                Return CType(Me(Me.tableVATMast.FreightColumn),Boolean)
            End Get
            Set
                Me(Me.tableVATMast.FreightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableVATMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableVATMast.ActiveColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CSTMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableCSTMast As CSTMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCSTMast = CType(Me.Table,CSTMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTID() As Integer
            Get
                Return CType(Me(Me.tableCSTMast.CSTIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCSTMast.CSTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTDesc() As String
            Get
                Return CType(Me(Me.tableCSTMast.CSTDescColumn),String)
            End Get
            Set
                Me(Me.tableCSTMast.CSTDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTPer() As Decimal
            Get
                Return CType(Me(Me.tableCSTMast.CSTPerColumn),Decimal)
            End Get
            Set
                Me(Me.tableCSTMast.CSTPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Freight() As Boolean
            Get
                Return CType(Me(Me.tableCSTMast.FreightColumn),Boolean)
            End Get
            Set
                Me(Me.tableCSTMast.FreightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCSTMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableCSTMast.ActiveColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CSTMastQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableCSTMastQuery As CSTMastQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCSTMastQuery = CType(Me.Table,CSTMastQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTID() As Integer
            Get
                Return CType(Me(Me.tableCSTMastQuery.CSTIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCSTMastQuery.CSTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTDesc() As String
            Get
                Return CType(Me(Me.tableCSTMastQuery.CSTDescColumn),String)
            End Get
            Set
                Me(Me.tableCSTMastQuery.CSTDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTPer() As Decimal
            Get
                Return CType(Me(Me.tableCSTMastQuery.CSTPerColumn),Decimal)
            End Get
            Set
                Me(Me.tableCSTMastQuery.CSTPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Freight() As Boolean
            Get
                Return CType(Me(Me.tableCSTMastQuery.FreightColumn),Boolean)
            End Get
            Set
                Me(Me.tableCSTMastQuery.FreightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCSTMastQuery.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableCSTMastQuery.ActiveColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class STMastQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableSTMastQuery As STMastQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTMastQuery = CType(Me.Table,STMastQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STID() As Integer
            Get
                Return CType(Me(Me.tableSTMastQuery.STIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSTMastQuery.STIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMastQuery.STCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STCode' in table 'STMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMastQuery.STCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STName() As String
            Get
                Return CType(Me(Me.tableSTMastQuery.STNameColumn),String)
            End Get
            Set
                Me(Me.tableSTMastQuery.STNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxAcNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMastQuery.TaxAcNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxAcNo' in table 'STMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMastQuery.TaxAcNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FineIntAcNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMastQuery.FineIntAcNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FineIntAcNo' in table 'STMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMastQuery.FineIntAcNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax() As Decimal
            Get
                Return CType(Me(Me.tableSTMastQuery.TaxColumn),Decimal)
            End Get
            Set
                Me(Me.tableSTMastQuery.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cess() As Decimal
            Get
                Return CType(Me(Me.tableSTMastQuery.CessColumn),Decimal)
            End Get
            Set
                Me(Me.tableSTMastQuery.CessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableSTMastQuery.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableSTMastQuery.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Abatement() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSTMastQuery.AbatementColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Abatement' in table 'STMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMastQuery.AbatementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NotificationNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMastQuery.NotificationNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NotificationNo' in table 'STMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMastQuery.NotificationNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTCodeNull() As Boolean
            Return Me.IsNull(Me.tableSTMastQuery.STCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTCodeNull()
            Me(Me.tableSTMastQuery.STCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxAcNoNull() As Boolean
            Return Me.IsNull(Me.tableSTMastQuery.TaxAcNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxAcNoNull()
            Me(Me.tableSTMastQuery.TaxAcNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFineIntAcNoNull() As Boolean
            Return Me.IsNull(Me.tableSTMastQuery.FineIntAcNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFineIntAcNoNull()
            Me(Me.tableSTMastQuery.FineIntAcNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAbatementNull() As Boolean
            Return Me.IsNull(Me.tableSTMastQuery.AbatementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAbatementNull()
            Me(Me.tableSTMastQuery.AbatementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotificationNoNull() As Boolean
            Return Me.IsNull(Me.tableSTMastQuery.NotificationNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotificationNoNull()
            Me(Me.tableSTMastQuery.NotificationNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FBTCatQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableFBTCatQuery As FBTCatQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFBTCatQuery = CType(Me.Table,FBTCatQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTID() As Integer
            Get
                Return CType(Me(Me.tableFBTCatQuery.FBTIDColumn),Integer)
            End Get
            Set
                Me(Me.tableFBTCatQuery.FBTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTCat() As String
            Get
                Return CType(Me(Me.tableFBTCatQuery.FBTCatColumn),String)
            End Get
            Set
                Me(Me.tableFBTCatQuery.FBTCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SectionCode() As String
            Get
                Return CType(Me(Me.tableFBTCatQuery.SectionCodeColumn),String)
            End Get
            Set
                Me(Me.tableFBTCatQuery.SectionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Return CType(Me(Me.tableFBTCatQuery.PercentageColumn),Decimal)
            End Get
            Set
                Me(Me.tableFBTCatQuery.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetFBTListQueryRows() As FBTListQueryRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_FBTList_FBTCat3")),FBTListQueryRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FBTListQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableFBTListQuery As FBTListQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFBTListQuery = CType(Me.Table,FBTListQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTID() As Integer
            Get
                Return CType(Me(Me.tableFBTListQuery.FBTIDColumn),Integer)
            End Get
            Set
                Me(Me.tableFBTListQuery.FBTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeID() As Integer
            Get
                Return CType(Me(Me.tableFBTListQuery.TypeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableFBTListQuery.TypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeName() As String
            Get
                Return CType(Me(Me.tableFBTListQuery.TypeNameColumn),String)
            End Get
            Set
                Me(Me.tableFBTListQuery.TypeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBT() As Decimal
            Get
                Return CType(Me(Me.tableFBTListQuery.FBTColumn),Decimal)
            End Get
            Set
                Me(Me.tableFBTListQuery.FBTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surcharge() As Decimal
            Get
                Return CType(Me(Me.tableFBTListQuery.SurchargeColumn),Decimal)
            End Get
            Set
                Me(Me.tableFBTListQuery.SurchargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EduCess() As Decimal
            Get
                Return CType(Me(Me.tableFBTListQuery.EduCessColumn),Decimal)
            End Get
            Set
                Me(Me.tableFBTListQuery.EduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableFBTListQuery.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableFBTListQuery.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTCatQueryRow() As FBTCatQueryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_FBTList_FBTCat3")),FBTCatQueryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_FBTList_FBTCat3"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ExciseMastQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableExciseMastQuery As ExciseMastQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableExciseMastQuery = CType(Me.Table,ExciseMastQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExciseID() As Integer
            Get
                Return CType(Me(Me.tableExciseMastQuery.ExciseIDColumn),Integer)
            End Get
            Set
                Me(Me.tableExciseMastQuery.ExciseIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExciseDuty() As String
            Get
                Return CType(Me(Me.tableExciseMastQuery.ExciseDutyColumn),String)
            End Get
            Set
                Me(Me.tableExciseMastQuery.ExciseDutyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax() As Decimal
            Get
                Return CType(Me(Me.tableExciseMastQuery.TaxColumn),Decimal)
            End Get
            Set
                Me(Me.tableExciseMastQuery.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalcMethod() As String
            Get
                Return CType(Me(Me.tableExciseMastQuery.CalcMethodColumn),String)
            End Get
            Set
                Me(Me.tableExciseMastQuery.CalcMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableExciseMastQuery.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableExciseMastQuery.ActiveColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class compmastRow
        Inherits Global.System.Data.DataRow
        
        Private tablecompmast As compmastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecompmast = CType(Me.Table,compmastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tablecompmast.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tablecompmast.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compname() As String
            Get
                Return CType(Me(Me.tablecompmast.compnameColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.compnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property street() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.streetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'street' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.streetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property area() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.areaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'area' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.areaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property place() As String
            Get
                Return CType(Me(Me.tablecompmast.placeColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.placeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property State() As String
            Get
                Return CType(Me(Me.tablecompmast.StateColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tablecompmast.CountryColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.CountryColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
