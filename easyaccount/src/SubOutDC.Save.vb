' Saves a sub-out delivery challan from the SubOutDC form when SimpleButton1 is clicked. It writes
' the header, item rows and optional party rows to the main database. When IsSingleStkSystem is
' set, it also writes stock movement rows to a separate stock database. Each of the two
' connections carries its own transaction, and every write goes through cmd or stkcmd, so all
' changes are committed together at the end or rolled back by the error handler. SubDCID picks the
' path: zero means a new challan is numbered and inserted, while any other value updates the
' existing header and deletes and re-inserts its child rows from the grids. When
' UseSalesDescFrPurchase is set, description flags in several other tables are kept in step with
' the descriptions used on the challan.
Imports easyaccount.CompSetModule
Imports easyaccount.GeneralSetting
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads every value straight from the form's controls and grids with no separate validation
    ''' pass, so whatever is on screen when the button is pressed is what gets stored.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error in the body jumps to ErrHandler, including a failed CInt, CDec or
        ' CDate on label or grid text. Because of this, no step needs its own check, and the
        ' handler undoes what has been written in both transactions.
        On Error GoTo ErrHandler
        ' The main connection string comes from application settings, while the stock connection
        ' below uses GeneralSetting.StockConStr, so the two can point to different databases.
        Dim conString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim stkcon As SqlConnection
        Dim stkcmd, cmd As SqlCommand
        Dim stktrans As SqlTransaction
        Dim trans As SqlTransaction
        Dim cmn As SqlConnection = New SqlConnection(conString)
        cmn.Open()
        ' cmd is bound to trans, and every main-database statement in both branches runs through
        ' this one command, so a rollback covers them all.
        cmd = New SqlCommand
        cmd.Connection = cmn
        trans = cmn.BeginTransaction
        cmd.Transaction = trans
        ' A second connection and transaction for the stock database; only itemtrans rows are
        ' written through stkcmd.
        stkcon = New SqlConnection(GeneralSetting.StockConStr)
        stkcon.Open()
        stkcmd = New SqlCommand
        stkcmd.Connection = stkcon
        stktrans = stkcon.BeginTransaction
        stkcmd.Transaction = stktrans

        ' A new challan gets its number from NextDCNo, shown in Label3. Label3.Text is then built
        ' into every dcrefno value below and converted with CInt into itemtrans billrefno. The
        ' number is assigned before the rights check, so Label3 shows it even when saving is
        ' refused.
        If SubDCID = 0 Then
            SubDCNumber = NextDCNo()
            Label3.Text = SubDCNumber
        End If


        ' Holds the key of the newly inserted header as returned by the OUTPUT clause; it links
        ' the item, party and stock rows written on the insert path.
        Dim sdcid As Integer
        If SubDCID = 0 Then

            ' The insert path requires the RSave right. Nothing has been written yet on refusal,
            ' so both transactions are rolled back and both connections disposed before leaving.
            If HaveRight(Me.Name, "RSave") = False Then
                Dim msg, style, title As Object
                msg = "You Have No Rights for this Command..!!"
                style = MsgBoxStyle.Information
                title = "NO RIGHTS..!!"
                MsgBox(msg, style, title)
                trans.Rollback()
                stktrans.Rollback()
                cmn.Dispose()
                stkcon.Dispose()
                Exit Sub
            End If
            'insert but ledgerid
            cmd.Parameters.Clear()
            ' Free-text fields go in as trimmed parameters, while ids, quantities, dates and
            ' Label3's number are built into the SQL text below.
            cmd.Parameters.AddWithValue("@contractorname", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            ' TextEdit7 supplies dcno, a separate value from the dcrefno taken from Label3.
            cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
            cmd.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
            cmd.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
            ' CurAcYear is also part of the key used by the update, delete and select statements
            ' on the edit path.
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@dctype", ComboBoxEdit6.Text)
            cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit22.Text))
            cmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit21.Text))
            cmd.Parameters.AddWithValue("@orderunit", ComboBoxEdit9.Text)
            cmd.Parameters.AddWithValue("@process", ComboBoxEdit10.Text)
            ' dcrefdate and dcdate are written as month/day/year literals, and isselected starts
            ' as 'False' and subbillid as '0'. isotherparty receives the checkbox's Boolean
            ' rendered as True or False. Label2, TextEdit17, LabelControl17, LabelControl28 and
            ' Label1 must hold convertible text, otherwise the conversion error sends control to
            ' ErrHandler.
            cmd.CommandText = "INSERT INTO [dbo].[SubOutDCMain] ([dcrefno], [dcrefdate], [ledgerid], [ContractorID], [Contractorname], [street], [area], [place], [pincode], [dcno], [dcdate], [transportname], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [dcby],  [compid], [year], [isselected], [dctype], [itemname], [itemcode], [itemid], [orderqty], [orderunit], [process], [orderno], [orderdate], [orderid], [isotherparty], [subbillid]) OUTPUT INSERTED.Subdcid VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & LedgerID & ", " & ContractorID & ", @contractorname, @street, @area, @place, @pincode, @dcno, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', @transportname, @vehicleno, @receiptno, @freight, @packingdetails, @remarks, @dcby, " & MyCompanyID & ", @year, 'False', @dctype, @itemname, @itemcode, " & CInt(Label2.Text) & ", " & CDec(TextEdit17.Text) & ", @orderunit, @process, " & CInt(LabelControl17.Text) & ", '" & Format(CDate(LabelControl28.Text), "MM/dd/yyyy") & "', " & CInt(Label1.Text) & ", '" & CheckEdit1.Checked & "', '0');"
            ' ExecuteScalar returns the single value produced by OUTPUT INSERTED.Subdcid, the new
            ' header's key.
            sdcid = cmd.ExecuteScalar ' insert inside datagrid insert on suboutdcsub
            Dim ms As Integer
            ' One SubOutDCSub row per grid row; with an empty grid the loop does not run and the
            ' header is saved with no item rows.
            For ms = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    ' Parameters are cleared for every row because the same command and parameter
                    ' names are reused; values left from the header or the previous row would
                    ' otherwise clash.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", ms).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", ms).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", ms).Value))
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", ms).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", ms).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", ms).Value))
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", ms).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", ms).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", ms).Value)
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", ms).Value)
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", ms).Value)
                    ' slno is the 1-based row position, so the first grid row gets 1. qty, godid
                    ' and lot are converted from grid cells and built into the text, so a blank or
                    ' non-numeric cell raises an error.
                    cmd.CommandText = "INSERT INTO [dbo].[SubOutDCSub] ([Subdcid], [dcrefno], [ContractorID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [description], [godid], [godname], [lot]) VALUES(" & sdcid & ", " & Label3.Text & ", " & ContractorID & ", " & LedgerID & ", @dcno, " & ms + 1 & ", @itemcode, @itemname, " & CDec(.Item("qtycol", ms).Value) & ", @qtyunit,  @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, " & MyCompanyID & ", @year, @description, " & CInt(.Item("godidcol", ms).Value) & ", @godname, " & CInt(.Item("lotnocol", ms).Value) & ");"
                    cmd.ExecuteNonQuery()
                    ' With UseSalesDescFrPurchase on, the row's description is marked as used in
                    ' each table it may have come from: purchase bill details, itemmastersub
                    ' matched on boxno, sales return details, subindcsub, and SubBillDetail rows
                    ' of a 'Direct Bill'. All five reuse this row's @itemid and @description
                    ' within the same transaction.
                    If UseSalesDescFrPurchase Then
                        cmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                        cmd.ExecuteNonQuery()
                    End If
                End With
            Next

            ' Party rows are written only when CheckEdit1 is ticked, the same flag stored as
            ' isotherparty on the header.
            If CheckEdit1.Checked = True Then
                Dim m As Integer
                With DGVParty
                    For m = 0 To .RowCount - 1
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@year", CurAcYear)
                        cmd.Parameters.AddWithValue("@partyname", CStr(.Item("partynamecol1", m).Value))
                        cmd.Parameters.AddWithValue("@process", CStr(.Item("processcol1", m).Value))
                        ' slno is 1-based here too; pcs must convert to Integer and qty to
                        ' Decimal.
                        cmd.CommandText = "INSERT INTO [dbo].[suboutdcparty] ([subdcid], [dcrefno], [compid], [year], [partyname], [partyid], [ledgerid], [process], [slno], [pcs], [qty]) VALUES (" & sdcid & ", " & Label3.Text & ", " & MyCompanyID & ", @year, @partyname, " & CInt(.Item("partyidcol1", m).Value) & ", " & CInt(.Item("ledgeridcol1", m).Value) & ", @process, " & m + 1 & ", " & CInt(.Item("pcscol1", m).Value) & ", " & CDec(.Item("qtycol1", m).Value) & ");"
                        cmd.ExecuteNonQuery()
                    Next
                End With
            End If
            ' Stock rows go through stkcmd into the stock database, tagged with transtype 'SubOut
            ' DC' and transid sdcid; the edit path relies on exactly that tag to delete them.
            If IsSingleStkSystem = True Then
                'insert here again and again inside datagrid itemtrans
                Dim j As Integer
                For j = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        stkcmd.Parameters.Clear()
                        stkcmd.Parameters.AddWithValue("@year", CurAcYear)
                        stkcmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", j).Value))
                        stkcmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", j).Value))
                        stkcmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", j).Value))
                        stkcmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", j).Value))
                        stkcmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", j).Value))
                        stkcmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", j).Value))
                        stkcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                        stkcmd.Parameters.AddWithValue("@billno", Label3.Text)
                        stkcmd.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                        stkcmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", j).Value)
                        stkcmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", j).Value)
                        ' Unlike SubOutDCSub, slno here is the zero-based index, so a three-row
                        ' grid gives stock rows 0, 1 and 2 while the sub rows get 1, 2 and 3.
                        ' isinput is 'False', free, price and amount are '0', and qtyunit also
                        ' fills priceunit. billno is Label3.Text as a string and billrefno the
                        ' same number as an Integer.
                        stkcmd.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES (@year, " & MyCompanyID & ", " & sdcid & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'SubOut DC', 'False', " & j & ", @itemname, @itemcode, " & CDec(.Item("qtycol", j).Value) & ", @qtyunit, '0', '0', @qtyunit, '0',  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(Label3.Text) & ");"
                        stkcmd.ExecuteNonQuery()
                    End With
                Next
            End If
            ' Receives DateEdit1's date after formatting with CSDateFormat and parsing back with
            ' CDate. It runs before commit, so an error raised here still rolls back every write.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        Else
            ' The edit path requires RModify instead; refusal unwinds the same way as on the
            ' insert path.
            If HaveRight(Me.Name, "RModify") = False Then
                Dim msg, style, title As Object
                msg = "You Have No Rights for this Command..!!"
                style = MsgBoxStyle.Information
                title = "NO RIGHTS..!!"
                MsgBox(msg, style, title)
                trans.Rollback()
                stktrans.Rollback()
                cmn.Dispose()
                stkcon.Dispose()
                Exit Sub
            End If
            'update inside but ledgerid
            cmd.Parameters.Clear()
            ' The header is updated in place, keyed by SubDCID together with dcrefno from Label3,
            ' compid and year. If those do not match a row, no header changes, and the child
            ' deletes below use the same key.
            cmd.Parameters.AddWithValue("@dctype", ComboBoxEdit6.Text)
            cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit22.Text))
            cmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit21.Text))
            cmd.Parameters.AddWithValue("@orderunit", ComboBoxEdit9.Text)
            cmd.Parameters.AddWithValue("@process", ComboBoxEdit10.Text)
            cmd.Parameters.AddWithValue("@contractorname", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
            cmd.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
            cmd.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' Every header column is overwritten, including ledgerid, ContractorID and the order
            ' fields. dcrefno is only part of the match and keeps its value.
            cmd.CommandText = "UPDATE SubOutDCMain SET isotherparty='" & CheckEdit1.Checked & "', dctype=@dctype, itemname=@itemname, itemcode=@itemcode, itemid=" & CInt(Label2.Text) & ", orderqty=" & CDec(TextEdit17.Text) & ", orderunit=@orderunit, process=@process, orderno=" & CInt(LabelControl17.Text) & ", orderdate='" & Format(CDate(LabelControl28.Text), "MM/dd/yyyy") & "', orderid=" & CInt(Label1.Text) & ", dcrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', ledgerid=" & LedgerID & ", ContractorID=" & ContractorID & ", Contractorname=@contractorname, street=@street, area=@area, place=@place, pincode=@pincode, dcno=@dcno, dcdate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, remarks=@remarks, dcby=@dcby WHERE Subdcid=" & SubDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year=@year"
            cmd.ExecuteNonQuery()

            ' Before the old item rows are deleted, their descriptions are read back so the flags
            ' set when they were saved can be reset to 'False'. The re-inserted rows then set them
            ' to 'True' again. A description kept on the challan ends as True, and one removed
            ' from it ends as False.
            If UseSalesDescFrPurchase Then
                Dim Connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")

                Dim rdr As SqlDataReader
                Dim Sqlcmd As SqlCommand

                ' The read uses a separate connection opened from the same setting, so the open
                ' reader does not occupy cmn while cmd runs the updates inside the loop.
                ' CloseConnection closes conn1 when the reader closes, and the Using block
                ' disposes it.
                Using conn1 As New SqlConnection(Connectionstring)
                    conn1.Open()

                    ' Uses the same key as the header update, so only this challan's saved detail
                    ' rows are read.
                    Sqlcmd = New SqlCommand("SELECT description, itemid FROM SubOutDCSub WHERE Subdcid=" & SubDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year=@year", conn1)
                    Sqlcmd.Parameters.AddWithValue("@year", CurAcYear)

                    rdr = Sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)

                    With rdr
                        If .HasRows = True Then
                            Do While .Read
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@description", .Item("description").ToString())
                                ' itemid comes from the reader and is built into the text, while
                                ' description stays a parameter. The five tables reset here are
                                ' the same five that are set to 'True' on save.
                                cmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & .Item("itemid") & " and description=@description and compid=" & MyCompanyID
                                cmd.ExecuteNonQuery()
                                cmd.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=" & .Item("itemid") & " and boxno=@description"
                                cmd.ExecuteNonQuery()
                                cmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & .Item("itemid") & " and description=@description and compid=" & MyCompanyID
                                cmd.ExecuteNonQuery()

                                cmd.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & .Item("itemid") & " and description=@description and compid=" & MyCompanyID
                                cmd.ExecuteNonQuery()

                                cmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & .Item("itemid") & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                                cmd.ExecuteNonQuery()
                            Loop
                        End If

                    End With
                End Using
            End If
            'delete here inside suboutdcparty
            cmd.Parameters.Clear()
            ' Party rows and item rows are deleted and then rebuilt from the grids, so rows
            ' removed on screen disappear and slno is renumbered from 1. Party rows are deleted
            ' even when CheckEdit1 is now unticked, and in that case none are inserted again.
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.CommandText = "DELETE from SubOutDCparty WHERE Subdcid=" & SubDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year=@year"
            cmd.ExecuteNonQuery()
            'delete here inside suboutdcsub
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.CommandText = "DELETE from SubOutDCSub WHERE Subdcid=" & SubDCID & " and dcrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year=@year"
            cmd.ExecuteNonQuery()
            If IsSingleStkSystem = True Then
                'delete from itemtrans
                stkcmd.Parameters.Clear()
                stkcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                stkcmd.Parameters.AddWithValue("@year", CurAcYear)
                ' Removes this challan's previous stock rows using the transtype and transid tag
                ' written on insert, also filtered by company name, company id and year.
                stkcmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='SubOut DC' and transid=" & SubDCID
                stkcmd.ExecuteNonQuery()
            End If
            Dim n As Integer
            ' The re-insert uses SubDCID as the key because no new header row was created;
            ' otherwise it matches the insert path, including the description flag updates.
            For n = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", n).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", n).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", n).Value))
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", n).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", n).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", n).Value))
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", n).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", n).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", n).Value)
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", n).Value)
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", n).Value)
                    cmd.CommandText = "INSERT INTO [dbo].[SubOutDCSub] ([Subdcid], [dcrefno], [ContractorID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [description], [godid], [godname], [lot]) VALUES(" & SubDCID & ", " & Label3.Text & ", " & ContractorID & ", " & LedgerID & ", @dcno, " & n + 1 & ", @itemcode, @itemname, " & CDec(.Item("qtycol", n).Value) & ", @qtyunit,  @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, " & MyCompanyID & ", @year, @description, " & CInt(.Item("godidcol", n).Value) & ", @godname, " & CInt(.Item("lotnocol", n).Value) & ");"
                    cmd.ExecuteNonQuery()

                    If UseSalesDescFrPurchase Then
                        cmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                        cmd.ExecuteNonQuery()
                    End If
                End With
            Next
            ' Party rows are rebuilt only when the box is ticked; the earlier delete has already
            ' cleared the old ones.
            If CheckEdit1.Checked = True Then
                Dim m As Integer
                With DGVParty
                    For m = 0 To .RowCount - 1
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@year", CurAcYear)
                        cmd.Parameters.AddWithValue("@partyname", CStr(.Item("partynamecol1", m).Value))
                        cmd.Parameters.AddWithValue("@process", CStr(.Item("processcol1", m).Value))
                        cmd.CommandText = "INSERT INTO [dbo].[suboutdcparty] ([subdcid], [dcrefno], [compid], [year], [partyname], [partyid], [ledgerid], [process], [slno], [pcs], [qty]) VALUES (" & SubDCID & ", " & Label3.Text & ", " & MyCompanyID & ", @year, @partyname, " & CInt(.Item("partyidcol1", m).Value) & ", " & CInt(.Item("ledgeridcol1", m).Value) & ", @process, " & m + 1 & ", " & CInt(.Item("pcscol1", m).Value) & ", " & CDec(.Item("qtycol1", m).Value) & ");"
                        cmd.ExecuteNonQuery()
                    Next
                End With
            End If
            ' Stock rows are rebuilt with transid SubDCID and the same zero-based slno as on
            ' insert.
            If IsSingleStkSystem = True Then
                'insert again and again inside itemtrans
                Dim j As Integer
                For j = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        stkcmd.Parameters.Clear()
                        stkcmd.Parameters.AddWithValue("@year", CurAcYear)
                        stkcmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", j).Value))
                        stkcmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", j).Value))
                        stkcmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", j).Value))
                        stkcmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", j).Value))
                        stkcmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", j).Value))
                        stkcmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", j).Value))
                        stkcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                        stkcmd.Parameters.AddWithValue("@billno", Label3.Text)
                        stkcmd.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                        stkcmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", j).Value)
                        stkcmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", j).Value)
                        stkcmd.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES (@year, " & MyCompanyID & ", " & SubDCID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'SubOut DC', 'False', " & j & ", @itemname, @itemcode, " & CDec(.Item("qtycol", j).Value) & ", @qtyunit, '0', '0', @qtyunit, '0',  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(Label3.Text) & ");"
                        stkcmd.ExecuteNonQuery()
                    End With
                Next
            End If
            ' Same call as at the end of the insert path, so both new and edited challans reach it
            ' before commit.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        End If


        ' Reached only when every statement succeeded; the main transaction commits first and then
        ' the stock one.
        trans.Commit()
        stktrans.Commit()
        MsgBox("Saved Successfully..!!")
        ' With trans and stktrans set to Nothing, an error raised after this point makes
        ' ErrHandler skip both rollbacks and only dispose the connections.
        trans = Nothing
        cmd = Nothing
        cmn.Close()
        cmn.Dispose()
        stktrans = Nothing
        stkcmd = Nothing
        stkcon.Close()
        stkcon.Dispose()

        ' Clicks ToolStripButton1 in code once both connections are closed, running that button's
        ' handler after a successful save.
        ToolStripButton1.PerformClick()
        Exit Sub
ErrHandler:
        ' A transaction's Connection is Nothing once it has been committed or rolled back, so
        ' these checks avoid a second rollback. The handler then disposes both connections and
        ' reports Err.Number and Err.Description without rethrowing.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        If stktrans IsNot Nothing AndAlso stktrans.Connection IsNot Nothing Then stktrans.Rollback()
        If cmn IsNot Nothing Then cmn.Dispose()
        If stkcon IsNot Nothing Then stkcon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


End Class
