Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCompID = New Global.System.Data.DataColumn("CompID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompID)
            Me.columncompname = New Global.System.Data.DataColumn("compname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompname)
            Me.columnstreet = New Global.System.Data.DataColumn("street", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstreet)
            Me.columnarea = New Global.System.Data.DataColumn("area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnarea)
            Me.columnplace = New Global.System.Data.DataColumn("place", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplace)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnpincode = New Global.System.Data.DataColumn("pincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpincode)
            Me.columnphone = New Global.System.Data.DataColumn("phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnphone)
            Me.columnmobile = New Global.System.Data.DataColumn("mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmobile)
            Me.columnweb = New Global.System.Data.DataColumn("web", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweb)
            Me.columnfax = New Global.System.Data.DataColumn("fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfax)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnFinYearFrom = New Global.System.Data.DataColumn("FinYearFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinYearFrom)
            Me.columnFinYearTo = New Global.System.Data.DataColumn("FinYearTo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinYearTo)
            Me.columnBooksBeginFrom = New Global.System.Data.DataColumn("BooksBeginFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBooksBeginFrom)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnSecurity = New Global.System.Data.DataColumn("Security", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurity)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnLastEntryDate = New Global.System.Data.DataColumn("LastEntryDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastEntryDate)
            Me.columnFromYear = New Global.System.Data.DataColumn("FromYear", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromYear)
            Me.columnToYear = New Global.System.Data.DataColumn("ToYear", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToYear)
            Me.columnCurYear = New Global.System.Data.DataColumn("CurYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurYear)
            Me.columnCurCulInfo = New Global.System.Data.DataColumn("CurCulInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurCulInfo)
            Me.columnCompType = New Global.System.Data.DataColumn("CompType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompType)
            Me.columnIntegAccWithInv = New Global.System.Data.DataColumn("IntegAccWithInv", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntegAccWithInv)
            Me.columnCurrencyName = New Global.System.Data.DataColumn("CurrencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyName)
            Me.columnCurrencySymbol = New Global.System.Data.DataColumn("CurrencySymbol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencySymbol)
            Me.columnDecSymbol = New Global.System.Data.DataColumn("DecSymbol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecSymbol)
            Me.columnDigitFormat = New Global.System.Data.DataColumn("DigitFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDigitFormat)
            Me.columnNoOfDec = New Global.System.Data.DataColumn("NoOfDec", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoOfDec)
            Me.columnInExOrPL = New Global.System.Data.DataColumn("InExOrPL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInExOrPL)
            Me.columnUseDrCr = New Global.System.Data.DataColumn("UseDrCr", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseDrCr)
            Me.columnPurAlert = New Global.System.Data.DataColumn("PurAlert", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurAlert)
            Me.columnPrintCashBillImm = New Global.System.Data.DataColumn("PrintCashBillImm", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintCashBillImm)
            Me.columnMaterialSepSlNo = New Global.System.Data.DataColumn("MaterialSepSlNo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterialSepSlNo)
            Me.columnDealerOpt = New Global.System.Data.DataColumn("DealerOpt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDealerOpt)
            Me.columnMultiGodown = New Global.System.Data.DataColumn("MultiGodown", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultiGodown)
            Me.columnMultiPrice = New Global.System.Data.DataColumn("MultiPrice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultiPrice)
            Me.columnDeductRawKit = New Global.System.Data.DataColumn("DeductRawKit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeductRawKit)
            Me.columnCashBillSepSlNo = New Global.System.Data.DataColumn("CashBillSepSlNo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashBillSepSlNo)
            Me.columnUseRemarks = New Global.System.Data.DataColumn("UseRemarks", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseRemarks)
            Me.columnNegStock = New Global.System.Data.DataColumn("NegStock", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNegStock)
            Me.columnMaintainBatch = New Global.System.Data.DataColumn("MaintainBatch", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaintainBatch)
            Me.columnUsePOStoCash = New Global.System.Data.DataColumn("UsePOStoCash", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsePOStoCash)
            Me.columnUpdateSalesPrice = New Global.System.Data.DataColumn("UpdateSalesPrice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdateSalesPrice)
            Me.columnUpdatePurPrice = New Global.System.Data.DataColumn("UpdatePurPrice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatePurPrice)
            Me.columnShowLastPrice = New Global.System.Data.DataColumn("ShowLastPrice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowLastPrice)
            Me.columnBillNoPrefix = New Global.System.Data.DataColumn("BillNoPrefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNoPrefix)
            Me.columnEnableVat = New Global.System.Data.DataColumn("EnableVat", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableVat)
            Me.columnAdjustOutCSTinVAT = New Global.System.Data.DataColumn("AdjustOutCSTinVAT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustOutCSTinVAT)
            Me.columnVATCountry = New Global.System.Data.DataColumn("VATCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATCountry)
            Me.columnVATState = New Global.System.Data.DataColumn("VATState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATState)
            Me.columnTIN = New Global.System.Data.DataColumn("TIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIN)
            Me.columnCST = New Global.System.Data.DataColumn("CST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST)
            Me.columnEnableST = New Global.System.Data.DataColumn("EnableST", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableST)
            Me.columnSTRegNo = New Global.System.Data.DataColumn("STRegNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRegNo)
            Me.columnSTDateofReg = New Global.System.Data.DataColumn("STDateofReg", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTDateofReg)
            Me.columnSTAssesseCode = New Global.System.Data.DataColumn("STAssesseCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAssesseCode)
            Me.columnSTProvidedSTName = New Global.System.Data.DataColumn("STProvidedSTName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTProvidedSTName)
            Me.columnSTServiceTax = New Global.System.Data.DataColumn("STServiceTax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTServiceTax)
            Me.columnSTEduCess = New Global.System.Data.DataColumn("STEduCess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTEduCess)
            Me.columnSTSheCess = New Global.System.Data.DataColumn("STSheCess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTSheCess)
            Me.columnSTEnableEduCess = New Global.System.Data.DataColumn("STEnableEduCess", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTEnableEduCess)
            Me.columnSTEnableSheCess = New Global.System.Data.DataColumn("STEnableSheCess", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTEnableSheCess)
            Me.columnSTDivisionCode = New Global.System.Data.DataColumn("STDivisionCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTDivisionCode)
            Me.columnSTDivisionName = New Global.System.Data.DataColumn("STDivisionName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTDivisionName)
            Me.columnSTRangeCode = New Global.System.Data.DataColumn("STRangeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRangeCode)
            Me.columnSTRangeName = New Global.System.Data.DataColumn("STRangeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRangeName)
            Me.columnSTCommCode = New Global.System.Data.DataColumn("STCommCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTCommCode)
            Me.columnSTCommName = New Global.System.Data.DataColumn("STCommName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTCommName)
            Me.columnSTBankCode = New Global.System.Data.DataColumn("STBankCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTBankCode)
            Me.columnSTBankName = New Global.System.Data.DataColumn("STBankName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTBankName)
            Me.columnSTBankAdd = New Global.System.Data.DataColumn("STBankAdd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTBankAdd)
            Me.columnEnableTDS = New Global.System.Data.DataColumn("EnableTDS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableTDS)
            Me.columnTDSSurchargeEnable = New Global.System.Data.DataColumn("TDSSurchargeEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSSurchargeEnable)
            Me.columnTDSEduCessEnable = New Global.System.Data.DataColumn("TDSEduCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSEduCessEnable)
            Me.columnTDSSheCessEnable = New Global.System.Data.DataColumn("TDSSheCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSSheCessEnable)
            Me.columnTDSTaxAssessNo = New Global.System.Data.DataColumn("TDSTaxAssessNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSTaxAssessNo)
            Me.columnTDSITCircle = New Global.System.Data.DataColumn("TDSITCircle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSITCircle)
            Me.columnTDSDeductorType = New Global.System.Data.DataColumn("TDSDeductorType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSDeductorType)
            Me.columnTDSResPersonName = New Global.System.Data.DataColumn("TDSResPersonName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSResPersonName)
            Me.columnTDSDesignation = New Global.System.Data.DataColumn("TDSDesignation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSDesignation)
            Me.columnTDSStreet = New Global.System.Data.DataColumn("TDSStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSStreet)
            Me.columnTDSArea = New Global.System.Data.DataColumn("TDSArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSArea)
            Me.columnTDSPlace = New Global.System.Data.DataColumn("TDSPlace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSPlace)
            Me.columnTDSPincode = New Global.System.Data.DataColumn("TDSPincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSPincode)
            Me.columnTDSCountry = New Global.System.Data.DataColumn("TDSCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSCountry)
            Me.columnTDSState = New Global.System.Data.DataColumn("TDSState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDSState)
            Me.columnEnableTCS = New Global.System.Data.DataColumn("EnableTCS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableTCS)
            Me.columnTCSSurchargeEnable = New Global.System.Data.DataColumn("TCSSurchargeEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSSurchargeEnable)
            Me.columnTCSEduCessEnable = New Global.System.Data.DataColumn("TCSEduCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSEduCessEnable)
            Me.columnTCSSheCessEnable = New Global.System.Data.DataColumn("TCSSheCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSSheCessEnable)
            Me.columnTCSTaxAssessNo = New Global.System.Data.DataColumn("TCSTaxAssessNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSTaxAssessNo)
            Me.columnTCSITCircle = New Global.System.Data.DataColumn("TCSITCircle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSITCircle)
            Me.columnTCSDeductorType = New Global.System.Data.DataColumn("TCSDeductorType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSDeductorType)
            Me.columnTCSResPersonName = New Global.System.Data.DataColumn("TCSResPersonName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSResPersonName)
            Me.columnTCSDesignation = New Global.System.Data.DataColumn("TCSDesignation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSDesignation)
            Me.columnTCSStreet = New Global.System.Data.DataColumn("TCSStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSStreet)
            Me.columnTCSArea = New Global.System.Data.DataColumn("TCSArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSArea)
            Me.columnTCSPlace = New Global.System.Data.DataColumn("TCSPlace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSPlace)
            Me.columnTCSPincode = New Global.System.Data.DataColumn("TCSPincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSPincode)
            Me.columnTCSCountry = New Global.System.Data.DataColumn("TCSCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSCountry)
            Me.columnTCSState = New Global.System.Data.DataColumn("TCSState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCSState)
            Me.columnEnableExcise = New Global.System.Data.DataColumn("EnableExcise", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableExcise)
            Me.columnExPanRegNo = New Global.System.Data.DataColumn("ExPanRegNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExPanRegNo)
            Me.columnExComm = New Global.System.Data.DataColumn("ExComm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExComm)
            Me.columnExReport = New Global.System.Data.DataColumn("ExReport", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExReport)
            Me.columnExSurchargeEnable = New Global.System.Data.DataColumn("ExSurchargeEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExSurchargeEnable)
            Me.columnExEduCessEnable = New Global.System.Data.DataColumn("ExEduCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExEduCessEnable)
            Me.columnExSheCessEnable = New Global.System.Data.DataColumn("ExSheCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExSheCessEnable)
            Me.columnExRangeCode = New Global.System.Data.DataColumn("ExRangeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExRangeCode)
            Me.columnExRangeName = New Global.System.Data.DataColumn("ExRangeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExRangeName)
            Me.columnExRangeAddress = New Global.System.Data.DataColumn("ExRangeAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExRangeAddress)
            Me.columnExDivCode = New Global.System.Data.DataColumn("ExDivCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExDivCode)
            Me.columnExDivName = New Global.System.Data.DataColumn("ExDivName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExDivName)
            Me.columnExDivAddress = New Global.System.Data.DataColumn("ExDivAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExDivAddress)
            Me.columnEnableFBT = New Global.System.Data.DataColumn("EnableFBT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableFBT)
            Me.columnFBTAssesseCat = New Global.System.Data.DataColumn("FBTAssesseCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTAssesseCat)
            Me.columnFBTAssesseType = New Global.System.Data.DataColumn("FBTAssesseType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTAssesseType)
            Me.columnFBTClause = New Global.System.Data.DataColumn("FBTClause", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTClause)
            Me.columnFBTTax = New Global.System.Data.DataColumn("FBTTax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTTax)
            Me.columnFBTSurchargeEnable = New Global.System.Data.DataColumn("FBTSurchargeEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTSurchargeEnable)
            Me.columnFBTEduCessEnable = New Global.System.Data.DataColumn("FBTEduCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTEduCessEnable)
            Me.columnFBTSheCessEnable = New Global.System.Data.DataColumn("FBTSheCessEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBTSheCessEnable)
            Me.columnEnableBCTT = New Global.System.Data.DataColumn("EnableBCTT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableBCTT)
            Me.columnSTAbatement = New Global.System.Data.DataColumn("STAbatement", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAbatement)
            Me.columnIsSample = New Global.System.Data.DataColumn("IsSample", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSample)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCompID}, true))
            Me.columnCompID.AutoIncrement = true
            Me.columnCompID.AllowDBNull = false
            Me.columnCompID.ReadOnly = true
            Me.columnCompID.Unique = true
            Me.columncompname.AllowDBNull = false
            Me.columncompname.MaxLength = 250
            Me.columnstreet.MaxLength = 250
            Me.columnarea.MaxLength = 200
            Me.columnplace.AllowDBNull = false
            Me.columnplace.MaxLength = 100
            Me.columnState.AllowDBNull = false
            Me.columnState.MaxLength = 50
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.MaxLength = 50
            Me.columnpincode.MaxLength = 50
            Me.columnphone.MaxLength = 50
            Me.columnmobile.MaxLength = 50
            Me.columnweb.MaxLength = 200
            Me.columnfax.MaxLength = 50
            Me.columnEmail.MaxLength = 250
            Me.columnFinYearFrom.AllowDBNull = false
            Me.columnFinYearTo.AllowDBNull = false
            Me.columnBooksBeginFrom.AllowDBNull = false
            Me.columnActive.AllowDBNull = false
            Me.columnSecurity.AllowDBNull = false
            Me.columnPassword.MaxLength = 10
            Me.columnFromYear.AllowDBNull = false
            Me.columnToYear.AllowDBNull = false
            Me.columnCurYear.AllowDBNull = false
            Me.columnCurYear.MaxLength = 10
            Me.columnCurCulInfo.MaxLength = 10
            Me.columnCompType.AllowDBNull = false
            Me.columnCompType.MaxLength = 30
            Me.columnIntegAccWithInv.AllowDBNull = false
            Me.columnCurrencyName.AllowDBNull = false
            Me.columnCurrencyName.MaxLength = 50
            Me.columnCurrencySymbol.AllowDBNull = false
            Me.columnCurrencySymbol.MaxLength = 10
            Me.columnDecSymbol.AllowDBNull = false
            Me.columnDecSymbol.MaxLength = 10
            Me.columnDigitFormat.AllowDBNull = false
            Me.columnDigitFormat.MaxLength = 20
            Me.columnNoOfDec.AllowDBNull = false
            Me.columnInExOrPL.AllowDBNull = false
            Me.columnUseDrCr.AllowDBNull = false
            Me.columnPurAlert.AllowDBNull = false
            Me.columnPrintCashBillImm.AllowDBNull = false
            Me.columnMaterialSepSlNo.AllowDBNull = false
            Me.columnDealerOpt.AllowDBNull = false
            Me.columnMultiGodown.AllowDBNull = false
            Me.columnMultiPrice.AllowDBNull = false
            Me.columnDeductRawKit.AllowDBNull = false
            Me.columnCashBillSepSlNo.AllowDBNull = false
            Me.columnUseRemarks.AllowDBNull = false
            Me.columnNegStock.AllowDBNull = false
            Me.columnMaintainBatch.AllowDBNull = false
            Me.columnUsePOStoCash.AllowDBNull = false
            Me.columnUpdateSalesPrice.AllowDBNull = false
            Me.columnUpdatePurPrice.AllowDBNull = false
            Me.columnShowLastPrice.AllowDBNull = false
            Me.columnBillNoPrefix.MaxLength = 20
            Me.columnEnableVat.AllowDBNull = false
            Me.columnAdjustOutCSTinVAT.AllowDBNull = false
            Me.columnVATCountry.MaxLength = 50
            Me.columnVATState.MaxLength = 50
            Me.columnTIN.MaxLength = 20
            Me.columnCST.MaxLength = 20
            Me.columnEnableST.AllowDBNull = false
            Me.columnSTRegNo.MaxLength = 50
            Me.columnSTAssesseCode.MaxLength = 50
            Me.columnSTProvidedSTName.MaxLength = 250
            Me.columnSTEnableEduCess.AllowDBNull = false
            Me.columnSTEnableSheCess.AllowDBNull = false
            Me.columnSTDivisionCode.MaxLength = 50
            Me.columnSTDivisionName.MaxLength = 50
            Me.columnSTRangeCode.MaxLength = 50
            Me.columnSTRangeName.MaxLength = 50
            Me.columnSTCommCode.MaxLength = 50
            Me.columnSTCommName.MaxLength = 50
            Me.columnSTBankCode.MaxLength = 50
            Me.columnSTBankName.MaxLength = 50
            Me.columnSTBankAdd.MaxLength = 50
            Me.columnEnableTDS.AllowDBNull = false
            Me.columnTDSSurchargeEnable.AllowDBNull = false
            Me.columnTDSEduCessEnable.AllowDBNull = false
            Me.columnTDSSheCessEnable.AllowDBNull = false
            Me.columnTDSTaxAssessNo.MaxLength = 50
            Me.columnTDSITCircle.MaxLength = 50
            Me.columnTDSDeductorType.MaxLength = 50
            Me.columnTDSResPersonName.MaxLength = 50
            Me.columnTDSDesignation.MaxLength = 50
            Me.columnTDSStreet.MaxLength = 250
            Me.columnTDSArea.MaxLength = 200
            Me.columnTDSPlace.MaxLength = 100
            Me.columnTDSPincode.MaxLength = 50
            Me.columnTDSCountry.MaxLength = 50
            Me.columnTDSState.MaxLength = 50
            Me.columnEnableTCS.AllowDBNull = false
            Me.columnTCSSurchargeEnable.AllowDBNull = false
            Me.columnTCSEduCessEnable.AllowDBNull = false
            Me.columnTCSSheCessEnable.AllowDBNull = false
            Me.columnTCSTaxAssessNo.MaxLength = 50
            Me.columnTCSITCircle.MaxLength = 50
            Me.columnTCSDeductorType.MaxLength = 50
            Me.columnTCSResPersonName.MaxLength = 50
            Me.columnTCSDesignation.MaxLength = 50
            Me.columnTCSStreet.MaxLength = 250
            Me.columnTCSArea.MaxLength = 200
            Me.columnTCSPlace.MaxLength = 100
            Me.columnTCSPincode.MaxLength = 50
            Me.columnTCSCountry.MaxLength = 50
            Me.columnTCSState.MaxLength = 50
            Me.columnEnableExcise.AllowDBNull = false
            Me.columnExPanRegNo.MaxLength = 50
            Me.columnExComm.MaxLength = 50
            Me.columnExReport.MaxLength = 50
            Me.columnExSurchargeEnable.AllowDBNull = false
            Me.columnExEduCessEnable.AllowDBNull = false
            Me.columnExSheCessEnable.AllowDBNull = false
            Me.columnExRangeCode.MaxLength = 50
            Me.columnExRangeName.MaxLength = 50
            Me.columnExRangeAddress.MaxLength = 50
            Me.columnExDivCode.MaxLength = 50
            Me.columnExDivName.MaxLength = 50
            Me.columnExDivAddress.MaxLength = 50
            Me.columnEnableFBT.AllowDBNull = false
            Me.columnFBTAssesseCat.MaxLength = 250
            Me.columnFBTAssesseType.MaxLength = 250
            Me.columnFBTClause.MaxLength = 50
            Me.columnFBTSurchargeEnable.AllowDBNull = false
            Me.columnFBTEduCessEnable.AllowDBNull = false
            Me.columnFBTSheCessEnable.AllowDBNull = false
            Me.columnEnableBCTT.AllowDBNull = false
            Me.columnIsSample.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewcompmastRow() As compmastRow
            Return CType(Me.NewRow,compmastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New compmastRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(compmastRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent compmastRowChanged(Me, New compmastRowChangeEvent(CType(e.Row,compmastRow), e.Action))
        End Sub
        
    End Class
    
End Class
