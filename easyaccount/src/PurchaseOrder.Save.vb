' Saves the purchase order on the form to SQL Server in one transaction, either as a new order or
' over an existing one. PurchaseOrderID decides the path. At 0 a header row goes into purordermain
' and its new id comes back from the OUTPUT clause; otherwise the header is updated and its
' purorderdetail and purordersub rows are deleted. In both cases the item grid DataGridView1
' becomes purorderdetail rows and DataGridView2 becomes purordersub rows, keyed by order id, order
' number, company and year. A runtime error anywhere jumps to one handler that rolls back and
' disposes the connection, so the header and its child rows are written together or not at all.
Imports System
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in order: open the connection, begin the transaction, check rights,
    ''' write the header and child rows, commit, then press ToolStripButton1. Every statement shares
    ''' cmANY. Before each statement its CommandText is replaced and its Parameters cleared, so no
    ''' value from an earlier statement is carried into the next one.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Error handling is unstructured and stays active to the end of the Sub, so failures in
        ' cn.Open, in any conversion, in any statement, or after the commit all land on ERR1.
        On Error GoTo ERR1
        Dim cnstring As String
        Dim TRAN As SqlClient.SqlTransaction
        Dim cn As SqlClient.SqlConnection
        Dim cmANY As SqlClient.SqlCommand
        ' n is an Integer, so the grid row index covers every row.
        Dim n As Integer
        Dim insertedpurorderid As Integer
        Dim rowaffected As Integer

        ' If the MyConnectionString setting is absent, cnstring is Nothing and cn.Open raises an
        ' error that goes to ERR1, where TRAN is still Nothing and only the connection is
        ' disposed.
        cnstring = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        cn = New SqlClient.SqlConnection(cnstring)
        cn.Open()

        cmANY = New SqlClient.SqlCommand
        cmANY.Connection = cn
        ' SqlClient requires a command on a connection with a pending local transaction to carry
        ' that transaction, otherwise its Execute calls fail, so TRAN is attached once here and
        ' kept through every later statement.
        TRAN = cn.BeginTransaction()
        cmANY.Transaction = TRAN

        ' A new order takes its number from NextOrderNo before the rights check, so TextEdit1
        ' shows the new number even when the save is then refused. Every later statement reads
        ' purorderno from TextEdit1.
        If PurchaseOrderID = 0 Then
            PurOrderNumber = NextOrderNo()
            TextEdit1.Text = PurOrderNumber
        End If

        If PurchaseOrderID = 0 Then

            ' New orders need the RSave right for this form's name; edits need RModify. When the
            ' right is missing, nothing has been written yet, so the rollback only ends the empty
            ' transaction before the connection is disposed.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                TRAN.Rollback()
                cn.Dispose()
                Exit Sub
            End If

            ' OUTPUT INSERTED.purordid returns the database-generated id of the new header as a
            ' one-row result. The three flag columns are set to the literal 'False' here, and the
            ' UPDATE below never touches them.
            cmANY.CommandText = "INSERT INTO [dbo].[purordermain] ([purorderno], [orderdate], [suppliername], [street], [area], [place], [pincode], [ledgerid], [supplierid], [kindattn], [subject], [refer], [subtotal], [roff], [purorderamount], [tcprice], [tctax], [tcfreight], [tcdelivery], [tcpayterms], [tcremarks], [tcdestination],[year], [compid], [isorderused], [isorderfinished], [IsSelected], [currency], [orderby]) OUTPUT INSERTED.purordid " _
                       & "VALUES(@purorderno, @orderdate, @suppliername, @street, @area, @place, @pincode, @ledgerid, @supplierid, @kindattn, @subject, @refer, @subtotal, @roff, @purorderamount, @tcprice, @tctax, @tcfreight, @tcdelivery, @tcpayterms, @tcremarks, @tcdestination, @year, @compid, 'False', 'False', 'False', @currency, @orderby);"
            cmANY.Parameters.Clear()
            ' The order number is stored untrimmed, exactly as TextEdit1 shows it, and the same
            ' text is used to match rows in the edit path's UPDATE and DELETE.
            cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
            ' The date is sent as a DateTime parameter holding only the date part, so no
            ' string-to-date conversion on the server is involved.
            cmANY.Parameters.AddWithValue("@orderdate", DateEdit1.DateTime.Date)
            cmANY.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
            cmANY.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmANY.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmANY.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmANY.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmANY.Parameters.AddWithValue("@ledgerid", LedgerID)
            cmANY.Parameters.AddWithValue("@supplierid", SupplierID)
            cmANY.Parameters.AddWithValue("@kindattn", Trim(TextEdit7.Text))
            cmANY.Parameters.AddWithValue("@subject", Trim(TextEdit8.Text))
            cmANY.Parameters.AddWithValue("@refer", Trim(TextEdit9.Text))
            ' The totals are read back from label and text box texts. CDec parses them with the
            ' current culture, so "1250.50" becomes 1250.5, while empty or non-numeric text raises
            ' an error and the whole save rolls back through ERR1.
            cmANY.Parameters.AddWithValue("@subtotal", CDec(Label2.Text))
            cmANY.Parameters.AddWithValue("@roff", CDec(TextEdit17.Text))
            cmANY.Parameters.AddWithValue("@purorderamount", CDec(Label1.Text))
            cmANY.Parameters.AddWithValue("@tcprice", Trim(TextEdit10.Text))
            cmANY.Parameters.AddWithValue("@tctax", Trim(TextEdit11.Text))
            cmANY.Parameters.AddWithValue("@tcfreight", Trim(TextEdit12.Text))
            cmANY.Parameters.AddWithValue("@tcdelivery", Trim(TextEdit13.Text))
            cmANY.Parameters.AddWithValue("@tcpayterms", Trim(TextEdit14.Text))
            cmANY.Parameters.AddWithValue("@tcremarks", Trim(TextEdit15.Text))
            cmANY.Parameters.AddWithValue("@tcdestination", Trim(TextEdit16.Text))
            cmANY.Parameters.AddWithValue("@year", CurAcYear)
            cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
            cmANY.Parameters.AddWithValue("@currency", ComboBoxEdit7.Text)
            cmANY.Parameters.AddWithValue("@orderby", Trim(TextEdit26.Text))


            ' ExecuteScalar returns the first column of the first row, which is the OUTPUT value.
            ' CInt turns it into the id that ties every detail and sub row of this new order to
            ' its header.
            insertedpurorderid = CInt(cmANY.ExecuteScalar())


            ' Writes one purorderdetail row per grid row, with n running from 0 to RowCount - 1.
            ' For three rows n is 0, 1 and 2; with zero rows the loop body never runs and the
            ' header is saved alone.
            For n = 0 To Me.DataGridView1.RowCount - 1

                With Me.DataGridView1

                    cmANY.CommandText = "INSERT INTO [dbo].[purorderdetail] ([purordid], [purorderno], [year], [compid], [supplierid], [ledgerid], [slno], [itemcode], [itemname], [qty], " _
                               & "[qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [description]) " _
                               & "VALUES(@purordid, @purorderno, @year, @compid, @supplierid, @ledgerid, @slno, @itemcode, @itemname, @qty, " _
                               & "@qtyunit, @free, @price, @priceunit, @dis, @amount, @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @purper, @dutytype, @vatper, @description);"
                    cmANY.Parameters.Clear()
                    cmANY.Parameters.AddWithValue("@purordid", insertedpurorderid)
                    cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
                    cmANY.Parameters.AddWithValue("@year", CurAcYear)
                    cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmANY.Parameters.AddWithValue("@supplierid", SupplierID)
                    cmANY.Parameters.AddWithValue("@ledgerid", LedgerID)
                    ' Detail lines are numbered from 1 in grid order, so the third grid row is
                    ' stored with slno 3.
                    cmANY.Parameters.AddWithValue("@slno", n + 1)
                    ' Trim takes the cell's Object value as a String. A cell whose Value is
                    ' Nothing gives an empty string.
                    cmANY.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", n).Value))
                    cmANY.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", n).Value))
                    ' CDec turns a Nothing cell into 0, but text that is not a number raises an
                    ' error. That error rolls back the header and any detail rows already
                    ' inserted.
                    cmANY.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", n).Value))
                    cmANY.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@free", CDec(.Item("freecol", n).Value))
                    cmANY.Parameters.AddWithValue("@price", CDec(.Item("pricecol", n).Value))
                    cmANY.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@dis", CDec(.Item("discol", n).Value))
                    cmANY.Parameters.AddWithValue("@amount", CDec(.Item("amountcol", n).Value))
                    ' itemid, decplace and unitnos are passed as raw cell values, so AddWithValue
                    ' infers their SQL types from whatever runtime type each cell holds.
                    cmANY.Parameters.AddWithValue("@itemid", .Item("itemidcol", n).Value)
                    cmANY.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", n).Value))
                    cmANY.Parameters.AddWithValue("@decplace", .Item("decplacecol", n).Value)
                    cmANY.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", n).Value)
                    cmANY.Parameters.AddWithValue("@purper", Trim(.Item("purpercol", n).Value))
                    cmANY.Parameters.AddWithValue("@dutytype", CStr(.Item("dutytypecol", n).Value))
                    cmANY.Parameters.AddWithValue("@vatper", CDec(.Item("vatpercol", n).Value))
                    cmANY.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", n).Value))

                    cmANY.ExecuteNonQuery()

                End With

            Next

            If Me.DataGridView2.RowCount > 0 Then

                For n = 0 To Me.DataGridView2.RowCount - 1

                    With Me.DataGridView2

                        ' Writes one purordersub row per row of DataGridView2 under the same order
                        ' id and number. The ledger id and tax percentage are passed as raw cell
                        ' values.
                        cmANY.CommandText = "INSERT INTO [dbo].[purordersub] ([purordid], [purorderno],[ledgerid], [addless], [ledgername], [amount], [taxtype], [taxper], [compid], [year], [slno]) " _
                              & "VALUES(@purordid, @purorderno, @ledgerid, @addless, @ledgername, @amount, @taxtype, @taxper, @compid, @year, @slno);"
                        cmANY.Parameters.Clear()
                        cmANY.Parameters.AddWithValue("@purordid", insertedpurorderid)
                        cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
                        cmANY.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", n).Value)
                        cmANY.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", n).Value))
                        cmANY.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", n).Value))
                        cmANY.Parameters.AddWithValue("@amount", CDec(.Item("amountcol1", n).Value))
                        cmANY.Parameters.AddWithValue("@taxtype", CStr(.Item("taxtypecol", n).Value))
                        cmANY.Parameters.AddWithValue("@taxper", .Item("taxpercol", n).Value)
                        cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmANY.Parameters.AddWithValue("@year", CurAcYear)
                        ' These rows are numbered from 0, so the first row is stored with slno 0
                        ' and the third with 2, unlike detail rows, which start at 1.
                        cmANY.Parameters.AddWithValue("@slno", n)


                        cmANY.ExecuteNonQuery()

                    End With

                Next

            End If


        Else

            ' Editing an existing order requires the RModify right. A refusal ends the transaction
            ' before the header or any line is touched.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                TRAN.Rollback()
                cn.Dispose()
                Exit Sub
            End If

            ' The header is matched on id, order number, company and year. It changes only if
            ' TextEdit1 still holds the stored number and the form's company and year match. The
            ' columns purorderno, year, compid and the three flags are not in the SET list and
            ' keep their stored values.
            cmANY.CommandText = "UPDATE purordermain SET orderby=@orderby, currency=@currency, orderdate=@orderdate, suppliername=@suppliername, street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=@ledgerid, supplierid=@supplierid, kindattn=@kindattn, subject=@subject, refer=@refer, subtotal=@subtotal, roff=@roff, purorderamount=@purorderamount, tcprice=@tcprice, tctax=@tctax, tcfreight=@tcfreight, tcdelivery=@tcdelivery, tcpayterms=@tcpayterms, tcremarks=@tcremarks, tcdestination=@tcdestination WHERE purordid=@purordid and purorderno=@purorderno and compid=@compid and year=@year"
            cmANY.Parameters.Clear()
            cmANY.Parameters.AddWithValue("@orderby", Trim(TextEdit26.Text))
            cmANY.Parameters.AddWithValue("@currency", ComboBoxEdit7.Text)
            cmANY.Parameters.AddWithValue("@orderdate", DateEdit1.DateTime.Date)
            cmANY.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
            cmANY.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmANY.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmANY.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmANY.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmANY.Parameters.AddWithValue("@ledgerid", LedgerID)
            cmANY.Parameters.AddWithValue("@supplierid", SupplierID)
            cmANY.Parameters.AddWithValue("@kindattn", Trim(TextEdit7.Text))
            cmANY.Parameters.AddWithValue("@subject", Trim(TextEdit8.Text))
            cmANY.Parameters.AddWithValue("@refer", Trim(TextEdit9.Text))
            cmANY.Parameters.AddWithValue("@subtotal", CDec(Label2.Text))
            cmANY.Parameters.AddWithValue("@roff", CDec(TextEdit17.Text))
            cmANY.Parameters.AddWithValue("@purorderamount", CDec(Label1.Text))
            cmANY.Parameters.AddWithValue("@tcprice", Trim(TextEdit10.Text))
            cmANY.Parameters.AddWithValue("@tctax", Trim(TextEdit11.Text))
            cmANY.Parameters.AddWithValue("@tcfreight", Trim(TextEdit12.Text))
            cmANY.Parameters.AddWithValue("@tcdelivery", Trim(TextEdit13.Text))
            cmANY.Parameters.AddWithValue("@tcpayterms", Trim(TextEdit14.Text))
            cmANY.Parameters.AddWithValue("@tcremarks", Trim(TextEdit15.Text))
            cmANY.Parameters.AddWithValue("@tcdestination", Trim(TextEdit16.Text))
            cmANY.Parameters.AddWithValue("@purordid", PurchaseOrderID)
            cmANY.Parameters.AddWithValue("@purorderno", Me.TextEdit1.Text)
            cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
            cmANY.Parameters.AddWithValue("@year", CurAcYear)

            ' ExecuteNonQuery returns the number of header rows the UPDATE matched, which is kept
            ' in rowaffected.
            rowaffected = cmANY.ExecuteNonQuery()

            ' Editing rebuilds the lines instead of updating them. Every detail row stored for
            ' this order, number, company and year is deleted, then the grid is inserted again.
            ' Because this runs inside TRAN, an error during the re-insert rolls the delete back
            ' and the old lines come back. The delete does not filter on the supplier.
            cmANY.CommandText = "DELETE from purorderdetail WHERE purordid=@purordid and purorderno=@purorderno and compid=@compid and year=@year"
            cmANY.Parameters.Clear()
            cmANY.Parameters.AddWithValue("@purordid", PurchaseOrderID)
            cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
            cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
            cmANY.Parameters.AddWithValue("@year", CurAcYear)
            cmANY.ExecuteNonQuery()

            ' The sub rows are cleared with the same four keys as the detail rows, so both child
            ' tables are rebuilt entirely from the grids below.
            cmANY.CommandText = "DELETE from purordersub WHERE purordid=@purordid and purorderno=@purorderno and compid=@compid and year=@year"
            cmANY.Parameters.Clear()
            cmANY.Parameters.AddWithValue("@purordid", PurchaseOrderID)
            cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
            cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
            cmANY.Parameters.AddWithValue("@year", CurAcYear)
            cmANY.ExecuteNonQuery()

            For n = 0 To Me.DataGridView1.RowCount - 1

                With Me.DataGridView1

                    cmANY.CommandText = "INSERT INTO [dbo].[purorderdetail] ([purordid], [purorderno], [year], [compid], [supplierid], [ledgerid], [slno], [itemcode], [itemname], [qty], " _
                            & "[qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [description]) " _
                            & "VALUES(@purordid, @purorderno, @year, @compid, @supplierid, @ledgerid, @slno, @itemcode, @itemname, @qty, " _
                            & "@qtyunit, @free, @price, @priceunit, @dis, @amount, @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @purper, @dutytype, @vatper, @description);"
                    cmANY.Parameters.Clear()
                    ' The existing id is used here because the edit path never runs the insert
                    ' that produces insertedpurorderid.
                    cmANY.Parameters.AddWithValue("@purordid", PurchaseOrderID)
                    cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
                    cmANY.Parameters.AddWithValue("@year", CurAcYear)
                    cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmANY.Parameters.AddWithValue("@supplierid", SupplierID)
                    cmANY.Parameters.AddWithValue("@ledgerid", LedgerID)
                    cmANY.Parameters.AddWithValue("@slno", n + 1)
                    cmANY.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", n).Value))
                    cmANY.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", n).Value))
                    cmANY.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", n).Value))
                    cmANY.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@free", CDec(.Item("freecol", n).Value))
                    cmANY.Parameters.AddWithValue("@price", CDec(.Item("pricecol", n).Value))
                    cmANY.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@dis", CDec(.Item("discol", n).Value))
                    cmANY.Parameters.AddWithValue("@amount", CDec(.Item("amountcol", n).Value))
                    cmANY.Parameters.AddWithValue("@itemid", .Item("itemidcol", n).Value)
                    cmANY.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", n).Value))
                    cmANY.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", n).Value))
                    cmANY.Parameters.AddWithValue("@decplace", .Item("decplacecol", n).Value)
                    cmANY.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", n).Value)
                    cmANY.Parameters.AddWithValue("@purper", Trim(.Item("purpercol", n).Value))
                    cmANY.Parameters.AddWithValue("@dutytype", CStr(.Item("dutytypecol", n).Value))
                    cmANY.Parameters.AddWithValue("@vatper", CDec(.Item("vatpercol", n).Value))
                    cmANY.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", n).Value))

                    cmANY.ExecuteNonQuery()


                End With

            Next

            ' The sub rows are rebuilt exactly as on the new-order path, again numbered from 0.
            If Me.DataGridView2.RowCount > 0 Then

                For n = 0 To Me.DataGridView2.RowCount - 1

                    With Me.DataGridView2

                        cmANY.CommandText = "INSERT INTO [dbo].[purordersub] ([purordid], [purorderno],[ledgerid], [addless], [ledgername], [amount], [taxtype], [taxper], [compid], [year], [slno]) " _
                              & "VALUES(@purordid, @purorderno, @ledgerid, @addless, @ledgername, @amount, @taxtype, @taxper, @compid, @year, @slno);"
                        cmANY.Parameters.Clear()
                        cmANY.Parameters.AddWithValue("@purordid", PurchaseOrderID)
                        cmANY.Parameters.AddWithValue("@purorderno", TextEdit1.Text)
                        cmANY.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", n).Value)
                        cmANY.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", n).Value))
                        cmANY.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", n).Value))
                        cmANY.Parameters.AddWithValue("@amount", CDec(.Item("amountcol1", n).Value))
                        cmANY.Parameters.AddWithValue("@taxtype", CStr(.Item("taxtypecol", n).Value))
                        cmANY.Parameters.AddWithValue("@taxper", .Item("taxpercol", n).Value)
                        cmANY.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmANY.Parameters.AddWithValue("@year", CurAcYear)
                        cmANY.Parameters.AddWithValue("@slno", n)

                        cmANY.ExecuteNonQuery()

                    End With

                Next

            End If

        End If

        ' Commit makes the header change, the deletes and all inserts permanent at once. The
        ' success message appears only after this succeeds.
        TRAN.Commit()
        MsgBox("Saved Successfully..!!")
        ' On Error is still active after the commit. Clearing TRAN means that an error raised by
        ' the following lines, including inside the PerformClick call, reaches ERR1 with TRAN as
        ' Nothing, so no rollback is tried on the committed transaction.
        TRAN = Nothing
        cmANY = Nothing
        cn.Close()
        cn.Dispose()
        ' ToolStripButton1's Click handler runs only after a successful commit, once the
        ' connection is already closed.
        ToolStripButton1.PerformClick()
        Exit Sub

' ERR1 is reached by any runtime error in the Sub. TRAN is Nothing when the error came before
' BeginTransaction or after the commit; otherwise the rollback undoes every statement this save
' ran. cn is Nothing only if reading the setting or building the connection failed.
ERR1:   If Not TRAN Is Nothing Then TRAN.Rollback()
        If Not cn Is Nothing Then cn.Dispose()
        ' Shows the error number and description and then leaves the Sub without retrying.
        ' ToolStripButton1 is not pressed on this path.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
