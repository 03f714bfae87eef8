Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class compmastTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_CompID As Integer, ByVal Original_compname As String, ByVal Original_street As String, ByVal Original_area As String, ByVal Original_place As String, ByVal Original_State As String, ByVal Original_Country As String, ByVal Original_pincode As String, ByVal Original_phone As String, ByVal Original_mobile As String, ByVal Original_web As String, ByVal Original_fax As String, ByVal Original_Email As String, ByVal Original_FinYearFrom As Date, ByVal Original_FinYearTo As Date, ByVal Original_BooksBeginFrom As Date, ByVal Original_Active As Boolean, ByVal Original_Security As Boolean, ByVal Original_Password As String, ByVal Original_LastEntryDate As Global.System.Nullable(Of Date), ByVal Original_FromYear As Date, ByVal Original_ToYear As Date, ByVal Original_CurYear As String, ByVal Original_CurCulInfo As String, ByVal Original_CompType As String, ByVal Original_IntegAccWithInv As Boolean, ByVal Original_CurrencyName As String, ByVal Original_CurrencySymbol As String, ByVal Original_DecSymbol As String, ByVal Original_DigitFormat As String, ByVal Original_NoOfDec As Byte, ByVal Original_InExOrPL As Boolean, ByVal Original_UseDrCr As Boolean, ByVal Original_PurAlert As Boolean, ByVal Original_PrintCashBillImm As Boolean, ByVal Original_MaterialSepSlNo As Boolean, ByVal Original_DealerOpt As Boolean, ByVal Original_MultiGodown As Boolean, ByVal Original_MultiPrice As Boolean, ByVal Original_DeductRawKit As Boolean, ByVal Original_CashBillSepSlNo As Boolean, ByVal Original_UseRemarks As Boolean, ByVal Original_NegStock As Boolean, ByVal Original_MaintainBatch As Boolean, ByVal Original_UsePOStoCash As Boolean, ByVal Original_UpdateSalesPrice As Boolean, ByVal Original_UpdatePurPrice As Boolean, ByVal Original_ShowLastPrice As Boolean, ByVal Original_BillNoPrefix As String, ByVal Original_EnableVat As Boolean, ByVal Original_AdjustOutCSTinVAT As Boolean, ByVal Original_VATCountry As String, ByVal Original_VATState As String, ByVal Original_TIN As String, ByVal Original_CST As String, ByVal Original_EnableST As Boolean, ByVal Original_STRegNo As String, ByVal Original_STDateofReg As Global.System.Nullable(Of Date), ByVal Original_STAssesseCode As String, ByVal Original_STProvidedSTName As String, ByVal Original_STServiceTax As Global.System.Nullable(Of Decimal), ByVal Original_STEduCess As Global.System.Nullable(Of Decimal), ByVal Original_STSheCess As Global.System.Nullable(Of Decimal), ByVal Original_STEnableEduCess As Boolean, ByVal Original_STEnableSheCess As Boolean, ByVal Original_STDivisionCode As String, ByVal Original_STDivisionName As String, ByVal Original_STRangeCode As String, ByVal Original_STRangeName As String, ByVal Original_STCommCode As String, ByVal Original_STCommName As String, ByVal Original_STBankCode As String, ByVal Original_STBankName As String, ByVal Original_STBankAdd As String, ByVal Original_EnableTDS As Boolean, ByVal Original_TDSSurchargeEnable As Boolean, ByVal Original_TDSEduCessEnable As Boolean, ByVal Original_TDSSheCessEnable As Boolean, ByVal Original_TDSTaxAssessNo As String, ByVal Original_TDSITCircle As String, ByVal Original_TDSDeductorType As String, ByVal Original_TDSResPersonName As String, ByVal Original_TDSDesignation As String, ByVal Original_TDSStreet As String, ByVal Original_TDSArea As String, ByVal Original_TDSPlace As String, ByVal Original_TDSPincode As String, ByVal Original_TDSCountry As String, ByVal Original_TDSState As String, ByVal Original_EnableTCS As Boolean, ByVal Original_TCSSurchargeEnable As Boolean, ByVal Original_TCSEduCessEnable As Boolean, ByVal Original_TCSSheCessEnable As Boolean, ByVal Original_TCSTaxAssessNo As String, ByVal Original_TCSITCircle As String, ByVal Original_TCSDeductorType As String, ByVal Original_TCSResPersonName As String, ByVal Original_TCSDesignation As String, ByVal Original_TCSStreet As String, ByVal Original_TCSArea As String, ByVal Original_TCSPlace As String, ByVal Original_TCSPincode As String, ByVal Original_TCSCountry As String, ByVal Original_TCSState As String, ByVal Original_EnableExcise As Boolean, ByVal Original_ExPanRegNo As String, ByVal Original_ExComm As String, ByVal Original_ExReport As String, ByVal Original_ExSurchargeEnable As Boolean, ByVal Original_ExEduCessEnable As Boolean, ByVal Original_ExSheCessEnable As Boolean, ByVal Original_ExRangeCode As String, ByVal Original_ExRangeName As String, ByVal Original_ExRangeAddress As String, ByVal Original_ExDivCode As String, ByVal Original_ExDivName As String, ByVal Original_ExDivAddress As String, ByVal Original_EnableFBT As Boolean, ByVal Original_FBTAssesseCat As String, ByVal Original_FBTAssesseType As String, ByVal Original_FBTClause As String, ByVal Original_FBTTax As Global.System.Nullable(Of Decimal), ByVal Original_FBTSurchargeEnable As Boolean, ByVal Original_FBTEduCessEnable As Boolean, ByVal Original_FBTSheCessEnable As Boolean, ByVal Original_EnableBCTT As Boolean, ByVal Original_STAbatement As Global.System.Nullable(Of Decimal), ByVal Original_IsSample As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_CompID,Integer)
            If (Original_compname Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_compname")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_compname,String)
            End If
            If (Original_street Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_street,String)
            End If
            If (Original_area Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_area,String)
            End If
            If (Original_place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_place")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_place,String)
            End If
            If (Original_State Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_State")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_State,String)
            End If
            If (Original_Country Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Country")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Country,String)
            End If
            If (Original_pincode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_pincode,String)
            End If
            If (Original_phone Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_phone,String)
            End If
            If (Original_mobile Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_mobile,String)
            End If
            If (Original_web Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_web,String)
            End If
            If (Original_fax Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_fax,String)
            End If
            If (Original_Email Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_Email,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_FinYearFrom,Date)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_FinYearTo,Date)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_BooksBeginFrom,Date)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_Active,Boolean)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_Security,Boolean)
            If (Original_Password Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_Password,String)
            End If
            If (Original_LastEntryDate.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_LastEntryDate.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_FromYear,Date)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_ToYear,Date)
            If (Original_CurYear Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CurYear")
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_CurYear,String)
            End If
            If (Original_CurCulInfo Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_CurCulInfo,String)
            End If
            If (Original_CompType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CompType")
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_CompType,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_IntegAccWithInv,Boolean)
            If (Original_CurrencyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CurrencyName")
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_CurrencyName,String)
            End If
            If (Original_CurrencySymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CurrencySymbol")
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_CurrencySymbol,String)
            End If
            If (Original_DecSymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DecSymbol")
            Else
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_DecSymbol,String)
            End If
            If (Original_DigitFormat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DigitFormat")
            Else
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_DigitFormat,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_NoOfDec,Byte)
            Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_InExOrPL,Boolean)
            Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_UseDrCr,Boolean)
            Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_PurAlert,Boolean)
            Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_PrintCashBillImm,Boolean)
            Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_MaterialSepSlNo,Boolean)
            Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_DealerOpt,Boolean)
            Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_MultiGodown,Boolean)
            Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_MultiPrice,Boolean)
            Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_DeductRawKit,Boolean)
            Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_CashBillSepSlNo,Boolean)
            Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_UseRemarks,Boolean)
            Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_NegStock,Boolean)
            Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_MaintainBatch,Boolean)
            Me.Adapter.DeleteCommand.Parameters(55).Value = CType(Original_UsePOStoCash,Boolean)
            Me.Adapter.DeleteCommand.Parameters(56).Value = CType(Original_UpdateSalesPrice,Boolean)
            Me.Adapter.DeleteCommand.Parameters(57).Value = CType(Original_UpdatePurPrice,Boolean)
            Me.Adapter.DeleteCommand.Parameters(58).Value = CType(Original_ShowLastPrice,Boolean)
            If (Original_BillNoPrefix Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(Original_BillNoPrefix,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(61).Value = CType(Original_EnableVat,Boolean)
            Me.Adapter.DeleteCommand.Parameters(62).Value = CType(Original_AdjustOutCSTinVAT,Boolean)
            If (Original_VATCountry Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = CType(Original_VATCountry,String)
            End If
            If (Original_VATState Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(66).Value = CType(Original_VATState,String)
            End If
            If (Original_TIN Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(68).Value = CType(Original_TIN,String)
            End If
            If (Original_CST Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(70).Value = CType(Original_CST,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(71).Value = CType(Original_EnableST,Boolean)
            If (Original_STRegNo Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(73).Value = CType(Original_STRegNo,String)
            End If
            If (Original_STDateofReg.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(75).Value = CType(Original_STDateofReg.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Original_STAssesseCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(77).Value = CType(Original_STAssesseCode,String)
            End If
            If (Original_STProvidedSTName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(79).Value = CType(Original_STProvidedSTName,String)
            End If
            If (Original_STServiceTax.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(81).Value = CType(Original_STServiceTax.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_STEduCess.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(83).Value = CType(Original_STEduCess.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_STSheCess.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(85).Value = CType(Original_STSheCess.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(86).Value = CType(Original_STEnableEduCess,Boolean)
            Me.Adapter.DeleteCommand.Parameters(87).Value = CType(Original_STEnableSheCess,Boolean)
            If (Original_STDivisionCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(89).Value = CType(Original_STDivisionCode,String)
            End If
            If (Original_STDivisionName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(91).Value = CType(Original_STDivisionName,String)
            End If
            If (Original_STRangeCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(93).Value = CType(Original_STRangeCode,String)
            End If
            If (Original_STRangeName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(95).Value = CType(Original_STRangeName,String)
            End If
            If (Original_STCommCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(97).Value = CType(Original_STCommCode,String)
            End If
            If (Original_STCommName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(99).Value = CType(Original_STCommName,String)
            End If
            If (Original_STBankCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(101).Value = CType(Original_STBankCode,String)
            End If
            If (Original_STBankName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(103).Value = CType(Original_STBankName,String)
            End If
            If (Original_STBankAdd Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(105).Value = CType(Original_STBankAdd,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(106).Value = CType(Original_EnableTDS,Boolean)
            Me.Adapter.DeleteCommand.Parameters(107).Value = CType(Original_TDSSurchargeEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(108).Value = CType(Original_TDSEduCessEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(109).Value = CType(Original_TDSSheCessEnable,Boolean)
            If (Original_TDSTaxAssessNo Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(111).Value = CType(Original_TDSTaxAssessNo,String)
            End If
            If (Original_TDSITCircle Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(113).Value = CType(Original_TDSITCircle,String)
            End If
            If (Original_TDSDeductorType Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(115).Value = CType(Original_TDSDeductorType,String)
            End If
            If (Original_TDSResPersonName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(117).Value = CType(Original_TDSResPersonName,String)
            End If
            If (Original_TDSDesignation Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(119).Value = CType(Original_TDSDesignation,String)
            End If
            If (Original_TDSStreet Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(121).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(121).Value = CType(Original_TDSStreet,String)
            End If
            If (Original_TDSArea Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(123).Value = CType(Original_TDSArea,String)
            End If
            If (Original_TDSPlace Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(124).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(125).Value = CType(Original_TDSPlace,String)
            End If
            If (Original_TDSPincode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(126).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(127).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(127).Value = CType(Original_TDSPincode,String)
            End If
            If (Original_TDSCountry Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(128).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(129).Value = CType(Original_TDSCountry,String)
            End If
            If (Original_TDSState Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(130).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(130).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(131).Value = CType(Original_TDSState,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(132).Value = CType(Original_EnableTCS,Boolean)
            Me.Adapter.DeleteCommand.Parameters(133).Value = CType(Original_TCSSurchargeEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(134).Value = CType(Original_TCSEduCessEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(135).Value = CType(Original_TCSSheCessEnable,Boolean)
            If (Original_TCSTaxAssessNo Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(136).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(136).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(137).Value = CType(Original_TCSTaxAssessNo,String)
            End If
            If (Original_TCSITCircle Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(138).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(139).Value = CType(Original_TCSITCircle,String)
            End If
            If (Original_TCSDeductorType Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(140).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(141).Value = CType(Original_TCSDeductorType,String)
            End If
            If (Original_TCSResPersonName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(143).Value = CType(Original_TCSResPersonName,String)
            End If
            If (Original_TCSDesignation Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(144).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(145).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(144).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(145).Value = CType(Original_TCSDesignation,String)
            End If
            If (Original_TCSStreet Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(147).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(147).Value = CType(Original_TCSStreet,String)
            End If
            If (Original_TCSArea Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(148).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(149).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(148).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(149).Value = CType(Original_TCSArea,String)
            End If
            If (Original_TCSPlace Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(150).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(151).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(150).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(151).Value = CType(Original_TCSPlace,String)
            End If
            If (Original_TCSPincode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(152).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(153).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(152).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(153).Value = CType(Original_TCSPincode,String)
            End If
            If (Original_TCSCountry Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(154).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(155).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(154).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(155).Value = CType(Original_TCSCountry,String)
            End If
            If (Original_TCSState Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(156).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(157).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(156).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(157).Value = CType(Original_TCSState,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(158).Value = CType(Original_EnableExcise,Boolean)
            If (Original_ExPanRegNo Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(160).Value = CType(Original_ExPanRegNo,String)
            End If
            If (Original_ExComm Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(162).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(162).Value = CType(Original_ExComm,String)
            End If
            If (Original_ExReport Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(164).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(164).Value = CType(Original_ExReport,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(165).Value = CType(Original_ExSurchargeEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(166).Value = CType(Original_ExEduCessEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(167).Value = CType(Original_ExSheCessEnable,Boolean)
            If (Original_ExRangeCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(168).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(169).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(168).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(169).Value = CType(Original_ExRangeCode,String)
            End If
            If (Original_ExRangeName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(170).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(171).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(170).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(171).Value = CType(Original_ExRangeName,String)
            End If
            If (Original_ExRangeAddress Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(172).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(173).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(172).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(173).Value = CType(Original_ExRangeAddress,String)
            End If
            If (Original_ExDivCode Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(174).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(175).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(174).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(175).Value = CType(Original_ExDivCode,String)
            End If
            If (Original_ExDivName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(176).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(177).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(176).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(177).Value = CType(Original_ExDivName,String)
            End If
            If (Original_ExDivAddress Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(178).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(179).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(178).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(179).Value = CType(Original_ExDivAddress,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(180).Value = CType(Original_EnableFBT,Boolean)
            If (Original_FBTAssesseCat Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(182).Value = CType(Original_FBTAssesseCat,String)
            End If
            If (Original_FBTAssesseType Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(184).Value = CType(Original_FBTAssesseType,String)
            End If
            If (Original_FBTClause Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(186).Value = CType(Original_FBTClause,String)
            End If
            If (Original_FBTTax.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(187).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(188).Value = CType(Original_FBTTax.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(187).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(188).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(189).Value = CType(Original_FBTSurchargeEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(190).Value = CType(Original_FBTEduCessEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(191).Value = CType(Original_FBTSheCessEnable,Boolean)
            Me.Adapter.DeleteCommand.Parameters(192).Value = CType(Original_EnableBCTT,Boolean)
            If (Original_STAbatement.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(193).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(194).Value = CType(Original_STAbatement.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(193).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(194).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(195).Value = CType(Original_IsSample,Boolean)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
     
End Namespace
