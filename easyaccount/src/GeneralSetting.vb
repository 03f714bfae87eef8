''' <summary>
''' Holds session-wide state for the signed-in company, user, user group and demo flag, along with
''' printer control strings and helper routines that forms call. Each database helper reads the
''' "MyConnectionString" app setting, opens its own connection and closes it before it returns, so
''' no two calls share a connection or a transaction. The partymast lookups filter by MyCompanyID
''' and HaveRight reads MyUserGrp, so those fields must be set before these helpers run. The
''' VTypeStru checks return yes or no for a voucher name and type. The FT overloads pad text into
''' fixed-width columns, and the Release routines clear the isselected flag on entire document
''' tables.
''' </summary>
Module GeneralSetting
    ''' <summary>
    ''' These control strings wrap printed text: each Start string is written before the text and
    ''' the matching End string after it. BigFontEnd and CondensedEnd hold the same value, Chr(18).
    ''' </summary>
    Public Const BoldStart As String = Chr(27) + "E"
    ''' <summary>
    ''' This constant is declared without a type, but its value is a String made of Chr(27) followed
    ''' by literal text.
    ''' </summary>
    Public Const PageLength = Chr(27) + "C06"
    Public Const BoldEnd As String = Chr(27) + "F"
    Public Const BigFontStart As String = Chr(14)
    Public Const BigFontEnd As String = Chr(18)
    Public Const CondensedStart As String = Chr(15)
    Public Const CondensedEnd As String = Chr(18)
    ''' <summary>
    ''' The company chosen for the session. MyCompanyID filters the partymast lookups below, and
    ''' FText puts MyCompanyName in window titles when IsDemo is False.
    ''' </summary>
    Public MyCompanyName As String
    Public MyCompanyID As Integer
    Public MyUserName As String
    Public MyUserID As Integer
    ''' <summary>
    ''' The user group name. "Admin" and "Owner" pass every HaveRight check without a query; any
    ''' other value is matched against usergroup.usertype.
    ''' </summary>
    Public MyUserGrp As String
    Public ShowQuick As Boolean
    Public DefaultDate As Date
    Public MySkin As String
    Public QtyRnd As Byte = 0
    ''' <summary>
    ''' Starts as True, so FText builds the fixed demo title until a caller sets this to False.
    ''' </summary>
    Public IsDemo As Boolean = True
    Public IsSingleStkSystem As Boolean = False
    Public StockConStr As String = ""
    Public MingleCompStock As Boolean = False
    ''' <summary>
    ''' Returns the place of the active party row for a ledger in the current company, or an empty
    ''' string when no row matches. If several rows match, only the first one read is used. The
    ''' place field is an Object assigned to a String, so it must be non-NULL for the conversion to
    ''' succeed.
    ''' </summary>
    Public Function GetLedgerPlaceName(ByVal LedgerID As Integer) As String
        Dim MyPlace As String
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            ' Both ids are Integers joined into the SQL text. For example, LedgerID 15 and
            ' MyCompanyID 2 give "WHERE ledgerid=15 and CompID =2 and active='True'". The active
            ' test skips inactive party rows.
            Dim sSql = "SELECT place FROM partymast WHERE ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and active='True'"
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader
            ' HasRows alone decides between a value and the empty string; Read only moves to the
            ' first row so its column can be taken.
            If myReader.HasRows = True Then
                myReader.Read()
                MyPlace = myReader.Item("place")
                Return (MyPlace)
            Else
                Return ("")
            End If
        End Using
    End Function
    ''' <summary>
    ''' Uses the same lookup as GetLedgerPlaceName but reads the tin column and has no active
    ''' filter, so a TIN is returned for an inactive party too. No matching row gives an empty
    ''' string, and a NULL tin cannot be converted to the String result.
    ''' </summary>
    Public Function GetPartyTIN(ByVal ExLedgerID As Integer) As String
        Dim myTIN As String
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT tin FROM partymast WHERE ledgerid=" & ExLedgerID & " and CompID =" & MyCompanyID
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader
            If myReader.HasRows = True Then
                myReader.Read()
                myTIN = myReader.Item("tin")
                Return (myTIN)
            Else
                Return ("")
            End If
        End Using
    End Function
    ''' <summary>
    ''' Fits Data into a column exactly DataFormatWidth characters wide. Left first cuts Data to the
    ''' width, then spaces from CurBalance.Replicate fill the remaining characters. Align 1 puts the
    ''' text first, 2 centres it and 3 puts it last; any other Align value returns an empty string.
    ''' When Data is already at least as long as the width, it is truncated and gets no padding.
    ''' </summary>
    Public Function FT(ByVal Align As Byte, ByVal Data As String, ByVal DataFormatWidth As Integer) As String
        'formatright
        If Align = 1 Then
            ' For example, Data "ABC" in width 6 gives "ABC" followed by 3 spaces, while Data
            ' "ABCDEFGH" in width 6 gives "ABCDEF" with no padding.
            FT = Left(Data, DataFormatWidth) & CurBalance.Replicate(" ", DataFormatWidth - Left(Data, DataFormatWidth).ToString.Length)
            'formatcenter
        ElseIf Align = 2 Then
            ' The spare width is split using integer division, and the left side gets the smaller
            ' half. For example, "ABC" in width 8 leaves 5 spare characters: 5 \ 2 = 2 spaces go
            ' before the text and 5 - 2 = 3 go after it, for a total width of 8.
            FT = CurBalance.Replicate(" ", (DataFormatWidth - Left(Data, DataFormatWidth).ToString.Length) \ 2) & Left(Data, DataFormatWidth) & CurBalance.Replicate(" ", DataFormatWidth - Left(Data, DataFormatWidth).ToString.Length - (DataFormatWidth - Left(Data, DataFormatWidth).ToString.Length) \ 2)
            'formatleft
        ElseIf Align = 3 Then
            ' For example, "42" in width 5 gives 3 spaces followed by "42". Values of different
            ' lengths therefore end in the same column.
            FT = CurBalance.Replicate(" ", (DataFormatWidth - Left(Data, DataFormatWidth).ToString.Length)) & Left(Data, DataFormatWidth)
        Else
            FT = ""
        End If
    End Function
    ''' <summary>
    ''' Indents Data by LeftVal spaces with no truncation and no fixed width. The result is LeftVal
    ''' characters plus the full length of Data.
    ''' </summary>
    Public Function FT(ByVal LeftVal As Integer, ByVal Data As String) As String
        FT = CurBalance.Replicate(" ", LeftVal) & Data
    End Function
    ''' <summary>
    ''' Returns a run of EmptySpace spaces with no text, built the same way as the padding in the
    ''' other two overloads.
    ''' </summary>
    Public Function FT(ByVal EmptySpace As Integer) As String
        FT = CurBalance.Replicate(" ", EmptySpace)
    End Function
    ''' <summary>
    ''' Right-aligns a label so its right edge lands at LeftVal + WidthVal, then returns the label's
    ''' resulting text. The numeric test is made on the label's current Text, not on LblText. When
    ''' that text is numeric, the label takes LblText formatted to two decimal places; otherwise the
    ''' label keeps its text and LblText is not used.
    ''' </summary>
    Public Function GetLabelAlign(ByVal LblCtrl As Label, ByVal LeftVal As Integer, ByVal WidthVal As Integer, ByVal LblText As String) As String
        Dim RightVal As Integer = LeftVal + WidthVal
        If IsNumeric(LblCtrl.Text) Then
            LblCtrl.Text = FormatNumber(LblText, 2)
        End If
        ' Width is read after the text may have changed, so the placement uses the label's size at
        ' that moment. For example, LeftVal 100, WidthVal 80 and a label 50 wide give Left = 180 -
        ' 50 = 130.
        LblCtrl.Left = RightVal - LblCtrl.Width
        GetLabelAlign = LblCtrl.Text
    End Function
    ''' <summary>
    ''' Places the label the same way as the overload above. IsRound True keeps the two-decimal
    ''' formatting. IsRound False passes a numeric label's new text through Format with a style of
    ''' 0, and, unlike the first overload, copies LblText unchanged onto a label whose text is not
    ''' numeric.
    ''' </summary>
    Public Function GetLabelAlign(ByVal LblCtrl As Label, ByVal LeftVal As Integer, ByVal WidthVal As Integer, ByVal LblText As String, ByVal IsRound As Boolean) As String
        Dim RightVal As Integer = LeftVal + WidthVal
        If IsRound = True Then
            If IsNumeric(LblCtrl.Text) Then
                LblCtrl.Text = FormatNumber(LblText, 2)
            End If
        Else
            If IsNumeric(LblCtrl.Text) Then
                LblCtrl.Text = Format(LblText, 0)
            Else
                LblCtrl.Text = LblText
            End If
        End If
        LblCtrl.Left = RightVal - LblCtrl.Width
        GetLabelAlign = LblCtrl.Text
    End Function
    ''' <summary>
    ''' Tells whether the current user group holds a right on a form. Admin and Owner return True
    ''' without touching the database. Any other group reads the column named by RStr from the
    ''' usergroup row for frmName and that group. No such row means False. The column value is
    ''' converted to Boolean through the return value, so it must hold something convertible; a NULL
    ''' value cannot be converted.
    ''' </summary>
    Public Function HaveRight(ByVal frmName As String, ByVal RStr As String) As Boolean
        If MyUserGrp = "Admin" Or MyUserGrp = "Owner" Then
            Return True
        Else
            Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using myCon As New SqlClient.SqlConnection(smyCon)
                myCon.Open()
                ' RStr becomes part of the SELECT list as a column name, so it must name an
                ' existing usergroup column. Only the form name and the group are bound as
                ' parameters.
                Dim sSql = "SELECT " & RStr & " FROM usergroup WHERE formname=@FormName and usertype=@UserType"
                Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
                ' If(x, "") sends an empty string in place of Nothing. A parameter whose value is
                ' Nothing counts as not supplied, and the command would fail instead of simply
                ' finding no row.
                myCmd.Parameters.AddWithValue("@FormName", If(frmName, ""))
                myCmd.Parameters.AddWithValue("@UserType", If(MyUserGrp, ""))
                Dim myReader As SqlClient.SqlDataReader
                myReader = myCmd.ExecuteReader
                If myReader.HasRows Then
                    myReader.Read()
                    ' Only the first matching row counts. The same RStr string that chose the
                    ' column is used to read the field back by name.
                    HaveRight = myReader.Item("" & RStr & "")
                Else
                    HaveRight = False
                End If
            End Using
        End If
    End Function
    ''' <summary>
    ''' Maps a form's Name to its caption (Text) through the My.Forms default instances, and returns
    ''' an empty string for a name that is not in the list. Case expressions are evaluated top-down
    ''' until one matches. Reading a My.Forms property creates that form's default instance if none
    ''' exists yet, so a match late in the list touches every form listed before it.
    ''' </summary>
    Public Function GetFormName(ByVal frmName As String) As String
        ' This default is what a name matching no Case returns.
        GetFormName = ""
        With My.Forms
            ' A form that has no Case here falls through to the empty default, so each new form
            ' that needs a caption lookup must be added to this list.
            Select Case frmName
                Case .AcAdjustment.Name : GetFormName = .AcAdjustment.Text
                Case .AcCashPayment.Name : GetFormName = .AcCashPayment.Text
                Case .AcCashReceipt.Name : GetFormName = .AcCashReceipt.Text
                Case .AcContra.Name : GetFormName = .AcContra.Text
                Case .AcCrNote.Name : GetFormName = .AcCrNote.Text
                Case .AcDBNote.Name : GetFormName = .AcDBNote.Text
                Case .AcJournal.Name : GetFormName = .AcJournal.Text
                Case .AcPayment.Name : GetFormName = .AcPayment.Text
                Case .AcPurchase.Name : GetFormName = .AcPurchase.Text
                Case .AcReceipt.Name : GetFormName = .AcReceipt.Text
                Case .AcSales.Name : GetFormName = .AcSales.Text
                Case .adminPass.Name : GetFormName = .adminPass.Text
                Case .AllLedgerPrint.Name : GetFormName = .AllLedgerPrint.Text
                Case .Attendance.Name : GetFormName = .Attendance.Text
                Case .AttendSummery.Name : GetFormName = .AttendSummery.Text
                Case .AttLateEntryRpt.Name : GetFormName = .AttLateEntryRpt.Text
                Case .BalSheet.Name : GetFormName = .BalSheet.Text
                Case .BillPrintSetting.Name : GetFormName = .BillPrintSetting.Text
                Case .BudgetMast.Name : GetFormName = .BudgetMast.Text
                Case .CalcCapGain.Name : GetFormName = .CalcCapGain.Text
                Case .CalcFBT.Name : GetFormName = .CalcFBT.Text
                Case .CalendarSchedule.Name : GetFormName = .CalendarSchedule.Text
                Case .CalendarNew.Name : GetFormName = .CalendarNew.Text
                Case .CalEvent.Name : GetFormName = .CalEvent.Text
                Case .CallRegister.Name : GetFormName = .CallRegister.Text
                Case .CashBill.Name : GetFormName = .CashBill.Text
                Case .CashBook.Name : GetFormName = .CashBook.Text
                Case .ChProSerPrice.Name : GetFormName = .ChProSerPrice.Text
                Case .ChqPrint.Name : GetFormName = .ChqPrint.Text
                Case .comp.Name : GetFormName = .comp.Text
                Case .CompSel.Name : GetFormName = .CompSel.Text
                Case .CompSetting.Name : GetFormName = .CompSetting.Text
                Case .CostCentreMast.Name : GetFormName = .CostCentreMast.Text
                Case .CustomerList.Name : GetFormName = .CustomerList.Text
                Case .CustStatement.Name : GetFormName = .CustStatement.Text
                Case .CustReceipt.Name : GetFormName = .CustReceipt.Text
                Case .DailyPro.Name : GetFormName = .DailyPro.Text
                Case .DailyUsage.Name : GetFormName = .DailyUsage.Text
                Case .DayBookView.Name : GetFormName = .DayBookView.Text
                Case .DelComp.Name : GetFormName = .DelComp.Text
                Case .email.Name : GetFormName = .email.Text
                Case .EmpAttLedger.Name : GetFormName = .EmpAttLedger.Text
                Case .EmpDebits.Name : GetFormName = .EmpDebits.Text
                Case .EmpPermit.Name : GetFormName = .EmpPermit.Text
                Case .EmpSort.Name : GetFormName = .EmpSort.Text
                Case .ESalList.Name : GetFormName = .ESalList.Text
                Case .FBTTypeList.Name : GetFormName = .FBTTypeList.Text
                Case .FinalAccounts.Name : GetFormName = .FinalAccounts.Text
                Case .FinYearMng.Name : GetFormName = .FinYearMng.Text
                Case .Form3ADos.Name : GetFormName = .Form3ADos.Text
                Case .GenSetting.Name : GetFormName = .GenSetting.Text
                Case .GodItemTracking.Name : GetFormName = .GodItemTracking.Text
                Case .GodownTransfer.Name : GetFormName = .GodownTransfer.Text
                Case .GodownMast.Name : GetFormName = .GodownMast.Text
                Case .GroupSort.Name : GetFormName = .GroupSort.Text
                Case .GroupView.Name : GetFormName = .GroupView.Text
                Case .InOutRpt.Name : GetFormName = .InOutRpt.Text
                Case .ItemMaster.Name : GetFormName = .ItemMaster.Text
                Case .ItemOpChange.Name : GetFormName = .ItemOpChange.Text
                Case .JobBill.Name : GetFormName = .JobBill.Text
                Case .JobCard.Name : GetFormName = .JobCard.Text
                Case .JobInDC.Name : GetFormName = .JobInDC.Text
                Case .JobOutDC.Name : GetFormName = .JobOutDC.Text
                Case .Kit.Name : GetFormName = .Kit.Text
                Case .KitYield.Name : GetFormName = .KitYield.Text
                Case .LeaveAppL.Name : GetFormName = .LeaveAppL.Text
                Case .LedgerMast.Name : GetFormName = .LedgerMast.Text
                Case .LedgerMonthlyBrkUp.Name : GetFormName = .LedgerMonthlyBrkUp.Text
                Case .LedgerOpenChange.Name : GetFormName = .LedgerOpenChange.Text
                Case .LedgersList.Name : GetFormName = .LedgersList.Text
                Case .LedgerSort.Name : GetFormName = .LedgerSort.Text
                Case .LedgerView.Name : GetFormName = .LedgerView.Text
                Case .MastCST.Name : GetFormName = .MastCST.Text
                Case .MastExcise.Name : GetFormName = .MastExcise.Text
                Case .MastFBT.Name : GetFormName = .MastFBT.Text
                Case .MastGroup.Name : GetFormName = .MastGroup.Text
                Case .MastHoliDay.Name : GetFormName = .MastHoliDay.Text
                Case .MastTourPlace.Name : GetFormName = .MastTourPlace.Text
                Case .MastUser.Name : GetFormName = .MastUser.Text
                Case .Narration.Name : GetFormName = .Narration.Text
                Case .PaySlip.Name : GetFormName = .PaySlip.Text
                Case .PLAc.Name : GetFormName = .PLAc.Text
                Case .POS.Name : GetFormName = .POS.Text
                Case .PriceList.Name : GetFormName = .PriceList.Text
                Case .PurchaseBillCash.Name : GetFormName = .PurchaseBillCash.Text
                Case .PurchaseDC.Name : GetFormName = .PurchaseDC.Text
                Case .PurchaseOrder.Name : GetFormName = .PurchaseOrder.Text
                Case .PurchaseReturn.Name : GetFormName = .PurchaseReturn.Text
                Case .PurLedger.Name : GetFormName = .PurLedger.Text
                Case .PurPayment.Name : GetFormName = .PurPayment.Text
                Case .PurPriceGrp.Name : GetFormName = .PurPriceGrp.Text
                Case .PurSalesPrePrice.Name : GetFormName = .PurSalesPrePrice.Text
                Case .QuickStart.Name : GetFormName = .QuickStart.Text
                Case .ReConcile.Name : GetFormName = .ReConcile.Text
                Case .Rental.Name : GetFormName = .Rental.Text
                Case .RptAttPreSum.Name : GetFormName = .RptAttPreSum.Text
                Case .RptAttSum.Name : GetFormName = .RptAttSum.Text
                Case .RptBDH.Name : GetFormName = .RptBDH.Text
                Case .RptEmpInOut.Name : GetFormName = .RptEmpInOut.Text
                Case .RptEmpMast.Name : GetFormName = .RptEmpMast.Text
                Case .RptForm6A.Name : GetFormName = .RptForm6A.Text
                Case .RptInvVAT.Name : GetFormName = .RptInvVAT.Text
                Case .RptPro.Name : GetFormName = .RptPro.Text
                Case .RptProfit.Name : GetFormName = .RptProfit.Text
                Case .RptPurCC.Name : GetFormName = .RptPurCC.Text
                Case .RptPurchase.Name : GetFormName = .RptPurchase.Text
                Case .RptPurDC.Name : GetFormName = .RptPurDC.Text
                Case .RptPurOrder.Name : GetFormName = .RptPurOrder.Text
                Case .RptPurRtn.Name : GetFormName = .RptPurRtn.Text
                Case .RptRegWages.Name : GetFormName = .RptRegWages.Text
                Case .RptSales.Name : GetFormName = .RptSales.Text
                Case .RptSalesDC.Name : GetFormName = .RptSalesDC.Text
                Case .RptSalesOrder.Name : GetFormName = .RptSalesOrder.Text
                Case .RptSalesRtn.Name : GetFormName = .RptSalesRtn.Text
                Case .RptUsage.Name : GetFormName = .RptUsage.Text
                Case .SalaryStmnt.Name : GetFormName = .SalaryStmnt.Text
                Case .SaleBill.Name : GetFormName = .SaleBill.Text
                Case .SalePriceGrp.Name : GetFormName = .SalePriceGrp.Text
                Case .SalesDC.Name : GetFormName = .SalesDC.Text
                Case .SalesLedger.Name : GetFormName = .SalesLedger.Text
                Case .SalesOrder.Name : GetFormName = .SalesOrder.Text
                Case .SalesQuote.Name : GetFormName = .SalesQuote.Text
                Case .SalesRepTour.Name : GetFormName = .SalesRepTour.Text
                Case .SalesReturn.Name : GetFormName = .SalesReturn.Text
                Case .SalStructure.Name : GetFormName = .SalStructure.Text
                Case .SerContList.Name : GetFormName = .SerContList.Text
                Case .ServiceContract.Name : GetFormName = .ServiceContract.Text
                Case .STax.Name : GetFormName = .STax.Text
                Case .StockLedger.Name : GetFormName = .StockLedger.Text
                Case .StockLedgerSingle.Name : GetFormName = .StockLedgerSingle.Text
                Case .SubBill.Name : GetFormName = .SubBill.Text
                Case .SubBillDueList.Name : GetFormName = .SubBillDueList.Text
                Case .SubInDC.Name : GetFormName = .SubInDC.Text
                Case .SubItemReturn.Name : GetFormName = .SubItemReturn.Text
                Case .SubLedger.Name : GetFormName = .SubLedger.Text
                Case .SubList.Name : GetFormName = .SubList.Text
                Case .SubOutDC.Name : GetFormName = .SubOutDC.Text
                Case .SubOrder.Name : GetFormName = .SubOrder.Text
                Case .SubPayment.Name : GetFormName = .SubPayment.Text
                Case .SubProFullList.Name : GetFormName = .SubProFullList.Text
                Case .SupplierList.Name : GetFormName = .SupplierList.Text
                Case .TCSCategory.Name : GetFormName = .TCSCategory.Text
                Case .TDSCategory.Name : GetFormName = .TDSCategory.Text
                Case .TDSSalary.Name : GetFormName = .TDSSalary.Text
                Case .TDSTCSMast.Name : GetFormName = .TDSTCSMast.Text
                Case .TrialBal.Name : GetFormName = .TrialBal.Text
                Case .UnitMaster.Name : GetFormName = .UnitMaster.Text
                Case .UserRights.Name : GetFormName = .UserRights.Text
                Case .VATMast.Name : GetFormName = .VATMast.Text
                Case .VoucherType.Name : GetFormName = .VoucherType.Text
                Case .VTypeItems.Name : GetFormName = .VTypeItems.Text
            End Select
        End With
    End Function
#Region "Query Search"
    ''' <summary>
    ''' Reports whether VTypeStru has at least one sub-group row with GrpType 1 for the voucher name
    ''' and type on the side given by CrDr. CrDr is compared exactly with "Debit" and "Credit"; any
    ''' other value selects neither query.
    ''' </summary>
    Public Function GetInSubGrpQuery(ByVal CrDr As String, ByVal VType As String, ByVal VName As String) As Boolean
        ' Starts empty so the variable is assigned on every path. It stays empty when CrDr is
        ' neither "Debit" nor "Credit".
        Dim sSql As String = ""
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            If CrDr = "Debit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 1) AND (Debit = 'True')"
            ElseIf CrDr = "Credit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 1) AND (Credit = 'True')"
            End If
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            ' With CloseConnection, closing the reader also closes the connection. The Using block
            ' disposes the connection on both return paths either way.
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                ' In a single-line If, all the colon-joined statements belong to Then, so Return
                ' True runs only when a row exists. The Read call has no effect on the answer.
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' Runs the same check for rows that are not sub-groups (IsSubGroup 'False') with GrpType 1.
    ''' Here any CrDr other than exactly "Debit", including Nothing, takes the Credit query.
    ''' </summary>
    Public Function GetInGrpQuery(ByVal CrDr As String, ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql As String
            If CrDr = "Debit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 1) AND (Debit = 'True')"
            Else
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 1) AND (Credit = 'True')"
            End If
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' Widens GetInSubGrpQuery to GrpType 1 or 3. Unlike GetInSubGrpQuery, every CrDr that is not
    ''' "Debit" falls to the Credit query rather than selecting none.
    ''' </summary>
    Public Function GetInSubGrpQueryALL(ByVal CrDr As String, ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql As String
            If CrDr = "Debit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 1 or GrpType = 3) AND (Debit = 'True')"
            Else
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 1 or GrpType = 3) AND (Credit = 'True')"
            End If
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' The non-sub-group counterpart of GetInSubGrpQueryALL: IsSubGroup 'False', GrpType 1 or 3,
    ''' with Debit or Credit chosen the same way as in GetInGrpQuery.
    ''' </summary>
    Public Function GetInGrpQueryALL(ByVal CrDr As String, ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql As String
            If CrDr = "Debit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 1 or GrpType = 3) AND (Debit = 'True')"
            Else
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 1 or GrpType = 3) AND (Credit = 'True')"
            End If
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' Looks for sub-group rows with GrpType 2. There is no CrDr parameter, so neither the Debit
    ''' flag nor the Credit flag is tested.
    ''' </summary>
    Public Function GetExSubGrpQuery(ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 2)"
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' The non-sub-group version of GetExSubGrpQuery: GrpType 2 rows with IsSubGroup 'False', again
    ''' with no Debit or Credit test.
    ''' </summary>
    Public Function GetExGrpQuery(ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 2)"
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' The broadest check for GrpType 1 or 3, because neither IsSubGroup nor the Debit and Credit
    ''' flags are tested. Every row that the GetIn... functions in this region can match also
    ''' matches here, so when any of them returns True this one does too.
    ''' </summary>
    Public Function IsInQueryFound(ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (GrpType = 1 or GrpType = 3)"
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' The broad check for GrpType 2. IsSubGroup is not tested, so it covers every row that
    ''' GetExSubGrpQuery or GetExGrpQuery can match.
    ''' </summary>
    Public Function IsExQueryFound(ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (GrpType = 2)"
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' Checks GrpType 3 sub-group rows only. As in GetInSubGrpQuery, CrDr must be exactly "Debit"
    ''' or "Credit" for a query to be chosen.
    ''' </summary>
    Public Function GetInTaxSubGrpQuery(ByVal CrDr As String, ByVal VType As String, ByVal VName As String) As Boolean
        Dim sSql As String = ""
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            If CrDr = "Debit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 3) AND (Debit = 'True')"
            ElseIf CrDr = "Credit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'True') AND (GrpType = 3) AND (Credit = 'True')"
            End If
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
    ''' <summary>
    ''' Checks GrpType 3 rows that are not sub-groups. Any CrDr besides "Debit" uses the Credit
    ''' query.
    ''' </summary>
    Public Function GetInTaxGrpQuery(ByVal CrDr As String, ByVal VType As String, ByVal VName As String) As Boolean
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql As String
            If CrDr = "Debit" Then
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 3) AND (Debit = 'True')"
            Else
                sSql = "SELECT GroupName, SubPrimary FROM VTypeStru WHERE vouchername=@VName and VoucherType = @VType AND (IsSubGroup = 'False') AND (GrpType = 3) AND (Credit = 'True')"
            End If
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            myCmd.Parameters.AddWithValue("@VName", If(VName, ""))
            myCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then .Read() : Return True
            End With
            Return False
        End Using
    End Function
#End Region
    ''' <summary>
    ''' Builds a window title from FormText, a dash, then either the fixed demo name or
    ''' MyCompanyName, then CurAcYear in parentheses. For example, FormText "Trial Balance" with
    ''' IsDemo True gives "Trial Balance - easyaccounts (" followed by CurAcYear and ")".
    ''' </summary>
    Public Function FText(ByVal FormText As String) As String
        If IsDemo = True Then
            Return FormText & " - easyaccounts (" & CurAcYear & ")"
        Else
            Return FormText & " - " & MyCompanyName & " (" & CurAcYear & ")"
        End If
    End Function
