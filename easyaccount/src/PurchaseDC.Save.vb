' Saves a purchase delivery challan (DC) from the form into a main database and, when the
' single-stock flag is set, into a separate stock database. Each database gets its own connection
' and its own transaction. A new DC first gets a reference number and a header row, whose
' generated purdcid links its detail rows and stock movements. An existing DC that no bill has
' used has its header updated and its detail and stock rows deleted and rewritten from the grid.
' Any runtime error jumps to the handler at the end, which rolls back every transaction still
' open.
Imports DevExpress.XtraEditors.Controls
Imports System.Configuration


Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The unstructured handler covers the whole routine, so an error in any step lands at the
        ' ooo label instead of reaching the caller.
        On Error GoTo ooo
        ' The main connection string is read from the application settings. The stock connection
        ' below uses StockConStr instead.
        Dim myConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim connection As New SqlClient.SqlConnection(myConStr)
        connection.Open()
        Dim command As New SqlClient.SqlCommand
        command.Connection = connection
        Dim transaction As SqlClient.SqlTransaction
        ' The main connection and the stock connection each get their own transaction. They are
        ' committed one after the other at the end, not as one unit.
        transaction = connection.BeginTransaction
        command.Transaction = transaction

        ' Movements for the itemtrans table go through this second connection, so they can be
        ' rolled back apart from the purchase DC tables.
        Dim StockConnection As New SqlClient.SqlConnection(StockConStr)
        StockConnection.Open()
        Dim Stockcommand As New SqlClient.SqlCommand
        Stockcommand.Connection = StockConnection
        Dim Stocktransaction As SqlClient.SqlTransaction
        Stocktransaction = StockConnection.BeginTransaction
        Stockcommand.Transaction = Stocktransaction

        ' Free-text header fields are sent as bound parameters. The ids, dates, company id and
        ' year are concatenated into the SQL text instead.
        command.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
        command.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
        command.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
        command.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
        command.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
        command.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
        command.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
        command.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
        command.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
        ' Appending an empty string turns a Nothing Text or Tag into an empty string, so the
        ' parameter always carries a string value.
        command.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text & "")
        command.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
        command.Parameters.AddWithValue("@remarks", Trim(TextEdit10.Text))
        command.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
        command.Parameters.AddWithValue("@dctype", ComboBoxEdit6.Text & "")
        command.Parameters.AddWithValue("@ponos", Trim(CheckedComboBoxEdit1.Text))
        command.Parameters.AddWithValue("@ponosid", "" & CheckedComboBoxEdit1.Tag)
        ' The per-item parameters are created empty here so that each grid row only has to
        ' reassign Value. The header insert sends them too but does not reference them.
        command.Parameters.AddWithValue("@itemcode", "")
        command.Parameters.AddWithValue("@itemname", "")
        command.Parameters.AddWithValue("@qtyunit", "")
        command.Parameters.AddWithValue("@mainunit", "")
        command.Parameters.AddWithValue("@innerunit", "")
        command.Parameters.AddWithValue("@unittype", "")
        command.Parameters.AddWithValue("@purper", "")
        command.Parameters.AddWithValue("@dutytype", "")
        command.Parameters.AddWithValue("@godname", "")
        command.Parameters.AddWithValue("@priceunit", "")
        command.Parameters.AddWithValue("@itemid", "")
        command.Parameters.AddWithValue("@unitnos", "")
        command.Parameters.AddWithValue("@decplace", "")

        ' The company name and the party (supplier) name are the same for every stock row, so they
        ' are set once. The stock delete in the modify path also filters on @compname.
        Stockcommand.Parameters.AddWithValue("@compname", MyCompanyName & "")
        Stockcommand.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
        Stockcommand.Parameters.AddWithValue("@itemname", "")
        Stockcommand.Parameters.AddWithValue("@itemcode", "")
        Stockcommand.Parameters.AddWithValue("@qtyunit", "")
        Stockcommand.Parameters.AddWithValue("@mainunit", "")
        Stockcommand.Parameters.AddWithValue("@innerunit", "")
        Stockcommand.Parameters.AddWithValue("@unittype", "")
        Stockcommand.Parameters.AddWithValue("@unitnos", "")
        Stockcommand.Parameters.AddWithValue("@decplace", "")

        ' A PurDCID of zero means a new DC. It takes its number from NextDCNo, and Label3 shows
        ' that number. Label3.Text is later concatenated unquoted as dcrefno and billrefno, and
        ' quoted as billno.
        If PurDCID = 0 Then
            PurDCNumber = NextDCNo()
            Label3.Text = PurDCNumber
        End If
        If PurDCID = 0 Then
            ' The number is assigned before this rights check. If the check fails, both
            ' transactions are rolled back and both connections are disposed before the early
            ' exit.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                transaction.Rollback()
                Stocktransaction.Rollback()
                connection.Dispose()
                StockConnection.Dispose()
                Exit Sub
            End If
            ' Dates are written month first with slashes. The DC starts as not used, not selected
            ' and with purbillid 0. The OUTPUT clause returns the new purdcid as the query's
            ' single value.
            command.CommandText = "INSERT INTO [dbo].[purdcmain] ([dcrefno], [dcrefdate], [ledgerid], [supplierid], [suppliername], [street], [area], [place], [pincode], [dcno], [dcdate], [transportname], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [dcby], [compid], [year], [IsDCUsed], [DCType], [PONOs], [ponosid], [isselected], [purbillid]) " & _
            "OUTPUT INSERTED.purdcid " & _
            "VALUES(" & Label3.Text & ", " & _
            "'" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & LedgerID & ", " & SupplierID & ", @suppliername, " & _
            "@street, @area, @place, @pincode, " & _
            "@dcno, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', @transportname, @vehicleno, " & _
            "@receiptno, @freight, @packingdetails, @remarks, @dcby, " & _
            "" & MyCompanyID & ", '" & CurAcYear & "', 'False', @dctype, @ponos, @ponosid, 'False', '0');"
            ' ExecuteScalar yields the purdcid generated by the header insert. It becomes purdcid
            ' for each detail row and transid for each stock row.
            Dim ordno As Integer = command.ExecuteScalar
            ' Each grid row becomes one purdcsub row with slno i+1. With three rows, slno takes
            ' the values 1, 2 and 3.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    command.Parameters("@itemcode").Value = Trim(.Item("itemcodecol", i).Value)
                    command.Parameters("@itemname").Value = Trim(.Item("itemnamecol", i).Value)
                    command.Parameters("@qtyunit").Value = Trim(.Item("qtyunitcol", i).Value)
                    command.Parameters("@mainunit").Value = Trim(.Item("mainunitcol", i).Value)
                    command.Parameters("@innerunit").Value = Trim(.Item("innerunitcol", i).Value)
                    command.Parameters("@unittype").Value = Trim(.Item("unittypecol", i).Value)
                    command.Parameters("@purper").Value = Trim(.Item("purpercol", i).Value)
                    command.Parameters("@dutytype").Value = "" & .Item("dutytypecol", i).Value
                    command.Parameters("@godname").Value = CStr(.Item("godnamecol", i).Value) & ""
                    command.Parameters("@priceunit").Value = CStr(.Item("priceunitcol", i).Value) & ""
                    ' The raw cell value is kept without trimming, because @itemid also selects
                    ' the itemmaster row in the optional price update.
                    command.Parameters("@itemid").Value = .Item("itemidcol", i).Value
                    command.Parameters("@unitnos").Value = .Item("unitnoscol", i).Value
                    command.Parameters("@decplace").Value = .Item("decplacecol", i).Value
                    ' Quantity, free quantity, VAT percent and price go through CDec, and the
                    ' order and godown ids through CInt. A cell that cannot convert raises an
                    ' error, and the handler then rolls back both transactions.
                    command.CommandText = "INSERT INTO [dbo].[purdcsub] ([purdcid], [dcrefno], [supplierid], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [purper], [dutytype], [vatper], [compid], [year], [purordid], [godid], [godname], [price], [priceunit]) " & _
                    "VALUES(" & ordno & ", " & _
                    "" & Label3.Text & ", " & SupplierID & ", " & LedgerID & ", @dcno, " & (i + 1) & ", " & _
                    "@itemcode, " & _
                    "@itemname, " & _
                    "" & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & _
                    " @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, " & _
                    "@purper, @dutytype, " & CDec(.Item("vatpercol", i).Value) & ", " & _
                    "" & MyCompanyID & ", '" & CurAcYear & "', " & CInt(.Item("purordidcol", i).Value) & ", " & CInt(.Item("godidcol", i).Value) & ", @godname, " & CDec(.Item("pricecol", i).Value) & ", @priceunit);"
                    command.ExecuteNonQuery()
                    ' When UpdatePrice is set, each row overwrites the item's purchaserate. If two
                    ' rows share an itemid with prices 10 then 12, the master keeps 12.
                    If UpdatePrice = True Then
                        command.CommandText = "UPDATE itemmaster set purchaserate=" & CDec(.Item("pricecol", i).Value) & " WHERE itemid=@itemid and compid=" & MyCompanyID
                        command.ExecuteNonQuery()
                    End If
                End With
            Next
            ' The stock movements repeat the grid rows, tied to the DC by transid and the
            ' 'Purchase DC' transtype. Their slno starts at 0 (r), so three rows get 0, 1 and 2.
            If IsSingleStkSystem = True Then
                For r As Integer = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        Stockcommand.Parameters("@itemname").Value = Trim(.Item("itemnamecol", r).Value)
                        Stockcommand.Parameters("@itemcode").Value = Trim(.Item("itemcodecol", r).Value)
                        Stockcommand.Parameters("@qtyunit").Value = Trim(.Item("qtyunitcol", r).Value)
                        Stockcommand.Parameters("@mainunit").Value = Trim(.Item("mainunitcol", r).Value)
                        Stockcommand.Parameters("@innerunit").Value = Trim(.Item("innerunitcol", r).Value)
                        Stockcommand.Parameters("@unittype").Value = Trim(.Item("unittypecol", r).Value)
                        Stockcommand.Parameters("@unitnos").Value = .Item("unitnoscol", r).Value
                        Stockcommand.Parameters("@decplace").Value = .Item("decplacecol", r).Value
                        ' Each movement is marked as input. Price and amount are fixed at '0', and
                        ' the quantity unit is reused as priceunit. The DC number goes into billno
                        ' as quoted text and into billrefno unquoted.
                        Stockcommand.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) " & _
                        "VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & ordno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & _
                        "'Purchase DC', 'True', " & r & ", @itemname, @itemcode, " & CDec(.Item("qtycol", r).Value) & ", @qtyunit, " & CDec(.Item("freecol", r).Value) & ", " & _
                        "'0', @qtyunit, '0',  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, '" & Label3.Text & "', " & _
                        "@partyname, " & Label3.Text & ");"
                        Stockcommand.ExecuteNonQuery()
                    End With
                Next
            End If
            ' This runs before the commits below, the success message after them. A failed commit
            ' still reaches the rollback handler.
            CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))
        Else
            ' Modifying needs the RModify right. A refusal mirrors the new-DC path: roll back both
            ' transactions, dispose both connections, exit.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                transaction.Rollback()
                Stocktransaction.Rollback()
                connection.Dispose()
                StockConnection.Dispose()
                Exit Sub
            End If

            ' Once a DC is used in a purchase bill, nothing is changed. Control still falls
            ' through to the commits of the two empty transactions below.
            If DCUsed = False Then
                ' The header row is matched on purdcid, DC number, company and year together. A
                ' mismatch in any of them leaves the header untouched while the steps below still
                ' run.
                command.CommandText = "UPDATE purdcmain SET dcrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', ledgerid=" & LedgerID & ", supplierid=" & SupplierID & ", suppliername=@suppliername, " & _
                "street=@street, area=@area, place=@place, pincode=@pincode, dcno=@dcno, dcdate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & _
                "dctype=@dctype, ponos=@ponos, ponosid=@ponosid, " & _
                "transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, " & _
                "freight=@freight, packingdetails=@packingdetails, remarks=@remarks, " & _
                "dcby=@dcby WHERE purdcid=" & PurDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                Dim cnt As Integer = command.ExecuteNonQuery
                ' Details are replaced as a whole rather than matched row by row. The current grid
                ' order therefore sets the new slno values.
                command.CommandText = "DELETE from purdcsub WHERE purdcid=" & PurDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                command.ExecuteNonQuery()
                If IsSingleStkSystem = True Then
                    ' This filter must match what the insert wrote: transid equal to the DC's
                    ' purdcid, transtype 'Purchase DC', plus company name, company id and year.
                    Stockcommand.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year='" & CurAcYear & "' and transtype='Purchase DC' and transid=" & PurDCID
                    Stockcommand.ExecuteNonQuery()
                End If

                command.CommandText = "UPDATE purdcmain SET dcrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', ledgerid=" & LedgerID & ", supplierid=" & SupplierID & ", suppliername=@suppliername, " & _
                "street=@street, area=@area, place=@place, pincode=@pincode, dcno=@dcno, dcdate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & _
                "dctype=@dctype, ponos=@ponos, " & _
                "transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, " & _
                "freight=@freight, packingdetails=@packingdetails, remarks=@remarks, " & _
                "dcby=@dcby WHERE purdcid=" & PurDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                command.ExecuteNonQuery()

                ' This re-insert matches the new-DC loop, except that purdcid is the existing
                ' PurDCID rather than a freshly generated id.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        command.Parameters("@itemcode").Value = Trim(.Item("itemcodecol", i).Value)
                        command.Parameters("@itemname").Value = Trim(.Item("itemnamecol", i).Value)
                        command.Parameters("@qtyunit").Value = Trim(.Item("qtyunitcol", i).Value)
                        command.Parameters("@mainunit").Value = Trim(.Item("mainunitcol", i).Value)
                        command.Parameters("@innerunit").Value = Trim(.Item("innerunitcol", i).Value)
                        command.Parameters("@unittype").Value = Trim(.Item("unittypecol", i).Value)
                        command.Parameters("@purper").Value = Trim(.Item("purpercol", i).Value)
                        command.Parameters("@dutytype").Value = "" & .Item("dutytypecol", i).Value
                        command.Parameters("@godname").Value = CStr(.Item("godnamecol", i).Value) & ""
                        command.Parameters("@priceunit").Value = CStr(.Item("priceunitcol", i).Value) & ""
                        command.Parameters("@itemid").Value = .Item("itemidcol", i).Value
                        command.Parameters("@unitnos").Value = .Item("unitnoscol", i).Value
                        command.Parameters("@decplace").Value = .Item("decplacecol", i).Value
                        command.CommandText = "INSERT INTO [dbo].[purdcsub] ([purdcid], [dcrefno], [supplierid], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [purper], [dutytype], [vatper], [compid], [year], [purordid], [godid], [godname], [price], [priceunit]) " & _
                        "VALUES(" & PurDCID & ", " & _
                        "" & Label3.Text & ", " & SupplierID & ", " & LedgerID & ", @dcno, " & (i + 1) & ", " & _
                        "@itemcode, " & _
                        "@itemname, " & _
                        "" & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & _
                        " @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, " & _
                        "@purper, @dutytype, " & CDec(.Item("vatpercol", i).Value) & ", " & _
                        "" & MyCompanyID & ", '" & CurAcYear & "', " & CInt(.Item("purordidcol", i).Value) & ", " & CInt(.Item("godidcol", i).Value) & ", @godname, " & CDec(.Item("pricecol", i).Value) & ", @priceunit);"
                        command.ExecuteNonQuery()
                        If UpdatePrice = True Then
                            command.CommandText = "UPDATE itemmaster set purchaserate=" & CDec(.Item("pricecol", i).Value) & " WHERE itemid=@itemid and compid=" & MyCompanyID
                            command.ExecuteNonQuery()
                        End If
                    End With
                Next

                ' The stock movements are rewritten with transid PurDCID, the same value the
                ' delete above used to find the old ones.
                If IsSingleStkSystem = True Then
                    For r As Integer = 0 To DataGridView1.RowCount - 1
                        With DataGridView1
                            Stockcommand.Parameters("@itemname").Value = Trim(.Item("itemnamecol", r).Value)
                            Stockcommand.Parameters("@itemcode").Value = Trim(.Item("itemcodecol", r).Value)
                            Stockcommand.Parameters("@qtyunit").Value = Trim(.Item("qtyunitcol", r).Value)
                            Stockcommand.Parameters("@mainunit").Value = Trim(.Item("mainunitcol", r).Value)
                            Stockcommand.Parameters("@innerunit").Value = Trim(.Item("innerunitcol", r).Value)
                            Stockcommand.Parameters("@unittype").Value = Trim(.Item("unittypecol", r).Value)
                            Stockcommand.Parameters("@unitnos").Value = .Item("unitnoscol", r).Value
                            Stockcommand.Parameters("@decplace").Value = .Item("decplacecol", r).Value
                            Stockcommand.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) " & _
                            "VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & PurDCID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & _
                            "'Purchase DC', 'True', " & r & ", @itemname, @itemcode, " & CDec(.Item("qtycol", r).Value) & ", @qtyunit, " & CDec(.Item("freecol", r).Value) & ", " & _
                            "'0', @qtyunit, '0',  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, '" & Label3.Text & "', " & _
                            "@partyname, " & Label3.Text & ");"
                            Stockcommand.ExecuteNonQuery()
                        End With
                    Next
                End If
                ' The last-date update runs inside the same try region, before the commits. In
                ' this path it is skipped for a DC that is already used.
                CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))

            Else
                ' Only this message is shown. The success message below is suppressed for this
                ' case.
                MsgBox("This PURCHASE DC Already Used in Purchase Bill..! Not able to MODIFY/DELETE..!!", MsgBoxStyle.Information, "DC USED..!!")
            End If
        End If
        ' The main transaction commits first. Setting it to Nothing stops the handler from rolling
        ' it back if the stock commit then fails.
        transaction.Commit()
        transaction = Nothing
        ' If this commit fails, the main data stays committed while the handler rolls back the
        ' stock transaction.
        Stocktransaction.Commit()
        ' The condition is true for a new DC or an unused existing one. This is exactly when data
        ' was written.
        If PurDCID = 0 Or DCUsed = False Then MsgBox("Saved Successfully..!!")
        command = Nothing
        connection.Close()
        connection.Dispose()
        Stocktransaction = Nothing
        Stockcommand = Nothing
        StockConnection.Close()
        StockConnection.Dispose()
        ' The ToolStripButton1 click action is triggered only after a successful save, once both
        ' connections are released.
        ToolStripButton1.PerformClick()
        ' Exit Sub keeps the success path from running into the error handler below.
        Exit Sub
ooo:
        ' Each rollback is guarded because the error may come before a transaction exists, or
        ' after the main one was committed and cleared.
        If transaction IsNot Nothing Then transaction.Rollback()
        If Stocktransaction IsNot Nothing Then Stocktransaction.Rollback()
        ' The error number and description are shown to the user. The error is not raised further.
        MsgBox(Err.Number & " - " & Err.Description)
        ' Both connections are disposed whether or not they ever opened, which also closes any
        ' that are still open.
        If connection IsNot Nothing Then connection.Dispose()
        If StockConnection IsNot Nothing Then StockConnection.Dispose()
    End Sub

End Class
