Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class compmastRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STBankName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STBankNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STBankName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STBankNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STBankAdd() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.STBankAddColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STBankAdd' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.STBankAddColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableTDS() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableTDSColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableTDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSSurchargeEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.TDSSurchargeEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.TDSSurchargeEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSEduCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.TDSEduCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.TDSEduCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSSheCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.TDSSheCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.TDSSheCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSTaxAssessNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSTaxAssessNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSTaxAssessNo' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSTaxAssessNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSITCircle() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSITCircleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSITCircle' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSITCircleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSDeductorType() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSDeductorTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSDeductorType' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSDeductorTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSResPersonName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSResPersonNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSResPersonName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSResPersonNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSDesignation() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSDesignationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSDesignation' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSDesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSStreet() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSStreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSStreet' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSStreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSArea() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSArea' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSPlace() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSPlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSPlace' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSPlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSPincode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSPincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSPincode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSPincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSCountry() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSCountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSCountry' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSCountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDSState() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TDSStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDSState' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TDSStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableTCS() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableTCSColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableTCSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSSurchargeEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.TCSSurchargeEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.TCSSurchargeEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSEduCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.TCSEduCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.TCSEduCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSSheCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.TCSSheCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.TCSSheCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSTaxAssessNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSTaxAssessNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSTaxAssessNo' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSTaxAssessNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSITCircle() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSITCircleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSITCircle' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSITCircleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSDeductorType() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSDeductorTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSDeductorType' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSDeductorTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSResPersonName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSResPersonNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSResPersonName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSResPersonNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSDesignation() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSDesignationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSDesignation' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSDesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSStreet() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSStreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSStreet' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSStreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSArea() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSArea' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSPlace() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSPlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSPlace' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSPlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSPincode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSPincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSPincode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSPincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSCountry() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSCountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSCountry' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSCountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCSState() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.TCSStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCSState' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.TCSStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableExcise() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableExciseColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableExciseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExPanRegNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExPanRegNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExPanRegNo' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExPanRegNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExComm() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExCommColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExComm' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExCommColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExReport() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExReportColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExReport' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExSurchargeEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.ExSurchargeEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.ExSurchargeEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExEduCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.ExEduCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.ExEduCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExSheCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.ExSheCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.ExSheCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExRangeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExRangeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExRangeCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExRangeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExRangeName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExRangeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExRangeName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExRangeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExRangeAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExRangeAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExRangeAddress' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExRangeAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExDivCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExDivCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExDivCode' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExDivCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExDivName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExDivNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExDivName' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExDivNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExDivAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.ExDivAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExDivAddress' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.ExDivAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableFBT() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableFBTColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableFBTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTAssesseCat() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.FBTAssesseCatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBTAssesseCat' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.FBTAssesseCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTAssesseType() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.FBTAssesseTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBTAssesseType' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.FBTAssesseTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTClause() As String
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.FBTClauseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBTClause' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.FBTClauseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecompmast.FBTTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBTTax' in table 'compmast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecompmast.FBTTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTSurchargeEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.FBTSurchargeEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.FBTSurchargeEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTEduCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.FBTEduCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.FBTEduCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBTSheCessEnable() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.FBTSheCessEnableColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.FBTSheCessEnableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnableBCTT() As Boolean
            Get
                Return CType(Me(Me.tablecompmast.EnableBCTTColumn),Boolean)
            End Get
            Set
                Me(Me.tablecompmast.EnableBCTTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
