' Imports item, supplier, sales-invoice, receipt and credit-note data from source tables in the
' database named by the MyConnectionString setting into that database's accounting tables. A
' second group of handlers copies item and sales-line data into the database at
' GeneralSetting.StockConStr and then fills bill numbers and party names into its itemtrans rows.
' Each import handler works the same way. It opens one connection and transaction for the writes
' and reads source rows through a DataTable or a second connection. It inserts row by row, then
' commits and disables its own button. On any error it jumps to an AddError label that rolls back
' and shows Err. SimpleButton3 enables the supplier, sales, receipt and credit-note buttons only
' after a text check, and the shared DataTables are refilled by the Make*Table helpers before each
' use.
Imports System.Data.SqlClient
Partial Public Class DataImport
    ''' <summary>
    ''' Buffer for the item import: MakeItemTable fills it and SimpleButton1_Click reads it by
    ''' column position, so the column order of the itemquery source decides which value lands in
    ''' which target column.
    ''' </summary>
    Dim ItemGroupTable As New DataTable("ItemMaster")
    ''' <summary>
    ''' Buffer for the supplier import, filled from the Supplier table by MakePartyTable and read by
    ''' ordinal in SimpleButton2_Click.
    ''' </summary>
    Dim PartyGroupTable As New DataTable("PartyMaster")
    ''' <summary>
    ''' Buffer for the sales import, filled in invoice-number order by MakeInvMainTable and read by
    ''' ordinal in SimpleButton4_Click.
    ''' </summary>
    Dim InvMainTable As New DataTable("InvMain")
    ''' <summary>
    ''' Intercepts dialog keys before the form handles them. Tab is turned into Keys.None, so the
    ''' base class never sees a Tab and focus does not move through dialog processing. Escape asks
    ''' for confirmation and, on Yes, disposes the form and calls MemoryManagement.FlushMemory. Any
    ''' other key passes through unchanged.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Tab
                ' Replacing the local keyData is enough to suppress Tab, because only this value
                ' is handed to MyBase.ProcessDialogKey below.
                keyData = Keys.None
            Case Keys.Escape
                ' The DialogResult from XtraMessageBox is stored in a MsgBoxResult and compared
                ' with MsgBoxResult.Yes. Answering No leaves the form open, and Escape still goes
                ' on to the base call.
                Dim Result As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Result = MsgBoxResult.Yes Then
                    Me.Dispose()
                    MemoryManagement.FlushMemory()
                End If
        End Select
        ' Runs after the Escape branch as well, so the base handler receives Escape even when the
        ' form has just been disposed.
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Closing the form by any route disposes it, so its DataTables and controls are released
    ''' together with the form.
    ''' </summary>
    Private Sub DataImport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Loads every row of itemquery into ItemGroupTable. The connection is never opened here:
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again when done. The
    ''' function returns Nothing, and its caller uses only the filled table.
    ''' </summary>
    Private Function MakeItemTable()
        ' Only rows are cleared and the columns from an earlier fill stay, so clicking the import
        ' again refills the table instead of doubling its rows.
        ItemGroupTable.Rows.Clear()
        Dim cmdStr As String = "SELECT * FROM itemquery"
        Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConn As New System.Data.SqlClient.SqlConnection(strConnString)

        Dim sqlCmd As New SqlCommand(cmdStr, sqlConn)
        Dim sqlDA As New SqlDataAdapter
        sqlDA.SelectCommand = sqlCmd
        ' The invariant locale keeps the table's culture-sensitive string comparisons the same on
        ' every machine.
        ItemGroupTable.Locale = System.Globalization.CultureInfo.InvariantCulture
        sqlDA.Fill(ItemGroupTable)
        Return Nothing
    End Function
    ''' <summary>
    ''' Loads inv_master into InvMainTable, sorted by inv_no. The order matters: SimpleButton4_Click
    ''' gives each row the next sequential sales voucher number, so sorting makes the voucher
    ''' numbers rise with the source invoice numbers.
    ''' </summary>
    Private Function MakeInvMainTable()
        InvMainTable.Rows.Clear()
        Dim cmdStr As String = "SELECT * FROM inv_master ORDER BY inv_no"
        Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConn As New System.Data.SqlClient.SqlConnection(strConnString)

        Dim sqlCmd As New SqlCommand(cmdStr, sqlConn)
        Dim sqlDA As New SqlDataAdapter
        sqlDA.SelectCommand = sqlCmd
        InvMainTable.Locale = System.Globalization.CultureInfo.InvariantCulture
        sqlDA.Fill(InvMainTable)
        Return Nothing
    End Function
    ''' <summary>
    ''' Imports every itemquery row as an ItemMaster row for the current company and CurAcYear. Text
    ''' columns 0–4, 7, 8, 12 and 15–19 go through parameters. Numeric columns 5, 6, 9, 10, 11, 13,
    ''' 14 and 20 pass through CDec and are written into the SQL text. A DBNull in any numeric
    ''' column makes CDec raise, which jumps to AddError and rolls back every row inserted so far.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' From here on, any runtime error, including one raised inside MakeItemTable or
        ' ExecuteNonQuery, transfers control to AddError. There is no Resume, so the handler ends
        ' there.
        On Error GoTo AddError
        Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As New SqlConnection(MDIConnstr)
        Dim i As Integer
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        ' The single transaction covers the whole loop, so either every item row is committed or
        ' none is.
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        MakeItemTable()
        i = 0
        Dim Vat As String = ""
        For i = 0 To ItemGroupTable.Rows.Count - 1
            With ItemGroupTable
                ' Column 20 holds the VAT percentage. For example, 0 gives "Exempt" and 5 gives
                ' "VAT", and that text goes into dutytype while the number itself goes into
                ' VATPer.
                If CDec(.Rows(i).Item(20)) = 0 Then
                    Vat = "Exempt"
                Else
                    Vat = "VAT"
                End If
                ' The same SqlCommand is reused for every row, so parameters from the previous row
                ' must be removed before the same names are added again.
                myCommand.Parameters.Clear()
                ' Fixed values fill the rest of the row: SalesPer is bound to both SalesPer and
                ' MRPPer, CommodityCode is empty, Active is 'True' and CommissionSale is 'False'.
                ' CompID comes from GeneralSetting.MyCompanyID and year from CurAcYear.
                ' IsExciseStock and IsKit are False, IsUpdate is True, and the current-stock and
                ' damage counters start at '0'.
                myCommand.CommandText = "INSERT INTO [dbo].[ItemMaster] " & _
            "([ItemName], [ItemCode], [ItemNo], [Description], [Unit], [PurchaseRate], [SalesRate], [PurPer], [SalesPer], [MRPPer], [CommodityCode], [Stock], [StockValue], [PurAlertQty], [Manufacturer], [MRP], [DamageQty], [Active], [CommissionSale], " & _
            " [CompID], [MainUnit], [InnerUnit], [UnitNos], [Decimal], [UnitType], [dutytype], [VATPer], [year], [IsExciseStock], [CurStock], [CurStockVal], [IsKit], " & _
            " [IsUpdate], [Curdamagestock], [curdamageval]) VALUES (" & _
            "@ItemName, " & _
            "@ItemCode, " & _
            "@ItemNo, " & _
            "@Description, " & _
            "@Unit, " & _
            CDec(.Rows(i).Item(5)) & ", " & _
            CDec(.Rows(i).Item(6)) & ", " & _
            "@PurPer, " & _
            "@SalesPer, " & _
            "@SalesPer, " & _
            "'', " & _
            CDec(.Rows(i).Item(9)) & ", " & _
            CDec(.Rows(i).Item(10)) & ", " & _
            CDec(.Rows(i).Item(11)) & ", " & _
            "@Manufacturer, " & _
            CDec(.Rows(i).Item(13)) & ", " & _
            CDec(.Rows(i).Item(14)) & ", " & _
            "'True', " & _
            "'False', " & _
            "" & GeneralSetting.MyCompanyID & ", " & _
            "@MainUnit, " & _
            "@InnerUnit, " & _
            "@UnitNos, " & _
            "@Decimal, " & _
            "@UnitType, " & _
            "'" & Vat & "', " & _
            "" & CDec(.Rows(i).Item(20)) & ", " & _
            "'" & CurAcYear & "', " & _
            "'" & False & "', " & _
            "'" & "0" & "', " & _
            "'" & "0" & "', " & _
            "'" & False & "', " & _
            "'" & True & "', " & _
            "'" & "0" & "', " & _
            "'" & "0" & "');"
                ' Appending "" turns a DBNull field into an empty string, so a missing text value
                ' is stored as '' instead of failing the parameter binding.
                myCommand.Parameters.AddWithValue("@ItemName", .Rows(i).Item(0) & "")
                myCommand.Parameters.AddWithValue("@ItemCode", .Rows(i).Item(1) & "")
                myCommand.Parameters.AddWithValue("@ItemNo", .Rows(i).Item(2) & "")
                myCommand.Parameters.AddWithValue("@Description", .Rows(i).Item(3) & "")
                myCommand.Parameters.AddWithValue("@Unit", .Rows(i).Item(4) & "")
                myCommand.Parameters.AddWithValue("@PurPer", .Rows(i).Item(7) & "")
                myCommand.Parameters.AddWithValue("@SalesPer", .Rows(i).Item(8) & "")
                myCommand.Parameters.AddWithValue("@Manufacturer", .Rows(i).Item(12) & "")
                myCommand.Parameters.AddWithValue("@MainUnit", .Rows(i).Item(15) & "")
                myCommand.Parameters.AddWithValue("@InnerUnit", .Rows(i).Item(16) & "")
                myCommand.Parameters.AddWithValue("@UnitNos", .Rows(i).Item(17) & "")
                myCommand.Parameters.AddWithValue("@Decimal", .Rows(i).Item(18) & "")
                myCommand.Parameters.AddWithValue("@UnitType", .Rows(i).Item(19) & "")

                ' One INSERT per source row. A failure here for row n leaves rows 0..n-1
                ' uncommitted, and the rollback in AddError discards them.
                myCommand.ExecuteNonQuery()
            End With
        Next i

        ' Commit comes only after the loop has finished. Disabling the button afterwards stops the
        ' same items being inserted twice from this form instance.
        myTransaction.Commit()
        MsgBox("Imported Successfully..!!")
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        SimpleButton1.Enabled = False
        Exit Sub