#Region "Employee Default part"
    ''' <summary>
    ''' Reads the firstintime column from the compmast row for ExCompID; with no such row the result
    ''' stays empty. The parameter, not MyCompanyID, picks the company. The field is assigned to a
    ''' String, so a NULL value cannot be converted.
    ''' </summary>
    Public Function GetFirstIn(ByVal ExCompID As Integer) As String
        Dim MyDefault As String = ""
        'Purpose : Retrive Employee 1st In Time based on CompId
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            ' ExCompID is an Integer, so concatenating it adds only digits to the SQL text.
            Dim sSql = "SELECT firstintime FROM compmast WHERE compid=" & ExCompID
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    MyDefault = .Item("firstintime")
                End If
            End With
        End Using
        ' Returned after the Using block ends, so the connection has already been disposed when
        ' the caller receives the value.
        Return MyDefault
    End Function
    ''' <summary>
    ''' Uses the same lookup as GetFirstIn but reads firstouttime. An unknown company id gives an
    ''' empty string.
    ''' </summary>
    Public Function GetFirstOut(ByVal ExCompID As Integer) As String
        Dim MyDefault As String = ""
        'Purpose : Retrive Employee 1st Out Time based on CompId
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT firstouttime FROM compmast WHERE compid=" & ExCompID
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    MyDefault = .Item("firstouttime")
                End If
            End With
        End Using
        Return MyDefault
    End Function
    ''' <summary>
    ''' Uses the same lookup pattern and reads secondintime for the company passed in, independent
    ''' of the session's MyCompanyID.
    ''' </summary>
    Public Function GetSecondIn(ByVal ExCompID As Integer) As String
        Dim MyDefault As String = ""
        'Purpose : Retrive Employee 2nd In Time based on CompId
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT secondintime FROM compmast WHERE compid=" & ExCompID
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    MyDefault = .Item("secondintime")
                End If
            End With
        End Using
        Return MyDefault
    End Function
    ''' <summary>
    ''' Reads secondouttime the same way. Only the first row read is used, and a missing company row
    ''' gives an empty string.
    ''' </summary>
    Public Function GetSecondOut(ByVal ExCompID As Integer) As String
        Dim MyDefault As String = ""
        'Purpose : Retrive Employee 2nd Out Time based on CompId
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT secondouttime FROM compmast WHERE compid=" & ExCompID
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    MyDefault = .Item("secondouttime")
                End If
            End With
        End Using
        Return MyDefault
    End Function
    ''' <summary>
    ''' Returns lessdepositfrom as a String, whatever the column's type, through implicit conversion
    ''' of the field value. A missing row gives an empty string.
    ''' </summary>
    Public Function GetLessDepositType(ByVal ExCompID As Integer) As String
        Dim MyDefault As String = ""
        'Purpose : Retrive Employee Less Deposit Type based on CompId
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlClient.SqlConnection(smyCon)
            myCon.Open()
            Dim sSql = "SELECT lessdepositfrom FROM compmast WHERE compid=" & ExCompID
            Dim myCmd As New SqlClient.SqlCommand(sSql, myCon)
            Dim myReader As SqlClient.SqlDataReader
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    MyDefault = .Item("lessdepositfrom")
                End If
            End With
        End Using
        Return MyDefault
    End Function
#End Region
#Region "ORDER RELEASE PART"
    ''' <summary>
    ''' Clears isselected on every PurOrderMain row inside one transaction. There is no WHERE
    ''' clause, so rows for all companies are reset. Errors jump to ErrHand, which rolls back a
    ''' transaction that was begun but not committed, disposes the connection and shows Err.Number
    ''' and Err.Description in a message box. The error is not raised, so the caller cannot tell
    ''' that the reset failed.
    ''' </summary>
    Public Sub ReleasePurPOs()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        ' A transaction needs an open connection, so BeginTransaction comes after Open. If Open
        ' fails, ErrHand is reached with myTrans still Nothing and no rollback is tried.
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE PurOrderMain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        ' myTrans is set to Nothing right after Commit, so an error in Close or Dispose does not
        ' make ErrHand roll back a transaction that has already been committed.
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        ' This rollback can run only for errors raised between BeginTransaction and Commit.
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        ' Err holds the number and description of the exception that On Error caught.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Follows the same steps as ReleasePurPOs for SalesOrderMain: every row, one transaction, and
    ''' a failure shown in a message box instead of being raised.
    ''' </summary>
    Public Sub ReleaseSalesPOs()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE SalesOrderMain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all purDcmain rows. Each release routine opens its own connection and
    ''' transaction, so calling several in a row commits each one separately, and a failure in one
    ''' does not undo the others.
    ''' </summary>
    Public Sub ReleasePurDC()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE purDcmain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all SalesDcmain rows, with the same rollback and message-box handling
    ''' on error.
    ''' </summary>
    Public Sub ReleaseSalesDC()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE SalesDcmain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all SubinDcmain rows. Failures are reported only through the message
    ''' box.
    ''' </summary>
    Public Sub ReleaseSubInwardDC()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE SubinDcmain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all JobOutDcmain rows, whichever company they belong to, because there
    ''' is no WHERE clause.
    ''' </summary>
    Public Sub ReleaseJobOutDC()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE JobOutDcmain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all PurBillMain rows in a transaction of its own.
    ''' </summary>
    Public Sub ReleasePurBills()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE PurBillMain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all SubOrderMain rows. An error before BeginTransaction skips the
    ''' rollback, as in ReleasePurPOs.
    ''' </summary>
    Public Sub ReleaseSubOrders()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE SubOrderMain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Resets isselected on all SalesBillMain rows. Because the error is not returned, a caller
    ''' that depends on the reset has no signal that it failed.
    ''' </summary>
    Public Sub ReleaseSalesBills()
        On Error GoTo ErrHand
        Dim smyCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myTrans As SqlClient.SqlTransaction
        Dim myCmd As SqlClient.SqlCommand
        Dim myCon As New SqlClient.SqlConnection(smyCon)
        myCon.Open()
        myCmd = New SqlClient.SqlCommand
        myCmd.Connection = myCon
        myTrans = myCon.BeginTransaction
        myCmd.Transaction = myTrans
        myCmd.CommandText = "UPDATE SalesBillMain SET isselected='False'"
        myCmd.ExecuteNonQuery()
        myTrans.Commit() : myTrans = Nothing : myCmd = Nothing
        myCon.Close() : myCon.Dispose()
        Exit Sub
ErrHand:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        myCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region
End Module
