Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAbatement() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STAbatementColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAbatement' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STAbatementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSample() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.IsSampleColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.IsSampleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstreetNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.streetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstreetNull()
            Me(Me.tablecompmast.streetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsareaNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.areaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetareaNull()
            Me(Me.tablecompmast.areaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspincodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.pincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpincodeNull()
            Me(Me.tablecompmast.pincodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsphoneNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.phoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetphoneNull()
            Me(Me.tablecompmast.phoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmobileNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.mobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmobileNull()
            Me(Me.tablecompmast.mobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswebNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.webColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwebNull()
            Me(Me.tablecompmast.webColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfaxNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfaxNull()
            Me(Me.tablecompmast.faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablecompmast.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.PasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPasswordNull()
            Me(Me.tablecompmast.PasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastEntryDateNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.LastEntryDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastEntryDateNull()
            Me(Me.tablecompmast.LastEntryDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurCulInfoNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.CurCulInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurCulInfoNull()
            Me(Me.tablecompmast.CurCulInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillNoPrefixNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.BillNoPrefixColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillNoPrefixNull()
            Me(Me.tablecompmast.BillNoPrefixColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVATCountryNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.VATCountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVATCountryNull()
            Me(Me.tablecompmast.VATCountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVATStateNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.VATStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVATStateNull()
            Me(Me.tablecompmast.VATStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTINNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTINNull()
            Me(Me.tablecompmast.TINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTNull()
            Me(Me.tablecompmast.CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTRegNoNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STRegNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTRegNoNull()
            Me(Me.tablecompmast.STRegNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTDateofRegNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STDateofRegColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTDateofRegNull()
            Me(Me.tablecompmast.STDateofRegColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAssesseCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STAssesseCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAssesseCodeNull()
            Me(Me.tablecompmast.STAssesseCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTProvidedSTNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STProvidedSTNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTProvidedSTNameNull()
            Me(Me.tablecompmast.STProvidedSTNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTServiceTaxNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STServiceTaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTServiceTaxNull()
            Me(Me.tablecompmast.STServiceTaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTEduCessNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STEduCessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTEduCessNull()
            Me(Me.tablecompmast.STEduCessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTSheCessNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STSheCessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTSheCessNull()
            Me(Me.tablecompmast.STSheCessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTDivisionCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STDivisionCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTDivisionCodeNull()
            Me(Me.tablecompmast.STDivisionCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTDivisionNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STDivisionNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTDivisionNameNull()
            Me(Me.tablecompmast.STDivisionNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTRangeCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STRangeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTRangeCodeNull()
            Me(Me.tablecompmast.STRangeCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTRangeNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STRangeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTRangeNameNull()
            Me(Me.tablecompmast.STRangeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTCommCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STCommCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTCommCodeNull()
            Me(Me.tablecompmast.STCommCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTCommNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STCommNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTCommNameNull()
            Me(Me.tablecompmast.STCommNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTBankCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STBankCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTBankCodeNull()
            Me(Me.tablecompmast.STBankCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTBankNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STBankNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTBankNameNull()
            Me(Me.tablecompmast.STBankNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTBankAddNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STBankAddColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTBankAddNull()
            Me(Me.tablecompmast.STBankAddColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSTaxAssessNoNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSTaxAssessNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSTaxAssessNoNull()
            Me(Me.tablecompmast.TDSTaxAssessNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSITCircleNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSITCircleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSITCircleNull()
            Me(Me.tablecompmast.TDSITCircleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSDeductorTypeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSDeductorTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSDeductorTypeNull()
            Me(Me.tablecompmast.TDSDeductorTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSResPersonNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSResPersonNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSResPersonNameNull()
            Me(Me.tablecompmast.TDSResPersonNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSDesignationNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSDesignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSDesignationNull()
            Me(Me.tablecompmast.TDSDesignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSStreetNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSStreetNull()
            Me(Me.tablecompmast.TDSStreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSAreaNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSAreaNull()
            Me(Me.tablecompmast.TDSAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSPlaceNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSPlaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSPlaceNull()
            Me(Me.tablecompmast.TDSPlaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSPincodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSPincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSPincodeNull()
            Me(Me.tablecompmast.TDSPincodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSCountryNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSCountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSCountryNull()
            Me(Me.tablecompmast.TDSCountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSStateNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TDSStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSStateNull()
            Me(Me.tablecompmast.TDSStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSTaxAssessNoNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSTaxAssessNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSTaxAssessNoNull()
            Me(Me.tablecompmast.TCSTaxAssessNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSITCircleNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSITCircleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSITCircleNull()
            Me(Me.tablecompmast.TCSITCircleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSDeductorTypeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSDeductorTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSDeductorTypeNull()
            Me(Me.tablecompmast.TCSDeductorTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSResPersonNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSResPersonNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSResPersonNameNull()
            Me(Me.tablecompmast.TCSResPersonNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSDesignationNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSDesignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSDesignationNull()
            Me(Me.tablecompmast.TCSDesignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSStreetNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSStreetNull()
            Me(Me.tablecompmast.TCSStreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSAreaNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSAreaNull()
            Me(Me.tablecompmast.TCSAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSPlaceNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSPlaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSPlaceNull()
            Me(Me.tablecompmast.TCSPlaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSPincodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSPincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSPincodeNull()
            Me(Me.tablecompmast.TCSPincodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSCountryNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSCountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSCountryNull()
            Me(Me.tablecompmast.TCSCountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCSStateNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.TCSStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCSStateNull()
            Me(Me.tablecompmast.TCSStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExPanRegNoNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExPanRegNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExPanRegNoNull()
            Me(Me.tablecompmast.ExPanRegNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExCommNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExCommColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExCommNull()
            Me(Me.tablecompmast.ExCommColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExReportNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExReportColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExReportNull()
            Me(Me.tablecompmast.ExReportColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExRangeCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExRangeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExRangeCodeNull()
            Me(Me.tablecompmast.ExRangeCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExRangeNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExRangeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExRangeNameNull()
            Me(Me.tablecompmast.ExRangeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExRangeAddressNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExRangeAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExRangeAddressNull()
            Me(Me.tablecompmast.ExRangeAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExDivCodeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExDivCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExDivCodeNull()
            Me(Me.tablecompmast.ExDivCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExDivNameNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExDivNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExDivNameNull()
            Me(Me.tablecompmast.ExDivNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExDivAddressNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.ExDivAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExDivAddressNull()
            Me(Me.tablecompmast.ExDivAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBTAssesseCatNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.FBTAssesseCatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBTAssesseCatNull()
            Me(Me.tablecompmast.FBTAssesseCatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBTAssesseTypeNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.FBTAssesseTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBTAssesseTypeNull()
            Me(Me.tablecompmast.FBTAssesseTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBTClauseNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.FBTClauseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBTClauseNull()
            Me(Me.tablecompmast.FBTClauseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBTTaxNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.FBTTaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBTTaxNull()
            Me(Me.tablecompmast.FBTTaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAbatementNull() As Boolean
            Return Me.IsNull(Me.tablecompmast.STAbatementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAbatementNull()
            Me(Me.tablecompmast.STAbatementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTransDataRows() As TransDataRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_TransData_compmast")),TransDataRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPartyMastQueryRows() As PartyMastQueryRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_PartyMast_compmast")),PartyMastQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPartyMastRows() As PartyMastRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_PartyMast_compmast1")),PartyMastRow())
        End Function
    End Class
    
End Class
