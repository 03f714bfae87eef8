' Saves a sales quote from the form's fields and two grids into SQL Server: a header row in
' SalesProMain, one SalesProDetail row per line of DataGridView1 and one SalesProSub row per line
' of DataGridView2. A SalesBillID of 0 selects the insert path, where the header's OUTPUT clause
' supplies the new id that every child row then carries. A non-zero id selects the update path,
' where the header is rewritten and the child rows are deleted and rebuilt from the grids. All
' statements run in one transaction on the main connection, opened alongside a second transaction
' on StockConStr. Both are committed at the end or rolled back in the L0 handler, after which the
' user is offered a print or a reset click.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the save click. The ledger check runs before any connection opens. The rights check
    ''' runs after both transactions have begun, so it must roll them back itself. The commit
    ''' happens before the print prompt, so whatever the print or reset click does runs only after
    ''' the data is committed and both connections are closed.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        'Your All inputs are good
        'now saving all Information into your database.....
        On Error GoTo L0

        ' This check runs before any connection is opened, so a missing sales ledger ends the
        ' method with no database work to undo.
        If IsSalesLedgerFound() = False Then
            MsgBox("SALES ACCOUNT Ledger Not Found..! Please Create New SALES ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        ' The row loops use i as an Integer, so they handle every row.
        Dim i As Integer = 0
        ' This is captured before the insert overwrites SalesBillID with the generated id. That
        ' lets the L0 handler tell a failed new bill from a failed edit and reset the id to 0.
        ' Without it, a retry after a failed insert would take the update path with an id that was
        ' rolled back.
        Dim IsNewBill As Boolean = (SalesBillID = 0)

        Dim constr As String
        ' The main connection string comes from the appSettings key MyConnectionString. If the key
        ' is absent this yields Nothing, Open below raises, and control goes to L0.
        constr = ConfigurationManager.AppSettings("MyConnectionString")

        Dim dbConn As New SqlConnection(constr)
        dbConn.Open()
        Dim dbCmd As New SqlCommand
        dbCmd.Connection = dbConn
        Dim dbTrans As SqlTransaction
        ' Every command run on dbCmd must carry dbTrans. SqlClient refuses to execute a command
        ' whose Transaction does not match the connection's pending local transaction, so this
        ' assignment must stay ahead of the first Execute call.
        dbTrans = dbConn.BeginTransaction()
        dbCmd.Transaction = dbTrans

        Dim dbConnst As New SqlConnection(StockConStr)
        ' This is a second connection built from StockConStr, with its own local transaction. It
        ' is rolled back and committed at the same points as dbTrans, but the two are separate
        ' local transactions committed one after the other.
        dbConnst.Open()
        Dim dbCmdst As New SqlCommand
        dbCmdst.Connection = dbConnst
        Dim dbTranst As SqlTransaction
        dbTranst = dbConnst.BeginTransaction()
        dbCmdst.Transaction = dbTranst


        If SalesBillID = 0 Then
            ' A new bill takes its reference number from NextOrderNo before the rights check, so
            ' the text box shows the number even when saving is then refused. This text is the
            ' reference that the header, detail and sub rows store.
            Me.TextEdit26.Text = NextOrderNo()
            Me.TextEdit26.Focus()
        End If

        If SalesBillID = 0 Then
            ' Inserting needs the RSave right for this form's name. Both transactions are already
            ' open at this point, so a refusal must roll back and dispose both before leaving.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
                dbTrans.Rollback()
                dbTranst.Rollback()
                dbConn.Dispose()
                dbConnst.Dispose()
                Exit Sub
            End If

            ' OUTPUT INSERTED.Salesbillid makes the INSERT return the server-generated key as a
            ' one-row result, which ExecuteScalar reads below. The PO number, DC number, their ids
            ' and payterms are written as empty literals rather than as parameters.
            dbCmd.CommandText = "INSERT INTO [dbo].[SalesProMain] ([Salesbillrefno], [Salesdate], [CustomerID], [ledgerid], " & _
            "[Customername], [street], [area], [place], [pincode], [Salesledger], [Salesledgerid], [SalesVName], [ponos], " & _
            "[ponosid], [podate], [dcnos], [dcnosid], [dcdate], [subtotal], [billamount], [roff], [packingdetails], [compid], " & _
            "[year], [salesmanname], [salesmanempid], [payterms], [Agent], [AgentID], [AgentPer], [agentamt], [agentcomledger], " & _
            "[agentcomledgerid], [pcompname], [pstreet], [parea], [pplace], [pricelistno], [manpo], [mandc], [remarks], [bankid], [bankname], [duedate], [billdivision], " & _
            "[rentalfromdate], [rentaltodate]) OUTPUT INSERTED.Salesbillid VALUES(@salesbillrefno, @salesdate, @customerid, @ledgerid, " & _
            "@customername, @street, @area, @place, @pincode, @salesledger, @salesledgerid, @salesvname, '', " & _
            "'', @podate, '', '', @dcdate, @subtotal, @billamount, @roff, @packingdetails, @compid, " & _
            "@year, @salesmanname, @salesmanempid, '', @agent, @agentid, @agentper, @agentamt, @agentcomledger, " & _
            "@agentcomledgerid, @pcompname, @pstreet, @parea, @pplace, @pricelistno, @manpo, @mandc, @remarks, @bankid, @bankname, @duedate, @billdivision, " & _
            "@rentalfromdate, @rentaltodate);"
            dbCmd.Parameters.Clear()
            dbCmd.Parameters.AddWithValue("@salesbillrefno", Me.TextEdit26.Text)
            ' Dates are sent as MM/dd/yyyy strings, not DateTime values, so SQL Server converts
            ' them from text. The due date and rental dates below follow the same pattern.
            dbCmd.Parameters.AddWithValue("@salesdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@customerid", CustomerID)
            dbCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
            dbCmd.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            dbCmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            dbCmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            dbCmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            dbCmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            dbCmd.Parameters.AddWithValue("@salesledger", ComboBoxEdit8.Text)
            dbCmd.Parameters.AddWithValue("@salesledgerid", SalesLedgerID)
            dbCmd.Parameters.AddWithValue("@salesvname", ComboBoxEdit11.Text)
            dbCmd.Parameters.AddWithValue("@podate", Trim(TextEdit11.Text))
            dbCmd.Parameters.AddWithValue("@dcdate", Trim(TextEdit13.Text))
            ' Val reads the leading numeric part of the label text and returns 0 for empty or
            ' non-numeric text, so a blank total is stored as 0 instead of failing. For example,
            ' Val("125.50") gives 125.5.
            dbCmd.Parameters.AddWithValue("@subtotal", Val(Label2.Text))
            dbCmd.Parameters.AddWithValue("@billamount", Val(Label1.Text))
            dbCmd.Parameters.AddWithValue("@roff", Val(Me.TextEdit17.Text))
            dbCmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dbCmd.Parameters.AddWithValue("@year", CurAcYear)
            dbCmd.Parameters.AddWithValue("@salesmanname", ComboBoxEdit1.Text)
            dbCmd.Parameters.AddWithValue("@salesmanempid", SalesExID)
            dbCmd.Parameters.AddWithValue("@agent", ComboBoxEdit12.Text)
            dbCmd.Parameters.AddWithValue("@agentid", AgentLedgerID)
            dbCmd.Parameters.AddWithValue("@agentper", Val(TextEdit15.Text))
            dbCmd.Parameters.AddWithValue("@agentamt", Val(TextEdit16.Text))
            dbCmd.Parameters.AddWithValue("@agentcomledger", ComboBoxEdit17.Text)
            dbCmd.Parameters.AddWithValue("@agentcomledgerid", AgentComLedgerID)
            dbCmd.Parameters.AddWithValue("@pcompname", ComboBoxEdit13.Text)
            dbCmd.Parameters.AddWithValue("@pstreet", ComboBoxEdit14.Text)
            dbCmd.Parameters.AddWithValue("@parea", ComboBoxEdit15.Text)
            dbCmd.Parameters.AddWithValue("@pplace", ComboBoxEdit16.Text)
            dbCmd.Parameters.AddWithValue("@pricelistno", ComboBoxEdit19.Text)
            dbCmd.Parameters.AddWithValue("@manpo", Trim(TextEdit10.Text))
            dbCmd.Parameters.AddWithValue("@mandc", Trim(TextEdit27.Text))
            dbCmd.Parameters.AddWithValue("@remarks", Trim(TextEdit28.Text))
            dbCmd.Parameters.AddWithValue("@bankid", BankID)
            dbCmd.Parameters.AddWithValue("@bankname", ComboBoxEdit18.Text)
            dbCmd.Parameters.AddWithValue("@duedate", Format(DateEdit6.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@billdivision", ComboBoxEdit20.Text)
            dbCmd.Parameters.AddWithValue("@rentalfromdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@rentaltodate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))

            ' ExecuteScalar returns the OUTPUT value, which is stored in SalesBillID. From this
            ' point the form holds the new id, which is why IsNewBill was taken earlier. Every
            ' child insert below uses this id to link back to the header.
            SalesBillID = dbCmd.ExecuteScalar()

            ' One SalesProDetail row is written per grid row, with slno set to i + 1. The first
            ' grid row (i = 0) is stored as serial 1, so a grid of three rows gives serials 1, 2
            ' and 3.
            For i = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    dbCmd.CommandText = "INSERT INTO [dbo].[SalesProDetail] ([Salesbillid], [Salesbillrefno], [year], [compid], [CustomerID], [ledgerid], " & _
                 "[slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], " & _
                 "[amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], " & _
                 "[vatper], [description], [purprice]) VALUES(@salesbillid, @salesbillrefno, @year, @compid, @customerid, @ledgerid, " & _
                 "@slno, @itemcode, @itemname, @qty, @qtyunit, @free, @price, @priceunit, @dis, @sdis, " & _
                 "@amount, @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & _
                 "@vatper, @description, @purprice);"
                    dbCmd.Parameters.Clear()
                    dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
                    ' Unlike the header, detail rows pass the reference number through Val. The
                    ' text "0042" is stored here as the number 42, while the header receives the
                    ' text "0042".
                    dbCmd.Parameters.AddWithValue("@salesbillrefno", Val(Me.TextEdit26.Text))
                    dbCmd.Parameters.AddWithValue("@year", CurAcYear)
                    dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    dbCmd.Parameters.AddWithValue("@customerid", CustomerID)
                    dbCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                    dbCmd.Parameters.AddWithValue("@slno", i + 1)
                    dbCmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@qty", Val(.Item("qtycol", i).Value))
                    dbCmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@free", Val(.Item("freecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@price", Val(.Item("pricecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@dis", Val(.Item("discol", i).Value))
                    dbCmd.Parameters.AddWithValue("@sdis", Val(.Item("schemediscol", i).Value))
                    dbCmd.Parameters.AddWithValue("@amount", Val(.Item("amountcol", i).Value))
                    ' Item id, decimal places and unit count are passed as the raw cell objects,
                    ' so their SQL parameter types follow whatever type the grid cells hold.
                    dbCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    dbCmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    dbCmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    dbCmd.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", i).Value))
                    ' Convert.ToString turns DBNull or Nothing into an empty string, so a blank
                    ' duty type cell still saves.
                    dbCmd.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", i).Value))
                    ' CDec raises on an empty, non-numeric or DBNull cell, which jumps to L0 and
                    ' rolls back the whole save. The Val-converted columns above store 0 in the
                    ' same situation.
                    dbCmd.Parameters.AddWithValue("@vatper", CDec(.Item("vatpercol", i).Value))
                    dbCmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    dbCmd.Parameters.AddWithValue("@purprice", CDec(.Item("purpricecol", i).Value))

                    dbCmd.ExecuteNonQuery()
                End With
            Next
            ' Add/less rows are optional. With an empty second grid, no SalesProSub row is
            ' written.
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        dbCmd.CommandText = "INSERT INTO [dbo].[SalesProSub] ([Salesbillid], [Salesbillrefno], [CustomerID], [ledgerid], " & _
                                      "[ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(@salesbillid, @salesbillrefno, @customerid, @ledgerid, " & _
                                      "@ledgername, @addless, @amount, @taxtype, @taxper, @compid, @year, @slno);"
                        dbCmd.Parameters.Clear()
                        dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
                        dbCmd.Parameters.AddWithValue("@salesbillrefno", TextEdit26.Text)
                        dbCmd.Parameters.AddWithValue("@customerid", CustomerID)
                        ' The ledger id is read from each grid row, not taken from the customer's
                        ' LedgerID used in the header, so each add/less row carries its own ledger
                        ' id.
                        dbCmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        dbCmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                        dbCmd.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", i).Value))
                        dbCmd.Parameters.AddWithValue("@amount", CDec(.Item("amountcol1", i).Value))
                        dbCmd.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                        dbCmd.Parameters.AddWithValue("@taxper", .Item("taxpercol", i).Value)
                        dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        dbCmd.Parameters.AddWithValue("@year", CurAcYear)
                        dbCmd.Parameters.AddWithValue("@slno", i + 1)
                        dbCmd.ExecuteNonQuery()
                    End With
                Next
            End If
            ' This call sits before Commit, so an error raised by LastDate still rolls back both
            ' transactions. The sales date is formatted with CSDateFormat and parsed back with
            ' CDate before it is passed.
            Call CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        Else 'code for modifying existing record(s)

            ' Editing an existing bill needs the RModify right. A refusal cleans up both
            ' transactions the same way as the insert branch.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
                dbTrans.Rollback()
                dbTranst.Rollback()
                dbConn.Dispose()
                dbConnst.Dispose()
                Exit Sub
            End If

            ' The WHERE clause matches id, reference number, company and year together. If the
            ' reference text was changed on the form, the statement matches no row and nothing is
            ' updated, and no error is raised because the affected-row count is not read.
            dbCmd.CommandText = "UPDATE SalesProMain SET rentaltodate=@rentaltodate, rentalfromdate=@rentalfromdate, " & _
            "duedate=@duedate, billdivision=@billdivision, bankid=@bankid, bankname=@bankname, " & _
            "remarks=@remarks, manpo=@manpo, mandc=@mandc, " & _
            "pricelistno=@pricelistno, pcompname=@pcompname, pstreet=@pstreet, " & _
            "parea=@parea, pplace=@pplace, AgentAmt=@agentamt, agentcomledger=@agentcomledger, agentcomledgerid=@agentcomledgerid,  agent=@agent, agentid=@agentid," & _
            " agentper=@agentper, Salesdate=@salesdate, Customername=@customername, street=@street, area=@area, place=@place, pincode=@pincode, " & _
            "ledgerid=@ledgerid, CustomerID=@customerid, Salesledger=@salesledger, Salesledgerid=@salesledgerid, " & _
            "SalesVName=@salesvname, podate=@podate, dcdate=@dcdate, " & _
                "subtotal=@subtotal, " & _
                "roff=@roff, " & _
                "billamount=@billamount, " & _
               "packingdetails=@packingdetails, " & _
                           "salesmanname=@salesmanname, " & _
                            "salesmanempid=@salesmanempid, " & _
                            "payterms='' WHERE Salesbillid=@salesbillid and Salesbillrefno=@salesbillrefno and compid=@compid and year=@year"
            dbCmd.Parameters.Clear()
            dbCmd.Parameters.AddWithValue("@rentaltodate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@rentalfromdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@duedate", Format(DateEdit6.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@billdivision", ComboBoxEdit20.Text)
            dbCmd.Parameters.AddWithValue("@bankid", BankID)
            dbCmd.Parameters.AddWithValue("@bankname", ComboBoxEdit18.Text)
            dbCmd.Parameters.AddWithValue("@remarks", Trim(TextEdit28.Text))
            dbCmd.Parameters.AddWithValue("@manpo", Trim(TextEdit10.Text))
            dbCmd.Parameters.AddWithValue("@mandc", Trim(TextEdit27.Text))
            dbCmd.Parameters.AddWithValue("@pricelistno", ComboBoxEdit19.Text)
            dbCmd.Parameters.AddWithValue("@pcompname", Trim(ComboBoxEdit13.Text))
            dbCmd.Parameters.AddWithValue("@pstreet", ComboBoxEdit14.Text)
            dbCmd.Parameters.AddWithValue("@parea", ComboBoxEdit15.Text)
            dbCmd.Parameters.AddWithValue("@pplace", ComboBoxEdit16.Text)
            ' The update branch converts numbers with CDec, not Val. An empty or non-numeric agent
            ' amount, percentage, subtotal, round-off or bill amount therefore raises and sends
            ' control to L0, which rolls back the whole save.
            dbCmd.Parameters.AddWithValue("@agentamt", CDec(TextEdit16.Text))
            dbCmd.Parameters.AddWithValue("@agentcomledger", ComboBoxEdit17.Text)
            dbCmd.Parameters.AddWithValue("@agentcomledgerid", AgentComLedgerID)
            dbCmd.Parameters.AddWithValue("@agent", ComboBoxEdit12.Text)
            dbCmd.Parameters.AddWithValue("@agentid", AgentLedgerID)
            dbCmd.Parameters.AddWithValue("@agentper", CDec(TextEdit15.Text))
            dbCmd.Parameters.AddWithValue("@salesdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            dbCmd.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            dbCmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            dbCmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            dbCmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            dbCmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            dbCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
            dbCmd.Parameters.AddWithValue("@customerid", CustomerID)
            dbCmd.Parameters.AddWithValue("@salesledger", ComboBoxEdit8.Text)
            dbCmd.Parameters.AddWithValue("@salesledgerid", SalesLedgerID)
            dbCmd.Parameters.AddWithValue("@salesvname", ComboBoxEdit11.Text)
            dbCmd.Parameters.AddWithValue("@podate", Trim(TextEdit11.Text))
            dbCmd.Parameters.AddWithValue("@dcdate", Trim(TextEdit13.Text))
            dbCmd.Parameters.AddWithValue("@subtotal", CDec(Me.Label2.Text))
            dbCmd.Parameters.AddWithValue("@roff", CDec(Me.TextEdit17.Text))
            dbCmd.Parameters.AddWithValue("@billamount", CDec(Me.Label1.Text))
            dbCmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            dbCmd.Parameters.AddWithValue("@salesmanname", ComboBoxEdit1.Text)
            dbCmd.Parameters.AddWithValue("@salesmanempid", SalesExID)
            dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
            dbCmd.Parameters.AddWithValue("@salesbillrefno", TextEdit26.Text)
            dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dbCmd.Parameters.AddWithValue("@year", CurAcYear)


            dbCmd.ExecuteNonQuery()
            ' Child rows are replaced rather than compared. All SalesProDetail, SalesProSub and
            ' Salesbillextra rows with the same four keys are deleted first, then the loops below
            ' re-insert detail and sub rows from the grids with serials restarting at 1. Skipping
            ' a delete would leave the old rows alongside the new ones.
            dbCmd.CommandText = "DELETE from SalesProDetail WHERE Salesbillid=@salesbillid and Salesbillrefno=@salesbillrefno and compid=@compid and year=@year"
            dbCmd.Parameters.Clear()
            dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
            dbCmd.Parameters.AddWithValue("@salesbillrefno", TextEdit26.Text)
            dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dbCmd.Parameters.AddWithValue("@year", CurAcYear)
            dbCmd.ExecuteNonQuery()

            dbCmd.CommandText = "DELETE from SalesProSub WHERE Salesbillid=@salesbillid and Salesbillrefno=@salesbillrefno and compid=@compid and year=@year"
            dbCmd.Parameters.Clear()
            dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
            dbCmd.Parameters.AddWithValue("@salesbillrefno", TextEdit26.Text)
            dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dbCmd.Parameters.AddWithValue("@year", CurAcYear)
            dbCmd.ExecuteNonQuery()

            dbCmd.CommandText = "DELETE from Salesbillextra WHERE Salesbillid=@salesbillid and Salesbillrefno=@salesbillrefno and compid=@compid and year=@year"
            dbCmd.Parameters.Clear()
            dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
            dbCmd.Parameters.AddWithValue("@salesbillrefno", TextEdit26.Text)
            dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dbCmd.Parameters.AddWithValue("@year", CurAcYear)
            dbCmd.ExecuteNonQuery()

            ' This uses the same column mapping as the insert branch, reusing the existing
            ' SalesBillID instead of a newly generated one.
            For i = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    dbCmd.CommandText = "INSERT INTO [dbo].[SalesProDetail] ([Salesbillid], [Salesbillrefno], [year], [compid], [CustomerID], [ledgerid], " & _
                 "[slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], " & _
                 "[amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], " & _
                 "[vatper], [description], [purprice]) VALUES(@salesbillid, @salesbillrefno, @year, @compid, @customerid, @ledgerid, " & _
                 "@slno, @itemcode, @itemname, @qty, @qtyunit, @free, @price, @priceunit, @dis, @sdis, " & _
                 "@amount, @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & _
                 "@vatper, @description, @purprice);"
                    dbCmd.Parameters.Clear()
                    dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
                    dbCmd.Parameters.AddWithValue("@salesbillrefno", Val(Me.TextEdit26.Text))
                    dbCmd.Parameters.AddWithValue("@year", CurAcYear)
                    dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    dbCmd.Parameters.AddWithValue("@customerid", CustomerID)
                    dbCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                    dbCmd.Parameters.AddWithValue("@slno", i + 1)
                    dbCmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@qty", Val(.Item("qtycol", i).Value))
                    dbCmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@free", Val(.Item("freecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@price", Val(.Item("pricecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@dis", Val(.Item("discol", i).Value))
                    dbCmd.Parameters.AddWithValue("@sdis", Val(.Item("schemediscol", i).Value))
                    dbCmd.Parameters.AddWithValue("@amount", Val(.Item("amountcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    dbCmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    dbCmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    dbCmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    dbCmd.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", i).Value))
                    dbCmd.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", i).Value))
                    dbCmd.Parameters.AddWithValue("@vatper", CDec(.Item("vatpercol", i).Value))
                    dbCmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    dbCmd.Parameters.AddWithValue("@purprice", CDec(.Item("purpricecol", i).Value))

                    dbCmd.ExecuteNonQuery()
                End With
            Next
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        dbCmd.CommandText = "INSERT INTO [dbo].[SalesProSub] ([Salesbillid], [Salesbillrefno], [CustomerID], [ledgerid], " & _
                                      "[ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(@salesbillid, @salesbillrefno, @customerid, @ledgerid, " & _
                                      "@ledgername, @addless, @amount, @taxtype, @taxper, @compid, @year, @slno);"
                        dbCmd.Parameters.Clear()
                        dbCmd.Parameters.AddWithValue("@salesbillid", SalesBillID)
                        dbCmd.Parameters.AddWithValue("@salesbillrefno", TextEdit26.Text)
                        dbCmd.Parameters.AddWithValue("@customerid", CustomerID)
                        dbCmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        dbCmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                        dbCmd.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", i).Value))
                        dbCmd.Parameters.AddWithValue("@amount", CDec(.Item("amountcol1", i).Value))
                        dbCmd.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                        dbCmd.Parameters.AddWithValue("@taxper", .Item("taxpercol", i).Value)
                        dbCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        dbCmd.Parameters.AddWithValue("@year", CurAcYear)
                        dbCmd.Parameters.AddWithValue("@slno", i + 1)
                        dbCmd.ExecuteNonQuery()
                    End With
                Next
            End If
            Call CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        End If
        ' Commit is reached only after every statement above has succeeded. dbTrans commits first,
        ' then dbTranst.
        dbTrans.Commit()
        dbTranst.Commit()
        MsgBox("Saved Successfully..!!")
        ' Setting dbTrans to Nothing marks the save as committed for the L0 handler. An error
        ' after this point, such as one from the print or reset click below, skips the rollback
        ' and keeps the new SalesBillID.
        dbTrans = Nothing
        dbCmd = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbTranst = Nothing
        dbCmdst = Nothing
        dbConnst.Close()
        dbConnst.Dispose()
        ' The prompt appears only after both connections are closed. Yes hides GroupControl5 and
        ' raises ToolStripButton5's Click; No raises ToolStripButton1's Click. Either handler runs
        ' synchronously inside this method, under its error handler.
        Dim reply As MsgBoxResult = MsgBox("Are You Want to PRINT..?", vbYesNo, "Print..?")
        If reply = vbYes Then
            Me.GroupControl5.Visible = False
            ToolStripButton5.PerformClick()

        Else
            ToolStripButton1.PerformClick()
        End If
        ' Exit Sub stops the success path from falling through into the L0 handler.
        Exit Sub
L0:
        ' The id is reset only when the failure came before the commit, while dbTrans is still
        ' set. For example, if the header insert returned 57 and a detail row then failed on CDec,
        ' SalesBillID goes back to 0 and the next click inserts again instead of updating a row
        ' that was rolled back.
        If IsNewBill AndAlso dbTrans IsNot Nothing Then SalesBillID = 0
        If dbTrans IsNot Nothing Then dbTrans.Rollback()
        If dbTranst IsNot Nothing Then dbTranst.Rollback()
        ' Dispose may run again on a connection that was already closed and disposed after the
        ' commit; SqlConnection tolerates repeated Dispose.
        If dbConn IsNot Nothing Then dbConn.Dispose()
        If dbConnst IsNot Nothing Then dbConnst.Dispose()
        ' The raw error number and description are shown, and the method then ends without
        ' retrying.
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

End Class
