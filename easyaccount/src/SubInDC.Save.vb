' Saves a sub-order inward delivery challan when SimpleButton1 is clicked. A header row and one
' detail row per grid line go to the main database. When IsSingleStkSystem is set, stock movement
' rows go to a second database. Each connection runs its own transaction, and any runtime error
' jumps to ErrHand, which rolls back and disposes both. A zero SubInDCID inserts a new challan. An
' existing one has its header updated and its detail and stock rows deleted and re-inserted,
' unless it is already billed. After committing, the handler clicks ToolStripButton1
' programmatically.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Configuration

Partial Public Class SubInDC

    ''' <summary>
    ''' Reads every value from the form's controls and DataGridView1. The form-level SubInDCID and
    ''' IsBilled choose between the insert, modify and refuse paths.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Routes every runtime error to ErrHand, including SQL errors and failed CInt/CDec
        ' conversions of grid cells or Label3.
        On Error GoTo ErrHand

        ' The main database connection string comes from the MyConnectionString application
        ' setting.
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' Declared here, before any work, so ErrHand can test it for Nothing even when the failure
        ' happens before BeginTransaction.
        Dim conTrans As SqlTransaction
        Dim con As New SqlConnection(conStr)
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim sqlTrans As SqlTransaction
        ' SqlClient refuses to run a command on a connection with a pending local transaction
        ' unless the command's Transaction is set, so cmd is bound right after the transaction
        ' starts.
        sqlTrans = con.BeginTransaction
        cmd.Transaction = sqlTrans

        ' Second connection and transaction for the stock database. Both are opened whether or not
        ' IsSingleStkSystem is set, so they are always committed or rolled back together with the
        ' main one.
        Dim con1 As New SqlConnection(GeneralSetting.StockConStr)
        con1.Open()
        Dim cmd1 As New SqlCommand
        cmd1.Connection = con1
        conTrans = con1.BeginTransaction
        cmd1.Transaction = conTrans

        ' A zero ID marks a challan not yet stored, so a new number is assigned. Label3.Text, not
        ' SubInDCNumber, is what gets written as dcrefno and billno further down.
        If SubInDCID = 0 Then
            SubInDCNumber = NextDCNo()
            Label3.Text = NextDCNo()
        End If

        ' Receives the identity of the new header row. It links the detail rows (subdcid) and
        ' stock rows (transid) to that header.
        Dim saveid As Integer

        If SubInDCID = 0 Then

            ' The rights check runs after both transactions are open. The refusal path must
            ' therefore roll back and close both before leaving, or the connections would stay
            ' open with pending transactions.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqlTrans.Rollback()
                conTrans.Rollback()
                con.Close()
                con1.Close()
                Exit Sub
            End If

            ' IsBilled, BillID, isselected and SubBillID are fixed to not-billed values. The
            ' OUTPUT INSERTED.subdcid clause returns the new identity as a one-row result, which
            ' ExecuteScalar reads.
            cmd.CommandText = "INSERT INTO [dbo].[subindcmain] ([dcrefno], [dcrefdate], [ledgerid], [contractorid], [contractorname], [street], [area], [place], [pincode], [dcno], [dcdate], [transportname], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [dcby], [compid], [year], [IsBilled], [BillID], [isselected], [SubBillID]) OUTPUT INSERTED.subdcid VALUES(@dcrefno, @dcrefdate, @ledgerid, @contractorid, @contractorname, @street, @area, @place, @pincode, @dcno, @dcdate, @transportname, @vehicleno, @receiptno, @freight, @packingdetails, @remarks, @dcby, @compid, @year, 'False', '0', 'False', '0');"
            ' cmd is reused for every statement, so parameters are cleared first to avoid
            ' duplicate names from the previous command.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
            ' Dates are sent as month-first text rather than DateTime values, so the server's own
            ' string conversion decides how they are read.
            cmd.Parameters.AddWithValue("@dcrefdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
            cmd.Parameters.AddWithValue("@contractorid", ContractorID)
            cmd.Parameters.AddWithValue("@contractorname", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@dcdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
            ' The freight value is the combo box text as is; unlike the other text fields, it is
            ' not trimmed.
            cmd.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit10.Text))
            cmd.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' ExecuteScalar returns Object, and it is converted implicitly to Integer here.
            saveid = cmd.ExecuteScalar()

            ' One detail insert per grid row. With no rows the loop does not run and only the
            ' header is saved.
            For i As Integer = 0 To DataGridView1.RowCount - 1

                With DataGridView1
                    cmd.CommandText = "INSERT INTO [dbo].[subindcsub] ([subdcid], [dcrefno], [contractorid], [ledgerid], [dcno], [slno], [orderno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [orderid], [damageqty], [damageunit], [ordcomplete], [isdescselected], [description], [godid], [godname]) VALUES(@subdcid, @dcrefno, @contractorid, @ledgerid, @dcno, @slno, @orderno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @compid, @year, @orderid, @damageqty, @damageunit, @ordcomplete, @isdescselected, @description, @godid, @godname);"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@subdcid", saveid)
                    cmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
                    cmd.Parameters.AddWithValue("@contractorid", ContractorID)
                    cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                    cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                    ' The serial number is 1-based, so grid row 0 is stored as slno 1.
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    ' CInt and CDec throw on empty or non-numeric cells. That jumps to ErrHand,
                    ' which rolls back everything, including the header already inserted.
                    cmd.Parameters.AddWithValue("@orderno", CInt(.Item("ordernocol", i).Value))
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.Parameters.AddWithValue("@orderid", CInt(.Item("orderidcol", i).Value))
                    cmd.Parameters.AddWithValue("@damageqty", CDec(.Item("damageqtycol", i).Value))
                    cmd.Parameters.AddWithValue("@damageunit", CStr(.Item("damageunitcol", i).Value))
                    ' Checkbox cells are stored as the strings "True" or "False", the same text
                    ' form as the 'False' literals in the header insert.
                    cmd.Parameters.AddWithValue("@ordcomplete", CStr(CBool(.Item("ordcompcol", i).Value)))
                    cmd.Parameters.AddWithValue("@isdescselected", CStr(CBool(.Item("isdescselectedcol", i).Value)))
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    cmd.Parameters.AddWithValue("@godid", CInt(.Item("godidcol", i).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    cmd.ExecuteNonQuery()
                End With

            Next

            ' Stock movement rows are written only in single-stock mode, through cmd1 on the stock
            ' connection and its transaction.
            If IsSingleStkSystem = True Then

                For i As Integer = 0 To DataGridView1.RowCount - 1

                    With DataGridView1
                        ' Rows are tagged with transtype 'SubIn DC' and isinput 'True'. The modify
                        ' path deletes by that tag plus transid. Free, price and amount are fixed
                        ' at zero, and priceunit repeats the quantity unit.
                        cmd1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES (@year, @compid, @transid, @transdate, 'SubIn DC', 'True', @slno, @itemname, @itemcode, @qty, @qtyunit, '0', '0', @priceunit, '0',  @mainunit, @innerunit, @unittype, @decimal, @unitnos, @compname, @billno, @partyname, @billrefno);"
                        cmd1.Parameters.Clear()
                        cmd1.Parameters.AddWithValue("@year", CurAcYear)
                        cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                        ' transid carries the new header identity, tying each stock row back to
                        ' this challan.
                        cmd1.Parameters.AddWithValue("@transid", saveid)
                        cmd1.Parameters.AddWithValue("@transdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        ' Unlike the detail table, this serial number is the zero-based grid
                        ' index, so the first row is stored as 0.
                        cmd1.Parameters.AddWithValue("@slno", i)
                        cmd1.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                        cmd1.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                        cmd1.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                        cmd1.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        cmd1.Parameters.AddWithValue("@priceunit", Trim(.Item("qtyunitcol", i).Value))
                        cmd1.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                        cmd1.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                        cmd1.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                        cmd1.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                        cmd1.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                        cmd1.Parameters.AddWithValue("@compname", MyCompanyName)
                        cmd1.Parameters.AddWithValue("@billno", Label3.Text)
                        cmd1.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                        ' billrefno needs Label3 to hold numeric text; anything else raises a
                        ' conversion error and the whole save is rolled back.
                        cmd1.Parameters.AddWithValue("@billrefno", CInt(Label3.Text))
                        cmd1.ExecuteNonQuery()
                    End With

                Next
            End If

        Else

            ' Existing challans need the modify right instead of the save right, and refusal
            ' unwinds both transactions the same way.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqlTrans.Rollback()
                conTrans.Rollback()
                con.Close()
                con1.Close()
                Exit Sub
            End If

            ' A billed challan is left untouched. Only a message is shown, and control falls
            ' through to commit transactions that carry no writes.
            If IsBilled = False Then

                ' Only the dates, transport, receipt, freight, packing, remarks and dcby fields
                ' change. Contractor, ledger, address and dcno keep their stored values. The row
                ' is found by ID, reference number, company and year.
                cmd.CommandText = "UPDATE subindcmain SET dcrefdate=@dcrefdate, dcdate=@dcdate, transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, remarks=@remarks, dcby=@dcby WHERE subdcid=@subdcid and dcrefno=@dcrefno and compid=@compid and year=@year"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@dcrefdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                cmd.Parameters.AddWithValue("@dcdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                cmd.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
                cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
                cmd.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
                cmd.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text)
                cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
                cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit10.Text))
                cmd.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
                cmd.Parameters.AddWithValue("@subdcid", SubInDCID)
                cmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                Dim updateid As Integer = cmd.ExecuteNonQuery

                ' Details are replaced wholesale: the old rows are deleted and the grid is written
                ' again, so rows removed from the grid disappear. The filter also matches dcno
                ' taken from TextEdit7.
                cmd.CommandText = "DELETE from subindcsub WHERE subdcid=@subdcid and dcrefno=@dcrefno and dcno=@dcno and compid=@compid and year=@year"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@subdcid", SubInDCID)
                cmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
                cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                cmd.ExecuteNonQuery()

                If IsSingleStkSystem = True Then

                    ' Removes the stock rows that the earlier insert wrote for this challan,
                    ' matched by the 'SubIn DC' tag, company and transid, before they are
                    ' re-created from the grid.
                    cmd1.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='SubIn DC' and transid=@transid"
                    cmd1.Parameters.Clear()
                    cmd1.Parameters.AddWithValue("@compname", MyCompanyName)
                    cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd1.Parameters.AddWithValue("@year", CurAcYear)
                    cmd1.Parameters.AddWithValue("@transid", SubInDCID)
                    cmd1.ExecuteNonQuery()

                End If

                ' Re-inserts the details under the existing SubInDCID instead of a new identity.
                ' Slno numbering restarts at 1.
                For i As Integer = 0 To DataGridView1.RowCount - 1

                    With DataGridView1
                        cmd.CommandText = "INSERT INTO [dbo].[subindcsub] ([subdcid], [dcrefno], [contractorid], [ledgerid], [dcno], [slno], [orderno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [orderid], [damageqty], [damageunit], [ordcomplete], [isdescselected], [description], [godid], [godname]) VALUES(@subdcid, @dcrefno, @contractorid, @ledgerid, @dcno, @slno, @orderno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @compid, @year, @orderid, @damageqty, @damageunit, @ordcomplete, @isdescselected, @description, @godid, @godname);"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@subdcid", SubInDCID)
                        cmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
                        cmd.Parameters.AddWithValue("@contractorid", ContractorID)
                        cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                        cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                        cmd.Parameters.AddWithValue("@slno", i + 1)
                        cmd.Parameters.AddWithValue("@orderno", CInt(.Item("ordernocol", i).Value))
                        cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                        cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                        cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                        cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                        cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                        cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                        cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                        cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                        cmd.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmd.Parameters.AddWithValue("@year", CurAcYear)
                        cmd.Parameters.AddWithValue("@orderid", CInt(.Item("orderidcol", i).Value))
                        cmd.Parameters.AddWithValue("@damageqty", CDec(.Item("damageqtycol", i).Value))
                        cmd.Parameters.AddWithValue("@damageunit", CStr(.Item("damageunitcol", i).Value))
                        cmd.Parameters.AddWithValue("@ordcomplete", CStr(CBool(.Item("ordcompcol", i).Value)))
                        cmd.Parameters.AddWithValue("@isdescselected", CStr(CBool(.Item("isdescselectedcol", i).Value)))
                        cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                        cmd.Parameters.AddWithValue("@godid", CInt(.Item("godidcol", i).Value))
                        cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                        cmd.ExecuteNonQuery()
                    End With

                Next

                If IsSingleStkSystem = True Then

                    For i As Integer = 0 To DataGridView1.RowCount - 1

                        With DataGridView1
                            cmd1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES (@year, @compid, @transid, @transdate, 'SubIn DC', 'True', @slno, @itemname, @itemcode, @qty, @qtyunit, '0', '0', @priceunit, '0',  @mainunit, @innerunit, @unittype, @decimal, @unitnos, @compname, @billno, @partyname, @billrefno);"
                            cmd1.Parameters.Clear()
                            cmd1.Parameters.AddWithValue("@year", CurAcYear)
                            cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                            ' Stock rows keep the existing challan ID as transid, so a later
                            ' modify finds and deletes them again.
                            cmd1.Parameters.AddWithValue("@transid", SubInDCID)
                            cmd1.Parameters.AddWithValue("@transdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            cmd1.Parameters.AddWithValue("@slno", i)
                            cmd1.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                            cmd1.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                            cmd1.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                            cmd1.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                            cmd1.Parameters.AddWithValue("@priceunit", Trim(.Item("qtyunitcol", i).Value))
                            cmd1.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                            cmd1.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                            cmd1.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                            cmd1.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                            cmd1.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                            cmd1.Parameters.AddWithValue("@compname", MyCompanyName)
                            cmd1.Parameters.AddWithValue("@billno", Label3.Text)
                            cmd1.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                            cmd1.Parameters.AddWithValue("@billrefno", CInt(Label3.Text))
                            cmd1.ExecuteNonQuery()
                        End With

                    Next
                End If

            Else

                ' This path is reached only for billed challans, so nothing was written on either
                ' connection.
                MsgBox("This SUB ORDER INWARD DC Already Used in SUB ORDER BILL..! Not able to MODIFY/DELETE..!!", MsgBoxStyle.Information, "DC ALREADY USED..!!")

            End If

        End If

        ' The main transaction commits first, then the stock one. An error in the second commit
        ' reaches ErrHand after the first has already committed.
        sqlTrans.Commit()
        conTrans.Commit()
        ' The success message is skipped only for a billed challan that was being modified, which
        ' has already shown its own message.
        If SubInDCID = 0 OrElse IsBilled = False Then MsgBox("Saved Successfully..!!")
        sqlTrans = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        conTrans = Nothing
        cmd1 = Nothing
        con1.Close()
        con1.Dispose()
        ' Raises ToolStripButton1's Click handler after both connections are closed.
        ToolStripButton1.PerformClick()


        ' Keeps the normal path from falling into the error handler below.
        Exit Sub

' Any open transaction is rolled back and both connections are released before the error number and description are shown.
ErrHand:
        ' After a commit or rollback, a SqlTransaction's Connection becomes Nothing. The check
        ' therefore skips a transaction that is already finished. For example, if conTrans.Commit
        ' fails, sqlTrans is already committed and is not rolled back again.
        If sqlTrans IsNot Nothing AndAlso sqlTrans.Connection IsNot Nothing Then sqlTrans.Rollback()
        If conTrans IsNot Nothing AndAlso conTrans.Connection IsNot Nothing Then conTrans.Rollback()
        ' Disposing also closes each connection, so neither stays open after an error.
        If con IsNot Nothing Then con.Dispose()
        If con1 IsNot Nothing Then con1.Dispose()
        ' Shows the VB error number and description, for example from a failed conversion or a SQL
        ' exception.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


End Class
