Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetLedgerMastRows() As LedgerMastRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_LedgerMast_compmast")),LedgerMastRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetTransDataQueryRows() As TransDataQueryRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_TransData_compmast1")),TransDataQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetGodownMastRows() As GodownMastRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_GodownMast_compmast")),GodownMastRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetSalStatement1Rows() As SalStatement1Row()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_SalStatement1_compmast")),SalStatement1Row())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetItemMasterMastRows() As ItemMasterMastRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_ItemMaster_compmast1")),ItemMasterMastRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class STMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableSTMast As STMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTMast = CType(Me.Table,STMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STID() As Integer
            Get
                Return CType(Me(Me.tableSTMast.STIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSTMast.STIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMast.STCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STCode' in table 'STMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMast.STCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STName() As String
            Get
                Return CType(Me(Me.tableSTMast.STNameColumn),String)
            End Get
            Set
                Me(Me.tableSTMast.STNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxAcNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMast.TaxAcNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxAcNo' in table 'STMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMast.TaxAcNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FineIntAcNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMast.FineIntAcNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FineIntAcNo' in table 'STMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMast.FineIntAcNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax() As Decimal
            Get
                Return CType(Me(Me.tableSTMast.TaxColumn),Decimal)
            End Get
            Set
                Me(Me.tableSTMast.TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cess() As Decimal
            Get
                Return CType(Me(Me.tableSTMast.CessColumn),Decimal)
            End Get
            Set
                Me(Me.tableSTMast.CessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHECess() As Decimal
            Get
                Return CType(Me(Me.tableSTMast.SHECessColumn),Decimal)
            End Get
            Set
                Me(Me.tableSTMast.SHECessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Abatement() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSTMast.AbatementColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Abatement' in table 'STMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMast.AbatementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NotificationNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTMast.NotificationNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NotificationNo' in table 'STMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTMast.NotificationNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTCodeNull() As Boolean
            Return Me.IsNull(Me.tableSTMast.STCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTCodeNull()
            Me(Me.tableSTMast.STCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxAcNoNull() As Boolean
            Return Me.IsNull(Me.tableSTMast.TaxAcNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxAcNoNull()
            Me(Me.tableSTMast.TaxAcNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFineIntAcNoNull() As Boolean
            Return Me.IsNull(Me.tableSTMast.FineIntAcNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFineIntAcNoNull()
            Me(Me.tableSTMast.FineIntAcNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAbatementNull() As Boolean
            Return Me.IsNull(Me.tableSTMast.AbatementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAbatementNull()
            Me(Me.tableSTMast.AbatementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotificationNoNull() As Boolean
            Return Me.IsNull(Me.tableSTMast.NotificationNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotificationNoNull()
            Me(Me.tableSTMast.NotificationNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LedgerMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableLedgerMast As LedgerMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLedgerMast = CType(Me.Table,LedgerMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableLedgerMast.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableLedgerMast.LedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.GroupIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.GroupIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reserved() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.ReservedColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.ReservedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerType() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.LedgerTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LedgerType' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.LedgerTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDutyTax() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsDutyTaxColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsDutyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DutyTaxType() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.DutyTaxTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DutyTaxType' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.DutyTaxTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DTName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.DTNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DTName' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.DTNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DTTax() As Decimal
            Get
                Return CType(Me(Me.tableLedgerMast.DTTaxColumn),Decimal)
            End Get
            Set
                Me(Me.tableLedgerMast.DTTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalcMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.CalcMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CalcMethod' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.CalcMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DTIgnoreTDS() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.DTIgnoreTDSColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.DTIgnoreTDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DutyTaxID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.DutyTaxIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.DutyTaxIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DTIsSalesTax() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.DTIsSalesTaxColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DTIsSalesTax' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.DTIsSalesTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsVat() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsVatColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsVatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATClass() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.VATClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VATClass' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.VATClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATPer() As Decimal
            Get
                Return CType(Me(Me.tableLedgerMast.VATPerColumn),Decimal)
            End Get
            Set
                Me(Me.tableLedgerMast.VATPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.VATIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.VATIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSVAT() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsSVATColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsSVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsST() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsSTColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STCat() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.STCatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STCat' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.STCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.STIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.STIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTCS() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsTCSColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsTCSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTDS() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsTDSColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsTDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSDedColType() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.TDSDedColTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSDedColType' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.TDSDedColTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSIsLower() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.TDSIsLowerColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.TDSIsLowerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSSection() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.TDSSectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSSection' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.TDSSectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSLowerRate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.TDSLowerRateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSLowerRate' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.TDSLowerRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSIgnoreLimit() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.TDSIgnoreLimitColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.TDSIgnoreLimitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsExcise() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsExciseColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsExciseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExReg() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.ExRegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExReg' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.ExRegColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExRange() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.ExRangeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExRange' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.ExRangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExDiv() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.ExDivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExDiv' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.ExDivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExComm() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.ExCommColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExComm' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.ExCommColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExPurchase() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.ExPurchaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExPurchase' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.ExPurchaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsFBT() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsFBTColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsFBTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTCat() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.FBTCatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBTCat' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.FBTCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTSection() As String
            Get
                Try 
                    Return CType(Me(Me.tableLedgerMast.FBTSectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBTSection' in table 'LedgerMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLedgerMast.FBTSectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTID() As Integer
            Get
                Return CType(Me(Me.tableLedgerMast.FBTIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedgerMast.FBTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDepri() As Boolean
            Get
                Return CType(Me(Me.tableLedgerMast.IsDepriColumn),Boolean)
            End Get
            Set
                Me(Me.tableLedgerMast.IsDepriColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IstDepri() As Decimal
            Get
                Return CType(Me(Me.tableLedgerMast.IstDepriColumn),Decimal)
            End Get
            Set
                Me(Me.tableLedgerMast.IstDepriColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IIndDepri() As Decimal
            Get
                Return CType(Me(Me.tableLedgerMast.IIndDepriColumn),Decimal)
            End Get
            Set
                Me(Me.tableLedgerMast.IIndDepriColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compmastRow() As compmastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_LedgerMast_compmast")),compmastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_LedgerMast_compmast"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLedgerTypeNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.LedgerTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLedgerTypeNull()
            Me(Me.tableLedgerMast.LedgerTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDutyTaxTypeNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.DutyTaxTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDutyTaxTypeNull()
            Me(Me.tableLedgerMast.DutyTaxTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDTNameNull() As Boolean
            Return Me.IsNull(Me.tableLedgerMast.DTNameColumn)
        End Function
        
    End Class
    
End Class
