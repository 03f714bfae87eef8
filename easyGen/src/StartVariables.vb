' Holds the application's session-wide settings as shared public variables and provides helpers
' for the database connection, window titles and permission checks. The company name comes from
' the registry when the module first loads. Every other value starts at its declared default until
' code elsewhere assigns it. GetServerName, GetDBPathName and HaveRight each open their own
' connection from the MyConnectionString app setting. FText and HaveRight depend on CurAcYear and
' MyUserGrp being filled in before they are called.
Imports System.Data.SqlClient
Imports System.Security.AccessControl
Imports System.Configuration

Module StartVariables

    ''' <summary>
    ''' Read once, when the module is first used; if the value name is missing, the literal fallback
    ''' text becomes the company name.
    ''' </summary>
    Public MyCompanyName As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\easyaccounts\easyaccounts", "mycompanyname", "Default Value")
    Public MyCompanyID As Integer
    Public MyUserName As String
    Public MyUserID As Integer
    Public MyUserGrp As String
    Public QtyRnd As Byte = 0
    Public ShowQuick As Boolean
    Public DefaultDate As Date
    Public MySkin As String
    ''' <summary>
    ''' Starts True, so FText shows the product name instead of MyCompanyName until something sets
    ''' this to False.
    ''' </summary>
    Public IsDemo As Boolean = True
    Public IsSingleStkSystem As Boolean = False
    Public StockConStr As String = ""
    Public Const BoldStart = Chr(27) & Chr(69) 'Bold starts
    Public Const PageLength = Chr(27) & Chr(67)
    Public Const BoldEnd = Chr(27) & Chr(70) 'Bold
    Public Const BigFontStart = Chr(14)
    Public Const BigFontEnd = Chr(18)
    Public CSGenCurName As String
    Public CSGenCurSymbol As String
    Public CSGenDecSymbol As String
    ''' <summary>
    ''' Custom numeric format that always shows two decimals and at least one integer digit; for
    ''' example, 0.5 prints as 0.50.
    ''' </summary>
    Public CSGenDecNos As String = "##,##,##,##,##0.00"
    Public CSDateFormat As String
    Public CSACUseInExforPL As Boolean
    Public CSShowPreYearEntries As Boolean = False
    Public ShowBalOnEntryDate As Boolean
    Public ShowLedgerMonthlyView As Boolean
    Public UseItemDescription As Boolean
    Public ISSalesReturnAllItems As Boolean
    Public CSACUseDrCr As Boolean
    Public UseCrDrInEntries As Boolean
    Public CSInvPurAlert As Boolean
    Public CSInvPrintCashBill As Boolean
    Public CSInvUseDealerOpt As Boolean
    Public CSInvUseMultiGodown As Boolean
    Public CSInvUsePOStoCASHBILL As Boolean
    Public CSInvSalesPriceUpdate As Boolean
    Public CSInvPurPriceUpdate As Boolean
    Public CSUseDiffSalesCompany As Boolean
    Public CSTaxEnableVATCST As Boolean
    Public CSTaxEnableST As Boolean
    Public CSTaxEnableTDS As Boolean
    Public CSTaxEnableTCS As Boolean
    Public CSTaxEnableExcise As Boolean
    Public CSTaxEnableFBT As Boolean
    Public CSUseItemFilter As Boolean
    Public CSFromYear As String
    Public CSToYear As String
    Public CurAcYear As String
    Public CSFromDate As Date
    Public CSToDate As Date
    Public CSLastDate As Date
    Public DrTo As String
    Public CrBy As String
    Public SQLUserName As String
    Public SQLPassword As String
    Public UsePartyDisPer As Boolean = False
    ''' <summary>
    ''' Opens a real connection only to read its DataSource, so it throws if the setting is missing
    ''' or the server cannot be reached.
    ''' </summary>
    Function GetServerName() As String
        Dim myConnectionString As String
        Dim MyServerName As String = ""
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(myConnectionString)
            connection.Open()
            MyServerName = connection.DataSource
        End Using
        Return MyServerName
    End Function

    ''' <summary>
    ''' Despite the name, this returns the connection's Database, meaning the catalog name rather
    ''' than a file path; it fails the same way as GetServerName.
    ''' </summary>
    Function GetDBPathName() As String
        Dim myConnectionString As String
        Dim MyDBPath As String = ""
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(myConnectionString)
            connection.Open()
            MyDBPath = connection.Database
        End Using
        Return MyDBPath
    End Function


    ''' <summary>
    ''' Builds a window caption such as "Sales - easyaccounts (CurAcYear)" in demo mode, or with the
    ''' company name otherwise.
    ''' </summary>
    Function FText(ByVal FormText As String) As String
        If IsDemo = True Then
            Return FormText & " - easyaccounts (" & CurAcYear & ")"
        Else
            Return FormText & " - " & MyCompanyName & " (" & CurAcYear & ")"
        End If
    End Function

    Function HaveRight(ByVal frmName As String, ByVal RStr As String) As Boolean
        Dim myConnectionString As String
        ' Admin and Owner groups get every right without any database lookup.
        If MyUserGrp = "Admin" Or MyUserGrp = "Owner" Then
            Return True
        Else

            myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using connection As New SqlConnection(myConnectionString)
                connection.Open()
                Dim ReadSetting As SqlDataReader
                Dim SelCommand As String
                ' RStr is inserted directly as the column name, so it must exactly match a column
                ' of usergroup; only the form name and group are passed as parameters.
                SelCommand = "SELECT " & RStr & " FROM usergroup WHERE formname=@formname and usertype=@usertype"
                Dim QueryCmd As New SqlCommand(SelCommand, connection)
                QueryCmd.Parameters.AddWithValue("@formname", If(frmName, CObj(DBNull.Value)))
                QueryCmd.Parameters.AddWithValue("@usertype", If(MyUserGrp, CObj(DBNull.Value)))
                ReadSetting = QueryCmd.ExecuteReader
                ' Only the first matching row is read, and its column value is implicitly
                ' converted to Boolean. If no row exists for this form and group, the right is
                ' denied.
                If ReadSetting.HasRows Then
                    ReadSetting.Read()
                    Return ReadSetting("" & RStr & "")
                Else
                    Return False
                End If
            End Using
        End If
    End Function
   
End Module
