' Backs the sale bill form's delivery-challan (DC) and purchase-order selection, keyboard
' navigation and grid loading from SQL Server, with every query scoped to the current company
' through MyCompanyID. Checking DCs or POs in the checked combo boxes stores their IDs as a
' comma-joined list in the control's Tag. LoadDCData then marks the checked DCs as selected in
' SalesDCMain. LoadDataGrid reads only selected, unused DC lines, so it must run after LoadDCData
' to show the current choice. Enter and Tab move focus through a fixed chain of editors, and
' ProcessDialogKey takes Tab away from the base form so those handlers decide where focus goes.
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Configuration
Imports Microsoft.Office
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBoxEdit1 with each 'Sales Executive' employee of the current company as a LedList
    ''' of name and ID, sorted by name and then ID. Clearing the items first stops repeated calls
    ''' from stacking duplicate entries.
    ''' </summary>
    Private Function LoadSalesRepNames()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlClient.SqlConnection(connectionString)
            con.Open()
            Dim Count As Integer = 0
            Dim strSql As String = ""
            strSql = "SELECT empname, empid FROM empmaster WHERE emptype='Sales Executive' and CompID =@CompID ORDER BY empname, empid"
            Dim cmd As New SqlClient.SqlCommand(strSql, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim rsData As SqlClient.SqlDataReader
            rsData = cmd.ExecuteReader()
            If rsData.HasRows Then
                While rsData.Read
                    ComboBoxEdit1.Properties.Items.Add(New LedList(rsData("empname"), rsData("empid")))
                End While
            End If
        End Using
    End Function
    ''' <summary>
    ''' Tab is replaced with Keys.None before the base handler runs, so the base form does not move
    ''' focus on Tab. The Enter/Tab KeyDown handlers below then set the next field. Escape asks for
    ''' confirmation, and Yes disposes the form and calls FlushMemory.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim a As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If a = MsgBoxResult.Yes Then Me.Dispose() : FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Opens the PO list as soon as it gets focus, but only when it has items, so an empty list
    ''' never pops up.
    ''' </summary>
    Private Sub CheckedComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit1.GotFocus
        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then CheckedComboBoxEdit1.ShowPopup()
    End Sub
    ''' <summary>
    ''' Key codes 13 and 9 are Enter and Tab. For a "PO Bill", the ItemData of the checked entries
    ''' is joined with commas into the Tag, before SetPOSelectedState is called. For example, if
    ''' only the first two entries are checked, with ItemData 5 and 8, the Tag becomes "5,8". Focus
    ''' then moves to TextEdit11 whatever the bill type.
    ''' </summary>
    Private Sub CheckedComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit1.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If ComboBoxEdit10.Text = "PO Bill" Then
                Dim str() As String = {}
                For i As Integer = 0 To CheckedComboBoxEdit1.Properties.Items.Count - 1
                    With CheckedComboBoxEdit1.Properties
                        If .Items(i).CheckState = CheckState.Checked Then
                            Dim qu As LedList = DirectCast(.Items(i).Value, LedList)
                            ' ReDim Preserve grows the array to index i while keeping the IDs
                            ' already collected.
                            ReDim Preserve str(i)
                            str(i) = qu.ItemData
                        End If
                    End With
                Next
                CheckedComboBoxEdit1.Tag = Join(str, ",")
                SetPOSelectedState()
            End If
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The DC list only pops up on focus when the bill type is "DC Bill" and there is at least one
    ''' DC to choose.
    ''' </summary>
    Private Sub CheckedComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit2.GotFocus
        If ComboBoxEdit10.Text = "DC Bill" Then
            If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then CheckedComboBoxEdit2.ShowPopup()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the PO handler for DCs. It builds the comma-joined ItemData list of the checked
    ''' challans into CheckedComboBoxEdit2.Tag and then calls SetDCSelectedState, but only for a "DC
    ''' Bill". Focus always moves on to TextEdit13.
    ''' </summary>
    Private Sub CheckedComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit2.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If ComboBoxEdit10.Text = "DC Bill" Then
                Dim str() As String = {}
                For i As Integer = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                    With CheckedComboBoxEdit2.Properties
                        If .Items(i).CheckState = CheckState.Checked Then
                            Dim qu As LedList = DirectCast(.Items(i).Value, LedList)
                            ReDim Preserve str(i)
                            str(i) = qu.ItemData
                        End If
                    End With
                Next
                CheckedComboBoxEdit2.Tag = Join(str, ",")
                SetDCSelectedState()
            End If
            TextEdit13.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab in TextEdit8, then TextEdit9 and TextEdit7, walks focus along to TextEdit31.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit31.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in ComboBoxEdit7 sends focus to TextEdit32.
    ''' </summary>
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit32.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Each typed character is replaced by the character TCase returns for it, given the text
    ''' already in the box. The same rule applies to TextEdit8, TextEdit9 and TextEdit1.
    ''' </summary>
    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub
    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    ''' <summary>
    ''' Looks up the first active ledger, alphabetically, whose group has the SubGroup 'Cash on
    ''' Hand' for the current company. It stores its ID and name in CashLedgerId and CashLedgerName.
    ''' The return value is always 0, so callers read the result from those two fields. If no ledger
    ''' matches, the fields keep whatever values they had.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlClient.SqlConnection(connectionString)
            con.Open()
            Dim cmd As SqlClient.SqlCommand
            Dim rsData As SqlClient.SqlDataReader
            Dim qur As String
            Dim Tempstr As String
            Tempstr = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
          "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " & _
          "WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            qur = Tempstr


            cmd = New SqlClient.SqlCommand(qur, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            rsData = cmd.ExecuteReader()
            ' With TOP 1 and ORDER BY LedgerName, one Read is enough to reach the chosen ledger.
            If rsData.HasRows Then
                rsData.Read()
                With rsData
                    CashLedgerId = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With
            End If


        End Using

        Return 0

    End Function

    ''' <summary>
    ''' Always opens the dropdown when ComboBoxEdit11 gets focus, so a choice can be made straight
    ''' from the keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ComboBoxEdit11.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab is accepted only once something is chosen. Then TextEdit26 gets a fresh number
    ''' from NextOrderNo, takes focus, and GroupControl13 is hidden. With an empty choice, focus
    ''' stays on ComboBoxEdit11.
    ''' </summary>
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Not ComboBoxEdit11.Text = "" Then
                TextEdit26.Text = NextOrderNo()
                TextEdit26.Focus()
                GroupControl13.Visible = False
            Else
                ComboBoxEdit11.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in TextEdit12 moves focus to TextEdit1.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' When the whole date text is selected, the selection is collapsed first, so the pressed key
    ''' does not replace the entire date. Enter or Tab then moves to DateEdit3.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            DateEdit3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After the second date, the company setting CSUseDiffSalesCompany picks the next step. If it
    ''' is set, GroupControl9 is shown and ComboBoxEdit13 gets focus. Otherwise GroupControl9 is
    ''' hidden, GroupControl5 is shown and focus goes to SimpleButton1.
    ''' </summary>
    Private Sub DateEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit3.KeyDown
        If DateEdit3.SelectionLength = DateEdit3.Text.Length Then DateEdit3.SelectionLength = 0
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If CompSetModule.CSUseDiffSalesCompany Then

                GroupControl9.Visible = True
                ComboBoxEdit13.Focus()
            Else
                GroupControl9.Visible = False
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks each checked DC as selected in SalesDCMain inside one transaction, after
    ''' ReleaseSalesDC has been called. Only rows that are still unused and belong to the current
    ''' customer and company are changed. Both the DC ID and the DC number must match. LoadDataGrid
    ''' filters on the same isselected/isdcused flags, so it depends on this having run first.
    ''' </summary>
    Private Function LoadDCData()
        ' Any runtime error jumps to ErrHand, which rolls back the transaction if one was started
        ' and shows the error number and description.
        On Error GoTo ErrHand

        Dim connectionstring As String
        Dim cmd As SqlClient.SqlCommand
        Dim tr As SqlClient.SqlTransaction
        Dim DCCount As Integer
        Dim DCID As Integer = 0
        Dim DCNo As String = ""
        connectionstring = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As New SqlClient.SqlConnection(connectionstring)
        cn.Open()
        cmd = New SqlClient.SqlCommand
        cmd.Connection = cn

        tr = cn.BeginTransaction
        cmd.Transaction = tr
        'Release the dc

        Call ReleaseSalesDC()

        'Now select dcs
        DCCount = 0
        For DCCount = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
            With CheckedComboBoxEdit2.Properties
                ' Unchecked entries are skipped, so only the DCs ticked in CheckedComboBoxEdit2
                ' reach the UPDATE.
                If .Items(DCCount).CheckState = CheckState.Checked Then
                    Dim QU As LedList
                    QU = DirectCast(.Items(DCCount).Value, LedList)
                    DCID = QU.ItemData
                    DCNo = QU.Name
                    cmd.CommandText = "Update SalesDCMain SET Isselected = 'True' WHERE isdcused='False' and customerid=@CustomerID and compid=@CompID and salesdcid=@DCID and dcno=@DCNo"
                    ' The same command object is reused for every DC, so the parameters are
                    ' cleared before each one is added again.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
                    cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    cmd.Parameters.AddWithValue("@DCID", DCID)
                    ' A Nothing DC number is sent as an empty string, so the parameter always has
                    ' a value.
                    cmd.Parameters.AddWithValue("@DCNo", If(DCNo, ""))
                    cmd.ExecuteNonQuery()
                End If
            End With

        Next DCCount

        ' Commits every selection together. If an update failed earlier, control would be at
        ' ErrHand and none of them would be committed.
        tr.Commit()
        tr = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        Exit Function

ErrHand:

        If tr IsNot Nothing Then tr.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Function
    End Function

    ''' <summary>
    ''' Rebuilds DataGridView1 from the lines of selected, unused DCs for the current customer,
    ''' accounting year and company, grouped and ordered by line serial number. When the query
    ''' returns no rows, the grid is left untouched. For each line the item master for the year
    ''' supplies names, units, decimals and tax. The price is then chosen in a fixed order: the DC
    ''' line price, then the price list, then the price group, then the party's price type.
    ''' </summary>
    Private Function LoadDataGrid()
        Dim j As Integer = 0
        Dim connectionStr As String
        connectionStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlClient.SqlConnection(connectionStr)
            cn.Open()

            Dim qur As String
            qur = "SELECT Salesdcsub.itemid, SalesDCSub.description, salesdcsub.slno, salesdcsub.godid, salesdcsub.godname, salesdcsub.salesordid, salesdcsub.price FROM SalesDCSub " & _
                  "INNER JOIN SalesDcMain ON Salesdcsub.salesdcid = salesdcmain.salesdcid WHERE salesdcmain.isselected='True' and salesdcmain.isdcused='False' and salesdcsub.customerid=@CustomerID" & _
                  " and salesdcsub.year=@Year and salesdcsub.compid=@CompID" & _
                  " GROUP BY salesdcsub.Itemid, salesdcsub.description, salesdcsub.slno, salesdcsub.godid, salesdcsub.godname, salesdcsub.salesordid, salesdcsub.price ORDER BY salesdcsub.slno"

            Dim strSql As String
            Dim cmd As SqlClient.SqlCommand
            Dim rs As SqlClient.SqlDataReader

            Dim cmd2 As SqlClient.SqlCommand
            Dim rd2 As SqlClient.SqlDataReader

            cmd = New SqlClient.SqlCommand(qur, cn)
            cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            rs = cmd.ExecuteReader()
            ' The grid is only cleared once there is at least one DC line to replace it with.
            If rs.HasRows Then
                DataGridView1.Rows.Clear()
                Do While rs.Read
                    ' DGVLoad stays True while rows are being filled and is set back to False only
                    ' after the loop, so other code can tell a bulk load from user edits.
                    DGVLoad = True

                    With DataGridView1
                        ' A row is added and its item ID set for every DC line. The rest of the
                        ' columns are filled only when the item has a master record for the
                        ' current year.
                        .Rows.Add()
                        .Item("itemidcol", j).Value = rs.Item("itemid")
                        strSql = "SELECT * FROM Itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE Itemmaster.itemid=@ItemID and Itemmaster.CompID =@CompID and Itemmasteryear.year=@Year"
                        cmd2 = New SqlClient.SqlCommand(strSql, cn)
                        cmd2.Parameters.AddWithValue("@ItemID", rs.Item("itemid"))
                        cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                        cmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        rd2 = cmd2.ExecuteReader
                        If rd2.HasRows Then
                            rd2.Read()
                            ' The serial shown is j+1, and j only advances when the item lookup
                            ' succeeds. So the displayed numbers count loaded items, not DC line
                            ' numbers.
                            .Item("slnocol", j).Value = j + 1
                            .Item("itemnamecol", j).Value = rd2.Item("itemname")
                            .Item("itemcodecol", j).Value = rd2.Item("itemcode")
                            .Item("priceunitcol", j).Value = rd2.Item("Salesper")
                            .Item("mainunitcol", j).Value = rd2.Item("mainunit")
                            .Item("innerunitcol", j).Value = rd2.Item("innerunit")
                            .Item("unitnoscol", j).Value = rd2.Item("unitnos")
                            .Item("decplacecol", j).Value = rd2.Item("decimal")

                            .Item("unittypecol", j).Value = rd2.Item("unittype")
                            .Item("Salespercol", j).Value = rd2.Item("Salesper")
                            ' Without sales tax, every line is forced to 0.00 VAT and duty type
                            ' "Exempt", whatever the item master holds.
                            If CompSetModule.UseSalesTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = rd2.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = rd2.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' Quantities of "Multiple" unit items are shown in the main unit.
                            ' Other items use their single unit.
                            If rd2.Item("unittype") = "Multiple" Then
                                .Item("qtyunitcol", j).Value = rd2.Item("mainunit")
                            Else
                                .Item("qtyunitcol", j).Value = rd2.Item("unit")
                            End If
                            ' GetQty gets the item ID and the DC line description, and its result
                            ' is formatted to the item's own decimal places. For example, 5 with
                            ' decimal = 2 shows as "5.00".
                            .Item("qtycol", j).Value = FormatNumber(GetQty(rd2.Item("ItemID"), rs.Item("description")), rd2.Item("decimal"))
                            ' The purchase price is looked up for the bill date held in DateEdit1.
                            .Item("purpricecol", j).Value = GetPurchasePrice(rs.Item("itemid"), DateEdit1.DateTime)
                            .Item("descriptioncol", j).Value = rs.Item("description")
                            .Item("salesordidcol", j).Value = rs.Item("salesordid")
                            ' A positive price stored on the DC line wins, formatted with
                            ' CSGenDecNos. The other branches run only when the DC line has no
                            ' price.
                            If rs.Item("price") > 0 Then
                                .Item("pricecol", j).Value = Format(rs.Item("price"), CSGenDecNos)
                            ElseIf Val(ComboBoxEdit19.Text) > 0 Then
                                Dim cmdPriceListPrice As SqlClient.SqlCommand
                                Dim rsitems As SqlClient.SqlDataReader
                                Dim strsql1 As String
                                strsql1 = "SELECT price, mrp FROM pricelist where pricelistno=@PriceListNo and compid=@CompID and itemid=@ItemID"
                                cmdPriceListPrice = New SqlClient.SqlCommand(strsql1, cn)
                                cmdPriceListPrice.Parameters.AddWithValue("@PriceListNo", CInt(ComboBoxEdit19.Text))
                                cmdPriceListPrice.Parameters.AddWithValue("@CompID", MyCompanyID)
                                cmdPriceListPrice.Parameters.AddWithValue("@ItemID", CInt(.Item("itemidcol", .CurrentRow.Index).Value))
                                rsitems = cmdPriceListPrice.ExecuteReader(CommandBehavior.CloseConnection)
                                If rsitems.HasRows Then
                                    rsitems.Read()
                                    Dim cmdGetPartyPriceType As SqlClient.SqlCommand
                                    Dim rsParty As SqlClient.SqlDataReader
                                    Dim strSql3 As String
                                    strSql3 = "SELECT pricetype FROM partymast WHERE partyid=@PartyID"
                                    cmdGetPartyPriceType = New SqlClient.SqlCommand(strSql3, cn)
                                    cmdGetPartyPriceType.Parameters.AddWithValue("@PartyID", CustomerID)
                                    rsParty = cmdGetPartyPriceType.ExecuteReader(CommandBehavior.CloseConnection)

                                    If rsParty.HasRows Then
                                        rsParty.Read()
                                        If rsParty.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(rsitems.Item("price"), CSGenDecNos)
                                        ElseIf rsParty.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(rsitems.Item("mrp"), CSGenDecNos)
                                        End If
                                    End If
                                Else

                                    .Item("pricecol", .CurrentRow.Index).Value = Format(rd2.Item("Salesrate"), CSGenDecNos)

                                End If
                            ElseIf PriceGrp <> "None" Then
                                Dim cmdsalespriceType As SqlClient.SqlCommand
                                Dim rsItems As SqlClient.SqlDataReader
                                Dim strSql4 As String

                                strSql4 = "SELECT price FROM Salespricegroup WHERE groupname=@GroupName and itemid=@ItemID and itemcode=@ItemCode and itemname=@ItemName and  CompID =@CompID"
                                cmdsalespriceType = New SqlClient.SqlCommand(strSql4, cn)
                                cmdsalespriceType.Parameters.AddWithValue("@GroupName", If(PriceGrp, ""))
                                cmdsalespriceType.Parameters.AddWithValue("@ItemID", .Item("itemidcol", j).Value)
                                cmdsalespriceType.Parameters.AddWithValue("@ItemCode", Convert.ToString(.Item("itemcodecol", j).Value))
                                cmdsalespriceType.Parameters.AddWithValue("@ItemName", Convert.ToString(.Item("itemnamecol", j).Value))
                                cmdsalespriceType.Parameters.AddWithValue("@CompID", MyCompanyID)
                                rsItems = cmdsalespriceType.ExecuteReader()
                                If rsItems.HasRows Then
                                    rsItems.Read()
                                    .Item("pricecol", j).Value = Format(rsItems.Item("price"), CSGenDecNos)
                                Else
                                    .Item("pricecol", j).Value = Format(rd2.Item("Salesrate"), CSGenDecNos)
                                End If
                            Else
                                Dim cmdGetPartyPriceType As SqlClient.SqlCommand
                                Dim rsParty As SqlClient.SqlDataReader
                                Dim strSql3 As String

                                strSql3 = "SELECT pricetype FROM partymast WHERE partyid=@PartyID"
                                cmdGetPartyPriceType = New SqlClient.SqlCommand(strSql3, cn)
                                cmdGetPartyPriceType.Parameters.AddWithValue("@PartyID", CustomerID)
                                rsParty = cmdGetPartyPriceType.ExecuteReader(CommandBehavior.CloseConnection)

                                If rsParty.HasRows Then
                                    rsParty.Read()


                                    If rsParty.Item("pricetype") = "Purchase Price" Then
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(rd2.Item("purchaserate"), CSGenDecNos)
                                    ElseIf rsParty.Item("pricetype") = "Sales Price" Then
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(rd2.Item("salesrate"), CSGenDecNos)
                                    ElseIf rsParty.Item("pricetype") = "MRP Price" Then
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(rd2.Item("mrp"), CSGenDecNos)
                                    End If
                                Else
                                    .Item("pricecol", .CurrentRow.Index).Value = Format(rd2.Item("salesrate"), CSGenDecNos)
                                End If
                            End If
                            ' Free quantity starts at zero, formatted to the item's decimals.
                            .Item("freecol", j).Value = FormatNumber(0, rd2.Item("decimal"))
                            ' The discount comes from the customer's percentage (CustDisPer) when
                            ' UsePartyDisPer is on. Otherwise it is the item's own disper.
                            If CompSetModule.UsePartyDisPer Then
                                .Item("discol", .CurrentRow.Index).Value = CustDisPer
                            Else
                                .Item("discol", .CurrentRow.Index).Value = rd2.Item("disper")
                            End If
                            ' The scheme discount always starts at "0.00" for DC-loaded lines.
                            .Item("schemediscol", j).Value = "0.00"
                            .Item("godidcol", j).Value = rs.Item("godid")
                            .Item("godnamecol", j).Value = rs.Item("godname")
                            ' The item ID is also kept in olditemidcol, so the item the line was
                            ' loaded with is still known if itemidcol later changes.
                            .Item("olditemidcol", j).Value = rs.Item("itemid")

                            j = j + 1
                        End If

                    End With

                Loop
                ' Reset only after every DC line has been processed, so DGVLoad stays True for the
                ' whole load.
                DGVLoad = False
            End If

        End Using

    End Function

End Class
