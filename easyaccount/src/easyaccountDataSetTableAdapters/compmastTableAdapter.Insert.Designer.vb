Option Strict Off
Option Explicit On

Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class compmastTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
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
                    ByVal LastEntryDate As Global.System.Nullable(Of Date),  _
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
                    ByVal STDateofReg As Global.System.Nullable(Of Date),  _
                    ByVal STAssesseCode As String,  _
                    ByVal STProvidedSTName As String,  _
                    ByVal STServiceTax As Global.System.Nullable(Of Decimal),  _
                    ByVal STEduCess As Global.System.Nullable(Of Decimal),  _
                    ByVal STSheCess As Global.System.Nullable(Of Decimal),  _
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
                    ByVal FBTTax As Global.System.Nullable(Of Decimal),  _
                    ByVal FBTSurchargeEnable As Boolean,  _
                    ByVal FBTEduCessEnable As Boolean,  _
                    ByVal FBTSheCessEnable As Boolean,  _
                    ByVal EnableBCTT As Boolean,  _
                    ByVal STAbatement As Global.System.Nullable(Of Decimal),  _
                    ByVal IsSample As Boolean) As Integer
            If (compname Is Nothing) Then
                Throw New Global.System.ArgumentNullException("compname")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(compname,String)
            End If
            If (street Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(street,String)
            End If
            If (area Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(area,String)
            End If
            If (place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("place")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(place,String)
            End If
            If (State Is Nothing) Then
                Throw New Global.System.ArgumentNullException("State")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(State,String)
            End If
            If (Country Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Country")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Country,String)
            End If
            If (pincode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(pincode,String)
            End If
            If (phone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(phone,String)
            End If
            If (mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(mobile,String)
            End If
            If (web Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(web,String)
            End If
            If (fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(fax,String)
            End If
            If (Email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Email,String)
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(FinYearFrom,Date)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(FinYearTo,Date)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(BooksBeginFrom,Date)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(Active,Boolean)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(Security,Boolean)
            If (Password Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Password,String)
            End If
            If (LastEntryDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(LastEntryDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(FromYear,Date)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(ToYear,Date)
            If (CurYear Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CurYear")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(CurYear,String)
            End If
            If (CurCulInfo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(CurCulInfo,String)
            End If
            If (CompType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CompType")
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(CompType,String)
            End If
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(IntegAccWithInv,Boolean)
            If (CurrencyName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CurrencyName")
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(CurrencyName,String)
            End If
            If (CurrencySymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CurrencySymbol")
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(CurrencySymbol,String)
            End If
            If (DecSymbol Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DecSymbol")
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(DecSymbol,String)
            End If
            If (DigitFormat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DigitFormat")
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(DigitFormat,String)
            End If
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(NoOfDec,Byte)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(InExOrPL,Boolean)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(UseDrCr,Boolean)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(PurAlert,Boolean)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(PrintCashBillImm,Boolean)
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(MaterialSepSlNo,Boolean)
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(DealerOpt,Boolean)
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(MultiGodown,Boolean)
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(MultiPrice,Boolean)
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(DeductRawKit,Boolean)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(CashBillSepSlNo,Boolean)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(UseRemarks,Boolean)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(NegStock,Boolean)
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(MaintainBatch,Boolean)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(UsePOStoCash,Boolean)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(UpdateSalesPrice,Boolean)
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(UpdatePurPrice,Boolean)
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(ShowLastPrice,Boolean)
            If (BillNoPrefix Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(BillNoPrefix,String)
            End If
            Me.Adapter.InsertCommand.Parameters(48).Value = CType(EnableVat,Boolean)
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(AdjustOutCSTinVAT,Boolean)
            If (VATCountry Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(VATCountry,String)
            End If
            If (VATState Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(VATState,String)
            End If
            If (TIN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(TIN,String)
            End If
            If (CST Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(CST,String)
            End If
            Me.Adapter.InsertCommand.Parameters(54).Value = CType(EnableST,Boolean)
            If (STRegNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(STRegNo,String)
            End If
            If (STDateofReg.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(STDateofReg.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (STAssesseCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(STAssesseCode,String)
            End If
            If (STProvidedSTName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(STProvidedSTName,String)
            End If
            If (STServiceTax.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(STServiceTax.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (STEduCess.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(STEduCess.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (STSheCess.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(STSheCess.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(STEnableEduCess,Boolean)
            Me.Adapter.InsertCommand.Parameters(63).Value = CType(STEnableSheCess,Boolean)
            If (STDivisionCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(STDivisionCode,String)
            End If
            If (STDivisionName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(STDivisionName,String)
            End If
            If (STRangeCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(STRangeCode,String)
            End If
            If (STRangeName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(STRangeName,String)
            End If
            If (STCommCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(STCommCode,String)
            End If
            If (STCommName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(STCommName,String)
            End If
            If (STBankCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(STBankCode,String)
            End If
            If (STBankName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(STBankName,String)
            End If
            If (STBankAdd Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(STBankAdd,String)
            End If
            Me.Adapter.InsertCommand.Parameters(73).Value = CType(EnableTDS,Boolean)
            Me.Adapter.InsertCommand.Parameters(74).Value = CType(TDSSurchargeEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(75).Value = CType(TDSEduCessEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(76).Value = CType(TDSSheCessEnable,Boolean)
            If (TDSTaxAssessNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(TDSTaxAssessNo,String)
            End If
            If (TDSITCircle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(TDSITCircle,String)
            End If
            If (TDSDeductorType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(TDSDeductorType,String)
            End If
            If (TDSResPersonName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(TDSResPersonName,String)
            End If
            If (TDSDesignation Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(TDSDesignation,String)
            End If
            If (TDSStreet Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(TDSStreet,String)
            End If
            If (TDSArea Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(TDSArea,String)
            End If
            If (TDSPlace Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(TDSPlace,String)
            End If
            If (TDSPincode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(TDSPincode,String)
            End If
            If (TDSCountry Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(TDSCountry,String)
            End If
            If (TDSState Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(TDSState,String)
            End If
            Me.Adapter.InsertCommand.Parameters(88).Value = CType(EnableTCS,Boolean)
            Me.Adapter.InsertCommand.Parameters(89).Value = CType(TCSSurchargeEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(90).Value = CType(TCSEduCessEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(91).Value = CType(TCSSheCessEnable,Boolean)
            If (TCSTaxAssessNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(92).Value = CType(TCSTaxAssessNo,String)
            End If
            If (TCSITCircle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(93).Value = CType(TCSITCircle,String)
            End If
            If (TCSDeductorType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(94).Value = CType(TCSDeductorType,String)
            End If
            If (TCSResPersonName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(95).Value = CType(TCSResPersonName,String)
            End If
            If (TCSDesignation Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(96).Value = CType(TCSDesignation,String)
            End If
            If (TCSStreet Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(97).Value = CType(TCSStreet,String)
            End If
            If (TCSArea Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(98).Value = CType(TCSArea,String)
            End If
            If (TCSPlace Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(99).Value = CType(TCSPlace,String)
            End If
            If (TCSPincode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(100).Value = CType(TCSPincode,String)
            End If
            If (TCSCountry Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(101).Value = CType(TCSCountry,String)
            End If
            If (TCSState Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(102).Value = CType(TCSState,String)
            End If
            Me.Adapter.InsertCommand.Parameters(103).Value = CType(EnableExcise,Boolean)
            If (ExPanRegNo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(104).Value = CType(ExPanRegNo,String)
            End If
            If (ExComm Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(105).Value = CType(ExComm,String)
            End If
            If (ExReport Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(106).Value = CType(ExReport,String)
            End If
            Me.Adapter.InsertCommand.Parameters(107).Value = CType(ExSurchargeEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(108).Value = CType(ExEduCessEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(109).Value = CType(ExSheCessEnable,Boolean)
            If (ExRangeCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(110).Value = CType(ExRangeCode,String)
            End If
            If (ExRangeName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(111).Value = CType(ExRangeName,String)
            End If
            If (ExRangeAddress Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(112).Value = CType(ExRangeAddress,String)
            End If
            If (ExDivCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(113).Value = CType(ExDivCode,String)
            End If
            If (ExDivName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(114).Value = CType(ExDivName,String)
            End If
            If (ExDivAddress Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(115).Value = CType(ExDivAddress,String)
            End If
            Me.Adapter.InsertCommand.Parameters(116).Value = CType(EnableFBT,Boolean)
            If (FBTAssesseCat Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(117).Value = CType(FBTAssesseCat,String)
            End If
            If (FBTAssesseType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(118).Value = CType(FBTAssesseType,String)
            End If
            If (FBTClause Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(119).Value = CType(FBTClause,String)
            End If
            If (FBTTax.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(120).Value = CType(FBTTax.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(121).Value = CType(FBTSurchargeEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(122).Value = CType(FBTEduCessEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(123).Value = CType(FBTSheCessEnable,Boolean)
            Me.Adapter.InsertCommand.Parameters(124).Value = CType(EnableBCTT,Boolean)
            If (STAbatement.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(125).Value = CType(STAbatement.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(126).Value = CType(IsSample,Boolean)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
