Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LedgerMastRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDTNameNull()
            Me(Me.tableLedgerMast.DTNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCalcMethodNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.CalcMethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCalcMethodNull()
            Me(Me.tableLedgerMast.CalcMethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDTIsSalesTaxNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.DTIsSalesTaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDTIsSalesTaxNull()
            Me(Me.tableLedgerMast.DTIsSalesTaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVATClassNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.VATClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVATClassNull()
            Me(Me.tableLedgerMast.VATClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTCatNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.STCatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTCatNull()
            Me(Me.tableLedgerMast.STCatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSDedColTypeNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.TDSDedColTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSDedColTypeNull()
            Me(Me.tableLedgerMast.TDSDedColTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSSectionNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.TDSSectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSSectionNull()
            Me(Me.tableLedgerMast.TDSSectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSLowerRateNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.TDSLowerRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSLowerRateNull()
            Me(Me.tableLedgerMast.TDSLowerRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExRegNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.ExRegColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExRegNull()
            Me(Me.tableLedgerMast.ExRegColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExRangeNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.ExRangeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExRangeNull()
            Me(Me.tableLedgerMast.ExRangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExDivNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.ExDivColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExDivNull()
            Me(Me.tableLedgerMast.ExDivColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExCommNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.ExCommColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExCommNull()
            Me(Me.tableLedgerMast.ExCommColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExPurchaseNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.ExPurchaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExPurchaseNull()
            Me(Me.tableLedgerMast.ExPurchaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBTCatNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.FBTCatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBTCatNull()
            Me(Me.tableLedgerMast.FBTCatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBTSectionNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.FBTSectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBTSectionNull()
            Me(Me.tableLedgerMast.FBTSectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPartyMastQueryRows() As PartyMastQueryRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_PartyMast_LedgerMast")),PartyMastQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPartyMastRows() As PartyMastRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_PartyMast_LedgerMast1")),PartyMastRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTransDataRows() As TransDataRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_TransData_LedgerMast")),TransDataRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTransDataQueryRows() As TransDataQueryRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_TransData_LedgerMast1")),TransDataQueryRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LedgersListRow
        Inherits Global.System.Data.DataRow
        
        Private tableLedgersList As LedgersListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLedgersList = CType(Me.Table,LedgersListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableLedgersList.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableLedgersList.LedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubGroup() As String
            Get
                Return CType(Me(Me.tableLedgersList.SubGroupColumn),String)
            End Get
            Set
                Me(Me.tableLedgersList.SubGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrimaryGrp() As String
            Get
                Return CType(Me(Me.tableLedgersList.PrimaryGrpColumn),String)
            End Get
            Set
                Me(Me.tableLedgersList.PrimaryGrpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubPrimary() As String
            Get
                Return CType(Me(Me.tableLedgersList.SubPrimaryColumn),String)
            End Get
            Set
                Me(Me.tableLedgersList.SubPrimaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgersList.GroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupName' in table 'LedgersList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgersList.GroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OpBalance() As Decimal
            Get
                Return CType(Me(Me.tableLedgersList.OpBalanceColumn),Decimal)
            End Get
            Set
                Me(Me.tableLedgersList.OpBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DrCr() As String
            Get
                Return CType(Me(Me.tableLedgersList.DrCrColumn),String)
            End Get
            Set
                Me(Me.tableLedgersList.DrCrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableLedgersList.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgersList.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableLedgersList.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgersList.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableLedgersList.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            Me(Me.tableLedgersList.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TransDataQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableTransDataQuery As TransDataQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransDataQuery = CType(Me.Table,TransDataQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableTransDataQuery.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransDataQuery.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableTransDataQuery.DateColumn),Date)
            End Get
            Set
                Me(Me.tableTransDataQuery.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryRefno() As Integer
            Get
                Return CType(Me(Me.tableTransDataQuery.EntryRefnoColumn),Integer)
            End Get
            Set
                Me(Me.tableTransDataQuery.EntryRefnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransID() As Integer
            Get
                Return CType(Me(Me.tableTransDataQuery.TransIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransDataQuery.TransIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableTransDataQuery.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransDataQuery.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryDirectly() As Boolean
            Get
                Return CType(Me(Me.tableTransDataQuery.EntryDirectlyColumn),Boolean)
            End Get
            Set
                Me(Me.tableTransDataQuery.EntryDirectlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DrCr() As String
            Get
                Return CType(Me(Me.tableTransDataQuery.DrCrColumn),String)
            End Get
            Set
                Me(Me.tableTransDataQuery.DrCrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Debit() As Decimal
            Get
                Return CType(Me(Me.tableTransDataQuery.DebitColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransDataQuery.DebitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Credit() As Decimal
            Get
                Return CType(Me(Me.tableTransDataQuery.CreditColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransDataQuery.CreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableTransDataQuery.YearColumn),String)
            End Get
            Set
                Me(Me.tableTransDataQuery.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableTransDataQuery.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableTransDataQuery.LedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SlNo() As Integer
            Get
                Return CType(Me(Me.tableTransDataQuery.SlNoColumn),Integer)
            End Get
            Set
                Me(Me.tableTransDataQuery.SlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransDataQuery.NarrationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration' in table 'TransDataQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransDataQuery.NarrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherType() As String
            Get
                Return CType(Me(Me.tableTransDataQuery.VoucherTypeColumn),String)
            End Get
            Set
                Me(Me.tableTransDataQuery.VoucherTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compmastRow() As compmastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TransData_compmast1")),compmastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TransData_compmast1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerMastRow() As LedgerMastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TransData_LedgerMast1")),LedgerMastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TransData_LedgerMast1"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNarrationNull() As Boolean
            Return Me.IsNull(Me.tableTransDataQuery.NarrationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNarrationNull()
            Me(Me.tableTransDataQuery.NarrationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GodownMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableGodownMast As GodownMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGodownMast = CType(Me.Table,GodownMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GodownID() As Integer
            Get
                Return CType(Me(Me.tableGodownMast.GodownIDColumn),Integer)
            End Get
            Set
                Me(Me.tableGodownMast.GodownIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GodownName() As String
            Get
                Return CType(Me(Me.tableGodownMast.GodownNameColumn),String)
            End Get
            Set
                Me(Me.tableGodownMast.GodownNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Street() As String
            Get
                Try 
                    Return CType(Me(Me.tableGodownMast.StreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Street' in table 'GodownMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGodownMast.StreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As String
            Get
                Try 
                    Return CType(Me(Me.tableGodownMast.AreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Area' in table 'GodownMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGodownMast.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Place() As String
            Get
                Try 
                    Return CType(Me(Me.tableGodownMast.PlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Place' in table 'GodownMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGodownMast.PlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pincode() As String
            Get
                Try 
                    Return CType(Me(Me.tableGodownMast.PincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pincode' in table 'GodownMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGodownMast.PincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableGodownMast.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableGodownMast.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compmastRow() As compmastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_GodownMast_compmast")),compmastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_GodownMast_compmast"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStreetNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.StreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStreetNull()
            Me(Me.tableGodownMast.StreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.AreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAreaNull()
            Me(Me.tableGodownMast.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlaceNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.PlaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlaceNull()
            Me(Me.tableGodownMast.PlaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPincodeNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.PincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPincodeNull()
            Me(Me.tableGodownMast.PincodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ItemMasterQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableItemMasterQuery As ItemMasterQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableItemMasterQuery = CType(Me.Table,ItemMasterQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableItemMasterQuery.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterQuery.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableItemMasterQuery.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterQuery.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit() As String
            Get
                Return CType(Me(Me.tableItemMasterQuery.UnitColumn),String)
            End Get
            Set
                Me(Me.tableItemMasterQuery.UnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableItemMasterQuery.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableItemMasterQuery.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurStock() As Decimal
            Get
                Return CType(Me(Me.tableItemMasterQuery.CurStockColumn),Decimal)
            End Get
            Set
                Me(Me.tableItemMasterQuery.CurStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitMastRow() As UnitMastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_ItemMaster_UnitMast1")),UnitMastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_ItemMaster_UnitMast1"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PurDCMainQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tablePurDCMainQuery As PurDCMainQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurDCMainQuery = CType(Me.Table,PurDCMainQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurDCID() As Integer
            Get
                Return CType(Me(Me.tablePurDCMainQuery.PurDCIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePurDCMainQuery.PurDCIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCRefNo() As Integer
            Get
                Return CType(Me(Me.tablePurDCMainQuery.DCRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tablePurDCMainQuery.DCRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCNo() As String
            Get
                Return CType(Me(Me.tablePurDCMainQuery.DCNoColumn),String)
            End Get
            Set
                Me(Me.tablePurDCMainQuery.DCNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDCUsed() As Boolean
            Get
                Return CType(Me(Me.tablePurDCMainQuery.IsDCUsedColumn),Boolean)
            End Get
            Set
                Me(Me.tablePurDCMainQuery.IsDCUsedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCDate() As Date
            Get
                Return CType(Me(Me.tablePurDCMainQuery.DCDateColumn),Date)
            End Get
            Set
                Me(Me.tablePurDCMainQuery.DCDateColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class PurOrderMainQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tablePurOrderMainQuery As PurOrderMainQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePurOrderMainQuery = CType(Me.Table,PurOrderMainQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurOrdID() As Integer
            Get
                Return CType(Me(Me.tablePurOrderMainQuery.PurOrdIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePurOrderMainQuery.PurOrdIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurOrderNo() As Integer
            Get
                Return CType(Me(Me.tablePurOrderMainQuery.PurOrderNoColumn),Integer)
            End Get
            Set
                Me(Me.tablePurOrderMainQuery.PurOrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsOrderUsed() As Boolean
            Get
                Return CType(Me(Me.tablePurOrderMainQuery.IsOrderUsedColumn),Boolean)
            End Get
            Set
                Me(Me.tablePurOrderMainQuery.IsOrderUsedColumn) = value
            End Set
        End Property
    End Class
    
End Class
