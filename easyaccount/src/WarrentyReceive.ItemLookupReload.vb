' Supports a warranty-receive form in two ways: it helps pick items into the entry grid, and it
' reloads a saved receive record. Focusing or typing in the item code box (TextEdit18) or the item
' name box (TextEdit19) refills EasyaccountDataSet1.ClaimSubmitSub through TAClaimSubmitSub,
' filtered by MyCompanyID and SupplierID, and shows DGVClaimSubmitSub as a pick list. Up or Down
' moves focus into that list, and Enter or Tab copies the chosen list row into the current row of
' DataGridView1. DataReload reads a claimreceive header and its claimsubmitsub lines for the
' current company and CurAcYear, then fills the header controls and the grid. The SupplierID it
' sets is the filter every later lookup uses.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the same query choice as TextEdit18_TextChanged, so the pick list is current as soon as
    ''' the code box is entered. A blank or whitespace-only box lists all of the supplier's items,
    ''' and any other text narrows the list with FillByItemCodeLike.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVClaimSubmitSub.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                ' A failed fill is only reported in a message box, and the list keeps whatever
                ' rows it held before.
                TAClaimSubmitSub.FillByItemCode(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAClaimSubmitSub.FillByItemCodeLike(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, Me.TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs a database query on every edit of the code box, including edits made in code, so each
    ''' assignment to TextEdit18.Text also refills the list.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVClaimSubmitSub.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                TAClaimSubmitSub.FillByItemCode(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAClaimSubmitSub.FillByItemCodeLike(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, Me.TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Picks one of four fills from two tests: whether the current grid row already has an item
    ''' code, and whether the name box is blank. For example, code "A10" in the row and "bolt" typed
    ''' gives FillByItemCodeNameLike with both values, while no code and no text gives
    ''' FillByItemName.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVClaimSubmitSub.Visible = True
        With DataGridView1
            ' VB's Trim turns a Nothing cell value into "", so a new row whose code cell was never
            ' set counts as having no code.
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAClaimSubmitSub.FillByItemName(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAClaimSubmitSub.FillByItemNameLike(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, Me.TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAClaimSubmitSub.FillByItemCodeName(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAClaimSubmitSub.FillByItemCodeNameLike(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, Me.TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles navigation out of the name box and commits a chosen item into the current row of
    ''' DataGridView1.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVClaimSubmitSub.RowCount > 0 Then
                ' Records that the list was entered from the name box: 2 here, where
                ' TextEdit18_KeyDown uses 1.
                ItemMasterGridIDX = 2
                DGVClaimSubmitSub.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        ' On Enter or Tab, a blank name is read as a request to finish item entry, and a non-blank
        ' name commits the selected pick-list row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' With only one grid row there is nothing to keep once a row is removed, so focus
                ' simply stays in the name box.
                If DataGridView1.RowCount > 1 Then
                    Dim yn As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", _
                                                MsgBoxStyle.YesNo, "FINISH..?!")
                    If yn = vbYes Then
                        ' Answering Yes drops the current row, which is the unfinished row being
                        ' typed into, then moves on to ComboBoxEdit9.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell() = Nothing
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
                    If DGVClaimSubmitSub.RowCount > 0 Then
                        ' The handler is detached while the name is written back, so
                        ' TextEdit19_TextChanged does not refill the list. A refill could move
                        ' DGVClaimSubmitSub.CurrentRow before the fields below are copied from it.
                        RemoveHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                        TextEdit19.Text = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        AddHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                        ' Code and name are written before the scan below, which compares columns
                        ' 0 and 1 of the current row with every other row.
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        ' A single row has nothing to clash with, so the scan only runs when the
                        ' grid holds more than one row.
                        If DataGridView1.RowCount > 1 Then
                            ' Each other row is checked for the same column 0 and column 1 values.
                            ' For example, if rows 0 and 2 match while row 2 is current, the scan
                            ' hits at i = 0: it clears only column 1 of row 2 and the name box,
                            ' then exits before any other field is copied.
                            For i As Integer = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                    If DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            ' The duplicate message is paired with Timer1 being
                                            ' enabled. The success path further down disables the
                                            ' timer and hides the label.
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                            Me.TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' The remaining fields are copied only after the duplicate scan passes,
                        ' taken from the same pick-list row as the code and name.
                        .Item("itemidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("itemidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        .Item("qtycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtycol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        .Item("qtyunitcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtyunitcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                        .Item("descriptioncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("descriptioncol2", DGVClaimSubmitSub.CurrentRow.Index).Value
                        ' A blank godown cell becomes id 0 and an empty name, so the numeric test
                        ' on godidcol further down has a number to compare.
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

                        ' With multiple godowns, GroupControl6 is shown level with the name box
                        ' and ComboBoxEdit21 is prefilled only when the row already has a godown
                        ' id above 0. This path neither adds a row nor moves the current cell.
                        If CSInvUseMultiGodown = True Then
                            GroupControl6.Visible = True
                            GroupControl6.Top = TextEdit19.Top
                            If DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value > 0 Then
                                ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                            Else
                                ComboBoxEdit21.Text = ""
                            End If
                            ComboBoxEdit21.Focus()
                        Else
                            ' A new row is appended only from the last row, and its olditemidcol
                            ' is set to 0. Rows loaded by DataReload instead carry their saved
                            ' item id there.
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            End If
                            .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                            ' Because CurrentCell has just moved, CurrentRow now points to the
                            ' next row, so its serial is its index plus one. For example, moving
                            ' from index 2 to index 3 writes slno 4.
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        End If
                    End If
                End With
                ' Also runs when the pick list was empty and nothing was copied, so the list is
                ' hidden in either case.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVClaimSubmitSub.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        ' Every typed character goes through TCase together with the box's current text, and the
        ' typed key is replaced by what TCase returns.
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Uses the same four-way choice as TextEdit19_GotFocus, rerun on each change to the name box
    ''' unless the handler is detached, as happens in TextEdit19_KeyDown.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVClaimSubmitSub.Visible = True
        With DataGridView1
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAClaimSubmitSub.FillByItemName(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAClaimSubmitSub.FillByItemNameLike(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, Me.TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit19.Text) = "" Then
                    Try
                        TAClaimSubmitSub.FillByItemCodeName(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAClaimSubmitSub.FillByItemCodeNameLike(EasyaccountDataSet1.ClaimSubmitSub, MyCompanyID, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, Me.TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The code box gets the same TCase treatment of each typed character as the name box.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVClaimSubmitSub.RowCount > 0 Then
                ' Records that the list was entered from the code box: 1 here, where the name box
                ' uses 2.
                ItemMasterGridIDX = 1
                DGVClaimSubmitSub.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is accepted, and the cell moves on to the name column, where the name
            ' lookup can run without a code filter.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVClaimSubmitSub.RowCount > 0 Then
                    ' TextEdit18's TextChanged handler stays attached, so this assignment refills
                    ' the list with FillByItemCodeLike using the chosen code.
                    TextEdit18.Text = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' An empty pick list means the typed code matched nothing for this supplier,
                    ' so the text is cleared and focus stays in the box.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Loads one saved receive. CallFrom 0 matches SalesNo against ReceiveRefno and CallFrom 1
    ''' matches it against ReceiveID, both limited to MyCompanyID and CurAcYear. The work is done by
    ''' the form fields and controls it sets, and the return value is always Nothing.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)
        ' The connection string comes from the appSettings key MyConnectionString. The Using block
        ' closes the connection on every exit path.
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            Dim rde As SqlDataReader
            con.Open()
            Dim Sq As String = ""
            If CallFrom = 0 Then
                Sq = "SELECT * FROM claimreceive WHERE ReceiveRefno=@SalesNo and CompID =@CompID and  year=@Year"

            ElseIf CallFrom = 1 Then
                Sq = "SELECT * FROM claimreceive WHERE ReceiveID=@SalesNo and CompID =@CompID and  year=@Year"
            End If
            Dim com As New SqlClient.SqlCommand(Sq, con)
            com.Parameters.AddWithValue("@SalesNo", SalesNo)
            com.Parameters.AddWithValue("@CompID", MyCompanyID)
            com.Parameters.AddWithValue("@Year", CurAcYear)
            rde = com.ExecuteReader()
            ' Only the first matching header row is read. When nothing matches, the form is left
            ' exactly as it was.
            If rde.HasRows Then
                rde.Read()
                ' DataLoad is true while the controls are being filled and is set back to false at
                ' the end of the successful load.
                DataLoad = True
                With rde
                    ReceiveID = .Item("ReceiveID")
                    Label3.Text = .Item("ReceiveRefno")
                    ' The date is formatted with CSDateFormat, and VB then converts that string
                    ' back to a DateTime for the editor.
                    DateEdit1.DateTime = Format(.Item("date"), CSDateFormat)
                    TextEdit2.Text = .Item("suppliername")
                    SupplierID = .Item("SupplierID")
                    ' The supplier's address is looked up by the SupplierID just read from the
                    ' header.
                    Dim cmd As New SqlClient.SqlCommand("SELECT street, area, place, pincode FROM partymast WHERE partyid=@PartyID", con)
                    cmd.Parameters.AddWithValue("@PartyID", SupplierID)
                    Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If rd.HasRows Then
                        rd.Read()
                        TextEdit3.Text = rd.Item("street")
                        TextEdit4.Text = rd.Item("area")
                        TextEdit5.Text = rd.Item("place")
                        TextEdit6.Text = rd.Item("pincode")
                    End If
                    TextEdit8.Text = .Item("transport")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receiptno")
                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                    ComboBoxEdit9.Text = .Item("servicetype")
                    TextEdit12.Text = .Item("servicecharge")
                    ' The bill number is kept in ExRefNo as well as being shown in TextEdit11.
                    ExRefNo = .Item("billno")
                    TextEdit11.Text = .Item("billno")
                    ComboBoxEdit8.Text = .Item("serviceledger")
                    ServiceLedgerID = .Item("serviceledgerid")
                    ComboBoxEdit5.Text = .Item("bankcashledgername")
                    BankCashLedgerID = .Item("bankcashledgerid")
                    ExReceiptEntryRefNumber = .Item("receipttransrefno")
                    ExEntryRefNumber = .Item("transrefno")
                    ComboBoxEdit6.Text = .Item("paymentby")
                    ' .Date drops any time part of the cheque or DD date.
                    DateEdit7.DateTime = CDate(.Item("chqdddate")).Date
                    CheckEdit1.Checked = .Item("ispayment")
                    ' The payment ledger, payment mode and cheque date controls are editable only
                    ' when the record was saved with ispayment set.
                    If CheckEdit1.Checked = True Then
                        ComboBoxEdit5.Enabled = True
                        ComboBoxEdit6.Enabled = True
                        DateEdit7.Enabled = True
                    Else
                        ComboBoxEdit5.Enabled = False
                        ComboBoxEdit6.Enabled = False
                        DateEdit7.Enabled = False
                    End If
                End With
                'Subtable
                DataGridView1.Rows.Clear()
                ' RowIDX is an Integer, so it addresses every row.
                Dim RowIDX As Integer = 0
                ' Lines are matched on ReturnID = ReceiveID and read in slno order, so the grid
                ' shows them in their saved sequence.
                Sq = "SELECT * FROM claimsubmitsub WHERE ReturnID=@ReturnID and CompID =@CompID and  year=@Year order by slno"
                Dim comsub As New SqlClient.SqlCommand(Sq, con)
                comsub.Parameters.AddWithValue("@ReturnID", ReceiveID)
                comsub.Parameters.AddWithValue("@CompID", MyCompanyID)
                comsub.Parameters.AddWithValue("@Year", CurAcYear)
                Dim rdesub As SqlClient.SqlDataReader
                rdesub = comsub.ExecuteReader
                If rdesub.HasRows Then
                    Do While rdesub.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial is taken from the grid's row count right after the add,
                            ' so the rows are renumbered in read order instead of copying the
                            ' stored slno.
                            .Item("slnocol", RowIDX).Value = .RowCount
                            .Item("itemcodecol", RowIDX).Value = rdesub.Item("itemcode")
                            .Item("itemnamecol", RowIDX).Value = rdesub.Item("itemname")
                            ' A quantity in the item's main unit keeps decplace decimals, and any
                            ' other unit is shown with none. For example, qty 12 with decplace 2
                            ' shows "12.00" in the main unit and "12" otherwise.
                            If rdesub.Item("qtyunit") = rdesub.Item("mainunit") Then
                                .Item("qtycol", RowIDX).Value = FormatNumber(rdesub.Item("qty"), rdesub.Item("decplace"))
                            Else
                                .Item("qtycol", RowIDX).Value = FormatNumber(rdesub.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", RowIDX).Value = rdesub.Item("qtyunit")
                            .Item("itemidcol", RowIDX).Value = rdesub.Item("itemid")
                            .Item("descriptioncol", RowIDX).Value = rdesub.Item("description")
                            .Item("godidcol", RowIDX).Value = rdesub.Item("godid")
                            .Item("godnamecol", RowIDX).Value = rdesub.Item("godname")
                            ' olditemidcol keeps the item id as it was saved, which sets loaded
                            ' rows apart from rows added during entry, where it is 0.
                            .Item("olditemidcol", RowIDX).Value = rdesub.Item("itemid")
                            .Item("isreturncol", RowIDX).Value = rdesub.Item("isreturn")
                            .Item("returnidcol", RowIDX).Value = rdesub.Item("returnid")
                            .Item("isdeliverycol", RowIDX).Value = rdesub.Item("isdelivery")
                            .Item("deliveryIDCol", RowIDX).Value = rdesub.Item("deliveryid")
                            .Item("claimidcol", RowIDX).Value = rdesub.Item("claimid")
                            .Item("claimrefnocol", RowIDX).Value = rdesub.Item("claimrefno")
                            RowIDX = RowIDX + 1
                        End With
                    Loop
                    ' Clearing the current cell leaves no row selected after the load.
                    DataGridView1.CurrentCell() = Nothing
                End If
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                ' DataLoad is reset only here, and focus moves to the date with the party lookup
                ' grid hidden.
                DataLoad = False
                DateEdit1.Focus()
                PartyMastQueryDataGridView.Visible = False
            End If
        End Using
        ' Always returns Nothing, so callers can rely only on the form state this method sets.
        Return Nothing
    End Function

End Class
