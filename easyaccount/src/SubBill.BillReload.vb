' Reloads a saved sub bill into the SubBill form and drives the ledger lookup for the add/less
' grid. DataReload reads the header row from subbillmain and fills the form controls. It takes the
' party address from partymast, then fills DataGridView1 from subbilldetail and DataGridView2 from
' subbillsub, both keyed by the SubBillID and reference number taken from that header. DataLoad is
' True from the first field assignment until the method ends. The two TextEdit24 handlers run the
' same body: the Add/Less value of DataGridView2's current row picks the credit or debit side, and
' the typed text either lists every matching ledger or filters by prefix through TALedMastQuery
' into EasyaccountDataSet.LedMastQuery.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    'mod key
    ' 0 for exit
    ' 1 - add, 2 - update
    ' 7 for autoselection of cmd b name according to entry date
    ''' <summary>
    ''' Loads the saved bill whose reference number is in ComboBoxEdit1, not the one in PurchaseNo.
    ''' Val turns non-numeric text into 0. If no row matches, the form is left as it was apart from
    ''' DataLoad and the focus.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Integer)

        ' The connection string comes from the appSettings key MyConnectionString; the Using block
        ' disposes the connection when it ends, also when an exception leaves it.
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            con.Open()

            ' The reference number and company ID are joined into the SQL text and only the year
            ' is a parameter; Val keeps leading digits, so "12A" in ComboBoxEdit1 searches for 12.
            Dim cmdstr As String = "SELECT * FROM subbillmain WHERE subbillrefno=" & Val(ComboBoxEdit1.Text) & " and CompID =" & MyCompanyID & " and year=@year"
            Dim sqlcmd As New SqlCommand(cmdstr, con)
            sqlcmd.Parameters.AddWithValue("@year", CurAcYear)
            Dim datareadermain As SqlDataReader = sqlcmd.ExecuteReader()

            If datareadermain.HasRows Then

                ' Mode 2 in the mod key list above marks the loaded bill as an update.
                modkey = 2

                ' Read is called once, so if several rows match only the first one is loaded.
                datareadermain.Read()
                DataLoad = True
                With datareadermain
                    ' Each !name reads that column of the current header row; no DBNull checks are
                    ' made, so every column used here must hold a value.
                    TransID = !transid
                    TransRefNumber = !transrefno
                    SubBillID = !subbillid
                    Label3.Text = !subbillrefno
                    ' Format turns the stored date into text in CSDateFormat, and the assignment
                    ' converts that text back to a DateTime, so CSDateFormat must produce text the
                    ' current culture can parse.
                    DateEdit1.DateTime = Format(!subbillrefdate, CSDateFormat)

                    'total purchase upto month
                    LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)


                    TextEdit2.Text = !contractorname
                    ' On a reloaded bill the contractor name can no longer be edited in the form.
                    TextEdit2.Properties.ReadOnly = True
                    ContractorID = !contractorid
                    LedgerID = !ledgerid

                    ' The party's current master record is read by ContractorID, which was just
                    ' set from the bill row.
                    Dim CmdstrC As String = "SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & ContractorID
                    Dim sqlcmdc As New SqlCommand(CmdstrC, con)
                    ' This reader runs on the same connection while the header reader is still
                    ' open; CloseConnection would close the connection when this reader closes,
                    ' and the Using block disposes it in any case.
                    Dim datareaderc As SqlDataReader = sqlcmdc.ExecuteReader(CommandBehavior.CloseConnection)

                    ' When the party exists, the address, DisType and PriceGrp come from
                    ' partymast. Otherwise the address saved on the bill row is used, and DisType
                    ' and PriceGrp keep whatever values they already had.
                    If datareaderc.HasRows Then

                        datareaderc.Read()
                        TextEdit3.Text = datareaderc("street")
                        TextEdit4.Text = datareaderc("area")
                        TextEdit5.Text = datareaderc("place")
                        TextEdit6.Text = datareaderc("pincode")
                        DisType = datareaderc("distype")
                        PriceGrp = datareaderc("pricegroup")

                    Else
                        TextEdit3.Text = !street
                        TextEdit4.Text = !area
                        TextEdit5.Text = !place
                        TextEdit6.Text = !pincode
                    End If

                    ' Runs before CheckedComboBoxEdit2's text and tag are set from the bill
                    ' further down.
                    LoadSelDCs()

                    ' The ledger balance is taken at the bill's entry date or at CSToDate. The
                    ' loop writes the label once per entry, so the last pair in the dictionary
                    ' wins and an empty dictionary leaves the label unchanged. The label shows the
                    ' amount formatted with CSGenDecNos, a space, then the string value.
                    If ShowBalOnEntryDate = True Then
                        Dim DicStr As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each item As KeyValuePair(Of Decimal, String) In DicStr
                            LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                    Else
                        Dim DicStr As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each item As KeyValuePair(Of Decimal, String) In DicStr
                            LabelControl16.Text = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                    End If

                    ' The bill number is also locked once the bill is loaded.
                    TextEdit26.Text = !subbillno
                    TextEdit26.Properties.ReadOnly = True
                    ' Same format-and-parse round trip as the entry date above.
                    DateEdit2.DateTime = Format(!subbilldate, CSDateFormat)
                    ComboBoxEdit8.Text = !jobworkledger 'wages
                    WagesLedgerID = !jobworkledgerid
                    ComboBoxEdit9.Text = !creditcash
                    ComboBoxEdit10.Text = !billtype
                    CheckedComboBoxEdit2.Text = !dcnos
                    ' The tag keeps the stored DC ids beside the DC numbers shown as text.
                    CheckedComboBoxEdit2.Tag = !dcnosid
                    TextEdit13.Text = !dcdate
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, !subtotal)
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, !billamount)
                    TextEdit17.Text = Format(!roff, CSGenDecNos)
                    TextEdit8.Text = !transportname
                    TextEdit9.Text = !vehicleno
                    TextEdit7.Text = !receiptno
                    ComboBoxEdit7.Text = !freight
                    TextEdit1.Text = !packingdetails
                    CashLedgerID = !cashledgerid
                    CashLedgerName = !cashledgername
                End With

                '----------datareader for detail-------------

                DataGridView1.Rows.Clear()
                ' i is an Integer, so it counts every detail line.
                Dim i As Integer = 0

                ' Label3.Text was set from subbillrefno above, so the detail query uses the same
                ' reference number as the header. Ordering by slno restores the lines in their
                ' saved order.
                Dim cmdstr1 As String = "SELECT * FROM subbilldetail WHERE subbillid=" & SubBillID & " and subbillrefno=@subbillrefno and CompID =" & MyCompanyID & " and year=@year order by slno"
                Dim sqlcmd1 As New SqlCommand(cmdstr1, con)
                sqlcmd1.Parameters.AddWithValue("@subbillrefno", Label3.Text)
                sqlcmd1.Parameters.AddWithValue("@year", CurAcYear)
                Dim dataReader As SqlDataReader = sqlcmd1.ExecuteReader()
                If dataReader.HasRows Then
                    While dataReader.Read
                        With DataGridView1

                            .Rows.Add()
                            ' The serial shown is the grid's row count right after the add, not
                            ' the stored slno value.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = dataReader!itemcode
                            .Item("itemnamecol", i).Value = dataReader!itemname
                            ' Quantities in the item's main unit show decplace decimals; any other
                            ' unit shows none. For example, qty 12 with decplace 3 shows "12.000"
                            ' in the main unit and "12" otherwise.
                            If dataReader!qtyunit = dataReader!mainunit Then
                                .Item("qtycol", i).Value = FormatNumber(dataReader!qty, dataReader!decplace)
                            Else
                                .Item("qtycol", i).Value = FormatNumber(dataReader!qty, 0)
                            End If
                            .Item("qtyunitcol", i).Value = dataReader!qtyunit
                            .Item("pricecol", i).Value = Format(dataReader!price, CSGenDecNos)
                            .Item("priceunitcol", i).Value = dataReader!priceunit
                            .Item("amountcol", i).Value = Format(dataReader!amount, CSGenDecNos)
                            .Item("itemidcol", i).Value = dataReader!itemid
                            .Item("mainunitcol", i).Value = dataReader!mainunit
                            .Item("innerunitcol", i).Value = dataReader!innerunit
                            .Item("unittypecol", i).Value = dataReader!unittype
                            .Item("decplacecol", i).Value = dataReader!decplace
                            .Item("unitnoscol", i).Value = dataReader!unitnos
                            .Item("purpercol", i).Value = dataReader!purper
                            .Item("vatpercol", i).Value = dataReader!vatper
                            .Item("dutytypecol", i).Value = dataReader!dutytype
                            .Item("descriptioncol", i).Value = dataReader!description
                            .Item("isdescselectedcol", i).Value = dataReader!isdescselected
                            .Item("godidcol", i).Value = dataReader!godid
                            .Item("godnamecol", i).Value = dataReader!godname

                            ' A second copy of the item id as read from the database, kept in its
                            ' own column apart from itemidcol.
                            .Item("olditemidcol", i).Value = dataReader!itemid 'olditemid
                            i = i + 1
                        End With
                    End While

                    ' Leaves no cell selected in the detail grid once loading ends.
                    DataGridView1.CurrentCell = Nothing
                End If

                'detail added-----------------------

                '----------datareader2-------------

                i = 0
                ' i was reset to 0 just above, so the add/less rows are indexed from the top of
                ' this grid.
                DataGridView2.Rows.Clear()

                Dim cmdstr2 As String = "SELECT * FROM subbillsub WHERE subbillid=" & SubBillID & " and subbillrefno=@subbillrefno and CompID =" & MyCompanyID & " and year=@year order by slno"
                Dim sqlcmd2 As New SqlCommand(cmdstr2, con)
                sqlcmd2.Parameters.AddWithValue("@subbillrefno", Label3.Text)
                sqlcmd2.Parameters.AddWithValue("@year", CurAcYear)
                Dim datareader2 As SqlDataReader = sqlcmd2.ExecuteReader()
                If datareader2.HasRows Then

                    With DataGridView2
                        While datareader2.Read
                            .Rows.Add()

                            .Item("addlesscol", i).Value = datareader2!addless
                            .Item("detailscol", i).Value = datareader2!ledgername
                            .Item("amountcol1", i).Value = Format(datareader2!amount, CSGenDecNos)
                            .Item("ledgeridcol1", i).Value = datareader2!ledgerid
                            .Item("taxtypecol", i).Value = datareader2!taxtype
                            .Item("taxpercol", i).Value = datareader2!taxper

                            ' Each newly added amount cell becomes current in turn while loading,
                            ' and the selection is cleared once all rows are in.
                            DataGridView2.CurrentCell = .Item("amountcol1", i)
                            i = i + 1
                        End While
                    End With

                    DataGridView2.CurrentCell = Nothing
                End If

                'detail2 added-----------------------

                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                ' The timer and the status label are changed only when a bill was found.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End If
        End Using

        ' Reset whether or not a bill was found, so DataLoad is False after every call that does
        ' not throw.
        DataLoad = False

        DateEdit1.Focus()
        ' The function has no declared return type and always returns Nothing, so callers get no
        ' result from it.
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the ledger list when the add/less ledger box gets focus, filled according to the
    ''' Add/Less choice of the current add/less row.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim IsCredit As Boolean = False
        Dim lessadd As Boolean = False
        Dim CrDr As String = ""

        ' Needs a current row in DataGridView2. "Less" picks the credit side with lessadd True,
        ' and "Add" picks the debit side with IsCredit True. Any other value leaves CrDr empty and
        ' both flags False.
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsCredit = False
            lessadd = True
            CrDr = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsCredit = True
            lessadd = False
            CrDr = "Debit"
        End If

        ' Text that is empty or only spaces loads the unfiltered list. Otherwise the untrimmed
        ' text plus "%" becomes the pattern, so " Fr" is sent as " Fr%".
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxGrpSubGrpQueryFound As Boolean = False
                Dim InTaxGrpQueryFound As Boolean = False
                ' When IsInQueryFound returns False, no query runs and the lookup table keeps its
                ' previous rows.
                If IsInQueryFound("Job Work", ComboBoxEdit11.Text) = True Then
                    InTaxGrpSubGrpQueryFound = GetInTaxSubGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                    InTaxGrpQueryFound = GetInTaxGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                    ' Both lookups true use the combined group and subgroup query, only the
                    ' subgroup one uses InTaxSubGrp, and only the group one uses InTaxGrp. When
                    ' neither is true, nothing is loaded.
                    If InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                    ElseIf InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                    ElseIf InTaxGrpSubGrpQueryFound = False And InTaxGrpQueryFound = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                    End If
                End If
            Catch ex As Exception
                ' Any failure while querying is shown in a message box and not passed on.
                MessageBox.Show((ex.Message))
            End Try
            ' Leaves before the pattern branch below, so only one query runs per call.
            Exit Sub
        End If

        Try
            Dim InTaxGrpSubGrpQueryFound As Boolean = False
            Dim InTaxGrpQueryFound As Boolean = False
            If IsInQueryFound("Job Work", ComboBoxEdit11.Text) = True Then
                InTaxGrpSubGrpQueryFound = GetInTaxSubGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                InTaxGrpQueryFound = GetInTaxGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                If InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = True Then
                    Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text + "%", False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                ElseIf InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = False Then
                    Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text + "%", False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                ElseIf InTaxGrpSubGrpQueryFound = False And InTaxGrpQueryFound = True Then
                    Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text + "%", False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show((ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Every typed character is replaced by what TCase returns for it and the current text.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus body on every edit so the list follows the typing; the two bodies are
    ''' identical, so a change to one must also be made to the other.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim IsCredit As Boolean = False
        Dim lessadd As Boolean = False
        Dim CrDr As String = ""

        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsCredit = False
            lessadd = True
            CrDr = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsCredit = True
            lessadd = False
            CrDr = "Debit"
        End If

        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxGrpSubGrpQueryFound As Boolean = False
                Dim InTaxGrpQueryFound As Boolean = False
                If IsInQueryFound("Job Work", ComboBoxEdit11.Text) = True Then
                    InTaxGrpSubGrpQueryFound = GetInTaxSubGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                    InTaxGrpQueryFound = GetInTaxGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                    If InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                    ElseIf InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                    ElseIf InTaxGrpSubGrpQueryFound = False And InTaxGrpQueryFound = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show((ex.Message))
            End Try
            Exit Sub
        End If

        Try
            Dim InTaxGrpSubGrpQueryFound As Boolean = False
            Dim InTaxGrpQueryFound As Boolean = False
            If IsInQueryFound("Job Work", ComboBoxEdit11.Text) = True Then
                InTaxGrpSubGrpQueryFound = GetInTaxSubGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                InTaxGrpQueryFound = GetInTaxGrpQuery(CrDr, "Job Work", ComboBoxEdit11.Text)
                If InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = True Then
                    Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text + "%", False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                ElseIf InTaxGrpSubGrpQueryFound = True And InTaxGrpQueryFound = False Then
                    Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text + "%", False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                ElseIf InTaxGrpSubGrpQueryFound = False And InTaxGrpQueryFound = True Then
                    Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text + "%", False, IsCredit, ComboBoxEdit11.Text, "Job Work", lessadd)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show((ex.Message))
        End Try
    End Sub

End Class
