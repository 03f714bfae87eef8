' Loads a saved rental bill into the form when its bill number is entered, and drives the ledger
' pickers used while the bill is edited. Pressing Enter or Tab in the bill-number box reads the
' RentalMain header row, the address from partymast, the ledger balance, the RentalDetail item
' rows into DataGridView1 and the RentalSub add/less rows into DataGridView2. All of these lookups
' are keyed by company (MyCompanyID) and accounting year (CurAcYear), so those must be set before
' a bill is searched. The rental-ledger combo rebuilds its list from the database each time it
' gains focus, and its selection sets RentalLedgerID.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Enter or Tab triggers the lookup; other keys pass through untouched.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty or blank number stops here with a status-bar message and a message box, and
            ' focus goes back to the number box.
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type RENTAL BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type RENTAL BILL NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            ' Val reads only the leading numeric part, so "12abc" gives 12, while "abc", "0" or
            ' "-3" give 0 or less and are rejected like an empty entry.
            If Val(TextEdit26.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type RENTAL BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type RENTAL BILL NUMBER..!!", MsgBoxStyle.Information, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constr)
                con.Open()
                Dim quer As String
                ' A bill is identified by voucher name, bill reference number, company and year
                ' together, so the same number can exist under another voucher name or year.
                quer = "SELECT * FROM RentalMain WHERE RentalVName=@RentalVName and RentalBillRefNo=@RentalBillRefNo and CompID =@CompID and year=@Year"
                Dim cmd As New SqlCommand(quer, con)
                ' If(x, "") sends an empty string in place of Nothing, so the parameter always
                ' carries a value.
                cmd.Parameters.AddWithValue("@RentalVName", If(ComboBoxEdit11.Text, ""))
                cmd.Parameters.AddWithValue("@RentalBillRefNo", Val(TextEdit26.Text))
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader
                ' Only the first matching header row is read; when none matches, the Else branch
                ' just moves focus and clears the status, with no message.
                If reader.HasRows = True Then
                    reader.Read()
                    DateEdit1.Focus()
                    ' DGVLoad is raised while the header and both grids are being filled, and
                    ' lowered again only after both grids are done.
                    DGVLoad = True
                    With reader
                        TransID = !transid
                        TransRefNumber = !transrefno
                        ' Once a bill is found, the number box is disabled, so the loaded bill's
                        ' number cannot be retyped.
                        TextEdit26.Enabled = False
                        RentalBillID = !RentalBillID
                        ' The stored date is formatted to a string with CSDateFormat and converted
                        ' back to a DateTime on assignment.
                        DateEdit1.DateTime = Format(!rentaldate, CSDateFormat)

                        ' This must follow the date assignment, because the month total is
                        ' computed for the date just loaded into DateEdit1.
                        LabelControl25.Text = Format(CurBalance.TotalRentalOfMonth(DateEdit1.DateTime), CSGenDecNos)
                        CustomerID = !CustomerID
                        ' Address, discount type and price group come from the customer's party
                        ' record. When the party row is missing, the address falls back to the
                        ' copy stored on the bill row, and DisType and PriceGrp keep their earlier
                        ' values.
                        Dim cmdPartyMast As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, con)
                        Dim readerPartyMast As SqlDataReader
                        readerPartyMast = cmdPartyMast.ExecuteReader(CommandBehavior.CloseConnection)
                        If readerPartyMast.HasRows = True Then
                            readerPartyMast.Read()
                            TextEdit3.Text = readerPartyMast("street")
                            TextEdit4.Text = readerPartyMast("area")
                            TextEdit5.Text = readerPartyMast("place")
                            TextEdit6.Text = readerPartyMast("pincode")

                            DisType = readerPartyMast("distype")
                            PriceGrp = readerPartyMast("pricegroup")
                        Else
                            TextEdit3.Text = !street
                            TextEdit4.Text = !area
                            TextEdit5.Text = !place
                            TextEdit6.Text = !pincode
                        End If


                        ' A cash bill books against the cash ledger stored on the bill, while a
                        ' credit bill uses the customer's ledger. Either way, LedgerID ends up
                        ' holding the ledger whose balance is shown.
                        If !creditcash = "Cash Bill" Then
                            CashLedgerId = !cashledgerid
                            CashLedgerName = !cashledgername
                            TextEdit2.Text = "Cash Bill"
                            LedgerID = !cashledgerid

                            ' ShowBalOnEntryDate picks the balance date: the bill's own date when
                            ' True, otherwise CSToDate.
                            If ShowBalOnEntryDate = True Then

                                Dim dic As Dictionary(Of Decimal, String)
                                dic = CurBalance.CurLedBalance(CashLedgerId, DateEdit1.DateTime, CurAcYear)
                                ' Each entry overwrites the label, so if the dictionary holds
                                ' several entries, only the last one iterated stays shown.
                                For Each item In dic
                                    LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            Else

                                Dim dic As Dictionary(Of Decimal, String)
                                dic = CurBalance.CurLedBalance(CashLedgerId, CSToDate, CurAcYear)
                                For Each item In dic
                                    LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            End If
                        Else
                            TextEdit2.Text = !Customername
                            LedgerID = !ledgerid

                            ' Same balance choice as the cash branch, but for the customer's
                            ' ledger.
                            If ShowBalOnEntryDate = True Then
                                Dim dic As Dictionary(Of Decimal, String)
                                dic = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                                For Each item In dic
                                    LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            Else
                                Dim dic As Dictionary(Of Decimal, String)
                                dic = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                                For Each item In dic
                                    LabelControl24.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            End If

                        End If
                        ComboBoxEdit8.Text = !rentalledger
                        RentalLedgerID = !rentalledgerid
                        ComboBoxEdit11.Text = !RentalVName
                        ComboBoxEdit9.Text = !creditcash
                        ComboBoxEdit10.Text = !billtype
                        CheckedComboBoxEdit1.Text = !ponos
                        CheckedComboBoxEdit1.Tag = !ponosid
                        TextEdit11.Text = !podate
                        ' The subtotal and bill amount labels are laid out by GetLabelAlign using
                        ' each label's current position and width.
                        Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, !subtotal)
                        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, !billamount)
                        TextEdit17.Text = Format(!roff, CSGenDecNos)
                        TextEdit8.Text = !transportname
                        TextEdit9.Text = !vehicleno
                        TextEdit7.Text = !receiptno
                        ComboBoxEdit7.Text = !freight
                        TextEdit1.Text = !packingdetails

                        IsPaid = !ispaymentrecd

                        ComboBoxEdit12.Text = !agent
                        AgentLedgerID = !agentid
                        TextEdit15.Text = Format(!agentper, CSGenDecNos)
                        TextEdit16.Text = Format(!agentamt, CSGenDecNos)
                        AgentComLedgerID = !agentcomledgerid
                        ComboBoxEdit17.Text = !agentcomledger
                        BankID = !bankid
                        ComboBoxEdit18.Text = !bankname
                        ExJournalNumber = !journalno

                        TextEdit10.Text = !manpo
                        ' The manual PO panel is made visible only for "Direct Bill"; nothing here
                        ' hides it for other bill types.
                        If ComboBoxEdit10.Text = "Direct Bill" Then
                            PanelManPODC.Visible = True
                        End If
                        TextEdit28.Text = !remarks
                        ' The cancelled flag is compared as the text "True": Timer3 runs for a
                        ' cancelled bill and is stopped otherwise.
                        If !iscancelled = "True" Then
                            Timer3.Enabled = True
                        Else
                            Timer3.Enabled = False
                        End If
                        DateEdit6.DateTime = Format(!duedate, CSDateFormat)
                        DateEdit7.DateTime = Format(!rentalfromdate, CSDateFormat)
                        DateEdit8.DateTime = Format(!rentaltodate, CSDateFormat)
                        ' Each non-empty attachment name from the bill is added to the attachment
                        ' list.
                        If !attdoc1 <> "" Then
                            ListBoxControl1.Items.Add(!attdoc1)
                        End If
                        If !attdoc2 <> "" Then
                            ListBoxControl1.Items.Add(!attdoc2)
                        End If
                    End With

                    ' The grid is emptied and its column types are set before any detail row is
                    ' added.
                    DataGridView1.Rows.Clear()
                    LoadSalesGridColsType()

                    ' n is an Integer, so it counts every detail row.
                    Dim n As Integer = 0
                    Dim Query As String

                    ' Detail rows are tied to the header through RentalBillID, which was read from
                    ' the header row above, and come back in serial-number order.
                    Query = "SELECT * FROM RentalDetail WHERE RentalBillID=@RentalBillID and RentalBillRefNo=@RentalBillRefNo and CompID =@CompID and year=@Year order by slno"

                    Dim Cmd1 As New SqlCommand(Query, con)
                    Cmd1.Parameters.AddWithValue("@RentalBillID", RentalBillID)
                    Cmd1.Parameters.AddWithValue("@RentalBillRefNo", Val(TextEdit26.Text))
                    Cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Cmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    Dim Reader1 As SqlDataReader
                    Reader1 = Cmd1.ExecuteReader
                    If Reader1.HasRows = True Then
                        While Reader1.Read
                            With DataGridView1
                                .Rows.Add()
                                ' The serial number is taken from the grid's row count right after
                                ' the add, not from the stored slno.
                                .Item("slnocol", n).Value = .RowCount
                                .Item("itemcodecol", n).Value = Reader1("itemcode")
                                .Item("itemnamecol", n).Value = Reader1("itemname")
                                ' Quantities in the item's main unit keep its decimal places,
                                ' while any other unit is shown whole. For example, qty 2.75 with
                                ' decplace 3 shows "2.750" in the main unit but "3" in another
                                ' unit.
                                If Reader1("qtyunit") = Reader1("mainunit") Then
                                    .Item("qtycol", n).Value = FormatNumber(Reader1("qty"), Reader1("decplace"))
                                Else
                                    .Item("qtycol", n).Value = FormatNumber(Reader1("qty"), 0)
                                End If
                                .Item("qtyunitcol", n).Value = Reader1("qtyunit")
                                ' The free quantity follows the same unit-based decimal rule as
                                ' the quantity.
                                If Reader1("qtyunit") = Reader1("mainunit") Then
                                    .Item("freecol", n).Value = FormatNumber(Reader1("free"), Reader1("decplace"))
                                Else
                                    .Item("freecol", n).Value = FormatNumber(Reader1("free"), 0)
                                End If

                                .Item("pricecol", n).Value = Format(Reader1("price"), CSGenDecNos)
                                .Item("priceunitcol", n).Value = Reader1("priceunit")
                                .Item("discol", n).Value = Format(Reader1("dis"), CSGenDecNos)
                                .Item("schemediscol", n).Value = Format(Reader1("sdis"), CSGenDecNos)
                                .Item("amountcol", n).Value = Format(Reader1("amount"), CSGenDecNos)
                                .Item("itemidcol", n).Value = Reader1("itemid")
                                .Item("mainunitcol", n).Value = Reader1("mainunit")
                                .Item("innerunitcol", n).Value = Reader1("innerunit")
                                .Item("unittypecol", n).Value = Reader1("unittype")
                                .Item("decplacecol", n).Value = Reader1("decplace")
                                .Item("unitnoscol", n).Value = Reader1("unitnos")
                                .Item("Salespercol", n).Value = Reader1("Salesper")
                                .Item("vatpercol", n).Value = Reader1("vatper")
                                .Item("dutytypecol", n).Value = Reader1("dutytype")
                                .Item("descriptioncol", n).Value = Reader1("description")
                                .Item("purpricecol", n).Value = Reader1("purprice")
                                ' The rental order id is kept in the column named salesordidcol.
                                .Item("salesordidcol", n).Value = Reader1("rentalordid")
                                .Item("godnamecol", n).Value = Reader1("godname")
                                .Item("godidcol", n).Value = Reader1("godid")
                                ' A second copy of the item id, as it was loaded, is kept beside
                                ' itemidcol.
                                .Item("olditemidcol", n).Value = Reader1("itemid")
                                n += 1
                            End With
                        End While
                        ' Clearing the current cell leaves no cell selected after the fill.
                        DataGridView1.CurrentCell = Nothing
                    End If
                    ' n is reset because it is reused as the row index for the second grid.
                    n = 0
                    ' DataLoadDGV2 is raised only while DataGridView2 is being filled, and lowered
                    ' again after the loop.
                    DataLoadDGV2 = True

                    DataGridView2.Rows.Clear()

                    Dim Query1 As String
                    ' Add/less rows use the same four keys as the detail rows, in slno order.
                    Query1 = "SELECT * FROM RentalSub WHERE RentalBillID=@RentalBillID and RentalBillRefNo=@RentalBillRefNo and CompID =@CompID and year=@Year order by slno"

                    Dim Cmd2 As New SqlCommand(Query1, con)
                    Cmd2.Parameters.AddWithValue("@RentalBillID", RentalBillID)
                    Cmd2.Parameters.AddWithValue("@RentalBillRefNo", Val(TextEdit26.Text))
                    Cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Cmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    Dim Reader2 As SqlDataReader
                    Reader2 = Cmd2.ExecuteReader
                    If Reader2.HasRows = True Then
                        While Reader2.Read
                            With DataGridView2
                                .Rows.Add()
                                .Item("addlesscol", n).Value = Reader2("addless")
                                .Item("detailscol", n).Value = Reader2("ledgername")
                                ' The cell's display format is set from CurBalance.GridMask(2)
                                ' before the formatted amount is written into it.
                                .Item("amountcol1", n).Style.Format = CurBalance.GridMask(2)
                                .Item("amountcol1", n).Value = Format(Reader2("amount"), CSGenDecNos)
                                .Item("ledgeridcol1", n).Value = Reader2("ledgerid")
                                .Item("taxtypecol", n).Value = Reader2("taxtype")
                                .Item("taxpercol", n).Value = Reader2("taxper")
                                ' The current cell moves to each amount cell as it is filled, and
                                ' is cleared once all rows are in.
                                .CurrentCell = .Item("amountcol1", n)
                                n += 1
                            End With
                        End While
                        DataGridView2.CurrentCell = Nothing
                    End If
                    DataLoadDGV2 = False

                    ' After both grids are filled, the subtotal label is aligned again using fixed
                    ' position and width values instead of its own geometry.
                    Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                    DGVLoad = False

                    DateEdit1.Focus()
                    ' Both outcomes stop Timer1 and hide the status label that the empty-number
                    ' checks may have switched on.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The ledger list is rebuilt on every focus. For a new bill (RentalBillID 0), the first ledger
    ''' is preselected, which fires SelectedIndexChanged and sets RentalLedgerID; then the drop-down
    ''' opens.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        LoadLedgers()
        If RentalBillID = 0 Then
            ComboBoxEdit8.SelectedIndex = 0
        End If
        ComboBoxEdit8.ShowPopup()
    End Sub

    ''' <summary>
    ''' Lists active ledgers under the "Rental Income" group for the current company and year,
    ''' filtered through VTypeStru by the voucher name in ComboBoxEdit11. Each ledger is added as a
    ''' LedList holding its name and id. The return value is always Nothing, so callers use it only
    ''' for this side effect.
    ''' </summary>
    Private Function LoadLedgers()
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(constr)
            con.Open()
            Dim quer As String
            quer = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast " & _
           "INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " & _
           "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
           "INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName " & _
           "WHERE (GrpMast.GroupName IN ('Rental Income')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (VTypeStru.IsSubGroup = 'False') AND (VTypeStru.VoucherName = @VoucherName) AND (LedgerMastYear.Year = @Year) " & _
           "ORDER BY LedgerMast.LedgerName"

            Dim cmd As New SqlCommand(quer, con)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@VoucherName", If(ComboBoxEdit11.Text, ""))
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader
            ' The list is cleared before reading, so a query with no rows leaves the combo empty.
            ComboBoxEdit8.Properties.Items.Clear()
            If reader.HasRows = True Then
                While reader.Read
                    With ComboBoxEdit8
                        .Properties.Items.Add(New LedList(reader("ledgername"), reader("ledgerid")))

                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter or Tab moves on to the credit/cash combo.
    ''' </summary>
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit9.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' A negative index means nothing is selected, and RentalLedgerID is left unchanged.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        ' The ledger id is read from the LedList entry added by LoadLedgers.
        Dim LList As LedList = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
        RentalLedgerID = LList.ItemData
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    ''' <summary>
    ''' Leaving the credit/cash combo requires a cash ledger to exist; otherwise a message is shown
    ''' and focus stays here. For "Cash Bill", FindCashLedgerID runs before focus moves to the
    ''' bill-type combo.
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If IsCashLedgerFound() = False Then
                MsgBox("CASH Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
            If ComboBoxEdit9.Text = "Cash Bill" Then
                FindCashLedgerID()
            End If
            ComboBoxEdit10.Focus()
        End If
    End Sub

    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        ' Focus cannot leave the number box while Val of its text is 0 or less. For example, an
        ' empty box gives Val("") = 0, so the move is cancelled.
        If Val(TextEdit26.Text) <= 0 Then
            e.Cancel = True
            TextEdit26.Focus()
            Exit Sub
        End If
    End Sub
End Class
