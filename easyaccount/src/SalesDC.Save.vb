' Saves the sales delivery challan shown on the form. It writes the header and grid lines to the
' main database and, when IsSingleStkSystem is set, matching stock movements to the database
' behind StockConStr. SimpleButton1_Click opens one connection and one transaction per database,
' then takes the insert path when SalesDCID is 0 and the modify path otherwise; DataReload sets
' SalesDCID, SalesDCNumber and DCUsed when an existing challan is loaded. Each path checks a right
' through GeneralSetting.HaveRight before writing anything. Statements are built as text from the
' form's controls, with single quotes doubled in text values, and a runtime error jumps to ErrGrp,
' which rolls back both transactions.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Configuration
Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes are grouped under trans on the main connection and trans1 on the stock connection.
    ''' Both are committed only after the whole insert or modify path finishes, so an error anywhere
    ''' before the commits leaves neither database with part of a challan.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Unstructured error handling covers the whole method. An error on any later statement,
        ' including CDec or CInt on a grid cell that cannot convert, jumps to ErrGrp instead of
        ' surfacing as an exception.
        On Error GoTo ErrGrp

        Dim MCode As String
        'Connection String from Settings
        MCode = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Vconn As New SqlConnection(MCode)
        Vconn.Open()
        Dim Vcmd As New SqlCommand
        Vcmd.Connection = Vconn

        Dim trans As SqlTransaction
        ' The transaction is assigned to Vcmd before any command runs. SqlClient refuses to run a
        ' command on a connection with a pending local transaction unless the command's
        ' Transaction property is set to it.
        trans = Vconn.BeginTransaction()
        Vcmd.Transaction = trans

        ' The stock connection gets its own transaction even when IsSingleStkSystem is False. In
        ' that case nothing is written through vcmd1 and its commit has nothing to apply.
        Dim vcon As New SqlConnection(StockConStr)
        vcon.Open()
        Dim vcmd1 As New SqlCommand
        vcmd1.Connection = vcon

        Dim trans1 As SqlTransaction
        trans1 = vcon.BeginTransaction()
        vcmd1.Transaction = trans1

        ' PO numbers are taken from whichever control matches the challan type, the same pairing
        ' DataReload uses when it shows them. Any other type text saves an empty string.
        Dim PONosStr As String = ""
        If ComboBoxEdit6.Text = "Direct DC" Then
            PONosStr = Me.TextEdit1.Text
        ElseIf ComboBoxEdit6.Text = "PO DC" Then
            PONosStr = Me.CheckedComboBoxEdit1.Text
        End If

        ' Stays 0 on the modify path. After the commits it decides whether SalesDCID is replaced
        ' before ToolStripButton5 is clicked.
        Dim NewSalesDCID As Integer = 0

        ' A zero SalesDCID means no saved challan is loaded. The next reference number is drawn
        ' and written into TextEdit15, because the header, line and stock inserts read dcrefno
        ' from TextEdit15.Text rather than from SalesDCNumber.
        If SalesDCID = 0 Then
            SalesDCNumber = NextDCNo()
            Me.TextEdit15.Text = SalesDCNumber
        End If

        If SalesDCID = 0 Then
            ' A refused right rolls back both transactions, which hold no writes yet, and disposes
            ' both connections before leaving, so nothing reaches either database.
            If Not GeneralSetting.HaveRight(Me.Name, "RSave") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                trans1.Rollback()
                Vconn.Dispose()
                vcon.Dispose()
                Exit Sub
            End If
            '********************SAVE CODE**************************
            Vcmd.CommandText = "INSERT INTO [dbo].[Salesdcmain] " & _
            "([dcrefno], [dcrefdate], [ledgerid], [CustomerID], [Customername], [street], [area], [place], [pincode], [dcno], [dcdate], [transportname], " & _
            "[vehicleno], [receiptno], [freight], [packingdetails], [remarks], [dcby], [compid], [year], [IsDCUsed], [DCType], [PONOs], [PONosID], " & _
            "[isselected], [SalesBillID]) OUTPUT INSERTED.Salesdcid " & _
            "VALUES(" & _
            Me.TextEdit15.Text & ", '" & _
            Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', " & _
            Me.LedgerID & ", " & _
            Me.CustomerID & ", '" & _
            Replace(Trim(TextEdit2.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit3.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit4.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit5.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit6.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit7.Text), "'", "''") & "', '" & _
            Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & "', '" & _
            Replace(Trim(TextEdit8.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit9.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit24.Text), "'", "''") & "', '" & _
            Replace(Me.ComboBoxEdit5.Text, "'", "''") & "', '" & _
            Replace(Trim(TextEdit25.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit10.Text), "'", "''") & "', '" & _
            Replace(Trim(TextEdit11.Text), "'", "''") & "', " & _
            GeneralSetting.MyCompanyID & ", '" & _
            CurAcYear & "', 'False', '" & _
            Replace(Me.ComboBoxEdit6.Text, "'", "''") & "', '" & _
            Replace(PONosStr, "'", "''") & "', '" & _
            Me.CheckedComboBoxEdit1.Tag & "', 'False', '0');"
            ' OUTPUT INSERTED.Salesdcid makes the insert return the new identity as a one-row
            ' result, which ExecuteScalar reads. Each line row and stock row below is keyed by
            ' this value. Dates go in as MM/dd/yyyy text, IsDCUsed and isselected start as
            ' 'False', SalesBillID as '0', and PONosID takes CheckedComboBoxEdit1.Tag.
            NewSalesDCID = Vcmd.ExecuteScalar
            Dim i As Integer
            ' One Salesdcsub row is inserted per grid row, in grid order. slno is i + 1, so the
            ' first grid row is stored as 1 and the third as 3; DataReload orders by slno when it
            ' reloads them. Numeric cells go through CDec or CInt, so a cell that cannot convert
            ' raises an error and the whole save rolls back.
            For i = 0 To Me.DataGridView1.RowCount - 1
                With Me.DataGridView1


                    Vcmd.CommandText = "INSERT INTO [dbo].[Salesdcsub] " & _
                    "([Salesdcid], [dcrefno], [CustomerID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [Salesper], " & _
                    "[dutytype], [vatper], [compid], [year], [description], [salesordid], [godname], [godid], [price], [priceunit], [dis], [amount]) VALUES(" & _
                    NewSalesDCID & ", " & _
                    Me.TextEdit15.Text & ", " & _
                    Me.CustomerID & ", " & _
                    Me.LedgerID & ", '" & _
                    Replace(Trim(Me.TextEdit7.Text), "'", "''") & "', " & _
                    i + 1 & ", '" & _
                    Replace(Trim(.Item("itemcodecol", i).Value), "'", "''") & "', '" & _
                    Replace(Trim(.Item("itemnamecol", i).Value), "'", "''") & "', " & _
                    CDec(.Item("qtycol", i).Value) & ", '" & _
                    Replace(Trim(.Item("qtyunitcol", i).Value), "'", "''") & "', " & _
                    CDec(.Item("freecol", i).Value) & ",  " & _
                    .Item("itemidcol", i).Value & ", '" & _
                    Replace(Trim(.Item("mainunitcol", i).Value), "'", "''") & "', '" & _
                    Replace(Trim(.Item("innerunitcol", i).Value), "'", "''") & "', '" & _
                    Replace(Trim(.Item("unittypecol", i).Value), "'", "''") & "', " & _
                    .Item("unitnoscol", i).Value & ", " & _
                    .Item("decplacecol", i).Value & ", '" & _
                    Replace(Trim(.Item("Salespercol", i).Value), "'", "''") & "', '" & _
                    Replace(.Item("dutytypecol", i).Value & "", "'", "''") & "', " & _
                    CDec(.Item("vatpercol", i).Value) & ", " & _
                    GeneralSetting.MyCompanyID & ", '" & _
                    CurAcYear & "', '" & _
                    Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "', " & _
                    CInt(.Item("salesordidcol", i).Value) & ", '" & _
                    Replace(.Item("godnamecol", i).Value & "", "'", "''") & "', " & _
                    .Item("godidcol", i).Value & ", " & _
                    CDec(.Item("pricecol", i).Value) & ", '" & _
                    Replace(CStr(.Item("priceunitcol", i).Value), "'", "''") & "', " & _
                    CDec(.Item("discol", i).Value) & ", " & _
                    CDec(.Item("amountcol", i).Value) & ");"
                    Vcmd.ExecuteNonQuery()


                    'CHANGE PRICE 
                    If UpdatePrice = True Then
                        ' With UpdatePrice set, the price on this line becomes the item's
                        ' salesrate in itemmaster for the current company. The update runs in the
                        ' same transaction as the line insert, so it is undone together with it.
                        Vcmd.CommandText = "UPDATE itemmaster set salesrate=" & _
                        CDec(.Item("pricecol", i).Value) & " WHERE itemid=" & _
                        .Item("itemidcol", i).Value & " and compid=" & _
                        GeneralSetting.MyCompanyID
                        Vcmd.ExecuteNonQuery()
                    End If
                    'Change Colors & IsSent
                    If UseSalesDescFrPurchase = True Then
                        ' With UseSalesDescFrPurchase set, the line's description is marked as
                        ' taken for the same itemid and company in purbilldetail, in itemmastersub
                        ' (matched on boxno instead of description), in salesreturndetail and in
                        ' subindcsub.
                        Vcmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                        .Item("itemidcol", i).Value & " and description='" & _
                        Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "'"
                        Vcmd.ExecuteNonQuery()
                        Vcmd.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                        .Item("itemidcol", i).Value & " and boxno='" & _
                        Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "'"
                        Vcmd.ExecuteNonQuery()
                        Vcmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                        .Item("itemidcol", i).Value & " and description='" & _
                        Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "'"
                        Vcmd.ExecuteNonQuery()
                        Vcmd.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=" & _
                        .Item("itemidcol", i).Value & " and description='" & _
                        Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "' and compid=" & GeneralSetting.MyCompanyID
                        Vcmd.ExecuteNonQuery()
                        'SUB SALES
                        Vcmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & _
                        .Item("itemidcol", i).Value & " AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = '" & Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "') AND (SubBillMain.BillType = 'Direct Bill')"
                        ' SubBillDetail rows are flagged only when the SubBillMain they join to on
                        ' SubBillID has BillType 'Direct Bill'.
                        Vcmd.ExecuteNonQuery()
                    End If
                End With
            Next
            ' Stock movements go through vcmd1 and the stock transaction. Each row gets transtype
            ' 'Sales DC', isinput 'False', price and amount '0', and priceunit equal to the
            ' quantity unit. transid is the new challan id, which is what the modify path's delete
            ' matches on.
            If IsSingleStkSystem = True Then
                For i = 0 To Me.DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        ' slno here is i and counts from zero, unlike the i + 1 in Salesdcsub: the
                        ' first grid row is 0 in itemtrans and 1 in Salesdcsub. billno takes
                        ' TextEdit15 as text, and billrefno takes the same number through CInt.
                        vcmd1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & _
                        CurAcYear & "', " & _
                        GeneralSetting.MyCompanyID & ", " & _
                        NewSalesDCID & ", '" & _
                        Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Sales DC', 'False', " & _
                        i & ", '" & _
                        Replace(Trim(.Item("itemnamecol", i).Value), "'", "''") & "', '" & _
                        Replace(Trim(.Item("itemcodecol", i).Value), "'", "''") & "', " & _
                        CDec(.Item("qtycol", i).Value) & ", '" & _
                        Replace(Trim(.Item("qtyunitcol", i).Value), "'", "''") & "', " & _
                        CDec(.Item("freecol", i).Value) & ", '" & _
                        "0', '" & _
                            Replace(Trim(.Item("qtyunitcol", i).Value), "'", "''") & "', '" & _
                        "0',  '" & _
                        Replace(Trim(.Item("mainunitcol", i).Value), "'", "''") & "', '" & _
                        Replace(Trim(.Item("innerunitcol", i).Value), "'", "''") & "', '" & _
                        Replace(Trim(.Item("unittypecol", i).Value), "'", "''") & "', " & _
                        .Item("decplacecol", i).Value & ", " & _
                        .Item("unitnoscol", i).Value & ", '" & _
                        Replace(GeneralSetting.MyCompanyName, "'", "''") & "', '" & _
                        Me.TextEdit15.Text & "', '" & _
                        Replace(Trim(TextEdit2.Text), "'", "''") & "', " & _
                        CInt(TextEdit15.Text) & ");"
                        vcmd1.ExecuteNonQuery()
                    End With


                Next
            End If
            ' Called once per save, after all rows, with the challan date in CSDateFormat. If it
            ' raises an error, ErrGrp still rolls back both transactions because neither is
            ' committed yet.
            CurBalance.LastDate(Format(Me.DateEdit1.DateTime, CSDateFormat))


        Else
            '********************MODIFY CODE**************************
            If Not GeneralSetting.HaveRight(Me.Name, "RModify") Then
                ' The refusal is handled as on the insert path: both transactions are rolled back
                ' and both connections disposed before leaving.
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                trans1.Rollback()
                Vconn.Dispose()
                vcon.Dispose()
                Exit Sub
            End If
            ' DCUsed comes from isdcused when DataReload loaded the challan. A used challan is
            ' left as it is: no statement runs, but the two transactions are still committed below
            ' and the print prompt still appears.
            If DCUsed = False Then
                ' The header is matched by id, by TextEdit15's reference number, and by company
                ' and year. DataReload disables TextEdit15 after a load, so the number here is the
                ' one that was loaded. dcrefno itself is not in the SET list.
                Vcmd.CommandText = "UPDATE Salesdcmain SET dcrefdate='" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & _
                "', ledgerid=" & Me.LedgerID & ", CustomerID=" & Me.CustomerID & _
                ", Customername='" & Replace(Trim(Me.TextEdit2.Text), "'", "''") & _
                "', street='" & Replace(Trim(Me.TextEdit3.Text), "'", "''") & _
                "', area='" & Replace(Trim(Me.TextEdit4.Text), "'", "''") & _
                "', place='" & Replace(Trim(Me.TextEdit5.Text), "'", "''") & _
                "', pincode='" & Replace(Trim(Me.TextEdit6.Text), "'", "''") & _
                "', dcno='" & Replace(Trim(Me.TextEdit7.Text), "'", "''") & _
                "', dcdate='" & Format(Me.DateEdit2.DateTime, "MM/dd/yyyy") & _
                "', dctype='" & Replace(Me.ComboBoxEdit6.Text, "'", "''") & _
                "', ponos='" & Replace(PONosStr, "'", "''") & _
                "', ponosid='" & Me.CheckedComboBoxEdit1.Tag & _
                "', transportname='" & Replace(Trim(Me.TextEdit8.Text), "'", "''") & _
                "', vehicleno='" & Replace(Trim(Me.TextEdit9.Text), "'", "''") & _
                "', receiptno='" & Replace(Trim(Me.TextEdit24.Text), "'", "''") & _
                "', freight='" & Replace(Me.ComboBoxEdit5.Text, "'", "''") & _
                "', packingdetails='" & Replace(Trim(Me.TextEdit25.Text), "'", "''") & _
                "', remarks='" & Replace(Trim(Me.TextEdit10.Text), "'", "''") & _
                "', dcby='" & Replace(Trim(Me.TextEdit11.Text), "'", "''") & _
                "' WHERE Salesdcid=" & SalesDCID & " and dcrefno=" & Me.TextEdit15.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                Dim j As Integer
                j = Vcmd.ExecuteNonQuery

                ' Flags set by the old lines are cleared first. The old Salesdcsub rows are read
                ' before the delete below removes them, and the new lines then set the flags
                ' again. A description kept on the challan therefore ends True, and one dropped
                ' from it ends False.
                If UseSalesDescFrPurchase = True Then
                    'Get Names into DR
                    Dim MCode1 As String
                    MCode1 = ConfigurationManager.AppSettings("MyConnectionString")
                    ' A separate connection with no transaction reads the stored lines, while the
                    ' resets run through Vcmd inside trans. CloseConnection ties Vconn1 to DR's
                    ' lifetime, and Vconn1 is disposed once the loop ends.
                    Dim Vconn1 As New SqlConnection(MCode1)
                    Dim DR As SqlDataReader
                    Dim SelCmd As SqlCommand
                        Vconn1.Open()
                        SelCmd = New SqlCommand("SELECT description, itemid FROM Salesdcsub WHERE Salesdcid=" & _
                                                SalesDCID & " and dcrefno=" & Me.TextEdit15.Text & " and compid=" & _
                                                GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & _
                                                "'", Vconn1)
                        DR = SelCmd.ExecuteReader(CommandBehavior.CloseConnection)
                        With DR
                            If .HasRows = True Then
                                Do While .Read
                                    ' These resets mirror the True updates on the insert path,
                                    ' table for table, with itemmastersub again matched on boxno
                                    ' and SubBillDetail limited to Direct Bill rows.
                                    Vcmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & _
                                    DR.Item("itemid") & " and description='" & Replace(DR.Item("description") & "", "'", "''") & "' and compid=" & GeneralSetting.MyCompanyID
                                    Vcmd.ExecuteNonQuery()
                                    Vcmd.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                                    DR.Item("itemid") & " and boxno='" & Replace(DR.Item("description") & "", "'", "''") & "'"
                                    Vcmd.ExecuteNonQuery()
                                    Vcmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & _
                                    DR.Item("itemid") & " and description='" & Replace(DR.Item("description") & "", "'", "''") & "' and compid=" & GeneralSetting.MyCompanyID
                                    Vcmd.ExecuteNonQuery()
                                    Vcmd.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & _
                                    DR.Item("itemid") & " and description='" & Replace(DR.Item("description") & "", "'", "''") & "' and compid=" & GeneralSetting.MyCompanyID
                                    Vcmd.ExecuteNonQuery()
                                    'Sub Sales
                                    Vcmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & _
                                    DR.Item("itemid") & " AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = '" & Replace(DR.Item("description") & "", "'", "''") & "') AND (SubBillMain.BillType = 'Direct Bill')"
                                    Vcmd.ExecuteNonQuery()
                                Loop
                            End If
                        End With
                        If Not Vconn1 Is Nothing Then
                            Vconn1.Dispose()
                        End If
                End If

                ' All old lines are deleted and the whole grid is inserted again. Edits, removed
                ' rows and reordering are all handled the same way, and slno is renumbered from 1.
                Vcmd.CommandText = "DELETE from Salesdcsub WHERE Salesdcid=" & SalesDCID & " and dcrefno=" & Me.TextEdit15.Text & _
                " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                Vcmd.ExecuteNonQuery()

                If IsSingleStkSystem = True Then
                    ' Old stock rows are removed by company name, company id, year, transtype
                    ' 'Sales DC' and transid. These are the same values the stock inserts write,
                    ' so the rows written by an earlier save are the ones found.
                    vcmd1.CommandText = "DELETE FROM itemtrans WHERE compname='" & Replace(GeneralSetting.MyCompanyName, "'", "''") & "' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' and transtype='Sales DC' and transid=" & SalesDCID
                    vcmd1.ExecuteNonQuery()
                End If

                Dim i As Integer
                ' Same line insert as the new-challan path, except that Salesdcid is the loaded
                ' SalesDCID instead of a freshly returned id.
                For i = 0 To Me.DataGridView1.RowCount - 1
                    With Me.DataGridView1


                        Vcmd.CommandText = "INSERT INTO [dbo].[Salesdcsub] " & _
                        "([Salesdcid], [dcrefno], [CustomerID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [Salesper], " & _
                        "[dutytype], [vatper], [compid], [year], [description], [salesordid], [godname], [godid], [price], [priceunit], [dis], [amount]) VALUES(" & _
                        SalesDCID & ", " & _
                        Me.TextEdit15.Text & ", " & _
                        Me.CustomerID & ", " & _
                        Me.LedgerID & ", '" & _
                        Replace(Trim(Me.TextEdit7.Text), "'", "''") & "', " & _
                        i + 1 & ", '" & _
                        Replace(Trim(.Item("itemcodecol", i).Value), "'", "''") & "', '" & _
                        Replace(Trim(.Item("itemnamecol", i).Value), "'", "''") & "', " & _
                        CDec(.Item("qtycol", i).Value) & ", '" & _
                        Replace(Trim(.Item("qtyunitcol", i).Value), "'", "''") & "', " & _
                        CDec(.Item("freecol", i).Value) & ",  " & _
                        .Item("itemidcol", i).Value & ", '" & _
                        Replace(Trim(.Item("mainunitcol", i).Value), "'", "''") & "', '" & _
                        Replace(Trim(.Item("innerunitcol", i).Value), "'", "''") & "', '" & _
                        Replace(Trim(.Item("unittypecol", i).Value), "'", "''") & "', " & _
                        .Item("unitnoscol", i).Value & ", " & _
                        .Item("decplacecol", i).Value & ", '" & _
                        Replace(Trim(.Item("Salespercol", i).Value), "'", "''") & "', '" & _
                        Replace(.Item("dutytypecol", i).Value & "", "'", "''") & "', " & _
                        CDec(.Item("vatpercol", i).Value) & ", " & _
                        GeneralSetting.MyCompanyID & ", '" & _
                        CurAcYear & "', '" & _
                        Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "', " & _
                        CInt(.Item("salesordidcol", i).Value) & ", '" & _
                        Replace(.Item("godnamecol", i).Value & "", "'", "''") & "', " & _
                        .Item("godidcol", i).Value & ", " & _
                        CDec(.Item("pricecol", i).Value) & ", '" & _
                        Replace(CStr(.Item("priceunitcol", i).Value), "'", "''") & "', " & _
                        CDec(.Item("discol", i).Value) & ", " & _
                        CDec(.Item("amountcol", i).Value) & ");"
                        Vcmd.ExecuteNonQuery()

                        'CHANGE PRICE 
                        If UpdatePrice = True Then
                            ' The price update and description flags repeat the insert path's
                            ' steps for each re-inserted line, inside trans.
                            Vcmd.CommandText = "UPDATE itemmaster set salesrate=" & _
                            CDec(.Item("pricecol", i).Value) & " WHERE itemid=" & _
                            .Item("itemidcol", i).Value & " and compid=" & _
                            GeneralSetting.MyCompanyID
                            Vcmd.ExecuteNonQuery()
                        End If

                        If UseSalesDescFrPurchase = True Then
                            Vcmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                 .Item("itemidcol", i).Value & " and description='" & _
                 Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "'"
                            Vcmd.ExecuteNonQuery()
                            Vcmd.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                            .Item("itemidcol", i).Value & " and boxno='" & _
                            Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "'"
                            Vcmd.ExecuteNonQuery()
                            Vcmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & GeneralSetting.MyCompanyID & " and itemid=" & _
                 .Item("itemidcol", i).Value & " and description='" & _
                 Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "'"
                            Vcmd.ExecuteNonQuery()
                            Vcmd.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=" & _
                 .Item("itemidcol", i).Value & " and description='" & _
                 Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "' and compid=" & GeneralSetting.MyCompanyID
                            Vcmd.ExecuteNonQuery()
                            'SUB SALES
                            Vcmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & _
                        .Item("itemidcol", i).Value & " AND (SubBillDetail.CompID =" & GeneralSetting.MyCompanyID & ") AND (SubBillDetail.Description = '" & Replace(CStr(.Item("descriptioncol", i).Value), "'", "''") & "') AND (SubBillMain.BillType = 'Direct Bill')"
                            Vcmd.ExecuteNonQuery()
                        End If
                    End With
                Next
                If IsSingleStkSystem = True Then
                    ' Stock rows are rebuilt with transid SalesDCID, so the delete on a later
                    ' modify finds them again.
                    For i = 0 To Me.DataGridView1.RowCount - 1
                        With Me.DataGridView1
                            vcmd1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & _
                            CurAcYear & "', " & _
                            GeneralSetting.MyCompanyID & ", " & _
                            SalesDCID & ", '" & _
                            Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Sales DC', 'False', " & _
                            i & ", '" & _
                            Replace(Trim(.Item("itemnamecol", i).Value), "'", "''") & "', '" & _
                            Replace(Trim(.Item("itemcodecol", i).Value), "'", "''") & "', " & _
                            CDec(.Item("qtycol", i).Value) & ", '" & _
                            Replace(Trim(.Item("qtyunitcol", i).Value), "'", "''") & "', " & _
                            CDec(.Item("freecol", i).Value) & ", '" & _
                            "0', '" & _
                            Replace(Trim(.Item("qtyunitcol", i).Value), "'", "''") & "', '" & _
                            "0',  '" & _
                            Replace(Trim(.Item("mainunitcol", i).Value), "'", "''") & "', '" & _
                            Replace(Trim(.Item("innerunitcol", i).Value), "'", "''") & "', '" & _
                            Replace(Trim(.Item("unittypecol", i).Value), "'", "''") & "', " & _
                            .Item("decplacecol", i).Value & ", " & _
                            .Item("unitnoscol", i).Value & ", '" & _
                            Replace(GeneralSetting.MyCompanyName, "'", "''") & "', '" & _
                            Me.TextEdit15.Text & "', '" & _
                            Replace(Trim(TextEdit2.Text), "'", "''") & "', " & _
                            CInt(TextEdit15.Text) & ");"
                            vcmd1.ExecuteNonQuery()
                        End With


                    Next
                End If
                ' Runs on a modify as well, with the challan date as it now stands in DateEdit1.
                CurBalance.LastDate(Format(Me.DateEdit1.DateTime, CSDateFormat))


            Else
                MsgBox("This Sales DC Already Used in Sales Bill..! Not able to MODIFY/DELETE..!!", MsgBoxStyle.Information, "DC USED..!!")
            End If
        End If

        ' The main transaction commits first, then the stock one. They are separate transactions,
        ' each committed on its own connection.
        trans.Commit()
        trans1.Commit()
        ' The success message is skipped only for a used challan that was left unchanged.
        If SalesDCID = 0 OrElse DCUsed = False Then MsgBox("Saved Successfully..!!")
        ' Once trans is Nothing, ErrGrp no longer tries to roll it back if a later step, such as
        ' the print prompt or a toolbar handler, fails. trans1 is cleared the same way below.
        trans = Nothing
        Vcmd = Nothing
        Vconn.Close()
        Vconn.Dispose()

        trans1 = Nothing
        vcmd1 = Nothing
        vcon.Close()
        vcon.Dispose()

        ' Asked after every save that reaches this point, including a used challan that was not
        ' modified.
        Dim PrintAnswer As MsgBoxResult = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")
        If PrintAnswer = MsgBoxResult.Yes Then
            Me.GroupControl5.Visible = False
            ' On an insert, SalesDCID takes the id just created before ToolStripButton5's Click
            ' handler runs. On a modify, NewSalesDCID is 0 and the loaded id stays. GroupControl5,
            ' shown when TextEdit11 is left with Enter or Tab, is hidden first.
            If NewSalesDCID > 0 Then
                SalesDCID = NewSalesDCID
            End If
            Me.ToolStripButton5.PerformClick()

        Else
            ' Without printing, ToolStripButton1's Click handler runs instead. SalesDCID is not
            ' updated on this branch, so after an insert it is still 0 here.
            Me.ToolStripButton1.PerformClick()
        End If


        ' Exit Sub keeps the normal path from falling through into the error handler below.
        Exit Sub
ErrGrp:
        ' Each transaction is rolled back only if it is still set. Before the commits both are
        ' set, so every write made so far in either database is undone.
        If trans IsNot Nothing Then trans.Rollback()
        If trans1 IsNot Nothing Then trans1.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
