' Builds parts of the rental bill screen: an Excel export of DataGridView3, a checked list of the
' current customer's unfinished sales orders, an item picker that fills the current DataGridView1
' row, and agent commission entry. LoadPartyPos fills CheckedComboBoxEdit1 from SalesOrderMain,
' and SetPOSelectedState writes the checked entries back as IsSelected flags in one transaction
' after ReleaseSalesPOs runs. Pressing Enter or Tab in DGVPOItems copies the chosen item into
' DataGridView1, rejects duplicates, then loads price, units and tax from ItemMaster. LoadAgents
' fills ComboBoxEdit12, whose selection sets AgentLedgerID, and TextEdit15 only takes a commission
' while that id is above zero. CustomerID, MyCompanyID, AgentLedgerID and the connection string in
' app settings are shared by all of these.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class Rental
    Inherits System.Windows.Forms.Form
    '###########################################################
    Private Sub ExportExcel()
        ' curRowIDX1 is declared outside the loops so that, after the row loop, it holds
        ' DataGridView3.RowCount and can size the bordered and number-formatted ranges below.
        Dim curRowIDX1 As Integer = 0
        Dim curColIDX1 As Integer = 0
        'Create Excel Application
        Dim xlsApp As New Microsoft.Office.Interop.Excel.Application
        Dim rng As Microsoft.Office.Interop.Excel.Range
        Dim xlWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        ' Excel is made visible before any cells are written, so the user sees the sheet being
        ' filled.
        xlsApp.Visible = True
        xlWorkBook = xlsApp.Workbooks.Add()
        xlWorkSheet1 = xlWorkBook.ActiveSheet()
        Dim CurRowIdxExcel As Integer = 1
        ' The merged title spans ColumnCount - 2 columns, the same number of columns exported
        ' below. For example, a 10-column grid exports 8 columns, A to H, which matches the fixed
        ' A:H border block. The grid needs at least three columns to give a positive width.
        With xlWorkSheet1.Range("A" & CurRowIdxExcel & ":" & "A" & CurRowIdxExcel).Resize(, Me.DataGridView3.ColumnCount - 2)
            .Font.Bold = True : .Font.Size = 16 : .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter : .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter : .Merge()
            .Value = MyCompanyName
        End With
        'HEADER INFO
        CurRowIdxExcel += 2
        With xlWorkSheet1.Range("A" & CurRowIdxExcel & ":" & "A" & CurRowIdxExcel).Resize(, Me.DataGridView3.ColumnCount - 2)
            .Font.Bold = True : .Font.Size = 12 : .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter : .Merge()
            ' The subtitle shows the period from DateEdit4 to DateEdit5, formatted with
            ' CSDateFormat; the header row follows two rows below.
            .Value = "RENTAL BILL Details From " & Format(Me.DateEdit4.DateTime, CSDateFormat) & " To " & Format(Me.DateEdit5.DateTime, CSDateFormat) & "..."
        End With
        CurRowIdxExcel += 2
        'FIRST ADD COLUMN NAMES
        With xlWorkSheet1.Range("A" & CurRowIdxExcel & ":" & "A" & CurRowIdxExcel).Resize(, Me.DataGridView3.ColumnCount - 2)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        ' The upper bound ColumnCount - 3 leaves out the last two grid columns; +1 converts the
        ' 0-based grid index to Excel's 1-based column number.
        For curColIDX1 = 0 To DataGridView3.ColumnCount - 3
            xlWorkSheet1.Cells(CurRowIdxExcel, curColIDX1 + 1).value = DataGridView3.Columns(curColIDX1).HeaderText
        Next
        ' Data starts on the row right after the header, so grid row r goes to sheet row r +
        ' CurRowIdxExcel.
        CurRowIdxExcel += 1
        With DataGridView3
            For curRowIDX1 = 0 To .RowCount - 1
                For curColIDX1 = 0 To .ColumnCount - 3
                    ' Each cell gets the trimmed text of the grid value, read with the column
                    ' index first and the row index second, as DataGridView.Item expects.
                    xlWorkSheet1.Cells(curRowIDX1 + CurRowIdxExcel, curColIDX1 + 1).value = Trim(.Item(curColIDX1, curRowIDX1).Value)
                Next
            Next
        End With
        ' After the loop curRowIDX1 holds RowCount, so the bordered block starts at the header row
        ' and spans RowCount + 1 rows. For example, 5 data rows with the header on row 5 give rows
        ' 5 to 10. The block is always columns A to H.
        rng = xlWorkSheet1.Range("A" & CurRowIdxExcel - 1 & ":" & "H" & CurRowIdxExcel - 1).Resize(curRowIDX1 + 1) : rng.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' Columns G and H get a two-decimal format from the header row down through RowCount + 2
        ' rows, one row past the last data row. With the header on row 5 and 5 data rows, this
        ' covers rows 5 to 11.
        rng = xlWorkSheet1.Range("G" & CurRowIdxExcel - 1 & ":" & "H" & CurRowIdxExcel - 1).Resize(curRowIDX1 + 2) : rng.NumberFormat = "0.00"
        ' AutoFit is applied across ColumnCount - 1 columns starting at A, one column more than
        ' the export writes.
        With xlWorkSheet1.Range("A1" & ":" & "A1").Resize(, Me.DataGridView3.ColumnCount - 1)
            .EntireColumn.AutoFit()
        End With
        ' Handing control to the user keeps the Excel window open after this method lets go of its
        ' references.
        xlsApp.UserControl = True
        xlsApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        ' Only the local references are cleared. The workbook is neither saved nor closed here, so
        ' it stays open in Excel.
        rng = Nothing
        xlWorkSheet1 = Nothing
        xlWorkBook = Nothing
        xlsApp = Nothing
    End Sub
    '##########################################################
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Hiding the panel leaves its contents as they are.
        GroupControl8.Visible = False
    End Sub
    '###########################################
    Private Sub ComboBoxEdit10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.SelectedIndexChanged
    End Sub

    '###########################################
    Private Sub LoadPartyPos()
        Dim MyCommand As SqlClient.SqlCommand
        Dim MyReader1 As SqlClient.SqlDataReader
        ' The list is cleared before connecting, so if the connection or query fails, the list
        ' stays empty.
        CheckedComboBoxEdit1.Properties.Items.Clear()
        Dim conSetStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(conSetStr)
            MyConnection.Open()
            ' Only orders still unfinished for CustomerID are listed, sorted by order number. This
            ' query has no company filter, but the update in SetPOSelectedState does.
            MyCommand = New SqlClient.SqlCommand("SELECT salesOrderNo, SalesOrdID FROM SalesOrderMain WHERE isorderfinished='False' and customerid=@CustomerID ORDER BY SalesOrderNo", MyConnection)
            MyCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
            ' CloseConnection ties the connection to the reader, and the Using block disposes the
            ' connection in any case.
            MyReader1 = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader1
                If .HasRows Then
                    While .Read
                        ' SetPOSelectedState later reads each entry's Name and ItemData back as
                        ' the order number and order id.
                        CheckedComboBoxEdit1.Properties.Items.Add(New LedList(MyReader1.Item("salesorderno"), MyReader1.Item("salesordid")))
                    End While
                End If
            End With
        End Using
    End Sub

    '###########################################
    Private Sub SetPOSelectedState()
        ' Any error from here on jumps to TrapErr, which rolls back the transaction if one exists
        ' and always closes the connection.
        On Error GoTo TrapErr
        'SELECTED STATE EQUAL TO FALSE TO ALL PREVIOUSLY SELECTED ITEMS
        'NOW SELECTED "TRUE" FOR ALL CURRENTLY SELECTED SO, IT WILL BE QUERIED
        '######FIRST WE HAVE TO DO RELEASE SELECTED PURCHASE ORDER##########
        '####################################################################
        '-------- ISSELECTED = 'False' Will hide PO from Whole application
        '####################################################################

        Dim conSetStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim conInsert As New SqlClient.SqlConnection(conSetStr)
        conInsert.Open()

        Dim cmdInsert As New SqlClient.SqlCommand

        cmdInsert.Connection = conInsert

        Dim objTrans2 As SqlTransaction

        ' Every update below runs in this one transaction, so the flags either all commit or all
        ' roll back.
        objTrans2 = conInsert.BeginTransaction

        cmdInsert.Transaction = objTrans2
        '##########################RELEASE ALL PO SELECTED TO 0 FALSE#################################
        ReleaseSalesPOs()
        '############################################################################################
        '#############Now WE CAN SET Seleted true value to selected Purchase orders#################
        Dim i As Integer
        Dim ListedObj As LedList
        ' Only entries whose state is exactly Checked are flagged; unchecked and indeterminate
        ' entries are skipped. An empty list still reaches Commit with no updates.
        If Me.CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            For i = 0 To Me.CheckedComboBoxEdit1.Properties.Items.Count - 1
                If Me.CheckedComboBoxEdit1.Properties.Items(i).CheckState = CheckState.Checked Then
                    ListedObj = Me.CheckedComboBoxEdit1.Properties.Items(i).Value
                    ' The WHERE clause also requires the order to be unfinished and to belong to
                    ' this customer and company. An order finished since the list was loaded is
                    ' therefore left unflagged without an error.
                    cmdInsert.CommandText = "Update salesOrderMain SET Isselected = 'True'" & _
                    " WHERE IsOrderFinished='False' and customerid=@CustomerID and compid=@CompID and salesordid=" & _
                                           "@SalesOrdID and salesorderno=@SalesOrderNo"
                    ' One command is reused for every checked entry, so the previous entry's
                    ' parameters must be cleared before they are added again.
                    cmdInsert.Parameters.Clear()
                    cmdInsert.Parameters.AddWithValue("@CustomerID", CustomerID)
                    cmdInsert.Parameters.AddWithValue("@CompID", MyCompanyID)
                    cmdInsert.Parameters.AddWithValue("@SalesOrdID", ListedObj.ItemData)
                    ' A missing order number is sent as an empty string, so the parameter never
                    ' holds Nothing.
                    cmdInsert.Parameters.AddWithValue("@SalesOrderNo", If(ListedObj.Name, ""))
                    'NOW SELECTED "TRUE" FOR ALL CURRENTLY SELECTED SO, IT WILL BE QUERIED
                    cmdInsert.ExecuteNonQuery()
                End If
            Next
        End If
        objTrans2.Commit()
        ' Once committed, the transaction reference is set to Nothing, so an error while closing
        ' the connection does not try to roll back committed work.
        objTrans2 = Nothing
        cmdInsert = Nothing
        conInsert.Close() : conInsert.Dispose()
        Exit Sub
