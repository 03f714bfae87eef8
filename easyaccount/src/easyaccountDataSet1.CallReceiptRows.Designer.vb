Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet1
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GodownMastRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GodownName() As String
            Get
                Return CType(Me(Me.tableGodownMast.GodownNameColumn),String)
            End Get
            Set
                Me(Me.tableGodownMast.GodownNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStreetNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.StreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStreetNull()
            Me(Me.tableGodownMast.StreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.AreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAreaNull()
            Me(Me.tableGodownMast.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPlaceNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.PlaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPlaceNull()
            Me(Me.tableGodownMast.PlaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPincodeNull() As Boolean
            Return Me.IsNull(Me.tableGodownMast.PincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPincodeNull()
            Me(Me.tableGodownMast.PincodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class JobCardInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableJobCardInfo As JobCardInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJobCardInfo = CType(Me.Table,JobCardInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JobCardID() As Integer
            Get
                Return CType(Me(Me.tableJobCardInfo.JobCardIDColumn),Integer)
            End Get
            Set
                Me(Me.tableJobCardInfo.JobCardIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerName() As String
            Get
                Return CType(Me(Me.tableJobCardInfo.CustomerNameColumn),String)
            End Get
            Set
                Me(Me.tableJobCardInfo.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Process() As String
            Get
                Try 
                    Return CType(Me(Me.tableJobCardInfo.ProcessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Process' in table 'JobCardInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJobCardInfo.ProcessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PartyRefNo() As String
            Get
                Return CType(Me(Me.tableJobCardInfo.PartyRefNoColumn),String)
            End Get
            Set
                Me(Me.tableJobCardInfo.PartyRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableJobCardInfo.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableJobCardInfo.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableJobCardInfo.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableJobCardInfo.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableJobCardInfo.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableJobCardInfo.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Lot() As String
            Get
                Return CType(Me(Me.tableJobCardInfo.LotColumn),String)
            End Get
            Set
                Me(Me.tableJobCardInfo.LotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerID() As Integer
            Get
                Return CType(Me(Me.tableJobCardInfo.CustomerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableJobCardInfo.CustomerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsProcessNull() As Boolean
            Return Me.IsNull(Me.tableJobCardInfo.ProcessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetProcessNull()
            Me(Me.tableJobCardInfo.ProcessColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class CallMainRow
        Inherits Global.System.Data.DataRow
        
        Private tableCallMain As CallMainDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCallMain = CType(Me.Table,CallMainDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CallID() As Integer
            Get
                Return CType(Me(Me.tableCallMain.CallIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.CallIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CallNumber() As Integer
            Get
                Return CType(Me(Me.tableCallMain.CallNumberColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.CallNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerID() As Integer
            Get
                Return CType(Me(Me.tableCallMain.CustomerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.CustomerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerName() As String
            Get
                Return CType(Me(Me.tableCallMain.CustomerNameColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Street() As String
            Get
                Return CType(Me(Me.tableCallMain.StreetColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.StreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area() As String
            Get
                Return CType(Me(Me.tableCallMain.AreaColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Place() As String
            Get
                Return CType(Me(Me.tableCallMain.PlaceColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.PlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Pincode() As String
            Get
                Return CType(Me(Me.tableCallMain.PincodeColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.PincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableCallMain.DateColumn),Date)
            End Get
            Set
                Me(Me.tableCallMain.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Complaint() As String
            Get
                Return CType(Me(Me.tableCallMain.ComplaintColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.ComplaintColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CallReceivedBy() As String
            Get
                Return CType(Me(Me.tableCallMain.CallReceivedByColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.CallReceivedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CallType() As String
            Get
                Return CType(Me(Me.tableCallMain.CallTypeColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.CallTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IsMaterialRecd() As Boolean
            Get
                Return CType(Me(Me.tableCallMain.IsMaterialRecdColumn),Boolean)
            End Get
            Set
                Me(Me.tableCallMain.IsMaterialRecdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableCallMain.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableCallMain.YearColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReportID() As Integer
            Get
                Return CType(Me(Me.tableCallMain.ReportIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.ReportIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceEngineer() As String
            Get
                Return CType(Me(Me.tableCallMain.ServiceEngineerColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.ServiceEngineerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EmpID() As Integer
            Get
                Return CType(Me(Me.tableCallMain.EmpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.EmpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CallNumberStr() As String
            Get
                Return CType(Me(Me.tableCallMain.CallNumberStrColumn),String)
            End Get
            Set
                Me(Me.tableCallMain.CallNumberStrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableCallMain.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCallMain.LedgerIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class CustReceiptRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustReceipt As CustReceiptDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustReceipt = CType(Me.Table,CustReceiptDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptID() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.ReceiptIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.ReceiptIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptRefNo() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.ReceiptRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.ReceiptRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerName() As String
            Get
                Return CType(Me(Me.tableCustReceipt.CustomerNameColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Street() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustReceipt.StreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Street' in table 'CustReceipt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustReceipt.StreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustReceipt.AreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Area' in table 'CustReceipt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustReceipt.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Place() As String
            Get
                Return CType(Me(Me.tableCustReceipt.PlaceColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.PlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Pincode() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustReceipt.PincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pincode' in table 'CustReceipt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustReceipt.PincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerID() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.CustomerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.CustomerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustLedgerID() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.CustLedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.CustLedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableCustReceipt.DateColumn),Date)
            End Get
            Set
                Me(Me.tableCustReceipt.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BankCashLedgerName() As String
            Get
                Return CType(Me(Me.tableCustReceipt.BankCashLedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.BankCashLedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BankCashLedgerID() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.BankCashLedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.BankCashLedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ChqDDNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustReceipt.ChqDDNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChqDDNo' in table 'CustReceipt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustReceipt.ChqDDNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ChqDDDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCustReceipt.ChqDDDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChqDDDate' in table 'CustReceipt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustReceipt.ChqDDDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Amount() As Decimal
            Get
                Return CType(Me(Me.tableCustReceipt.AmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableCustReceipt.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptAmt() As Decimal
            Get
                Return CType(Me(Me.tableCustReceipt.ReceiptAmtColumn),Decimal)
            End Get
            Set
                Me(Me.tableCustReceipt.ReceiptAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PayType() As String
            Get
                Return CType(Me(Me.tableCustReceipt.PayTypeColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.PayTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableCustReceipt.YearColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TransID() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.TransIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.TransIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EntryRefNo() As Integer
            Get
                Return CType(Me(Me.tableCustReceipt.EntryRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableCustReceipt.EntryRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Narration() As String
            Get
                Return CType(Me(Me.tableCustReceipt.NarrationColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.NarrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PartyBank() As String
            Get
                Return CType(Me(Me.tableCustReceipt.PartyBankColumn),String)
            End Get
            Set
                Me(Me.tableCustReceipt.PartyBankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HoldChq() As Boolean
            Get
                Return CType(Me(Me.tableCustReceipt.HoldChqColumn),Boolean)
            End Get
            Set
                Me(Me.tableCustReceipt.HoldChqColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStreetNull() As Boolean
            Return Me.IsNull(Me.tableCustReceipt.StreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStreetNull()
            Me(Me.tableCustReceipt.StreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tableCustReceipt.AreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAreaNull()
            Me(Me.tableCustReceipt.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPincodeNull() As Boolean
            Return Me.IsNull(Me.tableCustReceipt.PincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPincodeNull()
            Me(Me.tableCustReceipt.PincodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsChqDDNoNull() As Boolean
            Return Me.IsNull(Me.tableCustReceipt.ChqDDNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetChqDDNoNull()
            Me(Me.tableCustReceipt.ChqDDNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsChqDDDateNull() As Boolean
            Return Me.IsNull(Me.tableCustReceipt.ChqDDDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetChqDDDateNull()
            Me(Me.tableCustReceipt.ChqDDDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ClaimSubmitSubRow
        Inherits Global.System.Data.DataRow
        
        Private tableClaimSubmitSub As ClaimSubmitSubDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClaimSubmitSub = CType(Me.Table,ClaimSubmitSubDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClaimID() As Integer
            Get
                Return CType(Me(Me.tableClaimSubmitSub.ClaimIDColumn),Integer)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.ClaimIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClaimRefNo() As Integer
            Get
                Return CType(Me(Me.tableClaimSubmitSub.ClaimRefNoColumn),Integer)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.ClaimRefNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode() As String
            Get
                Return CType(Me(Me.tableClaimSubmitSub.ItemCodeColumn),String)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tableClaimSubmitSub.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Qty() As Decimal
            Get
                Return CType(Me(Me.tableClaimSubmitSub.QtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QtyUnit() As String
            Get
                Return CType(Me(Me.tableClaimSubmitSub.QtyUnitColumn),String)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.QtyUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemID() As Integer
            Get
                Return CType(Me(Me.tableClaimSubmitSub.ItemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.ItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SlNo() As Byte
            Get
                Return CType(Me(Me.tableClaimSubmitSub.SlNoColumn),Byte)
            End Get
            Set
                Me(Me.tableClaimSubmitSub.SlNoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
