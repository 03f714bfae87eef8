' Deletes and looks up sales delivery challans on the SalesDC form, and moves focus between its
' fields from the keyboard. The DC number box's Enter/Tab handler loads a saved challan by number,
' customer, ledger, company and year. It fills the header fields and the grid and sets the shared
' SalesDCID, the locked ref no box (TextEdit15) and the DCUsed flag. The delete button depends on
' that state: it removes the challan rows in one transaction on the main database and the
' itemtrans stock row in a second transaction on the stock database, then fires ToolStripButton1.
' Menu items only forward to toolbar buttons, and ProcessDialogKey swallows Tab so each field's
' KeyDown handler chooses where focus goes.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Configuration

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Deletes the challan currently identified by SalesDCID, the ref no box and CurAcYear, so a
    ''' challan must have been loaded through the DC number box first. The user must hold the
    ''' RDelete right and confirm before any connection is opened.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        On Error GoTo ErrHand

        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim result1 As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result1 = MsgBoxResult.No Then Exit Sub

        'delete the entire details
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(constr)
        con.Open()
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        cmd.Connection = con

        Dim tran As SqlTransaction
        tran = con.BeginTransaction

        cmd.Transaction = tran

        ' The stock tables are reached through StockConStr on a connection of their own, so the
        ' stock delete has its own transaction, separate from the main one.
        Dim stockcon As New SqlConnection(StockConStr)
        stockcon.Open()
        Dim stockcmd As SqlClient.SqlCommand
        stockcmd = New SqlClient.SqlCommand
        stockcmd.Connection = stockcon

        Dim stocktran As SqlTransaction
        stocktran = stockcon.BeginTransaction

        stockcmd.Transaction = stocktran

        ' DCUsed comes from the isdcused column read when the challan was loaded. A challan
        ' already used in a bill is never touched, though both transactions are still committed
        ' with nothing in them.
        If Not DCUsed Then

            'First Make All Items Flag As False Which are Not Used Here

            'Changing Description IsSelected Flag to False from purbilldetail table which is used while Showing BarCode in SalesBill Screen
            If UseSalesDescFrPurchase Then
                ' The challan lines are read on a third connection outside the transaction, while
                ' the flag updates go through cmd inside tran. This lets the reader stay open
                ' while the updates run.
                Dim purcon As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using mycon As New SqlConnection(purcon)
                    mycon.Open()

                    ' Returns one (description, itemid) pair per challan line. Each pair is used
                    ' to release the matching barcode/description rows in the other tables.
                    Dim purcmd As New SqlCommand("SELECT description, itemid FROM Salesdcsub WHERE Salesdcid=" & SalesDCID & " and dcrefno=@dcrefno and compid=" & MyCompanyID & " and year=@year", mycon)
                    purcmd.Parameters.AddWithValue("@dcrefno", Me.TextEdit15.Text)
                    purcmd.Parameters.AddWithValue("@year", CurAcYear)
                    Dim purDr As SqlDataReader = purcmd.ExecuteReader(CommandBehavior.CloseConnection)

                    With purDr
                        If .HasRows Then
                            While .Read
                                ' Parameters are rebuilt on every row because cmd is shared across
                                ' all five updates and the previous row's values would otherwise
                                ' remain.
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@itemid", purDr("itemid"))
                                cmd.Parameters.AddWithValue("@description", purDr("description"))

                                cmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID
                                cmd.ExecuteNonQuery()

                                '6/2/2011 For Strips Calculation Changes
                                cmd.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description"
                                ' Here the line's description is matched against
                                ' itemmastersub.boxno, so a description doubles as a box number
                                ' for this table.
                                cmd.ExecuteNonQuery()

                                'Changing Description IsSelected Flag to False from Salesreturndetails table which is used while Showing BarCode in SalesBill Screen
                                cmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID
                                cmd.ExecuteNonQuery()

                                'Changing Description IsSelected Flag to False from Subindcsub table which is used while Showing BarCode in SalesBill Screen
                                cmd.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID
                                cmd.ExecuteNonQuery()

                                'Changing Description IsSelected Flag to False from SubBillDetail table which is used while Showing BarCode in SalesBill Screen
                                cmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID " & _
                                                  "WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = @description) " & _
                                                  "AND (SubBillMain.BillType = 'Direct Bill')"
                                ' Only detail rows whose bill header has BillType 'Direct Bill'
                                ' are reset, through the join on SubBillID.
                                cmd.ExecuteNonQuery()

                            End While
                        End If
                    End With
                End Using
            End If

            ' Clears the @itemid/@description values left over from the loop before the delete
            ' parameters are added.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@dcrefno", Me.TextEdit15.Text)
            cmd.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
            cmd.Parameters.AddWithValue("@year", CurAcYear)

            ' The line rows are removed before the header, using the same id, ref no, company
            ' and year filter; the DC no box may hold a number the challan is being renamed to.
            cmd.CommandText = "DELETE from Salesdcsub WHERE Salesdcid=" & SalesDCID & " and dcrefno=@dcrefno and compid=" & MyCompanyID & " and year=@year"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from Salesdcmain WHERE Salesdcid=" & SalesDCID & " and dcrefno=@dcrefno and compid=" & MyCompanyID & " and year=@year"
            cmd.ExecuteNonQuery()


            '28/04/2009
            If IsSingleStkSystem Then
                'deleting entry from itemtrans table also

                stockcmd.Parameters.Clear()
                stockcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                stockcmd.Parameters.AddWithValue("@year", CurAcYear)
                ' Stock movements are keyed by company name and id, year, the fixed transtype
                ' 'Sales DC' and the challan id. This step only runs when IsSingleStkSystem is
                ' set.
                stockcmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='Sales DC' and transid=" & SalesDCID
                stockcmd.ExecuteNonQuery()
            End If

        Else
            MsgBox("This Sales DC Already Used in Sales Bill..! Not able to MODIFY/DELETE..!!", MsgBoxStyle.Information, "DC USED..!!")
        End If

        ' The main transaction commits before the stock one, and each covers only its own
        ' connection.
        tran.Commit()
        stocktran.Commit()
        If Not DCUsed Then MsgBox("Deleted Successfully..!!")

        ' Setting the transactions to Nothing after commit means that if a later step raises,
        ' ErrHand finds them empty and does not try to roll back work that is already committed.
        tran = Nothing
        cmd = Nothing

        con.Close()
        con.Dispose()

        stocktran = Nothing
        stockcmd = Nothing

        stockcon.Close()
        stockcon.Dispose()

        ' Fires the same action as the New menu item. This happens after both the successful
        ' delete and the used-challan message.
        Call ToolStripButton1.PerformClick()

        Exit Sub