' myTransaction is checked because the jump can happen before BeginTransaction, for example when
' the connection cannot open. Disposing the connection also releases any transaction still
' attached to it.
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Loads the Supplier table into PartyGroupTable, clearing old rows first, and leaves the
    ''' adapter to open and close its own connection.
    ''' </summary>
    Private Function MakePartyTable()
        PartyGroupTable.Rows.Clear()
        Dim cmdStr As String = "SELECT * FROM Supplier"
        Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConn As New System.Data.SqlClient.SqlConnection(strConnString)

        Dim sqlCmd As New SqlCommand(cmdStr, sqlConn)
        Dim sqlDA As New SqlDataAdapter
        sqlDA.SelectCommand = sqlCmd
        PartyGroupTable.Locale = System.Globalization.CultureInfo.InvariantCulture
        sqlDA.Fill(PartyGroupTable)
        Return Nothing
    End Function
    ''' <summary>
    ''' Imports each Supplier row as a pair of linked records inside one transaction. First a
    ''' ledgermast row is inserted and its new LedgerID read back. Then a partymast row of type
    ''' 'Supplier' is written that points at that LedgerID. Because both inserts share the
    ''' transaction, a failure on any supplier rolls back every ledger and party row from this run.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        On Error GoTo AddError
        Dim NewLedID As Integer = 0
        Dim OldLedID As Integer = 0 : Dim i As Integer
        Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As New SqlConnection(MDIConnstr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        MakePartyTable()
        i = 0
        Dim Vat As String = ""
        For i = 0 To PartyGroupTable.Rows.Count - 1
            With PartyGroupTable
                myCommand.Parameters.Clear()
                ' Apart from the name, every ledger column is a literal. groupid and compid are
                ' fixed values written as quoted text, not taken from GeneralSetting. OUTPUT
                ' INSERTED.LedgerID returns the identity of the new row as the command's single
                ' result.
                myCommand.CommandText = "INSERT INTO [dbo].[ledgermast] " & _
                                       "([ledgername], [groupid], [compid], [reserved], " & _
                                        "[active], [LedgerType], [IsDutyTax], [DutyTaxType], " & _
                "[DTname], [DTTax], [calcmethod], [dtignoretds], [dutytaxid], [dtissalestax], " & _
                "[isvat], [vatclass], [vatper], [vatid], [issvat], [isst], [stcat], [stid], " & _
                "[istcs], [istds], [tdsdedcoltype], [tdsislower], [tdssection], [tdslowerrate], [tdsignorelimit], " & _
                "[isexcise], [exreg], [exrange], [exdiv], [excomm], [expurchase], [isfbt], " & _
                "[fbtcat], [fbtsection], [fbtid], [isdepri], [istdepri], [iinddepri], [sortno], [tdsid], [tdsloweramt]" & _
                ") OUTPUT INSERTED.LedgerID VALUES (" & _
                "@LedgerName, " & _
                "'" & 1395 & "', " & _
                "'" & "14" & "', " & _
                "'False', " & _
                "'True', " & _
                "'', " & _
                "'False', " & _
                "'', " & _
                "'', '0', " & _
                "'', 'False', '0', 'False', " & _
                "'False', '', '0', '0', 'False', 'False', '', '0', " & _
                "'False', 'False', 'Artificial Juridicial Person', 'False', '197', " & _
                "'0', 'False', 'False', '', '', '', '', " & _
                "'None', 'False', '', '', '0', 'False', '0', '0', " & _
                "'0', '0', '0');"
                ' Column 0 of the Supplier row is the supplier name. It is used as the ledger name
                ' here and again below as both name and printname in partymast.
                myCommand.Parameters.AddWithValue("@LedgerName", .Rows(i).Item(0) & "")
                ' ExecuteScalar returns the value from the OUTPUT clause, which is the new
                ' LedgerID, and it is converted to Integer for the linked party row.
                NewLedID = myCommand.ExecuteScalar
                myCommand.Parameters.Clear()
                ' The party row links to the ledger through NewLedID, written directly into the
                ' SQL text. Address and contact fields come from parameters, and pincode, mobile,
                ' fax, web, pan, line and transport are empty. crlimit, discount and duedays are
                ' '0' and pricegroup is 'None'.
                myCommand.CommandText = "INSERT INTO [dbo].[partymast] " & _
                "([type], [name], [partyno], [street], " & _
                "[area], [place], [pincode], [phone], [mobile], [fax], [email], [web], " & _
                "[TIN], [CST], [crlimit], [active], " & _
                " [compid], [ledgerid], [pricegroup], [pan], " & _
                "[line], [transport], [discount], [printname], [address3], [duedays]) VALUES (" & _
                "'Supplier', " & _
                "@Name, " & _
                "'0', " & _
                "@Street, " & _
                "@Area, " & _
                "@Place, " & _
                "'', " & _
                "@Phone, " & _
                "'', " & _
                "'', " & _
                "@Email, " & _
                "'', " & _
                "@TIN, " & _
                "@CST, " & _
                "'0', " & _
                "'True', " & _
                "" & GeneralSetting.MyCompanyID & ", " & _
                "" & NewLedID & ", " & _
                "'None', " & _
                "'', " & _
                "'', " & _
                "'', " & _
                "'0', " & _
                "@Name, " & _
                "@Address3, " & _
                "'0');"
                ' Supplier columns map as follows: 0 name, 1 street, 2 area, 3 address3, 4 place,
                ' 5 phone, 6 email, 7 CST and 8 TIN. Note that column 7 feeds CST and column 8
                ' feeds TIN, the reverse of their order in the INSERT list.
                myCommand.Parameters.AddWithValue("@Name", .Rows(i).Item(0) & "")
                myCommand.Parameters.AddWithValue("@Street", .Rows(i).Item(1) & "")
                myCommand.Parameters.AddWithValue("@Area", .Rows(i).Item(2) & "")
                myCommand.Parameters.AddWithValue("@Place", .Rows(i).Item(4) & "")
                myCommand.Parameters.AddWithValue("@Phone", .Rows(i).Item(5) & "")
                myCommand.Parameters.AddWithValue("@Email", .Rows(i).Item(6) & "")
                myCommand.Parameters.AddWithValue("@TIN", .Rows(i).Item(8) & "")
                myCommand.Parameters.AddWithValue("@CST", .Rows(i).Item(7) & "")
                myCommand.Parameters.AddWithValue("@Address3", .Rows(i).Item(3) & "")

                myCommand.ExecuteNonQuery()
            End With
        Next i
        myTransaction.Commit()
        MsgBox("Imported Successfully..!!")
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        SimpleButton2.Enabled = False

        Exit Sub
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Returns the groupid from grpmast for the current company and CurAcYear. "Supplier" looks
    ''' under Liabilities/Sundry Creditors and "Customer" under Assets/Sundry Debtors. Any other
    ''' PType leaves the command text empty, so ExecuteReader fails. When no group matches, reading
    ''' "groupid" from a reader with no current row throws. In both cases the Catch shows the error
    ''' and the function returns 0.
    ''' </summary>
    Private Function GetGroupID(ByVal PType As String) As Integer
        Dim GroupID As Integer = 0
        Dim cmdString As String = ""
        Try
            Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            If PType = "Supplier" Then
                cmdString = "SELECT TOP 1 groupid FROM grpmast WHERE primarygrp='Balance Sheet' and subprimary='Liabilities' " & _
                            "and subgroup='Sundry Creditors' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' group by groupid"
            ElseIf PType = "Customer" Then
                cmdString = "SELECT TOP 1 groupid FROM grpmast WHERE primarygrp='Balance Sheet' and subprimary='Assets' " & _
                           "and subgroup='Sundry Debtors' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' group by groupid"
            End If

            Using sqlConnection As New SqlConnection(strConnString)
                sqlConnection.Open()
                Dim cmd As New SqlCommand(cmdString, sqlConnection)
                Using reader As SqlDataReader = cmd.ExecuteReader
                    ' The result of Read is not checked, so a missing group is reported through
                    ' the exception path rather than through a test here.
                    reader.Read()

                    GroupID = reader("groupid")
                End Using
                sqlConnection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

        Return GroupID
    End Function
    ''' <summary>
    ''' Enables the supplier, sales, receipt and credit-note import buttons when the trimmed text of
    ''' TextEdit1 equals a fixed string. SimpleButton1, SimpleButton7 and SimpleButton8 are not
    ''' touched here, and a wrong entry changes nothing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If Trim(TextEdit1.Text) = "<PASSWORD>" Then
            SimpleButton2.Enabled = True
            SimpleButton4.Enabled = True
            SimpleButton5.Enabled = True
            SimpleButton6.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Imports every inv_master invoice as a sales voucher inside one transaction, with four steps
    ''' per invoice. It inserts a transdata debit line and reads back its TransID. It inserts a
    ''' Salesbillmain row and reads back its Salesbillid. It inserts a transdata credit line.
    ''' Finally, it copies the invoice's lines from inv_SaleTran into Salesbilldetail. Source
    ''' columns are read by position: 0 invoice number, 1 date, 2 customer id, 3 party ledger id, 4
    ''' customer name, 5 subtotal, 6 bill amount.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        On Error GoTo AddError
        Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As New SqlConnection(MDIConnstr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        MakeInvMainTable()
        Dim SalesNo As Integer = 0
        Dim i As Integer
        ' The next free Sales entry number is read once, over a separate connection outside the
        ' transaction, and then increased locally. For example, if the highest existing Sales
        ' entryrefno is 120, the first imported invoice becomes 121 and the second 122.
        SalesNo = LoadSalesNo()
        i = 0
        Dim TranRefNo As Integer = 0 : Dim TransID As Integer
        Dim ledgerid As Integer
        Dim Narration As String : Dim DamtLedID As Integer
        Dim DamtLedName As String : Dim CramtLedID As Integer
        Dim CramtLedName As String
        For i = 0 To InvMainTable.Rows.Count - 1
            With InvMainTable
                ' These ledger ids and names are fixed literals applied to every invoice: the
                ' credit side always posts to the sales ledger and the cash-ledger fields always
                ' take the same pair.
                ledgerid = 16
                CramtLedName = "Sales A/c"
                CramtLedID = 1262
                ' The narration embeds the source invoice number, so invoice 57 gives "As Per
                ' Sales Bill No :57". It is placed inside quotes in the SQL text rather than bound
                ' as a parameter.
                Narration = "As Per Sales Bill No :" & CInt(.Rows(i).Item(0))
                DamtLedID = 1249
                DamtLedName = "Cash A/c"
                myCommand.Parameters.Clear()
                ' This is the party's debit line. debit takes the bill amount (column 6), ledgerid
                ' takes the party ledger (column 3), and the value of the local ledgerid variable
                ' fills the compid column. The date is written as MM/dd/yyyy text and slno is 0.
                ' OUTPUT INSERTED.TransID makes the new row id the scalar result.
                myCommand.CommandText = "INSERT INTO [dbo].[transdata] " & _
                        "([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]) " & _
                        "OUTPUT INSERTED.TransID " & _
                        "VALUES(" & SalesNo & ", " & _
                        "'" & Format(CDate(.Rows(i).Item(1)), "MM/dd/yyyy") & "', " & _
                        "'" & "Dr" & "', " & _
                        "@LedgerName, " & _
                        "" & CDec(.Rows(i).Item(6)) & ", " & _
                        "'" & "0" & "', " & _
                        "" & CInt(.Rows(i).Item(3)) & ", " & _
                        "" & ledgerid & ", " & _
                        "'False', " & _
                        "'" & "2009-2010" & "', " & _
                        "'" & "0" & "', " & _
                        "'" & Narration & "', " & _
                        "'" & "" & "', " & _
                        "'0', " & _
                        "'Sales', " & _
                        "'Sales');"
                myCommand.Parameters.AddWithValue("@LedgerName", CStr(.Rows(i).Item(4)))
                ' TransID is kept so the Salesbillmain row below can store a link to this debit
                ' line in its transid column.
                TransID = myCommand.ExecuteScalar
                myCommand.Parameters.Clear()
                ' Writes the bill header. Salesbillrefno is the source invoice number, CustomerID
                ' and ledgerid come from columns 2 and 3, subtotal and billamount from columns 5
                ' and 6, and transid and transrefno link back to the debit line and the voucher
                ' number. The address fields receive the literal words street, area, place and
                ' pincode. creditcash is 'Credit Bill', and the cash-ledger id and name are stored
                ' alongside.
                myCommand.CommandText = "INSERT INTO [dbo].[Salesbillmain] " & _
"([Salesbillrefno], [Salesdate], [CustomerID], [ledgerid], [Customername], [street], [area], [place], [pincode], [Salesledger], [Salesledgerid], " & _
"[salestype], [creditcash], [billtype], [ponos], [ponosid], [podate], [dcnos], [dcnosid], [dcdate], [subtotal], [billamount], [roff]," & _
"[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], " & _
"[salesmanname], [salesmanempid], [ispaymentrecd],[receiptrefno], [receiptid], " & _
"[isincentivepaid], [incentiveacrefno], [cashledgerid], [cashledgername], [destination], [payterms], [billreturnamt], [isselected], [ispartamt], [partamt], " & _
"[Agent], [AgentID], [AgentPer], [agentamt], [journalno], [agentcomledger], [agentcomledgerid], [pricelistno]) " & _
    "OUTPUT INSERTED.Salesbillid " & _
    "VALUES(" & CInt(.Rows(i).Item(0)) & ", " & _
        "'" & Format(CDate(.Rows(i).Item(1)), "MM/dd/yyyy") & "', " & _
        "" & CInt(.Rows(i).Item(2)) & ", " & _
        "" & CInt(.Rows(i).Item(3)) & ", " & _
        "@CustomerName, " & _
        "'" & "street" & "', " & _
        "'" & "area" & "', " & _
        "'" & "place" & "', " & _
        "'" & "pincode" & "', " & _
        "'" & CramtLedName & "', " & _
        "" & CramtLedID & ", " & _
        "'" & "Sales" & "', " & _
        "'" & "Credit Bill" & "', " & _
        "'" & "Direct Bill" & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "', " & _
        "" & CDec(.Rows(i).Item(5)) & ", " & _
        "" & CDec(.Rows(i).Item(6)) & ", " & _
        "'" & "0" & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "',  " & _
        "'" & "" & "', " & _
        "'" & "None" & "', " & _
        "'" & "" & "', " & _
        "" & ledgerid & ", " & _
        "'" & "2009-2010" & "', " & _
        "" & CInt(TransID) & ", " & _
        "" & SalesNo & ", " & _
        "'" & "" & "', " & _
        "'" & "0" & "', " & _
        "'" & "False" & "', " & _
        "'" & "0" & "', " & _
        "'" & "0" & "', " & _
        "'" & "False" & "', " & _
        "'" & "0" & "', " & _
        "" & DamtLedID & ", " & _
        "'" & DamtLedName & "', " & _
        "'" & "" & "', " & _
        "'" & "" & "', " & _
        "'0', " & _
        "'False', " & _
        "'False', " & _
        "'0', " & _
        "'', " & _
        "'0', " & _
        "'0', " & _
        "'0', " & _
        "'0', " & _
        "'', " & _
        "'0', '0');"
                myCommand.Parameters.AddWithValue("@CustomerName", CStr(.Rows(i).Item(4)))
                ' The returned Salesbillid becomes the foreign key for every Salesbilldetail row
                ' of this invoice.
                TranRefNo = myCommand.ExecuteScalar
                myCommand.Parameters.Clear()
                ' This is the credit line, posted to the sales ledger with slno 1. Its amount is
                ' the subtotal (column 5), while the debit line used the bill amount (column 6).
                ' For example, a subtotal of 100 with a bill amount of 105 gives a debit of 105
                ' and a credit of 100.
                myCommand.CommandText = "INSERT INTO [dbo].[transdata] " & _
                        "([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]) " & _
                        "VALUES(" & SalesNo & ", " & _
                        "'" & Format(CDate(.Rows(i).Item(1)), "MM/dd/yyyy") & "', " & _
                        "'" & "Cr" & "', " & _
                        "'" & CramtLedName & "', " & _
                        "'" & "0" & "', " & _
                        "" & CDec(.Rows(i).Item(5)) & ", " & _
                        "" & CramtLedID & ", " & _
                        "" & ledgerid & ", " & _
                        "'False', " & _
                        "'" & "2009-2010" & "', " & _
                        "'" & "1" & "', " & _
                        "'" & Narration & "', " & _
                        "'" & "" & "', " & _
                        "'0', " & _
                        "'Sales', " & _
                        "'Sales');"
                myCommand.ExecuteNonQuery()
                Dim SQLStr As String
                Dim SQLConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                ' Invoice lines are read over a new connection, because myConnection is occupied
                ' by the open transaction. The inserts themselves still go through myCommand, so
                ' they belong to the same transaction as the header.
                Using SQLconnection As New SqlConnection(SQLConnstr)
                    SQLconnection.Open()
                    ' Lines are matched to the header by inv_sno and read in inv_Tranno order,
                    ' which fixes the slno each line receives.
                    SQLStr = "SELECT * FROM inv_SaleTran WHERE inv_sno=" & CInt(.Rows(i).Item(0)) & "  ORDER BY inv_Tranno"
                    Dim SqlCommand As New SqlCommand(SQLStr, SQLconnection)
                    Dim SQLdr As SqlDataReader = SqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If SQLdr.HasRows Then
                        Dim K As Integer
                        K = 0
                        While SQLdr.Read
                            myCommand.Parameters.Clear()
                            ' Each line stores the new Salesbillid, the source invoice number, and
                            ' column 3 in both CustomerID and ledgerid. qty, rate, net_amt and
                            ' inv_item become qty, price, amount and itemid. Units are fixed to
                            ' 'Pcs' with unittype 'Single' and dutytype 'Exempt'. The value of the
                            ' ledgerid variable fills compid.
                            myCommand.CommandText = "INSERT INTO [dbo].[Salesbilldetail] " & _
            "([Salesbillid], [Salesbillrefno], [year], [compid], [CustomerID], " & _
            "[ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], " & _
            "[price], [priceunit], [dis], [sdis], [amount], [itemid], " & _
            "[mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], " & _
            "[dutytype], [vatper], [Description], [purprice]) VALUES(" & _
            "" & TranRefNo & ", " & _
            "" & CInt(.Rows(i).Item(0)) & ", " & _
            "'" & "2009-2010" & "', " & _
            "" & ledgerid & ", " & _
            "" & CInt(.Rows(i).Item(3)) & ", " & _
            "" & CInt(.Rows(i).Item(3)) & ", " & _
            "" & K + 1 & " , @ItemCode, " & _
            "@ItemName, " & _
            "" & SQLdr!qty & ", '" & "Pcs" & "', '" & "0" & "', " & _
            "" & SQLdr!rate & ", '" & "Pcs" & "', " & _
            " '" & "0" & "', '" & "0" & "', " & _
            "" & SQLdr!net_amt & ", " & _
            " " & SQLdr!inv_item & ", '" & "" & "', '" & "" & "', '" & "Single" & "', " & _
            "'" & "0" & "', '" & "0" & "', '" & "Pcs" & "', '" & "Exempt" & "', '" & "0" & "', " & _
            "@Description, '" & "0" & "');"
                            ' item_name fills both itemcode and itemname, and item1 becomes the
                            ' description. Appending "" turns a DBNull into an empty string.
                            myCommand.Parameters.AddWithValue("@ItemCode", SQLdr!item_name & "")
                            myCommand.Parameters.AddWithValue("@ItemName", SQLdr!item_name & "")
                            myCommand.Parameters.AddWithValue("@Description", SQLdr!item1 & "")
                            myCommand.ExecuteNonQuery()
                            ' K counts the lines of this invoice, so the first line gets slno 1,
                            ' the second 2, and so on. It restarts at 0 for each invoice.
                            K = K + 1
                        End While
                    End If
                End Using
                ' The voucher number advances once per invoice, even when the invoice has no lines
                ' in inv_SaleTran.
                SalesNo = SalesNo + 1
            End With
        Next i

        myTransaction.Commit()
        MsgBox("Imported Successfully..!!")
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        SimpleButton4.Enabled = False

        Exit Sub
' Shows i, the index of the invoice being processed when the error occurred, before the error
' text. It is 0 if the failure happened before the loop began.
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(i)
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Returns one more than the highest Sales entryrefno in transdata for the current company and
    ''' CurAcYear, or 1 when none exists. If the query throws, the Catch shows the error and the
    ''' function ends without a Return, so the caller receives 0.
    ''' </summary>
    Private Function LoadSalesNo() As Integer
        Dim RefNo As Integer

        Try
            Dim cmdString As String
            Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")

            Using SQLconnection As New SqlConnection(strConnString)
                SQLconnection.Open()
                cmdString = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Sales' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year='" & CurAcYear & "' order by entryrefno DESC"
                Dim SqlCommand As New SqlCommand(cmdString, SQLconnection)
                Using sqldr As SqlDataReader = SqlCommand.ExecuteReader()
                    If sqldr.HasRows Then
                        sqldr.Read()
                        ' The addition happens before Val, so an entryrefno of 120 gives 121.
                        RefNo = Val(sqldr!entryrefno + 1)
                        Return ((RefNo))
                    Else
                        Return ((1))
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Imports receipt vouchers (Vc_Type 1 in Voucher_File) as transdata lines inside one
    ''' transaction. Source rows come sorted by voucher and serial. A row whose vc_serial is 0
    ''' starts a new voucher number, and the rows after it share that number. For example, with
    ''' LoadReceiptNo returning 41, the counter starts at 40. Serial 0 raises it to 41, serials 1
    ''' and 2 stay at 41, and the next serial 0 gives 42.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        On Error GoTo AddError
        Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As New SqlConnection(MDIConnstr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        Dim SalesNo As Integer = 0
        ' Starts one below the next free number because the first row with serial 0 adds one back
        ' before its insert.
        SalesNo = LoadReceiptNo() - 1
        Dim TranType As String = ""
        Dim Str As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(Str)
            connection.Open()
            Dim Comm2 As New SqlCommand("SELECT * FROM Voucher_File WHERE Vc_Type = 1 ORDER BY Vc_Sno, vc_serial", connection)
            ' The source reader runs on its own connection, because a SqlConnection cannot run
            ' other commands while a reader is open on it. The inserts therefore go through
            ' myCommand on the transactional connection.
            Dim Reader As SqlDataReader = Comm2.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.HasRows Then
                Dim i As Integer = 0
                While Reader.Read
                    Dim Narration As String : Dim ledgerid As Integer
                    ledgerid = 16 : Narration = "As Per Receipt No :" & SalesNo

                    ' A vc_dr value equal to "False" marks a credit line, and any other value,
                    ' including True, marks a debit line.
                    If Reader.Item("vc_dr") = "False" Then
                        TranType = "Cr"
                    Else
                        TranType = "Dr"
                    End If
                    If Reader.Item("vc_serial") = 0 Then
                        SalesNo = SalesNo + 1
                    End If
                    myCommand.Parameters.Clear()
                    ' Each voucher row maps as follows: vc_dramt and vc_cramt go to debit and
                    ' credit, vc_vatparty to ledgerid, vc_serial to slno, vc_importmode to the
                    ' ledger name and vc_remark to the narration. The local ledgerid value fills
                    ' compid, entrydirectly is 'True', and both voucher fields are 'Receipt'.
                    myCommand.CommandText = "INSERT INTO [dbo].[transdata] " & _
                            "([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                            "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]) " & _
                            "VALUES(" & SalesNo & ", " & _
                            "'" & Format(Reader("vc_date"), "MM/dd/yyyy") & "', " & _
                            "'" & TranType & "', " & _
                            "@LedgerName, " & _
                            "" & CDec(Reader.Item("vc_dramt")) & ", " & _
                            "" & CDec(Reader.Item("vc_cramt")) & ", " & _
                            "" & Reader.Item("vc_vatparty") & ", " & _
                            "" & ledgerid & ", " & _
                            "'True', " & _
                            "'" & "2009-2010" & "', " & _
                            "" & Reader.Item("vc_serial") & ", " & _
                            "@Narration, " & _
                            "'', " & _
                            "'0', " & _
                            "'Receipt', " & _
                            "'Receipt');"
                    myCommand.Parameters.AddWithValue("@LedgerName", Reader.Item("vc_importmode") & "")
                    myCommand.Parameters.AddWithValue("@Narration", Reader.Item("vc_remark") & "")
                    myCommand.ExecuteNonQuery()
                End While
            End If
        End Using
        myTransaction.Commit()
        MsgBox("Imported Successfully..!!")
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        SimpleButton5.Enabled = False

        Exit Sub
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Returns one more than the highest Receipt entryrefno for the current company and CurAcYear,
    ''' or 1 if there is none. The result is set by assigning to the function name. If an exception
    ''' is caught, the function keeps its default of 0 after the message.
    ''' </summary>
    Private Function LoadReceiptNo() As Integer
        Try
            Dim cmdString As String
            Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")

            Using SQLconnection As New SqlConnection(strConnString)
                SQLconnection.Open()
                cmdString = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Receipt' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year='" & CurAcYear & "' order by entryrefno DESC"
                Dim SqlCommand As New SqlCommand(cmdString, SQLconnection)
                Using sqldr As SqlDataReader = SqlCommand.ExecuteReader()
                    If sqldr.HasRows Then
                        sqldr.Read()
                        LoadReceiptNo = sqldr!entryrefno + 1
                    Else
                        LoadReceiptNo = 1
                    End If
                End Using
                SQLconnection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as LoadReceiptNo, but for vouchertype 'Credit Note': the highest number plus
    ''' one, 1 when there are none, and 0 after a caught error.
    ''' </summary>
    Private Function LoadCrNoteNo() As Integer
        Try
            Dim cmdString As String
            Dim strConnString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using SQLconnection As New SqlConnection(strConnString)
                SQLconnection.Open()
                cmdString = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Credit Note' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year='" & CurAcYear & "' order by entryrefno DESC"
                Dim SqlCommand As New SqlCommand(cmdString, SQLconnection)
                Using sqldr As SqlDataReader = SqlCommand.ExecuteReader()
                    If sqldr.HasRows Then
                        sqldr.Read()
                        LoadCrNoteNo = sqldr!entryrefno + 1
                    Else
                        LoadCrNoteNo = 1
                    End If
                End Using
                SQLconnection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Imports credit-note vouchers (Vc_Type 8) exactly as SimpleButton5_Click imports receipts.
    ''' Numbering starts from LoadCrNoteNo() minus one and rises on each vc_serial 0 row, and every
    ''' line is tagged 'Credit Note'.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        On Error GoTo AddError
        Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As New SqlConnection(MDIConnstr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        Dim SalesNo As Integer = 0
        SalesNo = LoadCrNoteNo() - 1
        Dim TranType As String = ""
        Dim Str As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(Str)
            connection.Open()
            Dim Comm2 As New SqlCommand("SELECT * FROM Voucher_File WHERE Vc_Type = 8 ORDER BY Vc_Sno, vc_serial", connection)
            Dim Reader As SqlDataReader = Comm2.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.HasRows Then
                Dim i As Integer = 0
                While Reader.Read
                    Dim Narration As String : Dim ledgerid As Integer
                    ledgerid = 16 : Narration = "As Per Credit Note No :" & SalesNo

                    If Reader.Item("vc_dr") = "False" Then
                        TranType = "Cr"
                    Else
                        TranType = "Dr"
                    End If
                    ' Serial 0 marks the first row of a voucher. The ORDER BY Vc_Sno, vc_serial
                    ' puts that row first in its group, so the later rows reuse the number just
                    ' assigned.
                    If Reader.Item("vc_serial") = 0 Then
                        SalesNo = SalesNo + 1
                    End If
                    myCommand.Parameters.Clear()
                    myCommand.CommandText = "INSERT INTO [dbo].[transdata] " & _
                            "([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]) " & _
                            "VALUES(" & SalesNo & ", " & _
                            "'" & Format(Reader("vc_date"), "MM/dd/yyyy") & "', " & _
                            "'" & TranType & "', " & _
                            "@LedgerName, " & _
                            "" & CDec(Reader.Item("vc_dramt")) & ", " & _
                            "" & CDec(Reader.Item("vc_cramt")) & ", " & _
                            "" & Reader.Item("vc_vatparty") & ", " & _
                            "" & ledgerid & ", " & _
                            "'True', " & _
                            "'" & "2009-2010" & "', " & _
                            "" & Reader.Item("vc_serial") & ", " & _
                            "@Narration, " & _
                            "'', " & _
                            "'0', " & _
                            "'Credit Note', " & _
                            "'Credit Note');"
                    myCommand.Parameters.AddWithValue("@LedgerName", Reader.Item("vc_importmode") & "")
                    myCommand.Parameters.AddWithValue("@Narration", Reader.Item("vc_remark") & "")
                    myCommand.ExecuteNonQuery()
                End While
            End If
        End Using

        myTransaction.Commit()
        MsgBox("Imported Successfully..!!")
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        SimpleButton6.Enabled = False
        Exit Sub
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Rebuilds the item data in the stock database. For every company in compmast it deletes that
    ''' company's itemmaster, itemmastyear and itemtrans rows there. It then copies itemmaster, the
    ''' yearly opening stock and all sales-bill lines from the main database. Finally it stamps a
    ''' fixed company name onto four fixed compid values. All writes share one transaction on the
    ''' stock connection, while reads come from the main connection.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        On Error GoTo AddError
        Dim myConnection As New SqlConnection(GeneralSetting.StockConStr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        Dim Str As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(Str)
            connection.Open()
            Dim Comm4 As New SqlCommand("SELECT * FROM compmast ORDER BY compid", connection)
            ' No CloseConnection here, because the same connection must stay open for the later
            ' readers. Each reader is closed before the next ExecuteReader, since only one reader
            ' can be open per connection.
            Dim Reader4 As SqlDataReader = Comm4.ExecuteReader()
            With Reader4
                If Reader4.HasRows Then
                    While Reader4.Read
                        ' Deletion is keyed only by compid, so companies missing from compmast
                        ' keep their old stock rows.
                        myCommand.CommandText = "DELETE FROM itemmaster where compid=" & Reader4("compid")
                        myCommand.ExecuteNonQuery()
                        myCommand.CommandText = "DELETE FROM itemmastyear WHERE compid=" & Reader4("compid")
                        myCommand.ExecuteNonQuery()
                        myCommand.CommandText = "DELETE FROM itemtrans WHERE compid=" & Reader4("compid")
                        myCommand.ExecuteNonQuery()
                    End While
                End If
            End With
            Reader4.Close()
            Dim Comm As New SqlCommand("SELECT * FROM itemmaster", connection)
            Dim Reader As SqlDataReader = Comm.ExecuteReader()
            With Reader
                If Reader.HasRows Then
                    While Reader.Read
                        myCommand.Parameters.Clear()
                        ' Numeric fields such as rates, stock values and unitnos are written as
                        ' text into the statement. Text fields are bound as parameters, with ""
                        ' appended so DBNull becomes an empty string.
                        myCommand.CommandText = "INSERT INTO [dbo].[itemmaster] " & _
                                          "([compid], [itemname], [itemcode], [itemno], " & _
                                          "[unit], [purchaserate], [salesrate], [purper], [salesper]," & _
                                          "[stockvalue], [puralertqty], [manufacturer], [active], " & _
                                          "[mainunit], [innerunit], [unitnos], [decimal], [unittype], [curstock], [curstockval]) " & _
                                          "VALUES (" & _
                                          "" & Reader.Item("compid") & ", " & _
                                          "@itemname, " & _
                                          "@itemcode, " & _
                                          "@itemno, " & _
                                          "@unit, " & _
                                          "" & Reader.Item("purchaserate") & ", " & _
                                          "" & Reader.Item("salesrate") & ", " & _
                                          "@purper, " & _
                                          "@salesper, " & _
                                          "" & Reader.Item("stockvalue") & ", " & _
                                          "" & Reader.Item("puralertqty") & ", " & _
                                          "@manufacturer, " & _
                                          "@active, " & _
                                          "@mainunit, " & _
                                          "@innerunit, " & _
                                          "" & Reader.Item("unitnos") & ", " & _
                                          "" & Reader.Item("decimal") & ", " & _
                                          "@unittype, " & _
                                          "" & Reader.Item("curstock") & ", " & _
                                          "" & Reader.Item("curstockval") & ");"
                        myCommand.Parameters.AddWithValue("@itemname", Reader.Item("itemname") & "")
                        myCommand.Parameters.AddWithValue("@itemcode", Reader.Item("itemcode") & "")
                        myCommand.Parameters.AddWithValue("@itemno", Reader.Item("itemno") & "")
                        myCommand.Parameters.AddWithValue("@unit", Reader.Item("unit") & "")
                        myCommand.Parameters.AddWithValue("@purper", Reader.Item("purper") & "")
                        myCommand.Parameters.AddWithValue("@salesper", Reader.Item("salesper") & "")
                        myCommand.Parameters.AddWithValue("@manufacturer", Reader.Item("manufacturer") & "")
                        myCommand.Parameters.AddWithValue("@active", Reader.Item("active") & "")
                        myCommand.Parameters.AddWithValue("@mainunit", Reader.Item("mainunit") & "")
                        myCommand.Parameters.AddWithValue("@innerunit", Reader.Item("innerunit") & "")
                        myCommand.Parameters.AddWithValue("@unittype", Reader.Item("unittype") & "")
                        myCommand.ExecuteNonQuery()
                    End While
                End If
            End With
            Reader.Close()
            ' The join supplies itemcode and itemname from itemmaster for each yearly row. Only
            ' opstock, compid and year come from the year table itself.
            Dim Comm2 As New SqlCommand("SELECT * FROM itemmasteryear INNER JOIN itemmaster ON itemmasteryear.itemid=itemmaster.itemid", connection)
            Dim Reader2 As SqlDataReader = Comm2.ExecuteReader()
            With Reader2
                If Reader2.HasRows Then
                    While Reader2.Read
                        myCommand.Parameters.Clear()
                        ' The target is itemmastyear in the stock database, while the source above
                        ' is itemmasteryear in the main database.
                        myCommand.CommandText = "INSERT INTO [dbo].[itemmastyear] " & _
                                              "([year], [opstock], [compid], [itemcode], [itemname])" & _
                                              "VALUES (@year, " & Reader2("opstock") & ", " & Reader2("compid") & ", @itemcode, @itemname);"
                        myCommand.Parameters.AddWithValue("@year", Reader2("year") & "")
                        myCommand.Parameters.AddWithValue("@itemcode", Reader2("itemcode") & "")
                        myCommand.Parameters.AddWithValue("@itemname", Reader2("itemname") & "")
                        myCommand.ExecuteNonQuery()
                    End While
                End If
            End With
            Reader2.Close()
            Dim Comm3 As New SqlCommand("SELECT * FROM salesbilldetail INNER JOIN salesbillmain ON salesbilldetail.salesbillid=salesbillmain.salesbillid", connection)
            ' This is the last reader on the source connection, so CloseConnection lets it close
            ' that connection when it is closed. The Using block would close it anyway.
            Dim Reader3 As SqlDataReader = Comm3.ExecuteReader(CommandBehavior.CloseConnection)
            With Reader3
                If Reader3.HasRows Then
                    While Reader3.Read
                        myCommand.Parameters.Clear()
                        ' Every sales-bill line becomes an outgoing stock movement: transtype
                        ' 'Sales Bill', isinput 'False', transid equal to SalesBillID, transdate
                        ' from Salesdate, and decplace copied into decimal. SimpleButton8_Click
                        ' later uses transid and transtype to find the bill again.
                        myCommand.CommandText = "INSERT INTO [dbo].[itemtrans] " & _
                                                "([year], " & _
                        "[compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], " & _
                        "[qty], [qtyunit], [free], [price], [priceunit], [amount], " & _
                        "[mainunit], [innerunit], [unittype], [decimal], [unitnos]) " & _
                        "VALUES (@year, " & Reader3("compid") & ", " & _
                Reader3("SalesBillID") & ", '" & Format(Reader3("Salesdate"), "MM/dd/yyyy") & "', " & _
                "'Sales Bill', " & _
                "'False', " & Reader3("slno") & ", @itemname, @itemcode, " & Reader3("qty") & ", @qtyunit, " & Reader3("free") & ", " & _
                Reader3("price") & ", @priceunit, " & Reader3("amount") & ", " & _
                " @mainunit, @innerunit, @unittype, " & Reader3("decplace") & ", " & Reader3("unitnos") & ");"
                        myCommand.Parameters.AddWithValue("@year", Reader3("year") & "")
                        myCommand.Parameters.AddWithValue("@itemname", Reader3("itemname") & "")
                        myCommand.Parameters.AddWithValue("@itemcode", Reader3("itemcode") & "")
                        myCommand.Parameters.AddWithValue("@qtyunit", Reader3("qtyunit") & "")
                        myCommand.Parameters.AddWithValue("@priceunit", Reader3("priceunit") & "")
                        myCommand.Parameters.AddWithValue("@mainunit", Reader3("mainunit") & "")
                        myCommand.Parameters.AddWithValue("@innerunit", Reader3("innerunit") & "")
                        myCommand.Parameters.AddWithValue("@unittype", Reader3("unittype") & "")
                        myCommand.ExecuteNonQuery()
                    End While
                End If
            End With
            ' Clears the parameters left from the last itemtrans insert. The UPDATE statements
            ' that follow use none.
            myCommand.Parameters.Clear()
            ' Each of the three stock tables gets the same four fixed compid-to-name assignments,
            ' all inside the same transaction.
            myCommand.CommandText = "UPDATE itemmaster SET compname='Northwind Fabrics' WHERE compid=14"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmaster SET compname='Harbor Supplies' WHERE compid=13"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmaster SET compname='TEST - A' WHERE compid=15"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmaster SET compname='TEST - B' WHERE compid=16"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmastyear SET compname='Northwind Fabrics' WHERE compid=14"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmastyear SET compname='Harbor Supplies' WHERE compid=13"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmastyear SET compname='TEST - A' WHERE compid=15"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemmastyear SET compname='TEST - B' WHERE compid=16"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemtrans SET compname='Northwind Fabrics' WHERE compid=14"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemtrans SET compname='Harbor Supplies' WHERE compid=13"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemtrans SET compname='TEST - A' WHERE compid=15"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "UPDATE itemtrans SET compname='TEST - B' WHERE compid=16"
            myCommand.ExecuteNonQuery()
        End Using

        ' No message is shown and the button stays enabled, so the copy can be run again. Its
        ' deletes clear the earlier copy first.
        myTransaction.Commit()
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        Exit Sub
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub DataImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Fills bill details into the stock database's itemtrans rows for the current company and
    ''' CurAcYear. For each Sales Bill, Purchase Bill or Sales Return row, it looks up the bill in
    ''' the main database by transid and passes the bill reference, bill number and party name to
    ''' UpDateItemTrans. Rows of any other transtype, and rows whose bill is not found, are left
    ''' unchanged. No transaction spans the loop.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        On Error GoTo AddError
        Dim myConnection As New SqlConnection(GeneralSetting.StockConStr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim SalesBillID As Integer = 0
        Dim Comp1 As String = ""
        Dim SalesBill As String = ""
        myCommand.CommandText = "Select * from itemtrans WHERE compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
        ' This reader keeps myConnection busy until the loop ends, which is why every update goes
        ' through UpDateItemTrans on a connection of its own.
        Dim Reader As SqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.HasRows Then
            While Reader.Read
                If Reader.Item("transtype") = "Sales Bill" Then
                    Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using sqlConnection1 As New SqlConnection(MDIConnstr)
                        sqlConnection1.Open()
                        Dim cmd1 As New SqlCommand("SELECT salesbillrefno, customername FROM salesbillmain WHERE year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " and salesbillid=" & Reader.Item("transid"), sqlConnection1)
                        Dim reader1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        With reader1
                            If reader1.HasRows Then
                                reader1.Read()
                                ' Sales bills have no separate bill number, so salesbillrefno
                                ' serves as both the reference and the bill number. Converting the
                                ' reader values to UpDateItemTrans's typed parameters happens
                                ' here, so a non-numeric reference raises in this handler and ends
                                ' the loop at AddError.
                                UpDateItemTrans(Reader.Item("transid"), "Sales Bill", reader1("salesbillrefno"), reader1("salesbillrefno"), reader1("customername"))
                            End If
                        End With
                    End Using
                ElseIf Reader.Item("transtype") = "Purchase Bill" Then
                    Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using sqlConnection1 As New SqlConnection(MDIConnstr)
                        sqlConnection1.Open()
                        Dim cmd1 As New SqlCommand("SELECT purbillrefno, suppliername, purbillno FROM purbillmain WHERE year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " and purbillid=" & Reader.Item("transid"), sqlConnection1)
                        Dim reader1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        With reader1
                            If reader1.HasRows Then
                                reader1.Read()
                                ' Purchase bills carry a distinct purbillno, which becomes the
                                ' bill number while purbillrefno becomes the reference.
                                UpDateItemTrans(Reader.Item("transid"), "Purchase Bill", reader1("purbillrefno"), reader1("purbillno"), reader1("suppliername"))
                            End If
                        End With
                    End Using
                ElseIf Reader.Item("transtype") = "Sales Return" Then
                    Dim MDIConnstr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using sqlConnection1 As New SqlConnection(MDIConnstr)
                        sqlConnection1.Open()
                        Dim cmd1 As New SqlCommand("SELECT salesreturnrefno, customername FROM salesreturnmain WHERE year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " and salesreturnid=" & Reader.Item("transid"), sqlConnection1)
                        Dim reader1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        With reader1
                            If reader1.HasRows Then
                                reader1.Read()
                                ' Sales returns use salesreturnrefno for both the reference and
                                ' the bill number, as sales bills do.
                                UpDateItemTrans(Reader.Item("transid"), "Sales Return", reader1("salesreturnrefno"), reader1("salesreturnrefno"), reader1("customername"))
                            End If
                        End With
                    End Using
                End If
            End While
        End If
        ' Reached only when the whole loop finishes. An earlier error jumps to AddError, which
        ' shows the error but leaves the connection to be cleaned up when the objects are
        ' released.
        MsgBox("Completed..")
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        Exit Sub
AddError:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Writes billno, billrefno and partyname to every itemtrans row with the given transid and
    ''' transtype for the current company and CurAcYear. A bill with several lines therefore updates
    ''' them all in one statement, and later calls for the same transid write the same values again.
    ''' Each call commits on its own. On failure it rolls back and shows the error but does not
    ''' raise, so the calling loop continues.
    ''' </summary>
    Private Sub UpDateItemTrans(ByVal TransID As Integer, ByVal TransType As String, ByVal Billrefno As Integer, ByVal BillNo As String, ByVal Pname As String)
        On Error GoTo AddError
        Dim myConnection As New SqlConnection(GeneralSetting.StockConStr)
        myConnection.Open()
        Dim myCommand As New SqlCommand()
        myCommand.Connection = myConnection
        Dim myTransaction As SqlTransaction
        myTransaction = myConnection.BeginTransaction()
        myCommand.Transaction = myTransaction
        ' The numeric keys and the year go into the SQL text, while the bill number, party name
        ' and transaction type are bound as parameters.
        myCommand.CommandText = "UPDATE itemtrans SET billno=@BillNo, billrefno=" & Billrefno & ", partyname=@PartyName WHERE transid=" & TransID & " and transtype=@TransType and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
        myCommand.Parameters.AddWithValue("@BillNo", BillNo & "")
        myCommand.Parameters.AddWithValue("@PartyName", Pname & "")
        myCommand.Parameters.AddWithValue("@TransType", TransType & "")
        myCommand.ExecuteNonQuery()

        myTransaction.Commit()
        myTransaction = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        Exit Sub
AddError:
        If myTransaction IsNot Nothing Then myTransaction.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
End Class
