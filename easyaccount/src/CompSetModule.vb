' Holds company-wide settings as shared module variables and provides lookup helpers that read the
' accounting database. Each helper opens its own connection from the "MyConnectionString" app
' setting, runs one query, and returns a single value or a formatted string. Most queries are
' scoped by MyCompanyID. The ledger totals also filter on CurAcYear, and GetLastPrice formats its
' prices with CSGenDecNos, so those values must be set before these helpers give meaningful
' results. SqlUPSettings copies the genoptions row into shared globals, including StockConStr,
' which is chosen from the stored stock connection string or the main one.
Imports System.Data.SqlClient
Imports easyaccount.GeneralSetting
Imports easyaccount.GeneralTransModule
Imports System
Imports System.ComponentModel
Imports System.Configuration
Imports System.Data
Imports System.Windows.Forms
Module CompSetModule
    Public CSGenCurName As String
    Public CSGenCurSymbol As String
    Public CSGenDecSymbol As String
    ''' <summary>
    ''' Format pattern for prices in GetLastPrice, with two fixed decimals, so 5 becomes "5.00". The
    ''' group separator character comes from the current culture.
    ''' </summary>
    Public CSGenDecNos As String = "##,##,##,##,##0.00"
    Public CSDateFormat As String

    Public CSACUseInExforPL As Boolean
    Public CSACUseDrCr As Boolean
    Public UseCrDrInEntries As Boolean
    Public ShowBalOnEntryDate As Boolean
    Public ShowLedgerMonthlyView As Boolean
    Public UseItemDescription As Boolean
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
    Public CSShowPreYearEntries As Boolean = False
    ''' <summary>
    ''' SQLUserName and SQLPassword stay empty until SqlUPSettings finds a row in genoptions.
    ''' </summary>
    Public SQLUserName As String
    Public SQLPassword As String
    Public UsePartyDisPer As Boolean = False
    Public UsePurchaseTax As Boolean = True
    Public UseSalesTax As Boolean = False
    Public ISSalesReturnAllItems As Boolean

    ''' <summary>
    ''' Returns the most recent bill line for this party and item as " ItemName - price/unit", with
    ''' a leading space. For example, Rice at 12.5 per Kg gives " Rice - 12.50/Kg". Returns "0.00"
    ''' when the party has never billed the item. Returns an empty string when PartyType is not
    ''' "Purchase", "Sales" or "Contract".
    ''' </summary>
    Public Function GetLastPrice(ByVal PartyID As Integer, ByVal ItemID As Integer, ByVal PartyType As String) As String
        Dim LastPrice As String = ""
        If PartyType = "Purchase" Then
            Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using PriceCon As New SqlClient.SqlConnection(purDb)
                PriceCon.Open()
                ' TOP 1 with a descending PurchaseDate sort picks the latest purchase from this
                ' supplier. Bills on the same date have no further ordering, so any one of them
                ' may be returned.
                Dim CmdPrice As New SqlClient.SqlCommand("SELECT TOP 1 PurBillDetail.Price, PurBillDetail.PriceUnit, purbilldetail.itemname FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " & MyCompanyID & ") AND (PurBillDetail.SupplierID =" & PartyID & ") AND (PurBillDetail.ItemID =" & ItemID & ") ORDER BY PurBillMain.PurchaseDate DESC", PriceCon)
                Dim dr As SqlClient.SqlDataReader
                ' CloseConnection ties the connection's lifetime to the reader. The Using block
                ' still disposes the connection if reading fails.
                dr = CmdPrice.ExecuteReader(CommandBehavior.CloseConnection)
                With dr
                    If .HasRows Then
                        .Read()
                        LastPrice = " " & dr("itemname") & " - " & Format(dr("price"), CSGenDecNos) & "/" & dr("priceunit")
                    Else
                        LastPrice = "0.00"
                    End If
                End With
            End Using
        ElseIf PartyType = "Sales" Then
            Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using PriceCon As New SqlClient.SqlConnection(purDb)
                PriceCon.Open()
                ' Sales branch: the same lookup on the sales tables, keyed by CustomerID and
                ' ordered by SalesDate.
                Dim CmdPrice As New SqlClient.SqlCommand("SELECT TOP 1 SalesBillDetail.Price, SalesBillDetail.PriceUnit, SalesBillDetail.ItemName FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE (SalesBillDetail.CompID = " & MyCompanyID & ") AND (SalesBillDetail.CustomerID =" & PartyID & ") AND (SalesBillDetail.ItemID =" & ItemID & ") ORDER BY SalesBillMain.SalesDate DESC", PriceCon)
                Dim dr As SqlClient.SqlDataReader
                dr = CmdPrice.ExecuteReader(CommandBehavior.CloseConnection)
                With dr
                    If .HasRows Then
                        .Read()
                        LastPrice = " " & dr("itemname") & " - " & Format(dr("price"), CSGenDecNos) & "/" & dr("priceunit")
                    Else
                        LastPrice = "0.00"
                    End If
                End With
            End Using
        ElseIf PartyType = "Contract" Then
            Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using PriceCon As New SqlClient.SqlConnection(purDb)
                PriceCon.Open()
                ' Contract branch: the same lookup on the sub-bill tables, keyed by ContractorID
                ' and ordered by SubBillRefDate.
                Dim CmdPrice As New SqlClient.SqlCommand("SELECT TOP 1 SubBillDetail.Price, SubBillDetail.PriceUnit, SubBillDetail.ItemName FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE (SubBillDetail.CompID = " & MyCompanyID & ") AND (SubBillDetail.ContractorID =" & PartyID & ") AND (SubBillDetail.ItemID =" & ItemID & ") ORDER BY SubBillMain.SubBillRefDate DESC", PriceCon)
                Dim dr As SqlClient.SqlDataReader
                dr = CmdPrice.ExecuteReader(CommandBehavior.CloseConnection)
                With dr
                    If .HasRows Then
                        .Read()
                        LastPrice = " " & dr("itemname") & " - " & Format(dr("price"), CSGenDecNos) & "/" & dr("priceunit")
                    Else
                        LastPrice = "0.00"
                    End If
                End With
            End Using
        End If

        Return LastPrice
    End Function

    ''' <summary>
    ''' Returns a dictionary with exactly one entry: the key is the price and the value is its unit.
    ''' The price is the latest purchase of the item on or before CurDate from any supplier. If no
    ''' such purchase exists, the item master's purchase rate is used. If neither exists, the entry
    ''' is (0, "").
    ''' </summary>
    Public Function GetLastPurchasePrice(ByVal ItemID As Integer, ByVal CurDate As Date) As Dictionary(Of Decimal, String)
        Dim LastPrice As New Dictionary(Of Decimal, String)
        Dim PriceUnit As String = ""
        Dim Price As Decimal = 0
        Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using PriceCon As New SqlClient.SqlConnection(purDb)
            PriceCon.Open()
            ' CurDate is embedded as a month/day/year literal, so purchases dated after CurDate
            ' are left out. Unlike GetLastPrice, there is no supplier filter.
            Dim CmdPrice As New SqlClient.SqlCommand("SELECT TOP 1 PurBillDetail.Price, PurBillDetail.PriceUnit, purbilldetail.itemname FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " & MyCompanyID & ") AND (PurBillMain.purchasedate <='" & Format(CurDate, "MM/dd/yyyy") & "') AND (PurBillDetail.ItemID =" & ItemID & ") ORDER BY PurBillMain.PurchaseDate DESC", PriceCon)
            Dim dr As SqlClient.SqlDataReader
            dr = CmdPrice.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    .Read()
                    Price = dr("price")
                    PriceUnit = dr("priceunit")
                Else
                    ' Fallback to the item's standing purchase rate and unit, used only when there
                    ' is no dated purchase to go on.
                    Dim CmdPri As New SqlClient.SqlCommand("SELECT purchaserate, purper FROM itemmaster where itemid=" & ItemID, PriceCon)
                    Dim drItem As SqlClient.SqlDataReader
                    drItem = CmdPri.ExecuteReader(CommandBehavior.CloseConnection)
                    If drItem.HasRows Then
                        drItem.Read()
                        Price = drItem("purchaserate")
                        PriceUnit = drItem("purper")
                    End If
                End If
            End With
        End Using
        ' Added after the connection closes, so the dictionary always holds one entry, even when
        ' both lookups found nothing.
        LastPrice.Add(Price, PriceUnit)
        Return LastPrice
    End Function

    ''' <summary>
    ''' Net purchases from a supplier for the current company and year. Purchase voucher credits are
    ''' added, and Purchase Return and Credit Note debits are subtracted. For example, 10000
    ''' purchased and 1500 returned gives 8500. Any exception shows a message box and returns 0,
    ''' because TotalPur is only set after both queries succeed.
    ''' </summary>
    Public Function TotalPurchaseOfSupplier(ByVal SupID As Integer) As Decimal
        Dim TotalPur As Decimal = 0
        Dim PurAmt As Decimal = 0
        Dim PurRetAmt As Decimal = 0
        Try
            Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using AcCon As New SqlConnection(purDb)
                AcCon.Open()
                Dim CmdAmt As SqlCommand
                Dim SqlAmt As String
                Dim dr As SqlDataReader
                ' SUM returns one row even when no vouchers match, holding NULL. That is why the
                ' IsDBNull check, not HasRows, is what turns "no purchases" into 0.
                SqlAmt = "SELECT SUM(credit)CrAmt FROM transdata WHERE ledgerid=" & SupID & " and vouchertype='Purchase' and compid=" & Val(MyCompanyID) & " and year=@year"
                CmdAmt = New SqlCommand(SqlAmt, AcCon)
                ' A Nothing year is replaced by an empty string. A parameter whose value is
                ' Nothing is not sent, and the command would fail for lack of @year.
                CmdAmt.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                dr = CmdAmt.ExecuteReader()
                Using dr
                    If dr.HasRows Then
                        dr.Read()
                        If IsDBNull(dr("cramt")) = False Then
                            PurAmt = dr("cramt")
                        Else
                            PurAmt = 0
                        End If
                    Else
                        PurAmt = 0
                    End If
                End Using

                ' The second query reuses the CrAmt alias even though it sums debits, so the read
                ' below uses the same column name.
                SqlAmt = "SELECT SUM(debit)CrAmt FROM transdata WHERE ledgerid=" & SupID & " and (vouchertype='Purchase Return' or vouchertype='Credit Note') and compid=" & Val(MyCompanyID) & " and year=@year"
                CmdAmt = New SqlCommand(SqlAmt, AcCon)
                CmdAmt.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                dr = CmdAmt.ExecuteReader()
                Using dr
                    If dr.HasRows Then
                        dr.Read()
                        If IsDBNull(dr("cramt")) = False Then
                            PurRetAmt = dr("cramt")
                        Else
                            PurRetAmt = 0
                        End If
                    Else
                        PurRetAmt = 0
                    End If
                End Using
                AcCon.Close()
                ' Assigned only after both sums are read, so a failure in either query leaves the
                ' result at 0.
                TotalPur = PurAmt - PurRetAmt

            End Using
        Catch ex As Exception
            ' Err reflects the exception just caught, so the message shows its number and text.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

        Return TotalPur

    End Function

    ''' <summary>
    ''' Total of Sales voucher debits for a customer in the current company and year. Unlike
    ''' TotalPurchaseOfSupplier, no returns or notes are subtracted. Errors show a message box and
    ''' return 0.
    ''' </summary>
    Public Function TotalSalesOfcustomer(ByVal CustID As Integer) As Decimal
        Dim TotalSales As Decimal = 0
        Dim SalesAmt As Decimal = 0
        Try
            Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using AcCon As New SqlConnection(purDb)
                AcCon.Open()
                Dim CmdAmt As SqlCommand
                Dim SqlAmt As String
                Dim dr As SqlDataReader
                ' SUM gives a single row holding NULL when there are no sales, which the IsDBNull
                ' check below turns into 0.
                SqlAmt = "SELECT SUM(debit)DrAmt FROM transdata WHERE ledgerid=" & CustID & " and vouchertype='Sales' and compid=" & Val(MyCompanyID) & " and year=@year"
                CmdAmt = New SqlCommand(SqlAmt, AcCon)
                CmdAmt.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                dr = CmdAmt.ExecuteReader()
                Using dr
                    If dr.HasRows Then
                        dr.Read()
                        If IsDBNull(dr("dramt")) = False Then
                            SalesAmt = dr("dramt")
                        Else
                            SalesAmt = 0
                        End If
                    Else
                        SalesAmt = 0
                    End If
                End Using

                AcCon.Close()
                TotalSales = SalesAmt

            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

        Return TotalSales

    End Function

    ''' <summary>
    ''' Reads the company's flag for listing suppliers and customers together. It returns False when
    ''' the company row is missing or the stored value compares equal to "False", and True for any
    ''' other value.
    ''' </summary>
    Public Function CheckIfSupCustListTogether() As Boolean
        Dim UseSupCustTogether As Boolean = False
        Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SupCustCon As New SqlClient.SqlConnection(purDb)
            SupCustCon.Open()
            Dim SupCustCmd As New SqlClient.SqlCommand("SELECT usesupcustlisttogether FROM compmast WHERE compid=" & MyCompanyID, SupCustCon)
            Dim dr As SqlClient.SqlDataReader
            dr = SupCustCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    .Read()
                    If dr("usesupcustlisttogether") = "False" Then
                        UseSupCustTogether = False
                    Else
                        UseSupCustTogether = True
                    End If

                End If
            End With
        End Using
        Return UseSupCustTogether

    End Function

    ''' <summary>
    ''' Loads the first genoptions row into shared globals. If the table is empty, every global
    ''' keeps its previous value.
    ''' </summary>
    Public Sub SqlUPSettings()
        Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using eacc As New SqlClient.SqlConnection(purDb)
            eacc.Open()
            Dim SQLStr As String
            SQLStr = "SELECT username, password, issinglestock, stkconstr, minglecompstock FROM genoptions"
            Dim cmd As New SqlClient.SqlCommand(SQLStr, eacc)
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.HasRows Then
                dr.Read()
                SQLUserName = dr("username")
                SQLPassword = dr("password")
                IsSingleStkSystem = dr("issinglestock")
                MingleCompStock = dr("minglecompstock")
                ' StockConStr uses the stored stock connection only in single-stock mode and only
                ' when it is not blank. In every other case stock queries share the main database
                ' connection.
                If IsSingleStkSystem Then
                    If dr("stkconstr") <> "" Then
                        StockConStr = dr("stkconstr")
                    Else
                        StockConStr = purDb
                    End If
                Else
                    StockConStr = purDb
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns the server name from the main connection. The connection is opened first, so an
    ''' unreachable server raises an exception instead of returning a name.
    ''' </summary>
    Public Function GetServerName() As String
        Dim SN As String = ""
        Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using eacc As New SqlClient.SqlConnection(purDb)
            eacc.Open()
            SN = eacc.DataSource
        End Using
        Return SN

    End Function

    ''' <summary>
    ''' Returns the name of the database the main connection uses once it is open.
    ''' </summary>
    Public Function GetDBPathName() As String
        Dim SN As String = ""
        Dim purDb As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using eacc As New SqlClient.SqlConnection(purDb)
            eacc.Open()
            SN = eacc.Database
        End Using
        Return SN

    End Function


End Module