ErrHand:
        ' Any error before the commits rolls back whichever transactions were started and disposes
        ' both connections. The VB error number and description are then shown.
        If tran IsNot Nothing Then tran.Rollback()
        If stocktran IsNot Nothing Then stocktran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        If stockcon IsNot Nothing Then stockcon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Disposes the form directly with no confirmation, unlike the Escape key.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each menu item below just clicks or focuses the matching toolbar control, so the logic lives
    ''' in one place.
    ''' </summary>
    Private Sub NewSalesDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesDCMenuItem.Click
        Call ToolStripButton1.PerformClick()
    End Sub

    Private Sub ViewSalesDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSalesDCMenuItem.Click
        Me.ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDCMenuItem.Click
        Call ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindSalesDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindSalesDCMenuItem.Click
        Call ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab in the DC number box either demands a number or looks the challan up. A number
    ''' that isn't found is treated as new and focus simply moves on to the DC date.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' A blank number starts Timer1 and shows the prompt in the status bar as well as in a
            ' message box.
            If Trim(Me.TextEdit7.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Type Sales DELIVERY CHALLAN NO..!!"
                Me.Timer1.Enabled = True
                MsgBox("Please Type Sales DELIVERY CHALLAN NO..!!", MsgBoxStyle.Information, "DC NUMBER..?!")
                Me.TextEdit7.Focus()
            Else
                ' The box is disabled once a challan is loaded, so a second Enter/Tab only moves
                ' focus instead of reloading.
                If Me.TextEdit7.Enabled = False Then
                    Me.DateEdit2.Focus()
                    Exit Sub
                End If

                Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using con As New SqlConnection(constr)

                    con.Open()

                    ' The lookup is narrowed by the current CustomerID and LedgerID, so the same
                    ' DC number under another customer is not found.
                    Dim query As String = "SELECT * FROM Salesdcmain WHERE dcno=@dcno and CustomerID=" & CustomerID & " and ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and year=@year"
                    Dim cmd As New SqlClient.SqlCommand(query, con)
                    cmd.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
                    cmd.Parameters.AddWithValue("@year", CurAcYear)

                    Dim dr As SqlDataReader = cmd.ExecuteReader

                    If dr.HasRows Then

                        dr.Read()

                        With dr

                            ' The ref no box is filled and locked, and SalesDCNumber, SalesDCID,
                            ' LedgerID and CustomerID are overwritten from the row. The delete and
                            ' grid queries then use these values.
                            Me.TextEdit15.Text = .Item("dcrefno")
                            Me.TextEdit15.Enabled = False

                            SalesDCNumber = .Item("dcrefno")
                            SalesDCID = .Item("Salesdcid")

                            ' The ref date is formatted with CSDateFormat into a string and
                            ' converted back when assigned to DateTime.
                            Me.DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)

                            Me.TextEdit2.Text = .Item("Customername")

                            LedgerID = .Item("ledgerid")
                            CustomerID = .Item("CustomerID")

                            ' When the party master has a row for this customer, its address and
                            ' distype win over the address saved on the challan. Otherwise the
                            ' challan's own street, area, place and pincode are shown and DisType
                            ' is left unchanged.
                            Dim partycmd As New SqlClient.SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, con)
                            Dim partyrdr As SqlDataReader = partycmd.ExecuteReader(CommandBehavior.CloseConnection)

                            If partyrdr.HasRows Then
                                partyrdr.Read()
                                Me.TextEdit3.Text = partyrdr.Item("street")
                                Me.TextEdit4.Text = partyrdr.Item("area")
                                Me.TextEdit5.Text = partyrdr.Item("place")
                                Me.TextEdit6.Text = partyrdr.Item("pincode")
                                DisType = partyrdr.Item("distype")
                            Else
                                Me.TextEdit3.Text = .Item("street")
                                Me.TextEdit4.Text = .Item("area")
                                Me.TextEdit5.Text = .Item("place")
                                Me.TextEdit6.Text = .Item("pincode")
                            End If

                            Me.TextEdit7.Text = .Item("dcno")
                            Me.DateEdit2.DateTime = .Item("dcdate")
                            Me.TextEdit8.Text = .Item("transportname")
                            Me.TextEdit9.Text = .Item("vehicleno")
                            Me.TextEdit24.Text = .Item("receiptno")
                            Me.ComboBoxEdit5.Text = .Item("freight")
                            Me.TextEdit25.Text = .Item("packingdetails")
                            Me.TextEdit10.Text = .Item("remarks")
                            Me.TextEdit11.Text = .Item("dcby")

                            ' Kept in DCUsed so the delete handler can refuse a challan already
                            ' used in a sales bill.
                            DCUsed = .Item("isdcused")

                            Me.ComboBoxEdit6.Text = .Item("dctype")
                            ' 'Direct DC' shows the PO numbers as free text in TextEdit1, and 'PO
                            ' DC' shows them in the checked combo. Any other dctype leaves the
                            ' visibility of both controls as it was.
                            If .Item("dctype") = "Direct DC" Then
                                Me.CheckedComboBoxEdit1.Visible = False
                                Me.TextEdit1.Visible = True
                                Me.TextEdit1.Text = .Item("ponos")
                            ElseIf .Item("dctype") = "PO DC" Then
                                Me.CheckedComboBoxEdit1.Visible = True
                                Me.TextEdit1.Visible = False
                                Me.CheckedComboBoxEdit1.Text = .Item("ponos")
                            End If

                        End With

                        ' The grid is emptied before the saved lines are added. DGVLoad is True
                        ' only while those rows are filled and is reset to False after the loop.
                        Me.DataGridView1.Rows.Clear()

                        DGVLoad = True

                        ' Lines are matched on the same id, ref no, company and year as the
                        ' header, plus the DC number, and come back in slno order.
                        Dim cmd1 As New SqlClient.SqlCommand("SELECT * FROM Salesdcsub WHERE Salesdcid=" & SalesDCID & " and dcrefno=@dcrefno and dcno=@dcno and CompID =" & MyCompanyID & " and year=@year order by slno", con)
                        cmd1.Parameters.AddWithValue("@dcrefno", Me.TextEdit15.Text)
                        cmd1.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
                        cmd1.Parameters.AddWithValue("@year", CurAcYear)
                        Dim dr1 As SqlDataReader = cmd1.ExecuteReader

                        Dim i As Integer

                        If dr1.HasRows Then

                            i = 0

                            While dr1.Read

                                With Me.DataGridView1

                                    .Rows.Add()

                                    ' The serial number is the grid's row count taken right after
                                    ' the row is added, while i tracks the index of the row being
                                    ' filled.
                                    .Item("slnocol", i).Value = .RowCount
                                    .Item("itemcodecol", i).Value = dr1.Item("itemcode")
                                    .Item("itemnamecol", i).Value = dr1.Item("itemname")

                                    ' Quantities in the main unit keep the item's decimal places,
                                    ' for example qty 2.5 with decimal 3 shows as 2.500.
                                    ' Quantities in any other unit are shown with 0 decimals, so
                                    ' 12 shows as 12.
                                    If dr1.Item("qtyunit") = dr1.Item("mainunit") Then
                                        .Item("qtycol", i).Value = FormatNumber(dr1.Item("qty"), dr1.Item("decimal"))
                                    Else
                                        .Item("qtycol", i).Value = FormatNumber(dr1.Item("qty"), 0)
                                    End If

                                    .Item("qtyunitcol", i).Value = dr1.Item("qtyunit")

                                    If dr1.Item("qtyunit") = dr1.Item("mainunit") Then
                                        .Item("freecol", i).Value = FormatNumber(dr1.Item("free"), dr1.Item("decimal"))
                                    Else
                                        ' In a non-main unit the free quantity goes into the cell
                                        ' unformatted, unlike qty.
                                        .Item("freecol", i).Value = dr1.Item("free")
                                    End If

                                    .Item("pricecol", i).Value = FormatNumber(dr1.Item("price"), 2)

                                    .Item("priceunitcol", i).Value = dr1.Item("priceunit")

                                    .Item("discol", i).Value = FormatNumber(dr1.Item("dis"), 2)

                                    .Item("amountcol", i).Value = FormatNumber(dr1.Item("amount"), 2)

                                    .Item("itemidcol", i).Value = dr1.Item("itemid")

                                    .Item("mainunitcol", i).Value = dr1.Item("mainunit")
                                    .Item("innerunitcol", i).Value = dr1.Item("innerunit")
                                    .Item("unittypecol", i).Value = dr1.Item("unittype")
                                    .Item("decplacecol", i).Value = dr1.Item("decimal")
                                    .Item("unitnoscol", i).Value = dr1.Item("unitnos")
                                    .Item("Salespercol", i).Value = dr1.Item("Salesper")
                                    .Item("vatpercol", i).Value = dr1.Item("vatper")
                                    .Item("dutytypecol", i).Value = dr1.Item("dutytype")
                                    .Item("descriptioncol", i).Value = dr1.Item("description")

                                    .Item("salesordidcol", i).Value = dr1.Item("salesordid")

                                    .Item("godidcol", i).Value = dr1.Item("godid")
                                    .Item("godnamecol", i).Value = dr1.Item("godname")

                                    ' Keeps a second copy of the loaded item id, separate from
                                    ' itemidcol, for the row as it came from the database.
                                    .Item("olditemidcol", i).Value = dr1.Item("itemid")

                                    i = i + 1

                                End With

                            End While

                            ' Clearing the current cell leaves no grid cell selected after the
                            ' load.
                            Me.DataGridView1.CurrentCell = Nothing

                        End If

                        DGVLoad = False

                        Me.DateEdit2.Focus()

                        ' Both the found and not-found paths stop Timer1 and hide the status label
                        ' that the blank-number prompt may have shown.
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False

                    Else
                        Me.DateEdit2.Focus()

                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False

                    End If

                End Using

            End If

        End If

    End Sub

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit9.Focus()
        End If

    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the box's current
        ' text. The same pattern is used in the other KeyPress handlers below.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit5.Focus()
        End If

    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit9.Text)
    End Sub


    ''' <summary>
    ''' Enter/Tab in the receipt no box moves into the grid. If the grid is empty, it first adds a
    ''' row with olditemid 0, godid 0 and a blank godown name, and puts the current row index plus
    ''' one in column 0.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            With Me.DataGridView1

                If Me.DataGridView1.RowCount = 0 Then
                    Me.DataGridView1.Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                    Me.DataGridView1.Item(0, 0).Value = Me.DataGridView1.CurrentRow.Index + 1
                    .Item("godidcol", 0).Value = 0
                    .Item("godnamecol", 0).Value = ""
                End If

                ' Focus always goes to column 1 of the first row, even when the grid already holds
                ' loaded lines.
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(1, 0)

            End With

        End If
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit24.Text)
    End Sub

    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit10.Focus()
        End If
    End Sub

    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit25.Text)
    End Sub

    ''' <summary>
    ''' A blank DC number cancels validation, so focus cannot leave the box until a number is typed.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Trim(Me.TextEdit7.Text) = "" Then
            e.Cancel = True
            Me.TextEdit7.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to the customer name box.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.GroupControl5.Visible = False
        Me.TextEdit2.Focus()
    End Sub

    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Tab is turned into Keys.None before the base call, so the form never moves focus on Tab.
        ' The KeyDown handlers that check Keys.Tab decide the next field instead.
        If ((keyData = Keys.Tab)) Then
            keyData = Keys.None
        ElseIf ((keyData = Keys.Escape)) Then

            ' Escape asks for confirmation; on Yes the form is disposed and FlushMemory is called.
            ' The base call still runs afterwards with the Escape key.
            Dim result As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If

        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown

        ' If the whole date text is selected, the selection is collapsed before the key is
        ' handled.
        If Me.DateEdit2.SelectionLength = Me.DateEdit2.Text.Length Then Me.DateEdit2.SelectionLength = 0

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit6.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The DC type chosen here decides which PO number control is shown and focused, using the same
    ''' 'Direct DC' / 'PO DC' split as the loader. Any other text changes nothing.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.ComboBoxEdit6.Text = "Direct DC" Then
                Me.TextEdit1.Visible = True
                Me.TextEdit1.Focus()
                Me.CheckedComboBoxEdit1.Visible = False
            ElseIf Me.ComboBoxEdit6.Text = "PO DC" Then
                Me.CheckedComboBoxEdit1.Visible = True
                Me.CheckedComboBoxEdit1.Focus()
                Me.TextEdit1.Visible = False
            End If
        End If

    End Sub


End Class
