Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pincode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.pincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pincode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.pincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.phoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phone' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.phoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mobile() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.mobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mobile' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.mobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property web() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.webColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'web' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.webColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fax' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FinYearFrom() As Date
            Get
                Return CType(Me(Me.tablecompmast.FinYearFromColumn),Date)
            End Get
            Set
                Me(Me.tablecompmast.FinYearFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FinYearTo() As Date
            Get
                Return CType(Me(Me.tablecompmast.FinYearToColumn),Date)
            End Get
            Set
                Me(Me.tablecompmast.FinYearToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BooksBeginFrom() As Date
            Get
                Return CType(Me(Me.tablecompmast.BooksBeginFromColumn),Date)
            End Get
            Set
                Me(Me.tablecompmast.BooksBeginFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Security() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.SecurityColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.SecurityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Password() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Password' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastEntryDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.LastEntryDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastEntryDate' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.LastEntryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FromYear() As Date
            Get
                Return CType(Me(Me.tablecompmast.FromYearColumn),Date)
            End Get
            Set
                Me(Me.tablecompmast.FromYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToYear() As Date
            Get
                Return CType(Me(Me.tablecompmast.ToYearColumn),Date)
            End Get
            Set
                Me(Me.tablecompmast.ToYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurYear() As String
            Get
                Return CType(Me(Me.tablecompmast.CurYearColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.CurYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurCulInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.CurCulInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurCulInfo' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.CurCulInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompType() As String
            Get
                Return CType(Me(Me.tablecompmast.CompTypeColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.CompTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IntegAccWithInv() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.IntegAccWithInvColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.IntegAccWithInvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrencyName() As String
            Get
                Return CType(Me(Me.tablecompmast.CurrencyNameColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.CurrencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrencySymbol() As String
            Get
                Return CType(Me(Me.tablecompmast.CurrencySymbolColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.CurrencySymbolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DecSymbol() As String
            Get
                Return CType(Me(Me.tablecompmast.DecSymbolColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.DecSymbolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DigitFormat() As String
            Get
                Return CType(Me(Me.tablecompmast.DigitFormatColumn),String)
            End Get
            Set
                Me(Me.tablecompmast.DigitFormatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoOfDec() As Byte
            Get
                Return CType(Me(Me.tablecompmast.NoOfDecColumn),Byte)
            End Get
            Set
                Me(Me.tablecompmast.NoOfDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InExOrPL() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.InExOrPLColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.InExOrPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UseDrCr() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.UseDrCrColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.UseDrCrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurAlert() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.PurAlertColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.PurAlertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrintCashBillImm() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.PrintCashBillImmColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.PrintCashBillImmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaterialSepSlNo() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.MaterialSepSlNoColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.MaterialSepSlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DealerOpt() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.DealerOptColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.DealerOptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MultiGodown() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.MultiGodownColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.MultiGodownColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MultiPrice() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.MultiPriceColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.MultiPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeductRawKit() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.DeductRawKitColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.DeductRawKitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashBillSepSlNo() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.CashBillSepSlNoColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.CashBillSepSlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UseRemarks() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.UseRemarksColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.UseRemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NegStock() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.NegStockColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.NegStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaintainBatch() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.MaintainBatchColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.MaintainBatchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsePOStoCash() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.UsePOStoCashColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.UsePOStoCashColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdateSalesPrice() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.UpdateSalesPriceColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.UpdateSalesPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdatePurPrice() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.UpdatePurPriceColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.UpdatePurPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShowLastPrice() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.ShowLastPriceColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.ShowLastPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNoPrefix() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.BillNoPrefixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNoPrefix' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.BillNoPrefixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableVat() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableVatColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableVatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdjustOutCSTinVAT() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.AdjustOutCSTinVATColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.AdjustOutCSTinVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATCountry() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.VATCountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VATCountry' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.VATCountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VATState() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.VATStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VATState' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.VATStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIN() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIN' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableST() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableSTColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STRegNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STRegNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STRegNo' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STRegNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STDateofReg() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STDateofRegColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STDateofReg' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STDateofRegColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAssesseCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STAssesseCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAssesseCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STAssesseCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STProvidedSTName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STProvidedSTNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STProvidedSTName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STProvidedSTNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STServiceTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STServiceTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STServiceTax' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STEduCess() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STEduCessColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STEduCess' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STSheCess() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STSheCessColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STSheCess' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STSheCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STEnableEduCess() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.STEnableEduCessColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.STEnableEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STEnableSheCess() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.STEnableSheCessColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.STEnableSheCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STDivisionCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STDivisionCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STDivisionCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STDivisionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STDivisionName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STDivisionNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STDivisionName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STDivisionNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STRangeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STRangeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STRangeCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STRangeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STRangeName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STRangeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STRangeName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STRangeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STCommCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STCommCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STCommCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STCommCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STCommName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STCommNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STCommName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STCommNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STBankCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STBankCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STBankCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STBankCodeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
