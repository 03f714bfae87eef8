' Saves the sales order on this form to SQL Server in one transaction. It writes a header row to
' salesordermain, one salesorderdetail row for each line of DataGridView1 and one salesordersub
' row for each line of DataGridView2. SalesOrderID chooses the path: zero means a new order, which
' gets a fresh number and takes its id from the header insert; any other value means an edit,
' which updates the header and then deletes and rebuilds every child row. Both paths check a user
' right first, send every statement through one reused SqlCommand bound to the transaction, and
' commit only after all three tables are written. Any runtime error jumps to L0, which rolls back
' and shows the error; after a successful commit the user is asked whether to print.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no data from its arguments: it reads form-level state (SalesOrderID, LedgerID,
    ''' CustomerID, SalesExID, CurAcYear) and the form's controls, and it writes SalesOrderID,
    ''' LedgerID and Label3 itself.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' From here on, any runtime error jumps to L0. That includes a failed Open, a CDec on
        ' non-numeric text and a SQL error. Because the header and all child rows share one
        ' transaction, a failure on, say, the third detail row also discards the header and the
        ' first two rows.
        On Error GoTo L0

        ' If the appSettings key is absent the string is Nothing, and Open then fails into L0.
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim connection As New SqlClient.SqlConnection(ConnectionString)
        connection.Open()
        Dim command As SqlClient.SqlCommand
        command = New SqlClient.SqlCommand()
        command.Connection = connection

        Dim transaction As SqlClient.SqlTransaction
        ' SqlClient requires command.Transaction to be set while the connection has a pending
        ' local transaction; without it, every Execute call below would throw.
        transaction = connection.BeginTransaction
        command.Transaction = transaction

        ' With no ledger chosen (zero), the cash ledger is used, and that same value goes into the
        ' header and every child row.
        If LedgerID = 0 Then
            LedgerID = CashLedgerID
        End If

        Dim n As Integer
        Dim ret As Integer
        ret = 0
        ' Label3.Text, not SalesOrderNumber, is what every statement below binds as @salesorderno,
        ' so the new number must be placed there before any SQL runs. This happens before the
        ' rights check, so the number is shown even when the save is then refused.
        If SalesOrderID = 0 Then
            SalesOrderNumber = NextOrderNo()
            Label3.Text = SalesOrderNumber
        End If

        If SalesOrderID = 0 Then
            ' Rights are looked up by form name and action: RSave for a new order here, and
            ' RModify for an edit in the other branch. Nothing has been executed yet, so the
            ' rollback only ends the empty transaction. Leaving here skips both the commit and the
            ' print prompt.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                transaction.Rollback()
                connection.Dispose()
                Exit Sub
            End If
            'insert
            command.CommandText = "INSERT INTO [dbo].[salesordermain] ([salesorderno], [orderdate], [Customername], [street], [area], [place], [pincode], [ledgerid], [Customerid], [kindattn], [subject], [refer], [subtotal], [roff], [salesorderamount], [tcprice], [tctax], [tcfreight], [tcdelivery], [tcpayterms], [tcremarks], [tcdestination],[year], [compid], [isorderused], [isorderfinished], [isselected], [salesexname], [salesexid]) OUTPUT INSERTED.Salesordid VALUES(@salesorderno, @orderdate, @customername, @street, @area, @place, @pincode, @ledgerid, @customerid, @kindattn, @subject, @refer, @subtotal, @roff, @salesorderamount, @tcprice, @tctax, @tcfreight, @tcdelivery, @tcpayterms, @tcremarks, @tcdestination, @year, @compid, 'False', 'False', 'False', @salesexname, @salesexid);"
            ' The OUTPUT INSERTED.Salesordid clause makes this insert return the new row's id. The
            ' three flag columns are fixed at 'False' for a new order, and the UPDATE branch never
            ' sets them, so an edit keeps their stored values. The parameter collection is cleared
            ' because the same command object carries every statement in this method.
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@salesorderno", Label3.Text)
            ' The date is sent as month-first text rather than as a DateTime, so the server
            ' converts it.
            command.Parameters.AddWithValue("@orderdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            command.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            command.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            command.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            command.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            command.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            command.Parameters.AddWithValue("@ledgerid", LedgerID)
            command.Parameters.AddWithValue("@customerid", CustomerID)
            command.Parameters.AddWithValue("@kindattn", Trim(TextEdit7.Text))
            command.Parameters.AddWithValue("@subject", Trim(TextEdit8.Text))
            command.Parameters.AddWithValue("@refer", Trim(TextEdit9.Text))
            ' The totals are read from Label2, TextEdit17 and Label1 through CDec. They must
            ' already hold numbers: an empty round-off box or any non-numeric text raises an
            ' error, goes to L0 and cancels the whole save.
            command.Parameters.AddWithValue("@subtotal", CDec(Label2.Text))
            command.Parameters.AddWithValue("@roff", CDec(TextEdit17.Text))
            command.Parameters.AddWithValue("@salesorderamount", CDec(Label1.Text))
            command.Parameters.AddWithValue("@tcprice", Trim(TextEdit10.Text))
            command.Parameters.AddWithValue("@tctax", Trim(TextEdit11.Text))
            command.Parameters.AddWithValue("@tcfreight", Trim(TextEdit12.Text))
            command.Parameters.AddWithValue("@tcdelivery", Trim(TextEdit13.Text))
            command.Parameters.AddWithValue("@tcpayterms", Trim(TextEdit14.Text))
            command.Parameters.AddWithValue("@tcremarks", Trim(TextEdit15.Text))
            command.Parameters.AddWithValue("@tcdestination", Trim(TextEdit16.Text))
            command.Parameters.AddWithValue("@year", CurAcYear)
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@salesexname", ComboBoxEdit7.Text)
            command.Parameters.AddWithValue("@salesexid", SalesExID)
            ' ExecuteScalar returns the single OUTPUT value, the new Salesordid, converted to
            ' Integer. ret becomes the foreign key of every child row below and later the
            ' SalesOrderID used for printing. On the edit path ret stays 0.
            ret = command.ExecuteScalar()

            Dim rowcount2, rowcount3 As Integer
            With Me.DataGridView1
                ' One salesorderdetail row is written per grid row, and slno is 1-based, so three
                ' rows get 1, 2 and 3. With no rows the loop does not run and the header is saved
                ' with no lines.
                For rowcount2 = 0 To (Me.DataGridView1.RowCount - 1)
                    command.CommandText = "INSERT INTO [dbo].[salesorderdetail] ([salesordid], [salesorderno], [year], [compid], [Customerid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper]) " _
                                & "VALUES(@salesordid, @salesorderno, @year, @compid, @customerid, @ledgerid, @slno, @itemcode, @itemname, @qty, @qtyunit, @free, @price, @priceunit, @dis, @amount, @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, @vatper);"
                    ' Clearing on each pass keeps the parameter names from piling up as duplicates
                    ' when the command is reused for the next row.
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@salesordid", ret)
                    command.Parameters.AddWithValue("@salesorderno", Label3.Text)
                    command.Parameters.AddWithValue("@year", CurAcYear)
                    command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    command.Parameters.AddWithValue("@customerid", CustomerID)
                    command.Parameters.AddWithValue("@ledgerid", LedgerID)
                    command.Parameters.AddWithValue("@slno", rowcount2 + 1)
                    ' For an empty cell holding Nothing, Trim gives an empty string and CDec gives
                    ' 0, so blank cells save as empty text or zero. A DBNull cell value would make
                    ' CDec throw and roll back everything.
                    command.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", rowcount2).Value))
                    command.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", rowcount2).Value))
                    command.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", rowcount2).Value))
                    command.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", rowcount2).Value))
                    command.Parameters.AddWithValue("@free", CDec(.Item("freecol", rowcount2).Value))
                    command.Parameters.AddWithValue("@price", CDec(.Item("pricecol", rowcount2).Value))
                    command.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", rowcount2).Value))
                    command.Parameters.AddWithValue("@dis", CDec(.Item("discol", rowcount2).Value))
                    command.Parameters.AddWithValue("@amount", CDec(.Item("amountcol", rowcount2).Value))
                    ' itemid, decplace and unitnos pass the raw cell object, so AddWithValue
                    ' infers the parameter type from whatever the cell currently holds.
                    command.Parameters.AddWithValue("@itemid", .Item("itemidcol", rowcount2).Value)
                    command.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", rowcount2).Value))
                    command.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", rowcount2).Value))
                    command.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", rowcount2).Value))
                    command.Parameters.AddWithValue("@decplace", .Item("decplacecol", rowcount2).Value)
                    command.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", rowcount2).Value)
                    command.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", rowcount2).Value))
                    ' Convert.ToString turns a Nothing cell into an empty string instead of
                    ' failing.
                    command.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", rowcount2).Value))
                    command.Parameters.AddWithValue("@vatper", CDec(.Item("vatpercol", rowcount2).Value))
                    command.ExecuteNonQuery()
                Next
            End With

            ' The add/less lines are linked to the same new id (ret). With zero rows this guard
            ' and the loop bounds give the same result.
            If Me.DataGridView2.RowCount > 0 Then
                With Me.DataGridView2
                    For rowcount3 = 0 To (Me.DataGridView2.RowCount - 1)
                        command.CommandText = "INSERT INTO [dbo].[salesordersub] ([salesordid], [salesorderno],[ledgerid], [addless], [ledgername], [amount], [taxtype], [taxper], [compid], [year], [slno]) " _
                                            & "VALUES(@salesordid, @salesorderno, @ledgerid, @addless, @ledgername, @amount, @taxtype, @taxper, @compid, @year, @slno);"
                        command.Parameters.Clear()
                        command.Parameters.AddWithValue("@salesordid", ret)
                        command.Parameters.AddWithValue("@salesorderno", Label3.Text)
                        command.Parameters.AddWithValue("@ledgerid", LedgerID)
                        command.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", rowcount3).Value))
                        command.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", rowcount3).Value))
                        command.Parameters.AddWithValue("@amount", CDec(.Item("amountcol1", rowcount3).Value))
                        command.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", rowcount3).Value))
                        command.Parameters.AddWithValue("@taxper", .Item("taxpercol", rowcount3).Value)
                        command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        command.Parameters.AddWithValue("@year", CurAcYear)
                        ' Here slno is the zero-based row index, so three add/less rows get 0, 1
                        ' and 2, unlike the 1-based detail lines. The edit path numbers them the
                        ' same way, so saving again gives the same sequence.
                        command.Parameters.AddWithValue("@slno", rowcount3)
                        command.ExecuteNonQuery()
                    Next
                End With
            End If
            ' The order date, this time formatted with CSDateFormat, is passed to
            ' CurBalance.LastDate. The transaction is still uncommitted at this point, so an error
            ' raised here still reaches L0 and rolls back the order.
            CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))
        Else
            ' An edit needs the RModify right. As on the insert path, the refused save rolls back
            ' an empty transaction and skips the print prompt.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                transaction.Rollback()
                connection.Dispose()
                Exit Sub
            End If
            'edit
            command.CommandText = "UPDATE salesordermain SET salesexname=@salesexname, salesexid=@salesexid, orderdate=@orderdate, Customername=@customername, " _
                                    & "street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=@ledgerid, Customerid=@customerid, kindattn=@kindattn, " _
                                    & "subject=@subject, refer=@refer, subtotal=@subtotal, roff=@roff, salesorderamount=@salesorderamount," _
                                    & " tcprice=@tcprice, tctax=@tctax, tcfreight=@tcfreight, tcdelivery=@tcdelivery, " _
                                    & "tcpayterms=@tcpayterms, tcremarks=@tcremarks, tcdestination=@tcdestination WHERE salesordid=@salesordid and salesorderno=@salesorderno and compid=@compid and year=@year"
            ' salesorderno, compid and year appear only in the WHERE clause, so an edit can change
            ' neither the number nor the company or year of an order. The row is located by
            ' SalesOrderID together with those three values.
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@salesexname", ComboBoxEdit7.Text)
            command.Parameters.AddWithValue("@salesexid", SalesExID)
            command.Parameters.AddWithValue("@orderdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            command.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            command.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            command.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            command.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            command.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            command.Parameters.AddWithValue("@ledgerid", LedgerID)
            command.Parameters.AddWithValue("@customerid", CustomerID)
            command.Parameters.AddWithValue("@kindattn", Trim(TextEdit7.Text))
            command.Parameters.AddWithValue("@subject", Trim(TextEdit8.Text))
            command.Parameters.AddWithValue("@refer", Trim(TextEdit9.Text))
            command.Parameters.AddWithValue("@subtotal", CDec(Label2.Text))
            command.Parameters.AddWithValue("@roff", CDec(TextEdit17.Text))
            command.Parameters.AddWithValue("@salesorderamount", CDec(Label1.Text))
            command.Parameters.AddWithValue("@tcprice", Trim(TextEdit10.Text))
            command.Parameters.AddWithValue("@tctax", Trim(TextEdit11.Text))
            command.Parameters.AddWithValue("@tcfreight", Trim(TextEdit12.Text))
            command.Parameters.AddWithValue("@tcdelivery", Trim(TextEdit13.Text))
            command.Parameters.AddWithValue("@tcpayterms", Trim(TextEdit14.Text))
            command.Parameters.AddWithValue("@tcremarks", Trim(TextEdit15.Text))
            command.Parameters.AddWithValue("@tcdestination", Trim(TextEdit16.Text))
            command.Parameters.AddWithValue("@salesordid", SalesOrderID)
            command.Parameters.AddWithValue("@salesorderno", Label3.Text)
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@year", CurAcYear)
            n = command.ExecuteNonQuery()
            ' An edit does not update lines in place. All detail rows of this order are deleted
            ' and then rebuilt from DataGridView1. This delete does not filter on Customerid, so it
            ' also removes rows saved under a previous customer.
            command.CommandText = "DELETE from salesorderdetail WHERE salesordid=@salesordid and salesorderno=@salesorderno and compid=@compid and year=@year"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@salesordid", SalesOrderID)
            command.Parameters.AddWithValue("@salesorderno", Label3.Text)
            command.Parameters.AddWithValue("@customerid", CustomerID)
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@year", CurAcYear)
            command.ExecuteNonQuery()
            ' The add/less rows are rebuilt the same way, so a line removed from DataGridView2
            ' disappears from the table. Both deletes run inside the transaction, so if a reinsert
            ' below fails, the deleted rows come back on rollback.
            command.CommandText = "DELETE from salesordersub WHERE salesordid=@salesordid and salesorderno=@salesorderno and compid=@compid and year=@year"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@salesordid", SalesOrderID)
            command.Parameters.AddWithValue("@salesorderno", Label3.Text)
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@year", CurAcYear)
            command.ExecuteNonQuery()

            Dim rowcount, rowcount1 As Integer
            With Me.DataGridView1
                ' This loop repeats the insert path's detail loop, except that the foreign key is
                ' SalesOrderID. Any change to the salesorderdetail columns has to be made in both
                ' loops, or new and edited orders will differ.
                For rowcount = 0 To (Me.DataGridView1.RowCount - 1)
                    command.CommandText = "INSERT INTO [dbo].[salesorderdetail] ([salesordid], [salesorderno], [year], [compid], [Customerid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper]) " _
                                & "VALUES(@salesordid, @salesorderno, @year, @compid, @customerid, @ledgerid, @slno, @itemcode, @itemname, @qty, @qtyunit, @free, @price, @priceunit, @dis, @amount, @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, @vatper);"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@salesordid", SalesOrderID)
                    command.Parameters.AddWithValue("@salesorderno", Label3.Text)
                    command.Parameters.AddWithValue("@year", CurAcYear)
                    command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    command.Parameters.AddWithValue("@customerid", CustomerID)
                    command.Parameters.AddWithValue("@ledgerid", LedgerID)
                    command.Parameters.AddWithValue("@slno", rowcount + 1)
                    command.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", rowcount).Value))
                    command.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", rowcount).Value))
                    command.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", rowcount).Value))
                    command.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", rowcount).Value))
                    command.Parameters.AddWithValue("@free", CDec(.Item("freecol", rowcount).Value))
                    command.Parameters.AddWithValue("@price", CDec(.Item("pricecol", rowcount).Value))
                    command.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", rowcount).Value))
                    command.Parameters.AddWithValue("@dis", CDec(.Item("discol", rowcount).Value))
                    command.Parameters.AddWithValue("@amount", CDec(.Item("amountcol", rowcount).Value))
                    command.Parameters.AddWithValue("@itemid", .Item("itemidcol", rowcount).Value)
                    command.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", rowcount).Value))
                    command.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", rowcount).Value))
                    command.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", rowcount).Value))
                    command.Parameters.AddWithValue("@decplace", .Item("decplacecol", rowcount).Value)
                    command.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", rowcount).Value)
                    command.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", rowcount).Value))
                    command.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", rowcount).Value))
                    command.Parameters.AddWithValue("@vatper", CDec(.Item("vatpercol", rowcount).Value))
                    command.ExecuteNonQuery()
                Next
            End With

            If Me.DataGridView2.RowCount > 0 Then
                With Me.DataGridView2
                    ' This loop mirrors the insert path's add/less loop, including the zero-based
                    ' slno, and must be kept in step with it.
                    For rowcount1 = 0 To (Me.DataGridView2.RowCount - 1)
                        command.CommandText = "INSERT INTO [dbo].[salesordersub] ([salesordid], [salesorderno],[ledgerid], [addless], [ledgername], [amount], [taxtype], [taxper], [compid], [year], [slno]) " _
                                            & "VALUES(@salesordid, @salesorderno, @ledgerid, @addless, @ledgername, @amount, @taxtype, @taxper, @compid, @year, @slno);"
                        command.Parameters.Clear()
                        command.Parameters.AddWithValue("@salesordid", SalesOrderID)
                        command.Parameters.AddWithValue("@salesorderno", Label3.Text)
                        command.Parameters.AddWithValue("@ledgerid", LedgerID)
                        command.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", rowcount1).Value))
                        command.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", rowcount1).Value))
                        command.Parameters.AddWithValue("@amount", CDec(.Item("amountcol1", rowcount1).Value))
                        command.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", rowcount1).Value))
                        command.Parameters.AddWithValue("@taxper", .Item("taxpercol", rowcount1).Value)
                        command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        command.Parameters.AddWithValue("@year", CurAcYear)
                        command.Parameters.AddWithValue("@slno", rowcount1)
                        command.ExecuteNonQuery()
                    Next
                End With
            End If
            CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))
        End If
        ' Commit happens only once the header, the detail rows and the add/less rows have all been
        ' written, and after CurBalance.LastDate has returned.
        transaction.Commit()
        MsgBox("Saved Successfully..!!")
        ' With transaction set to Nothing, an error raised later in this method, for example by
        ' the print toolbar handlers, reaches L0 without trying to roll back the committed save.
        ' L0 then only disposes the connection and shows the error.
        transaction = Nothing
        command = Nothing
        connection.Close()
        connection.Dispose()

        Dim ans As MsgBoxResult
        ' MsgBox returns a MsgBoxResult, and that compares equal to vbYes when the user picks Yes.
        ans = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")
        If ans = vbYes Then
            GroupControl5.Visible = False
            ' For a new order ret holds the id just inserted, so SalesOrderID is set before
            ' ToolStripButton5 runs. On an edit ret is 0 and SalesOrderID already holds the id.
            ' When the user picks No, SalesOrderID is not updated from ret.
            If ret > 0 Then
                SalesOrderID = ret
            End If
            ToolStripButton5.PerformClick()
        Else
            ToolStripButton1.PerformClick()
        End If
        ' Exit Sub keeps the normal path from falling through into the error handler.
        Exit Sub

L0:
        ' transaction is still Nothing if the error came before BeginTransaction, and it is
        ' Nothing again after a commit. Otherwise this rollback undoes every statement of this
        ' save, including the deletes on the edit path.
        If transaction IsNot Nothing Then
            transaction.Rollback()
        End If
        If connection IsNot Nothing Then connection.Dispose()
        ' The leading "" makes the & build a string from the numeric Err.Number before the
        ' description is appended.
        MsgBox("" & Err.Number & " - " & Err.Description)
    End Sub
End Class
