Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class compmastTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)>  _
        Public Overloads Overridable Function Update(ByVal compname As String, ByVal street As String, ByVal area As String, ByVal place As String, ByVal State As String, ByVal Country As String, ByVal pincode As String, ByVal phone As String, ByVal mobile As String, ByVal web As String, ByVal fax As String, ByVal Email As String, ByVal FinYearFrom As Date, ByVal FinYearTo As Date, ByVal BooksBeginFrom As Date, ByVal Active As Boolean, ByVal Security As Boolean, ByVal Password As String, ByVal LastEntryDate As Global.System.Nullable(Of Date), ByVal FromYear As Date, ByVal ToYear As Date, ByVal CurYear As String, ByVal CurCulInfo As String, ByVal CompType As String, ByVal IntegAccWithInv As Boolean, ByVal CurrencyName As String, ByVal CurrencySymbol As String, ByVal DecSymbol As String, ByVal DigitFormat As String, ByVal NoOfDec As Byte, ByVal InExOrPL As Boolean, ByVal UseDrCr As Boolean, ByVal PurAlert As Boolean, ByVal PrintCashBillImm As Boolean, ByVal MaterialSepSlNo As Boolean, ByVal DealerOpt As Boolean, ByVal MultiGodown As Boolean, ByVal MultiPrice As Boolean, ByVal DeductRawKit As Boolean, ByVal CashBillSepSlNo As Boolean, ByVal UseRemarks As Boolean, ByVal NegStock As Boolean, ByVal MaintainBatch As Boolean, ByVal UsePOStoCash As Boolean, ByVal UpdateSalesPrice As Boolean, ByVal UpdatePurPrice As Boolean, ByVal ShowLastPrice As Boolean, ByVal BillNoPrefix As String, ByVal EnableVat As Boolean, ByVal AdjustOutCSTinVAT As Boolean, ByVal VATCountry As String, ByVal VATState As String, ByVal TIN As String, ByVal CST As String, ByVal EnableST As Boolean, ByVal STRegNo As String, ByVal STDateofReg As Global.System.Nullable(Of Date), ByVal STAssesseCode As String, ByVal STProvidedSTName As String, ByVal STServiceTax As Global.System.Nullable(Of Decimal), ByVal STEduCess As Global.System.Nullable(Of Decimal), ByVal STSheCess As Global.System.Nullable(Of Decimal), ByVal STEnableEduCess As Boolean, ByVal STEnableSheCess As Boolean, ByVal STDivisionCode As String, ByVal STDivisionName As String, ByVal STRangeCode As String, ByVal STRangeName As String, ByVal STCommCode As String, ByVal STCommName As String, ByVal STBankCode As String, ByVal STBankName As String, ByVal STBankAdd As String, ByVal EnableTDS As Boolean, ByVal TDSSurchargeEnable As Boolean, ByVal TDSEduCessEnable As Boolean, ByVal TDSSheCessEnable As Boolean, ByVal TDSTaxAssessNo As String, ByVal TDSITCircle As String, ByVal TDSDeductorType As String, ByVal TDSResPersonName As String, ByVal TDSDesignation As String, ByVal TDSStreet As String, ByVal TDSArea As String, ByVal TDSPlace As String, ByVal TDSPincode As String, ByVal TDSCountry As String, ByVal TDSState As String, ByVal EnableTCS As Boolean, ByVal TCSSurchargeEnable As Boolean, ByVal TCSEduCessEnable As Boolean, ByVal TCSSheCessEnable As Boolean, ByVal TCSTaxAssessNo As String, ByVal TCSITCircle As String, ByVal TCSDeductorType As String, ByVal TCSResPersonName As String, ByVal TCSDesignation As String, ByVal TCSStreet As String, ByVal TCSArea As String, ByVal TCSPlace As String, ByVal TCSPincode As String, ByVal TCSCountry As String, ByVal TCSState As String, ByVal EnableExcise As Boolean, ByVal ExPanRegNo As String, ByVal ExComm As String, ByVal ExReport As String, ByVal ExSurchargeEnable As Boolean, ByVal ExEduCessEnable As Boolean, ByVal ExSheCessEnable As Boolean, ByVal ExRangeCode As String, ByVal ExRangeName As String, ByVal ExRangeAddress As String, ByVal ExDivCode As String, ByVal ExDivName As String, ByVal ExDivAddress As String, ByVal EnableFBT As Boolean, ByVal FBTAssesseCat As String, ByVal FBTAssesseType As String, ByVal FBTClause As String, ByVal FBTTax As Global.System.Nullable(Of Decimal), ByVal FBTSurchargeEnable As Boolean, ByVal FBTEduCessEnable As Boolean, ByVal FBTSheCessEnable As Boolean, ByVal EnableBCTT As Boolean, ByVal STAbatement As Global.System.Nullable(Of Decimal), ByVal IsSample As Boolean, ByVal Original_CompID As Integer, ByVal Original_compname As String, ByVal Original_street As String, ByVal Original_area As String, ByVal Original_place As String, ByVal Original_State As String, ByVal Original_Country As String, ByVal Original_pincode As String, ByVal Original_phone As String, ByVal Original_mobile As String, ByVal Original_web As String, ByVal Original_fax As String, ByVal Original_Email As String, ByVal Original_FinYearFrom As Date, ByVal Original_FinYearTo As Date, ByVal Original_BooksBeginFrom As Date, ByVal Original_Active As Boolean, ByVal Original_Security As Boolean, ByVal Original_Password As String, ByVal Original_LastEntryDate As Global.System.Nullable(Of Date), ByVal Original_FromYear As Date, ByVal Original_ToYear As Date, ByVal Original_CurYear As String, ByVal Original_CurCulInfo As String, ByVal Original_CompType As String, ByVal Original_IntegAccWithInv As Boolean, ByVal Original_CurrencyName As String, ByVal Original_CurrencySymbol As String, ByVal Original_DecSymbol As String, ByVal Original_DigitFormat As String, ByVal Original_NoOfDec As Byte, ByVal Original_InExOrPL As Boolean, ByVal Original_UseDrCr As Boolean, ByVal Original_PurAlert As Boolean, ByVal Original_PrintCashBillImm As Boolean, ByVal Original_MaterialSepSlNo As Boolean, ByVal Original_DealerOpt As Boolean, ByVal Original_MultiGodown As Boolean, ByVal Original_MultiPrice As Boolean, ByVal Original_DeductRawKit As Boolean, ByVal Original_CashBillSepSlNo As Boolean, ByVal Original_UseRemarks As Boolean, ByVal Original_NegStock As Boolean, ByVal Original_MaintainBatch As Boolean, ByVal Original_UsePOStoCash As Boolean, ByVal Original_UpdateSalesPrice As Boolean, ByVal Original_UpdatePurPrice As Boolean, ByVal Original_ShowLastPrice As Boolean, ByVal Original_BillNoPrefix As String, ByVal Original_EnableVat As Boolean, ByVal Original_AdjustOutCSTinVAT As Boolean, ByVal Original_VATCountry As String, ByVal Original_VATState As String, ByVal Original_TIN As String, ByVal Original_CST As String, ByVal Original_EnableST As Boolean, ByVal Original_STRegNo As String, ByVal Original_STDateofReg As Global.System.Nullable(Of Date), ByVal Original_STAssesseCode As String, ByVal Original_STProvidedSTName As String, ByVal Original_STServiceTax As Global.System.Nullable(Of Decimal), ByVal Original_STEduCess As Global.System.Nullable(Of Decimal), ByVal Original_STSheCess As Global.System.Nullable(Of Decimal), ByVal Original_STEnableEduCess As Boolean, ByVal Original_STEnableSheCess As Boolean, ByVal Original_STDivisionCode As String, ByVal Original_STDivisionName As String, ByVal Original_STRangeCode As String, ByVal Original_STRangeName As String, ByVal Original_STCommCode As String, ByVal Original_STCommName As String, ByVal Original_STBankCode As String, ByVal Original_STBankName As String, ByVal Original_STBankAdd As String, ByVal Original_EnableTDS As Boolean, ByVal Original_TDSSurchargeEnable As Boolean, ByVal Original_TDSEduCessEnable As Boolean, ByVal Original_TDSSheCessEnable As Boolean, ByVal Original_TDSTaxAssessNo As String, ByVal Original_TDSITCircle As String, ByVal Original_TDSDeductorType As String, ByVal Original_TDSResPersonName As String, ByVal Original_TDSDesignation As String, ByVal Original_TDSStreet As String, ByVal Original_TDSArea As String, ByVal Original_TDSPlace As String, ByVal Original_TDSPincode As String, ByVal Original_TDSCountry As String, ByVal Original_TDSState As String, ByVal Original_EnableTCS As Boolean, ByVal Original_TCSSurchargeEnable As Boolean, ByVal Original_TCSEduCessEnable As Boolean, ByVal Original_TCSSheCessEnable As Boolean, ByVal Original_TCSTaxAssessNo As String, ByVal Original_TCSITCircle As String, ByVal Original_TCSDeductorType As String, ByVal Original_TCSResPersonName As String, ByVal Original_TCSDesignation As String, ByVal Original_TCSStreet As String, ByVal Original_TCSArea As String, ByVal Original_TCSPlace As String, ByVal Original_TCSPincode As String, ByVal Original_TCSCountry As String, ByVal Original_TCSState As String, ByVal Original_EnableExcise As Boolean, ByVal Original_ExPanRegNo As String, ByVal Original_ExComm As String, ByVal Original_ExReport As String, ByVal Original_ExSurchargeEnable As Boolean, ByVal Original_ExEduCessEnable As Boolean, ByVal Original_ExSheCessEnable As Boolean, ByVal Original_ExRangeCode As String, ByVal Original_ExRangeName As String, ByVal Original_ExRangeAddress As String, ByVal Original_ExDivCode As String, ByVal Original_ExDivName As String, ByVal Original_ExDivAddress As String, ByVal Original_EnableFBT As Boolean, ByVal Original_FBTAssesseCat As String, ByVal Original_FBTAssesseType As String, ByVal Original_FBTClause As String, ByVal Original_FBTTax As Global.System.Nullable(Of Decimal), ByVal Original_FBTSurchargeEnable As Boolean, ByVal Original_FBTEduCessEnable As Boolean, ByVal Original_FBTSheCessEnable As Boolean, ByVal Original_EnableBCTT As Boolean, ByVal Original_STAbatement As Global.System.Nullable(Of Decimal), ByVal Original_IsSample As Boolean, ByVal CompID As Integer) As Integer
            If (compname Is Nothing) Then
                Throw New Global.System.ArgumentNullException("compname")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(compname,String)
            End If
            If (street Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(street,String)
            End If
            If (area Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(area,String)
            End If
            If (place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("place")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(place,String)
            End If
            If (State Is Nothing) Then
                Throw New Global.System.ArgumentNullException("State")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(State,String)
            End If
            If (Country Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Country")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Country,String)
            End If
            If (pincode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(pincode,String)
            End If
            If (phone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(phone,String)
            End If
            If (mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(mobile,String)
            End If
            If (web Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(web,String)
            End If
            If (fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(fax,String)
            End If
            If (Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Email,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(FinYearFrom,Date)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(FinYearTo,Date)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(BooksBeginFrom,Date)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Active,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Security,Boolean)
            If (Password Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Password,String)
            End If
            If (LastEntryDate.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(LastEntryDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(FromYear,Date)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(ToYear,Date)
            If (CurYear Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CurYear")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(CurYear,String)
            End If
            If (CurCulInfo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(CurCulInfo,String)
            End If
            If (CompType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CompType")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(CompType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(IntegAccWithInv,Boolean)
            If (CurrencyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CurrencyName")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(CurrencyName,String)
            End If
            If (CurrencySymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CurrencySymbol")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(CurrencySymbol,String)
            End If
            If (DecSymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DecSymbol")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(DecSymbol,String)
            End If
            If (DigitFormat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DigitFormat")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(DigitFormat,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(NoOfDec,Byte)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(InExOrPL,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(UseDrCr,Boolean)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(PurAlert,Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(PrintCashBillImm,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(MaterialSepSlNo,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(DealerOpt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(MultiGodown,Boolean)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(MultiPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(DeductRawKit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(CashBillSepSlNo,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(UseRemarks,Boolean)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(NegStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(MaintainBatch,Boolean)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(UsePOStoCash,Boolean)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(UpdateSalesPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(UpdatePurPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(ShowLastPrice,Boolean)
            If (BillNoPrefix Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(BillNoPrefix,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(EnableVat,Boolean)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(AdjustOutCSTinVAT,Boolean)
            If (VATCountry Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(VATCountry,String)
            End If
            If (VATState Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(VATState,String)
            End If
            If (TIN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(TIN,String)
            End If
            If (CST Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(CST,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(EnableST,Boolean)
            If (STRegNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(STRegNo,String)
            End If
            If (STDateofReg.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(STDateofReg.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (STAssesseCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(STAssesseCode,String)
            End If
            If (STProvidedSTName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(STProvidedSTName,String)
            End If
            If (STServiceTax.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(STServiceTax.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (STEduCess.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(STEduCess.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (STSheCess.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(STSheCess.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(STEnableEduCess,Boolean)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(STEnableSheCess,Boolean)
            If (STDivisionCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(STDivisionCode,String)
            End If
            If (STDivisionName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(STDivisionName,String)
            End If
            If (STRangeCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(STRangeCode,String)
            End If
            If (STRangeName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(STRangeName,String)
            End If
            If (STCommCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(STCommCode,String)
            End If
            If (STCommName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(STCommName,String)
            End If
            If (STBankCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(STBankCode,String)
            End If
            If (STBankName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(STBankName,String)
            End If
            If (STBankAdd Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(STBankAdd,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(EnableTDS,Boolean)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(TDSSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(TDSEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(TDSSheCessEnable,Boolean)
            If (TDSTaxAssessNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(TDSTaxAssessNo,String)
            End If
            If (TDSITCircle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(TDSITCircle,String)
            End If
            If (TDSDeductorType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(TDSDeductorType,String)
            End If
            If (TDSResPersonName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(TDSResPersonName,String)
            End If
            If (TDSDesignation Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(TDSDesignation,String)
            End If
            If (TDSStreet Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(TDSStreet,String)
            End If
            If (TDSArea Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(TDSArea,String)
            End If
            If (TDSPlace Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(TDSPlace,String)
            End If
            If (TDSPincode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(TDSPincode,String)
            End If
            If (TDSCountry Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(TDSCountry,String)
            End If
            If (TDSState Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(TDSState,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(EnableTCS,Boolean)
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(TCSSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(TCSEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(TCSSheCessEnable,Boolean)
            If (TCSTaxAssessNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(TCSTaxAssessNo,String)
            End If
            If (TCSITCircle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(TCSITCircle,String)
            End If
            If (TCSDeductorType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(TCSDeductorType,String)
            End If
            If (TCSResPersonName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(TCSResPersonName,String)
            End If
            If (TCSDesignation Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(TCSDesignation,String)
            End If
            If (TCSStreet Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(TCSStreet,String)
            End If
            If (TCSArea Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(TCSArea,String)
            End If
            If (TCSPlace Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(TCSPlace,String)
            End If
            If (TCSPincode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(TCSPincode,String)
            End If
            If (TCSCountry Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(TCSCountry,String)
            End If
            If (TCSState Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(TCSState,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(EnableExcise,Boolean)
            If (ExPanRegNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(ExPanRegNo,String)
            End If
            If (ExComm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(ExComm,String)
            End If
            If (ExReport Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(ExReport,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(107).Value = CType(ExSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(ExEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(109).Value = CType(ExSheCessEnable,Boolean)
            If (ExRangeCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(ExRangeCode,String)
            End If
            If (ExRangeName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(ExRangeName,String)
            End If
            If (ExRangeAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(ExRangeAddress,String)
            End If
            If (ExDivCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(ExDivCode,String)
            End If
            If (ExDivName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(ExDivName,String)
            End If
            If (ExDivAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(ExDivAddress,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(EnableFBT,Boolean)
            If (FBTAssesseCat Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(FBTAssesseCat,String)
            End If
            If (FBTAssesseType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(FBTAssesseType,String)
            End If
            If (FBTClause Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(FBTClause,String)
            End If
            If (FBTTax.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(FBTTax.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(FBTSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(FBTEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(123).Value = CType(FBTSheCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(EnableBCTT,Boolean)
            If (STAbatement.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(STAbatement.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(IsSample,Boolean)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_CompID,Integer)
            If (Original_compname Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_compname")
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_compname,String)
            End If
            If (Original_street Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_street,String)
            End If
            If (Original_area Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_area,String)
            End If
            If (Original_place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_place")
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_place,String)
            End If
            If (Original_State Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_State")
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_State,String)
            End If
            If (Original_Country Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Country")
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_Country,String)
            End If
            If (Original_pincode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_pincode,String)
            End If
            If (Original_phone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_phone,String)
            End If
            If (Original_mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_mobile,String)
            End If
            If (Original_web Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_web,String)
            End If
            If (Original_fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_fax,String)
            End If
            If (Original_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_Email,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_FinYearFrom,Date)
            Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_FinYearTo,Date)
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_BooksBeginFrom,Date)
            Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_Active,Boolean)
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_Security,Boolean)
            If (Original_Password Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_Password,String)
            End If
            If (Original_LastEntryDate.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_LastEntryDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_FromYear,Date)
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_ToYear,Date)
            If (Original_CurYear Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CurYear")
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_CurYear,String)
            End If
            If (Original_CurCulInfo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_CurCulInfo,String)
            End If
            If (Original_CompType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CompType")
            Else
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_CompType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_IntegAccWithInv,Boolean)
            If (Original_CurrencyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CurrencyName")
            Else
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_CurrencyName,String)
            End If
            If (Original_CurrencySymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CurrencySymbol")
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_CurrencySymbol,String)
            End If
            If (Original_DecSymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DecSymbol")
            Else
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_DecSymbol,String)
            End If
            If (Original_DigitFormat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DigitFormat")
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_DigitFormat,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_NoOfDec,Byte)
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_InExOrPL,Boolean)
            Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_UseDrCr,Boolean)
            Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_PurAlert,Boolean)
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_PrintCashBillImm,Boolean)
            Me.Adapter.UpdateCommand.Parameters(173).Value = CType(Original_MaterialSepSlNo,Boolean)
            Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_DealerOpt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_MultiGodown,Boolean)
            Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_MultiPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Original_DeductRawKit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_CashBillSepSlNo,Boolean)
            Me.Adapter.UpdateCommand.Parameters(179).Value = CType(Original_UseRemarks,Boolean)
            Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_NegStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(181).Value = CType(Original_MaintainBatch,Boolean)
            Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_UsePOStoCash,Boolean)
            Me.Adapter.UpdateCommand.Parameters(183).Value = CType(Original_UpdateSalesPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_UpdatePurPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(185).Value = CType(Original_ShowLastPrice,Boolean)
            If (Original_BillNoPrefix Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(187).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(Original_BillNoPrefix,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_EnableVat,Boolean)
            Me.Adapter.UpdateCommand.Parameters(189).Value = CType(Original_AdjustOutCSTinVAT,Boolean)
            If (Original_VATCountry Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(191).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(Original_VATCountry,String)
            End If
            If (Original_VATState Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(193).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(Original_VATState,String)
            End If
            If (Original_TIN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(195).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(Original_TIN,String)
            End If
            If (Original_CST Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(197).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(Original_CST,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(198).Value = CType(Original_EnableST,Boolean)
            If (Original_STRegNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(Original_STRegNo,String)
            End If
            If (Original_STDateofReg.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(Original_STDateofReg.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(202).Value = Global.System.DBNull.Value
            End If
            If (Original_STAssesseCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(204).Value = CType(Original_STAssesseCode,String)
            End If
            If (Original_STProvidedSTName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(Original_STProvidedSTName,String)
            End If
            If (Original_STServiceTax.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(Original_STServiceTax.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = Global.System.DBNull.Value
            End If
            If (Original_STEduCess.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(Original_STEduCess.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(210).Value = Global.System.DBNull.Value
            End If
            If (Original_STSheCess.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(Original_STSheCess.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(213).Value = CType(Original_STEnableEduCess,Boolean)
            Me.Adapter.UpdateCommand.Parameters(214).Value = CType(Original_STEnableSheCess,Boolean)
            If (Original_STDivisionCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(Original_STDivisionCode,String)
            End If
            If (Original_STDivisionName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(Original_STDivisionName,String)
            End If
            If (Original_STRangeCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(Original_STRangeCode,String)
            End If
            If (Original_STRangeName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(Original_STRangeName,String)
            End If
            If (Original_STCommCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(Original_STCommCode,String)
            End If
            If (Original_STCommName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(Original_STCommName,String)
            End If
            If (Original_STBankCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(Original_STBankCode,String)
            End If
            If (Original_STBankName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(Original_STBankName,String)
            End If
            If (Original_STBankAdd Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(Original_STBankAdd,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(233).Value = CType(Original_EnableTDS,Boolean)
            Me.Adapter.UpdateCommand.Parameters(234).Value = CType(Original_TDSSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(235).Value = CType(Original_TDSEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(236).Value = CType(Original_TDSSheCessEnable,Boolean)
            If (Original_TDSTaxAssessNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(237).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(238).Value = CType(Original_TDSTaxAssessNo,String)
            End If
            If (Original_TDSITCircle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(Original_TDSITCircle,String)
            End If
            If (Original_TDSDeductorType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(Original_TDSDeductorType,String)
            End If
            If (Original_TDSResPersonName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(Original_TDSResPersonName,String)
            End If
            If (Original_TDSDesignation Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(Original_TDSDesignation,String)
            End If
            If (Original_TDSStreet Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(Original_TDSStreet,String)
            End If
            If (Original_TDSArea Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(Original_TDSArea,String)
            End If
            If (Original_TDSPlace Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(252).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(252).Value = CType(Original_TDSPlace,String)
            End If
            If (Original_TDSPincode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(Original_TDSPincode,String)
            End If
            If (Original_TDSCountry Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(Original_TDSCountry,String)
            End If
            If (Original_TDSState Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(Original_TDSState,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(259).Value = CType(Original_EnableTCS,Boolean)
            Me.Adapter.UpdateCommand.Parameters(260).Value = CType(Original_TCSSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(261).Value = CType(Original_TCSEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(262).Value = CType(Original_TCSSheCessEnable,Boolean)
            If (Original_TCSTaxAssessNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(263).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(264).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(263).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(264).Value = CType(Original_TCSTaxAssessNo,String)
            End If
            If (Original_TCSITCircle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(266).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(266).Value = CType(Original_TCSITCircle,String)
            End If
            If (Original_TCSDeductorType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(268).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(268).Value = CType(Original_TCSDeductorType,String)
            End If
            If (Original_TCSResPersonName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(270).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(270).Value = CType(Original_TCSResPersonName,String)
            End If
            If (Original_TCSDesignation Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(272).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(272).Value = CType(Original_TCSDesignation,String)
            End If
            If (Original_TCSStreet Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(274).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(274).Value = CType(Original_TCSStreet,String)
            End If
            If (Original_TCSArea Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(276).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(276).Value = CType(Original_TCSArea,String)
            End If
            If (Original_TCSPlace Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(277).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(278).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(277).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(278).Value = CType(Original_TCSPlace,String)
            End If
            If (Original_TCSPincode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(279).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(280).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(279).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(280).Value = CType(Original_TCSPincode,String)
            End If
            If (Original_TCSCountry Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(281).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(282).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(281).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(282).Value = CType(Original_TCSCountry,String)
            End If
            If (Original_TCSState Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(283).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(284).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(283).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(284).Value = CType(Original_TCSState,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(285).Value = CType(Original_EnableExcise,Boolean)
            If (Original_ExPanRegNo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(286).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(287).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(286).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(287).Value = CType(Original_ExPanRegNo,String)
            End If
            If (Original_ExComm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(288).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(289).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(288).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(289).Value = CType(Original_ExComm,String)
            End If
            If (Original_ExReport Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(290).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(291).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(290).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(291).Value = CType(Original_ExReport,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(292).Value = CType(Original_ExSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(293).Value = CType(Original_ExEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(294).Value = CType(Original_ExSheCessEnable,Boolean)
            If (Original_ExRangeCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(295).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(296).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(295).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(296).Value = CType(Original_ExRangeCode,String)
            End If
            If (Original_ExRangeName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(297).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(298).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(297).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(298).Value = CType(Original_ExRangeName,String)
            End If
            If (Original_ExRangeAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(299).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(300).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(299).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(300).Value = CType(Original_ExRangeAddress,String)
            End If
            If (Original_ExDivCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(301).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(302).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(301).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(302).Value = CType(Original_ExDivCode,String)
            End If
            If (Original_ExDivName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(303).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(304).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(303).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(304).Value = CType(Original_ExDivName,String)
            End If
            If (Original_ExDivAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(305).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(306).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(305).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(306).Value = CType(Original_ExDivAddress,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(307).Value = CType(Original_EnableFBT,Boolean)
            If (Original_FBTAssesseCat Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(308).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(309).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(308).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(309).Value = CType(Original_FBTAssesseCat,String)
            End If
            If (Original_FBTAssesseType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(310).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(311).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(310).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(311).Value = CType(Original_FBTAssesseType,String)
            End If
            If (Original_FBTClause Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(312).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(313).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(312).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(313).Value = CType(Original_FBTClause,String)
            End If
            If (Original_FBTTax.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(314).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(315).Value = CType(Original_FBTTax.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(314).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(315).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(316).Value = CType(Original_FBTSurchargeEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(317).Value = CType(Original_FBTEduCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(318).Value = CType(Original_FBTSheCessEnable,Boolean)
            Me.Adapter.UpdateCommand.Parameters(319).Value = CType(Original_EnableBCTT,Boolean)
            If (Original_STAbatement.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(320).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(321).Value = CType(Original_STAbatement.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(320).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(321).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(322).Value = CType(Original_IsSample,Boolean)
            Me.Adapter.UpdateCommand.Parameters(323).Value = CType(CompID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
