Option Strict Off
Option Explicit On

Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastEntryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastEntryDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FromYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFromYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurCulInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurCulInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntegAccWithInvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntegAccWithInv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrencySymbolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrencySymbol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DecSymbolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecSymbol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DigitFormatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDigitFormat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoOfDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoOfDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InExOrPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInExOrPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UseDrCrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseDrCr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurAlertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurAlert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrintCashBillImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrintCashBillImm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaterialSepSlNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaterialSepSlNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DealerOptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDealerOpt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MultiGodownColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMultiGodown
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MultiPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMultiPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DeductRawKitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeductRawKit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CashBillSepSlNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashBillSepSlNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UseRemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NegStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNegStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaintainBatchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaintainBatch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsePOStoCashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsePOStoCash
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdateSalesPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdateSalesPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdatePurPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdatePurPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShowLastPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowLastPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNoPrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNoPrefix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableVatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableVat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdjustOutCSTinVATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustOutCSTinVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATCountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VATStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STRegNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTRegNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STDateofRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTDateofReg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAssesseCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAssesseCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STProvidedSTNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTProvidedSTName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STServiceTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTServiceTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STEduCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEduCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STSheCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTSheCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STEnableEduCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEnableEduCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STEnableSheCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTEnableSheCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STDivisionCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTDivisionCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STDivisionNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTDivisionName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STRangeCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTRangeCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STRangeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTRangeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STCommCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTCommCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STCommNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTCommName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STBankCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTBankCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STBankNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTBankName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STBankAddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTBankAdd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableTDSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableTDS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSSurchargeEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSSurchargeEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSEduCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSEduCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSSheCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSSheCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSTaxAssessNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSTaxAssessNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSITCircleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSITCircle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSDeductorTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSDeductorType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSResPersonNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSResPersonName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSDesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSDesignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSPlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSPlace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSPincodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSPincode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSCountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TDSStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTDSState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableTCSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableTCS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSSurchargeEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSSurchargeEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSEduCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSEduCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSSheCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSSheCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSTaxAssessNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSTaxAssessNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSITCircleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSITCircle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSDeductorTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSDeductorType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSResPersonNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSResPersonName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSDesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSDesignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSPlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSPlace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSPincodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSPincode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSCountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCSStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCSState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableExciseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableExcise
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExPanRegNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExPanRegNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExCommColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExComm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExReportColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExReport
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExSurchargeEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExSurchargeEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExEduCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExEduCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExSheCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExSheCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExRangeCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExRangeCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExRangeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExRangeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExRangeAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExRangeAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExDivCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExDivCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExDivNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExDivName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExDivAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExDivAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableFBTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableFBT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTAssesseCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTAssesseCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTAssesseTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTAssesseType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTClauseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTClause
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTSurchargeEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTSurchargeEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTEduCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTEduCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBTSheCessEnableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBTSheCessEnable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnableBCTTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableBCTT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAbatementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAbatement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSampleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSample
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As compmastRow
            Get
                Return CType(Me.Rows(index),compmastRow)
            End Get
        End Property
        
        Public Event compmastRowChanging As compmastRowChangeEventHandler
        
        Public Event compmastRowChanged As compmastRowChangeEventHandler
        
        Public Event compmastRowDeleting As compmastRowChangeEventHandler
        
        Public Event compmastRowDeleted As compmastRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddcompmastRow(ByVal row As compmastRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddcompmastRow( _
                    ByVal compname As String,  _
                    ByVal street As String,  _
                    ByVal area As String,  _
                    ByVal place As String,  _
                    ByVal State As String,  _
                    ByVal Country As String,  _
                    ByVal pincode As String,  _
                    ByVal phone As String,  _
                    ByVal mobile As String,  _
                    ByVal web As String,  _
                    ByVal fax As String,  _
                    ByVal Email As String,  _
                    ByVal FinYearFrom As Date,  _
                    ByVal FinYearTo As Date,  _
                    ByVal BooksBeginFrom As Date,  _
                    ByVal Active As Boolean,  _
                    ByVal Security As Boolean,  _
                    ByVal Password As String,  _
                    ByVal LastEntryDate As Date,  _
                    ByVal FromYear As Date,  _
                    ByVal ToYear As Date,  _
                    ByVal CurYear As String,  _
                    ByVal CurCulInfo As String,  _
                    ByVal CompType As String,  _
                    ByVal IntegAccWithInv As Boolean,  _
                    ByVal CurrencyName As String,  _
                    ByVal CurrencySymbol As String,  _
                    ByVal DecSymbol As String,  _
                    ByVal DigitFormat As String,  _
                    ByVal NoOfDec As Byte,  _
                    ByVal InExOrPL As Boolean,  _
                    ByVal UseDrCr As Boolean,  _
                    ByVal PurAlert As Boolean,  _
                    ByVal PrintCashBillImm As Boolean,  _
                    ByVal MaterialSepSlNo As Boolean,  _
                    ByVal DealerOpt As Boolean,  _
                    ByVal MultiGodown As Boolean,  _
                    ByVal MultiPrice As Boolean,  _
                    ByVal DeductRawKit As Boolean,  _
                    ByVal CashBillSepSlNo As Boolean,  _
                    ByVal UseRemarks As Boolean,  _
                    ByVal NegStock As Boolean,  _
                    ByVal MaintainBatch As Boolean,  _
                    ByVal UsePOStoCash As Boolean,  _
                    ByVal UpdateSalesPrice As Boolean,  _
                    ByVal UpdatePurPrice As Boolean,  _
                    ByVal ShowLastPrice As Boolean,  _
                    ByVal BillNoPrefix As String,  _
                    ByVal EnableVat As Boolean,  _
                    ByVal AdjustOutCSTinVAT As Boolean,  _
                    ByVal VATCountry As String,  _
                    ByVal VATState As String,  _
                    ByVal TIN As String,  _
                    ByVal CST As String,  _
                    ByVal EnableST As Boolean,  _
                    ByVal STRegNo As String,  _
                    ByVal STDateofReg As Date,  _
                    ByVal STAssesseCode As String,  _
                    ByVal STProvidedSTName As String,  _
                    ByVal STServiceTax As Decimal,  _
                    ByVal STEduCess As Decimal,  _
                    ByVal STSheCess As Decimal,  _
                    ByVal STEnableEduCess As Boolean,  _
                    ByVal STEnableSheCess As Boolean,  _
                    ByVal STDivisionCode As String,  _
                    ByVal STDivisionName As String,  _
                    ByVal STRangeCode As String,  _
                    ByVal STRangeName As String,  _
                    ByVal STCommCode As String,  _
                    ByVal STCommName As String,  _
                    ByVal STBankCode As String,  _
                    ByVal STBankName As String,  _
                    ByVal STBankAdd As String,  _
                    ByVal EnableTDS As Boolean,  _
                    ByVal TDSSurchargeEnable As Boolean,  _
                    ByVal TDSEduCessEnable As Boolean,  _
                    ByVal TDSSheCessEnable As Boolean,  _
                    ByVal TDSTaxAssessNo As String,  _
                    ByVal TDSITCircle As String,  _
                    ByVal TDSDeductorType As String,  _
                    ByVal TDSResPersonName As String,  _
                    ByVal TDSDesignation As String,  _
                    ByVal TDSStreet As String,  _
                    ByVal TDSArea As String,  _
                    ByVal TDSPlace As String,  _
                    ByVal TDSPincode As String,  _
                    ByVal TDSCountry As String,  _
                    ByVal TDSState As String,  _
                    ByVal EnableTCS As Boolean,  _
                    ByVal TCSSurchargeEnable As Boolean,  _
                    ByVal TCSEduCessEnable As Boolean,  _
                    ByVal TCSSheCessEnable As Boolean,  _
                    ByVal TCSTaxAssessNo As String,  _
                    ByVal TCSITCircle As String,  _
                    ByVal TCSDeductorType As String,  _
                    ByVal TCSResPersonName As String,  _
                    ByVal TCSDesignation As String,  _
                    ByVal TCSStreet As String,  _
                    ByVal TCSArea As String,  _
                    ByVal TCSPlace As String,  _
                    ByVal TCSPincode As String,  _
                    ByVal TCSCountry As String,  _
                    ByVal TCSState As String,  _
                    ByVal EnableExcise As Boolean,  _
                    ByVal ExPanRegNo As String,  _
                    ByVal ExComm As String,  _
                    ByVal ExReport As String,  _
                    ByVal ExSurchargeEnable As Boolean,  _
                    ByVal ExEduCessEnable As Boolean,  _
                    ByVal ExSheCessEnable As Boolean,  _
                    ByVal ExRangeCode As String,  _
                    ByVal ExRangeName As String,  _
                    ByVal ExRangeAddress As String,  _
                    ByVal ExDivCode As String,  _
                    ByVal ExDivName As String,  _
                    ByVal ExDivAddress As String,  _
                    ByVal EnableFBT As Boolean,  _
                    ByVal FBTAssesseCat As String,  _
                    ByVal FBTAssesseType As String,  _
                    ByVal FBTClause As String,  _
                    ByVal FBTTax As Decimal,  _
                    ByVal FBTSurchargeEnable As Boolean,  _
                    ByVal FBTEduCessEnable As Boolean,  _
                    ByVal FBTSheCessEnable As Boolean,  _
                    ByVal EnableBCTT As Boolean,  _
                    ByVal STAbatement As Decimal,  _
                    ByVal IsSample As Boolean) As compmastRow
            Dim rowcompmastRow As compmastRow = CType(Me.NewRow,compmastRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, compname, street, area, place, State, Country, pincode, phone, mobile, web, fax, Email, FinYearFrom, FinYearTo, BooksBeginFrom, Active, Security, Password, LastEntryDate, FromYear, ToYear, CurYear, CurCulInfo, CompType, IntegAccWithInv, CurrencyName, CurrencySymbol, DecSymbol, DigitFormat, NoOfDec, InExOrPL, UseDrCr, PurAlert, PrintCashBillImm, MaterialSepSlNo, DealerOpt, MultiGodown, MultiPrice, DeductRawKit, CashBillSepSlNo, UseRemarks, NegStock, MaintainBatch, UsePOStoCash, UpdateSalesPrice, UpdatePurPrice, ShowLastPrice, BillNoPrefix, EnableVat, AdjustOutCSTinVAT, VATCountry, VATState, TIN, CST, EnableST, STRegNo, STDateofReg, STAssesseCode, STProvidedSTName, STServiceTax, STEduCess, STSheCess, STEnableEduCess, STEnableSheCess, STDivisionCode, STDivisionName, STRangeCode, STRangeName, STCommCode, STCommName, STBankCode, STBankName, STBankAdd, EnableTDS, TDSSurchargeEnable, TDSEduCessEnable, TDSSheCessEnable, TDSTaxAssessNo, TDSITCircle, TDSDeductorType, TDSResPersonName, TDSDesignation, TDSStreet, TDSArea, TDSPlace, TDSPincode, TDSCountry, TDSState, EnableTCS, TCSSurchargeEnable, TCSEduCessEnable, TCSSheCessEnable, TCSTaxAssessNo, TCSITCircle, TCSDeductorType, TCSResPersonName, TCSDesignation, TCSStreet, TCSArea, TCSPlace, TCSPincode, TCSCountry, TCSState, EnableExcise, ExPanRegNo, ExComm, ExReport, ExSurchargeEnable, ExEduCessEnable, ExSheCessEnable, ExRangeCode, ExRangeName, ExRangeAddress, ExDivCode, ExDivName, ExDivAddress, EnableFBT, FBTAssesseCat, FBTAssesseType, FBTClause, FBTTax, FBTSurchargeEnable, FBTEduCessEnable, FBTSheCessEnable, EnableBCTT, STAbatement, IsSample}
            rowcompmastRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcompmastRow)
            Return rowcompmastRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCompID(ByVal CompID As Integer) As compmastRow
            Return CType(Me.Rows.Find(New Object() {CompID}),compmastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As compmastDataTable = CType(MyBase.Clone,compmastDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New compmastDataTable
        End Function
        
    End Class
    
End Class