TrapErr:
        ' If the error happened before BeginTransaction, objTrans2 is Nothing and only the
        ' connection is closed.
        If objTrans2 IsNot Nothing Then objTrans2.Rollback()
        If conInsert IsNot Nothing Then conInsert.Close() : conInsert.Dispose()
        ' The error number and text are shown to the user, and the method then ends without
        ' re-raising the error.
        MsgBox((Err.Number & " - " & Err.Description))
    End Sub
    '###########################################################
    Private Sub DGVPOItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPOItems.KeyDown
        ' Enter and Tab both confirm the highlighted row of the item popup grid.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Mode 1 copies only the item code into TextEdit18 and moves DataGridView1 back to the
            ' item name cell of its current row.
            If Me.ItemMasterGridIDX = 1 AndAlso Me.DGVPOItems.CurrentRow IsNot Nothing Then
                Me.TextEdit18.Text = Me.DGVPOItems("ItemCodeCol2", Me.DGVPOItems.CurrentRow.Index).Value
                Me.DataGridView1.CurrentCell = Me.DataGridView1("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False : Me.ToolStripStatusLabel1.Visible = False
            ElseIf Me.ItemMasterGridIDX = 2 Then 'as DataItemNames
                If Me.DGVPOItems.RowCount > 0 Then
                    ' Code and name are written to DataGridView1 before the duplicate scan,
                    ' because the scan compares the current row's own columns 1 and 2 against
                    ' every other row.
                    Me.TextEdit19.Text = Me.DGVPOItems("ItemnameCol2", Me.DGVPOItems.CurrentRow.Index).Value
                    Me.DataGridView1("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("ItemCodeCol2", Me.DGVPOItems.CurrentRow.Index).Value
                    Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("ItemnameCol2", Me.DGVPOItems.CurrentRow.Index).Value
                    ' The duplicate check runs on every grid row, the first too. A duplicate is another
                    ' row with the same column 1 and column 2 values (code and name). It clears the name and exits
                    ' before the item id, price and units are set.
                    If Me.DataGridView1.CurrentRow.Index >= 0 Then
                        Dim RowIndex2 As Integer
                        For RowIndex2 = 0 To Me.DataGridView1.RowCount - 1
                            If Me.DataGridView1.CurrentRow.Index <> Me.DataGridView1.Item(1, RowIndex2).RowIndex Then : If Me.DataGridView1.Item(1, RowIndex2).Value = _
                                   Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value Then : If Me.DataGridView1.Item(2, RowIndex2).Value = _
                                   Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        Me.ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = "" : Me.TextEdit19.Text = ""
                                        Me.TextEdit19.Focus()
                                        Exit Sub
                                    End If : End If
                            End If
                        Next
                    End If
                    ' The item id must be set before the next line, which reads it back to fetch
                    ' the purchase price for the DateEdit1 date.
                    Me.DataGridView1("itemidcol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("itemidcol2", Me.DGVPOItems.CurrentRow.Index).Value
                    Me.DataGridView1("salesordidcol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVPOItems("SalesOrdIDCol2", Me.DGVPOItems.CurrentRow.Index).Value
                    Me.DataGridView1("purpricecol", Me.DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(Me.DataGridView1("itemidcol", Me.DataGridView1.CurrentRow.Index).Value, Me.DateEdit1.DateTime)
                    ' Stock for LabelControl29 is read by item id and name up to CSToDate, or,
                    ' when IsSingleStkSystem is on, by item name and code.
                    If Not IsSingleStkSystem Then
                        Me.LabelControl29.Text = GetCurStock(Me.DGVPOItems("itemidcol2", Me.DGVPOItems.CurrentRow.Index).Value, Me.TextEdit19.Text, CSToDate, False)
                    Else
                        Me.LabelControl29.Text = GetSingleItemStock(Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value, Me.DataGridView1("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    ' LabelControl43 shows the last sales price this customer got for the item.
                    Me.LabelControl43.Text = GetLastPrice(CustomerID, Me.DataGridView1("itemidcol", Me.DataGridView1.CurrentRow.Index).Value, "Sales")
                    ' Without item descriptions, focus moves to the quantity cell and the
                    ' description is cleared. With them, GroupControl10 opens level with
                    ' TextEdit19 and TextEdit29 is loaded with the row's current description for
                    ' editing.
                    If Not UseItemDescription Then : Me.DataGridView1.CurrentCell = Me.DataGridView1("qtyCol", Me.DataGridView1.CurrentRow.Index)
                        Me.DataGridView1("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = "" : Else
                        Me.GroupControl10.Visible = True : Me.GroupControl10.Top = Me.TextEdit19.Top
                        Me.TextEdit29.Text = Me.DataGridView1("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value
                        Me.TextEdit29.Focus()
                    End If
                    If Not UseItemDescription Then : Me.DataGridView1.CurrentCell = Me.DataGridView1("qtyCol", Me.DataGridView1.CurrentRow.Index)
                        Me.DataGridView1("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = "" : Else
                        Me.GroupControl10.Visible = True : Me.GroupControl10.Top = Me.TextEdit19.Top
                        Me.TextEdit29.Text = Me.DataGridView1("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value
                        Me.TextEdit29.Focus()
                    End If
                    ' The popup is hidden before the ItemMaster lookup, so it stays hidden even
                    ' when the lookup below exits early.
                    Me.DGVPOItems.Visible = False
                    'LAST STEP
                    Dim MyConnection As SqlClient.SqlConnection
                    Dim MyCommand As SqlClient.SqlCommand
                    Dim MyReader1 As SqlClient.SqlDataReader
                    Dim strSQL1 As String
                    Dim conSetStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                    MyConnection = New SqlClient.SqlConnection(conSetStr)
                    Using MyConnection
                        MyConnection.Open() : With Me.DataGridView1
                            ' The item must match on id, code, name and company all together. A
                            ' row whose name or code has changed in ItemMaster will not be found.
                            strSQL1 = "SELECT * FROM Itemmaster WHERE itemid=@ItemID and itemcode=@ItemCode and itemname=@ItemName and  CompID =@CompID"
                            MyCommand = New SqlClient.SqlCommand(strSQL1, MyConnection)
                            MyCommand.Parameters.AddWithValue("@ItemID", .Item("itemidcol", .CurrentRow.Index).Value)
                            ' Appending an empty string turns an empty cell into an empty string
                            ' before it becomes a parameter.
                            MyCommand.Parameters.AddWithValue("@ItemCode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                            MyCommand.Parameters.AddWithValue("@ItemName", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                            MyReader1 = MyCommand.ExecuteReader
                            ' Only the first matching ItemMaster row is read. MyReader1 stays open
                            ' while the price and party queries below run.
                            If MyReader1.HasRows Then
                                MyReader1.Read() : Dim strSQL2 As String
                                ' Units, godown, free quantity, discount and price are reset only
                                ' when the item differs from olditemidcol. Re-confirming the same
                                ' item keeps what was entered on the row, while units and tax
                                ' below are always refreshed.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = MyReader1.Item("purper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = MyReader1.Item("purper")
                                    ' A blank godown becomes id 0 with an empty name, and a godown
                                    ' already chosen is kept.
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then : .Item("godidcol", .CurrentRow.Index).Value = 0 : .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If
                                    .Item("freecol", .CurrentRow.Index).Value = 0
                                    ' The row discount starts at the form-level DisPer.
                                    .Item("discol", .CurrentRow.Index).Value = DisPer
                                    'Ta ITEM NAME PLUS ITEM CODE WILL BE MORE NICE BETTER
                                    If PriceGrp <> "" Then
                                        Dim mrInner As SqlClient.SqlDataReader
                                        strSQL2 = "SELECT price FROM Salespricegroup WHERE groupname=@GroupName and itemid=@ItemID and itemcode=@ItemCode and itemname=@ItemName and  CompID =@CompID"
                                        Dim mcmdInner As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL2, MyConnection)
                                        mcmdInner.Parameters.AddWithValue("@GroupName", PriceGrp)
                                        mcmdInner.Parameters.AddWithValue("@ItemID", .Item("itemidcol", .CurrentRow.Index).Value)
                                        mcmdInner.Parameters.AddWithValue("@ItemCode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                        mcmdInner.Parameters.AddWithValue("@ItemName", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                        mcmdInner.Parameters.AddWithValue("@CompID", MyCompanyID)
                                        mrInner = mcmdInner.ExecuteReader()
                                        If mrInner.HasRows Then
                                            mrInner.Read()
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(mrInner.Item("price"), CSGenDecNos)
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader1.Item("Salesrate"), CSGenDecNos)
                                        End If
                                    Else
                                        Dim rAccount As SqlClient.SqlDataReader
                                        Dim strSQLAccount As String
                                        Dim cmdAccount As SqlClient.SqlCommand

                                        ' Without a price group, the customer's pricetype in
                                        ' partymast decides which ItemMaster rate becomes the
                                        ' price.
                                        strSQLAccount = "SELECT pricetype FROM partymast WHERE partyid=@PartyID"
                                        cmdAccount = New SqlClient.SqlCommand(strSQLAccount, MyConnection)
                                        cmdAccount.Parameters.AddWithValue("@PartyID", CustomerID)
                                        rAccount = cmdAccount.ExecuteReader(CommandBehavior.CloseConnection)
                                        With rAccount
                                            If .HasRows Then
                                                .Read()
                                                ' A pricetype other than these three strings leaves
                                                ' pricecol unchanged. A customer with no partymast
                                                ' row gets the sales rate.
                                                If .Item("pricetype") = "Purchase Price" Then
                                                    Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(MyReader1.Item("purchaserate"), CSGenDecNos)
                                                ElseIf .Item("pricetype") = "Sales Price" Then
                                                    Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(MyReader1.Item("salesrate"), CSGenDecNos)
                                                ElseIf .Item("pricetype") = "MRP Price" Then
                                                    Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(MyReader1.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(MyReader1.Item("salesrate"), CSGenDecNos)
                                            End If
                                        End With
                                    End If
                                End If
                                ' These unit and sales fields are copied from ItemMaster every
                                ' time, whether or not the item changed.
                                Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("mainunit")
                                Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("innerunit")
                                Me.DataGridView1.Item("unitnoscol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("unitnos")
                                Me.DataGridView1.Item("decplacecol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("decimal")
                                Me.DataGridView1.Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("unittype")
                                Me.DataGridView1.Item("salespercol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("salesper")
                                ' When UseSalesTax is off, every item is set to 0.00 VAT and the
                                ' duty type Exempt, whatever ItemMaster holds.
                                If UseSalesTax Then
                                    Me.DataGridView1.Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("vatper")
                                    Me.DataGridView1.Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value = MyReader1.Item("dutytype")
                                Else
                                    Me.DataGridView1.Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView1.Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value = "Exempt"
                                End If
                                ' The item's decimal count sets the input masks of TextEdit20 and
                                ' TextEdit21. CByte needs this value to be from 0 to 255.
                                Me.TextEdit20.Properties.Mask.EditMask = TextMask(CByte(MyReader1.Item("decimal")))
                                Me.TextEdit21.Properties.Mask.EditMask = TextMask(CByte(MyReader1.Item("decimal")))
                            Else
                                ' If no ItemMaster row matches, the row keeps its copied code,
                                ' name and id, and focus returns to the item name cell so another
                                ' item can be chosen.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                Me.DataGridView1.CurrentCell = Me.DataGridView1("itemnameCol", Me.DataGridView1.CurrentRow.Index)
                                ' Exit Sub inside the Using block still disposes the connection.
                                Timer1.Enabled = False : Me.ToolStripStatusLabel1.Visible = False : Exit Sub
                            End If
                        End With
                    End Using
                    Timer1.Enabled = False : Me.ToolStripStatusLabel1.Visible = False
                    Me.DGVPOItems.Visible = False
                End If
            End If
        End If
    End Sub
    '###########################################
    Private Sub ComboBoxEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.GotFocus
        ' Focusing the agent combo opens its drop-down list at once.
        Me.ComboBoxEdit12.ShowPopup()
    End Sub
    '###########################################
    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves on to the commission percentage box.
            Me.TextEdit15.Focus()
        End If
    End Sub
    '##################################################
    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        ' A cleared selection (-1) has no entry to read, so AgentLedgerID is left as it is.
        If Me.ComboBoxEdit12.SelectedIndex < 0 Then Exit Sub
        Dim ListedObj As LedList = Me.ComboBoxEdit12.Properties.Items(Me.ComboBoxEdit12.SelectedIndex)
        ' AgentLedgerID keeps the ledger id of the chosen agent; TextEdit15 only accepts a
        ' commission while this id is above zero.
        AgentLedgerID = ListedObj.ItemData
    End Sub
    '##################################################
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' With no agent chosen, the commission is skipped and focus jumps to ComboBoxEdit18.
            If AgentLedgerID > 0 Then
                ' Empty, non-numeric and negative percentages are rejected and reset to 0.00.
                If Not IsNumeric(Me.TextEdit15.Text) OrElse Val(Me.TextEdit15.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION PERCENTAGE..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION PERCENTAGE..!!", "AGENT COMMISSION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.TextEdit15.Text = "0.00"
                    Me.TextEdit15.Focus()
                Else
                    ' A valid entry is reformatted to two decimals before it is used in the
                    ' calculation.
                    Me.TextEdit15.Text = FormatNumber(Me.TextEdit15.Text, 2)
                    If Me.RentalBillID = 0 Then
                        ' The commission amount is only worked out for a new bill (RentalBillID
                        ' 0), so an existing bill keeps its stored amount. For example, 2.50
                        ' percent with Label1 at 4000 gives 2.50 * 4000 / 100 = 100. Label1 must
                        ' hold a number, or CDec fails.
                        Me.TextEdit16.Text = Format((CDec(Me.TextEdit15.Text) * CDec(Me.Label1.Text)) / 100, CSGenDecNos)
                    End If
                    Me.TextEdit16.Focus()
                    Timer1.Enabled = False : Me.ToolStripStatusLabel1.Visible = False
                End If
            Else
                ' ComboBoxEdit18 is the next stop whether or not a commission was entered.
                Me.ComboBoxEdit18.Focus()
            End If
        End If
    End Sub
    '##########################################################################
    Private Sub LoadAgents()
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As SqlClient.SqlCommand
        Dim MyReader1 As SqlClient.SqlDataReader
        Dim strSQL1 As String
        Dim conSetStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        MyConnection = New SqlClient.SqlConnection(conSetStr)
        Using MyConnection
            MyConnection.Open()
            ' Agents are active ledgers in the Agents group under Sundry Payable for this company.
            ' The inner join with LedgerMastYear leaves out any ledger that has no row for
            ' CurAcYear.
            strSQL1 = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Sundry Payable')) AND (GrpMast.GroupName IN ('Agents')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & _
                     "@CompID) and (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            MyCommand = New SqlClient.SqlCommand(strSQL1, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' A missing CurAcYear is sent as an empty string rather than Nothing.
            MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            MyReader1 = MyCommand.ExecuteReader
            ' The list is cleared only after the query succeeds, so a failed load keeps the
            ' previous agents. AgentLedgerID is not reset here.
            Me.ComboBoxEdit12.Properties.Items.Clear()
            If MyReader1.HasRows Then
                While MyReader1.Read
                    ' Each entry pairs the ledger name shown in the list with its LedgerID, which
                    ' SelectedIndexChanged reads back through ItemData.
                    Me.ComboBoxEdit12.Properties.Items.Add(New LedList(MyReader1.Item("ledgername"), MyReader1.Item("ledgerid")))
                End While
            End If
        End Using
    End Sub
    '##########################################################################
End Class
