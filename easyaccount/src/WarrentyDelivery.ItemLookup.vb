' Handles item entry in the delivery grid DataGridView1 and reloads a saved ClaimDelivery record
' with its claimsub lines. Two floating editors serve the grid: TextEdit18 for column 1 and
' TextEdit19 for column 2. Focusing or typing in either one refills EasyaccountDataSet1.ClaimSub
' through TAClaimSub for the current company and CustomerID, and shows the lookup grid
' DGVClaimSubmitSub. Up or Down moves focus into the lookup, and Enter or Tab takes the lookup's
' current row into the grid. DataGridView1_CellLeave then copies the editor text into the cell and
' hides the editor. CustomerID is set by DataReload and read by every lookup query, so it must be
' in place before the lookups can return that customer's lines.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class WarrentyDelivery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This only acts when the cell being left is in column 1 or 2 and its editor (TextEdit18 or
    ''' TextEdit19) is still visible. The editor's text is written into that cell and the editor is
    ''' hidden. A hidden editor leaves the cell untouched. The KeyDown handlers use this when they
    ''' move CurrentCell after setting an editor's text.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Shows the lookup and refills ClaimSub for the company and CustomerID. A blank or
    ''' whitespace-only code loads the unfiltered list; otherwise the typed text is passed as an
    ''' extra argument. Query errors are only shown in a message box, and focus stays where it is.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVClaimSubmitSub.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                Me.TAClaimSub.FillByItemCode(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAClaimSub.FillByItemCodeLike(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Repeats the query choice of TextEdit18_GotFocus on every edit, so the lookup follows each
    ''' keystroke. It also fires when TextEdit18_KeyDown writes the chosen code into the box, which
    ''' reloads the lookup for that code.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVClaimSubmitSub.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                Me.TAClaimSub.FillByItemCode(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAClaimSub.FillByItemCodeLike(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The query depends on the current grid row. If itemcodecol is blank (a Nothing value also
    ''' trims to blank), names are queried for the customer, optionally with the typed text. Once a
    ''' code is present, the row's code is passed as well, alone or with the typed text.
    ''' DataGridView1.CurrentRow must be set, because its index is read without a check.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVClaimSubmitSub.Visible = True

        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        Me.TAClaimSub.FillByItemName(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAClaimSub.FillByItemNameLike(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        Me.TAClaimSub.FillByItemCodeName(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAClaimSub.FillByItemCodeNameLike(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With


    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the lookup when it has rows and records 2 in ItemMasterGridIDX;
    ''' TextEdit18 records 1 instead. Enter or Tab either ends item entry (blank text) or copies the
    ''' lookup's current row into the current grid row.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVClaimSubmitSub.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVClaimSubmitSub.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        ' Blank text on Enter or Tab counts as finishing item entry only when the grid has more
        ' than one row. With a single row, focus simply stays in the editor.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                If DataGridView1.RowCount > 1 Then

                    Dim ynval As MsgBoxResult
                    ynval = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")

                    If ynval = MsgBoxResult.Yes Then
                        ' On Yes, the current row is removed, no cell is left current, the lookup
                        ' is hidden and focus moves to ComboBoxEdit9.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ComboBoxEdit9.Focus()
                        DGVClaimSubmitSub.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                With DataGridView1
                    ' With an empty lookup nothing is copied, but the timer, status label and
                    ' lookup are still cleared after the With block.
                    If DGVClaimSubmitSub.RowCount > 0 Then
                        ' The handler is detached while the chosen name is written back. Otherwise
                        ' the assignment would rerun the lookup query and refill ClaimSub before
                        ' the lookup's current row is read for the remaining columns.
                        RemoveHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                        TextEdit19.Text = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        AddHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        DataGridView1.Item("itemNamecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                        ' The duplicate check runs whenever there are other rows to compare
                        ' against.
                        If DataGridView1.RowCount > 1 Then
                            ' Every other row is compared with the current row on columns 0 and 1;
                            ' the current row is skipped by matching its index against k. A match
                            ' on both stops the pick: only column 1 of the current row and the
                            ' editor are cleared, Timer1 stays running, and the handler exits
                            ' before ids, quantity or claim keys are copied. Clearing the editor
                            ' fires TextEdit19_TextChanged, which refills the lookup.
                            For k = 0 To .RowCount - 1
                                If .CurrentRow.Index <> .Item(1, k).RowIndex Then
                                    If .Item(0, k).Value = .Item(0, .CurrentRow.Index).Value Then
                                        If .Item(1, k).Value = .Item(1, .CurrentRow.Index).Value Then

                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                            DataGridView1.Item(1, .CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub

                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' The lookup's item id, quantity, unit, description and return, delivery
                        ' and claim keys are copied by column name. The lookup's columns mostly
                        ' end in 1 (description in 2), so renaming a column on either grid only
                        ' fails at run time.
                        .Item("itemidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("itemidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                        .Item("qtycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtycol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                        .Item("qtyunitcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtyunitcol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                        .Item("descriptioncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("descriptioncol2", DGVClaimSubmitSub.CurrentRow.Index).Value

                        ' A blank godown id becomes 0 with an empty name, so the CInt test below
                        ' gets a number. A row that already holds a godown keeps it, since a
                        ' numeric 0 trims to "0", not blank.
                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                            .Item("godidcol", .CurrentRow.Index).Value = 0
                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                        End If

                        .Item("returnidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("returnidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        .Item("isreturncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("isreturncol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                        .Item("isdeliverycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("isdeliverycol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                        .Item("deliveryidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("deliveryidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        .Item("claimidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("claimidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        .Item("claimrefnocol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("claimrefnocol1", DGVClaimSubmitSub.CurrentRow.Index).Value


                        ' With multiple godowns enabled, the row is not advanced here.
                        ' GroupControl6 is shown level with the editor, and ComboBoxEdit21 gets
                        ' focus, pre-filled with the row's godown name only when its id is above
                        ' 0.
                        If CompSetModule.CSInvUseMultiGodown = True Then

                            GroupControl6.Visible = True
                            GroupControl6.Top = TextEdit19.Top
                            If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                                ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                            Else
                                ComboBoxEdit21.Text = ""
                            End If
                            ComboBoxEdit21.Focus()

                        Else
                            ' The grid grows only when the current row is the last one. The new
                            ' row's olditemidcol is set to 0, whereas rows loaded by DataReload
                            ' hold their stored item id there.
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            End If

                            ' CurrentCell moves before the serial number is written, so slnocol
                            ' lands on the new current row. For example, from row index 2 of 3
                            ' rows, row 3 is added, the cell moves to row 3, and that row's
                            ' slnocol becomes 4. Leaving the cell also lets
                            ' DataGridView1_CellLeave store TextEdit19's text if the editor was
                            ' over column 2.
                            .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                        End If
                    End If

                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVClaimSubmitSub.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for that character and the
    ''' text already in the box.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Repeats the branch in TextEdit19_GotFocus on each change. It also fires when the duplicate
    ''' check clears the box, which refills the lookup.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVClaimSubmitSub.Visible = True
        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        Me.TAClaimSub.FillByItemName(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAClaimSub.FillByItemNameLike(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        Me.TAClaimSub.FillByItemCodeName(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAClaimSub.FillByItemCodeNameLike(Me.EasyaccountDataSet1.ClaimSub, GeneralSetting.MyCompanyID, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same character substitution as TextEdit19_KeyPress, applied to the code editor.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Up or Down mirrors TextEdit19_KeyDown, with ItemMasterGridIDX set to 1. Enter or Tab with a
    ''' blank code skips the lookup and moves straight to the ItemNameCol cell of the same row.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVClaimSubmitSub.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVClaimSubmitSub.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Sub
            Else
                ' A code is accepted only while the lookup has rows. The lookup's current code
                ' replaces the typed text, so a partial entry such as "AB" becomes the full code
                ' of the highlighted row. Moving to ItemNameCol then lets DataGridView1_CellLeave
                ' store it in column 1. An empty lookup instead clears the box, shows the status
                ' message with Timer1 running, and keeps focus here.
                If DGVClaimSubmitSub.RowCount > 0 Then
                    TextEdit18.Text = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads one ClaimDelivery header and its claimsub lines for the current company and accounting
    ''' year into the form. CallFrom 0 matches SalesNo against DeliveryRefNo, and 1 matches it
    ''' against DeliveryID; only these two values set query text. If no header matches, nothing on
    ''' the form changes. The function always returns Nothing and works only through controls and
    ''' fields.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte) As Object

        Dim myConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(myConnString)
            myConnection.Open()

            Dim str As String
            str = ""
            Dim sqlcmd As SqlClient.SqlCommand
            Dim DataReader As SqlClient.SqlDataReader
            If CallFrom = 0 Then
                str = "SELECT * FROM ClaimDelivery WHERE DeliveryRefNo=@SalesNo and CompID =@CompID and  year=@Year"
            ElseIf CallFrom = 1 Then
                str = "SELECT * FROM ClaimDelivery WHERE DeliveryID=@SalesNo and CompID =@CompID and  year=@Year"
            End If

            sqlcmd = New SqlClient.SqlCommand(str, myConnection)
            sqlcmd.Parameters.AddWithValue("@SalesNo", SalesNo)
            sqlcmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, because SqlClient does not send a
            ' parameter whose value is Nothing and the query would then fail.
            sqlcmd.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            DataReader = sqlcmd.ExecuteReader
            If DataReader.HasRows Then
                ' Only the first matching header row is read.
                DataReader.Read()

                ' DataLoad stays True while the header controls and the line grid are filled, and
                ' is set back to False at the end of the load.
                DataLoad = True
                With DataReader
                    DeliveryID = .Item("DeliveryID")
                    Label3.Text = CStr(.Item("DeliveryRefNo"))
                    DateEdit1.DateTime = Format(.Item("date"), CSDateFormat)
                    TextEdit2.Text = CStr(.Item("CustomerName"))
                    ' After a reload, the ClaimSub lookup queries in this file filter on the
                    ' CustomerID set here.
                    CustomerID = CInt(.Item("CustomerID"))

                    'area,pincode,street,place are displayed for selected customer

                    Dim sqlCommand = New SqlClient.SqlCommand("SELECT street, area, place, pincode FROM partymast WHERE partyid=@PartyID", myConnection)
                    sqlCommand.Parameters.AddWithValue("@PartyID", CustomerID)

                    Dim DataReader2 As SqlClient.SqlDataReader
                    ' The address is read on the same connection. If no partymast row matches, the
                    ' four address boxes keep whatever text they held before.
                    DataReader2 = sqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If DataReader2.HasRows Then
                        DataReader2.Read()
                        TextEdit3.Text = CStr(DataReader2.Item("street"))
                        TextEdit4.Text = CStr(DataReader2.Item("area"))
                        TextEdit5.Text = CStr(DataReader2.Item("place"))
                        TextEdit6.Text = CStr(DataReader2.Item("pincode"))
                    End If

                    TextEdit8.Text = CStr(.Item("transport"))
                    TextEdit9.Text = CStr(.Item("vehicleno"))

                    TextEdit7.Text = CStr(.Item("receiptno"))
                    ComboBoxEdit7.Text = CStr(.Item("freight"))
                    TextEdit1.Text = CStr(.Item("packingdetails"))
                    TextEdit10.Text = CStr(.Item("remarks"))
                    ComboBoxEdit9.Text = CStr(.Item("servicetype"))
                    TextEdit12.Text = CStr(.Item("servicecharge"))

                    ' billno is shown in TextEdit11 and also kept in ExRefNo. The ledger ids and
                    ' the two transaction reference numbers go only into form fields, not into
                    ' controls.
                    ExRefNo = CStr(.Item("billno"))
                    TextEdit11.Text = CStr(.Item("billno"))
                    ComboBoxEdit8.Text = CStr(.Item("serviceledger"))
                    ServiceLedgerID = CInt(.Item("serviceledgerid"))
                    ComboBoxEdit5.Text = CStr(.Item("bankcashledgername"))
                    BankCashLedgerID = CInt(.Item("bankcashledgerid"))

                    ExReceiptEntryRefNumber = CInt(.Item("receipttransrefno"))
                    ExEntryRefNumber = CInt(.Item("transrefno"))
                    ComboBoxEdit6.Text = CStr(.Item("paymentby"))
                    DateEdit7.DateTime = CDate(.Item("chqdddate"))
                    ComboBoxEdit4.Text = CStr(.Item("custbank"))

                    CheckEdit1.Checked = CBool(.Item("isreceipt"))

                End With

                Dim sqlcmd1 As SqlClient.SqlCommand
                Dim dataReader1 As SqlClient.SqlDataReader

                ' Clearing first keeps i equal to the index of the row each Rows.Add creates,
                ' which the .Item(..., i) writes depend on.
                DataGridView1.Rows.Clear()
                ' i is an Integer, so it counts every line.
                Dim i As Integer
                i = 0
                str = "SELECT * FROM claimsub WHERE DeliveryID=@DeliveryID and CompID =@CompID and  year=@Year order by slno"
                sqlcmd1 = New SqlClient.SqlCommand(str, myConnection)
                sqlcmd1.Parameters.AddWithValue("@DeliveryID", DeliveryID)
                sqlcmd1.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                sqlcmd1.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                dataReader1 = sqlcmd1.ExecuteReader
                If dataReader1.HasRows Then
                    While dataReader1.Read
                        With DataGridView1
                            .Rows.Add()
                            ' slnocol is numbered from RowCount right after the add. The stored
                            ' slno only sets the order of the query.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = dataReader1.Item("itemcode")
                            .Item("itemnamecol", i).Value = dataReader1.Item("itemname")
                            ' A quantity in the item's main unit keeps decplace decimals, so 12.5
                            ' with decplace 2 shows as "12.50". A quantity in any other unit is
                            ' shown with no decimals.
                            If dataReader1.Item("qtyunit") = dataReader1.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(dataReader1.Item("qty"), dataReader1.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                .Item("qtycol", i).Value = FormatNumber(dataReader1.Item("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            .Item("qtyunitcol", i).Value = dataReader1.Item("qtyunit")
                            .Item("itemidcol", i).Value = dataReader1.Item("itemid")
                            .Item("descriptioncol", i).Value = dataReader1.Item("description")
                            .Item("godidcol", i).Value = dataReader1.Item("godid")
                            .Item("godnamecol", i).Value = dataReader1.Item("godname")
                            ' olditemidcol keeps the item id as loaded. itemidcol is overwritten
                            ' when another item is picked in TextEdit19_KeyDown, and olditemidcol
                            ' is not.
                            .Item("olditemidcol", i).Value = dataReader1.Item("itemid")
                            .Item("isreturncol", i).Value = dataReader1.Item("isreturn")
                            .Item("returnidcol", i).Value = dataReader1.Item("returnid")
                            .Item("isdeliverycol", i).Value = dataReader1.Item("isdelivery")
                            .Item("deliveryIDCol", i).Value = dataReader1.Item("deliveryid")
                            .Item("claimidcol", i).Value = dataReader1.Item("claimid")
                            .Item("claimrefnocol", i).Value = dataReader1.Item("claimrefno")

                            i = i + 1
                        End With
                    End While

                    ' The loaded grid is left with no current cell.
                    DataGridView1.CurrentCell = Nothing
                End If

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

                DataLoad = False
                ' Once loading ends, focus goes to the date field and the party search grid is
                ' hidden.
                DateEdit1.Focus()
                PartyMastQueryDataGridView.Visible = False
            End If
        End Using
        Return Nothing
    End Function

End Class
