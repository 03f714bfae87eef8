' Lets the user look up one item and see its stock movements for a date range as a running ledger.
' Typing in the item box refreshes a lookup grid, and Enter or Tab there copies the chosen item
' into the form, calls GetItemData and fills DataGridView1. The ledger's first row is the opening
' stock, and each later row's balance is built from the row above it, so rows must be added in
' date order. Pressing Enter on a ledger row opens the matching bill form. A button toggles a
' box-level stock panel, and a toolbar button exports the ledger once a rights check passes.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Partial Public Class GodItemTracking
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns the price from the purchase bill line with the highest Purbillid for this item and
    ''' company. If there is none, it falls back to the item master's purchaserate. If both queries
    ''' return no rows, the function ends without a Return and VB gives the Decimal default of 0.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExItemID As Integer) As Decimal
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConStock As New SqlConnection(ConStr)
            MyConStock.Open()

            Dim MyReader As SqlDataReader
            ' TOP 1 with ORDER BY Purbillid DESC picks the last-numbered purchase bill, not the
            ' last by date.
            Dim MyCommand As SqlCommand = New SqlCommand("SELECT TOP 1 price FROM purbilldetail WHERE compid='" &
                                                          MyCompanyID & "' and itemid=" & ExItemID & " ORDER BY Purbillid DESC", MyConStock)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If MyReader.HasRows = True Then
                MyReader.Read()
                Return CDec(MyReader.Item("price"))
            Else
                ' Only reached when no purchase bill line exists for the item, so the master rate
                ' acts as a default.
                Dim MyCommand2 As SqlCommand = New SqlCommand("SELECT purchaserate FROM itemmaster WHERE compid='" &
                                                     MyCompanyID & "' and itemid=" & ExItemID, MyConStock)
                Dim MyReader2 As SqlDataReader
                MyReader2 = MyCommand2.ExecuteReader(CommandBehavior.CloseConnection)
                If MyReader2.HasRows = True Then
                    MyReader2.Read()

                    Return CDec(MyReader2.Item("purchaserate"))

                End If
            End If
        End Using
    End Function

    Private Sub LoadSingleItemTrack()
        Dim I As Integer = 0
        DataGridView1.Rows.Clear()

        With DataGridView1
            .Rows.Add()
            .Item("partynamecol", I).Value = "Opening Stock..."
            ' Opening stock is taken as on the From date and looked up by item code and name. Its
            ' result seeds the running balance for every later row.
            .Item("inqtycol", I).Value = FormatNumber(SingleStock.GetSingleItemOpStockAsOnDate _
                        (TextEdit2.Text, TextEdit1.Text, Format(DateEdit1.DateTime, CSDateFormat)), IDecimal)
            ' For multiple-unit items the opening balance keeps IDecimal places in the main unit.
            ' Single-unit items are rounded to whole numbers.
            If IUnitType = "Multiple" Then
                .Item("balqtycol", I).Value = FormatNumber(.Item("inqtycol", I).Value, IDecimal)
                .Item("balunitcol", I).Value = IMainUnit
                .Item("inunitcol", I).Value = IMainUnit
            Else
                .Item("balqtycol", I).Value = FormatNumber(.Item("inqtycol", I).Value, 0)
                .Item("balunitcol", I).Value = IUnit
                .Item("inunitcol", I).Value = IUnit
            End If
            I += 1

            Using StockConn As New SqlConnection(GeneralSetting.StockConStr)
                StockConn.Open()

                ' Ordering by TransDate and then transtype fixes the sequence the running balance
                ' follows. Same-day rows are grouped by transaction type name, not by entry time.
                Dim MyQuery As String = "SELECT * FROM ItemTrans WHERE (ItemName = @ItemName) AND (ItemCode = @ItemCode) AND (Year = @Year) " &
                                    "AND (TransDate >= @FromDate) AND (TransDate <= @ToDate) ORDER BY TransDate, transtype"
                Dim MyCmd As SqlClient.SqlCommand
                MyCmd = New SqlClient.SqlCommand(MyQuery, StockConn)
                MyCmd.Parameters.AddWithValue("@ItemName", Trim(TextEdit1.Text))
                MyCmd.Parameters.AddWithValue("@ItemCode", Trim(TextEdit2.Text))
                MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
                ' Both date bounds are sent as MM/dd/yyyy strings, and both ends are inclusive
                ' because of the >= and <= tests.
                MyCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                MyCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))

                Dim MyReader As SqlClient.SqlDataReader
                MyReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)

                If MyReader.HasRows = True Then
                    While MyReader.Read = True
                        .Rows.Add()

                        .Item("datecol", I).Value = Format(MyReader.Item("TransDate"), CSDateFormat)
                        .Item("billnocol", I).Value = MyReader.Item("billno")
                        .Item("partynamecol", I).Value = MyReader.Item("partyname")
                        ' isinput splits rows into inward movements (In columns, balance added)
                        ' and outward movements (Out columns, balance reduced).
                        If MyReader.Item("isinput") = "True" Then
                            If MyReader.Item("unittype") = "Multiple" Then
                                ' A quantity in the main unit is shown with the row's own decimal
                                ' count. A quantity in any other unit of a multiple-unit item is
                                ' shown with 0 decimals.
                                If MyReader.Item("qtyunit") = MyReader.Item("mainunit") Then
                                    .Item("inqtycol", I).Value = FormatNumber(MyReader.Item("qty"), MyReader.Item("decimal"))
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(MyReader.Item("qty"), 0)
                                End If
                                .Item("inunitcol", I).Value = IMainUnit
                                .Item("balunitcol", I).Value = IMainUnit
                            Else
                                .Item("inqtycol", I).Value = FormatNumber(MyReader.Item("qty"), 0)
                                .Item("inunitcol", I).Value = MyReader.Item("qtyunit")
                                .Item("balunitcol", I).Value = MyReader.Item("qtyunit")
                            End If
                                ' The new balance is computed from the previous row's balance and
                                ' unit, this row's quantity and its qtyunit. That is why
                                ' balunitcol must be set for every row, including row 0.
                                .Item("balqtycol", I).Value = FormatNumber(SingleStock.SingleItemAdd _
                            (.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value,
                             MyReader.Item("qtyunit"), Trim(TextEdit1.Text), Trim(TextEdit2.Text)), MyReader.Item("Decimal"))
                        Else
                            If MyReader.Item("unittype") = "Multiple" Then
                                If MyReader.Item("qtyunit") = MyReader.Item("mainunit") Then
                                    .Item("outqtycol", I).Value = FormatNumber(MyReader.Item("qty"), MyReader.Item("decimal"))
                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(MyReader.Item("qty"), 0)
                                End If
                                .Item("outunitcol", I).Value = IMainUnit
                                .Item("balunitcol", I).Value = IMainUnit
                            Else
                                .Item("outqtycol", I).Value = FormatNumber(MyReader.Item("qty"), 0)
                                .Item("outunitcol", I).Value = MyReader.Item("qtyunit")
                                .Item("balunitcol", I).Value = MyReader.Item("qtyunit")
                            End If
                                ' Mirror of the inward case. The previous balance and this row's
                                ' outward quantity go to SingleItemLess, and the result is
                                ' formatted with the row's decimal count.
                                .Item("balqtycol", I).Value = FormatNumber(SingleStock.SingleItemLess _
                                    (.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value,
                                     MyReader.Item("QtyUnit"), Trim(TextEdit1.Text), Trim(TextEdit2.Text)), MyReader.Item("Decimal"))
                        End If

                        ' The type, reference number, company id and voucher name stored here are
                        ' read back by DataGridView1_KeyDown to decide which bill form to open.
                        .Item("billtypecol", I).Value = MyReader.Item("transtype")
                        .Item("billrefnocol", I).Value = MyReader.Item("billrefno")
                        .Item("compidcol", I).Value = MyReader.Item("compid")
                        .Item("compnamecol", I).Value = MyReader.Item("compname")
                        .Item("pricecol", I).Value = MyReader.Item("price")
                        .Item("vouchernamecol", I).Value = MyReader.Item("vouchername")
                        I += 1
                    End While
                End If
            End Using
        End With
    End Sub

    ''' <summary>
    ''' Overwrites bill number, party name and bill reference on row CurRow from the gensetting
    ''' table, but only when TransType is "Sales Bill". If gensetting has several rows, the last one
    ''' read wins. TransID, CompID and ExYear are not read.
    ''' </summary>
    Private Sub GetBillDetails(ByVal CurRow As Integer, ByVal TransID As Integer, ByVal TransType As String,
                               ByVal CompID As Integer, ByVal ExYear As String)
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConn As New SqlConnection(ConStr)
            MyConn.Open()

            With DataGridView1
                If TransType = "Sales Bill" Then
                    Dim MyCommand As SqlCommand = New SqlCommand("SELECT * FROM gensetting", MyConn)
                    Dim MyReader As SqlDataReader
                    MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If MyReader.HasRows = True Then
                        While MyReader.Read = True
                            .Item("billnocol", CurRow).Value = MyReader.Item("dcrefno")
                            .Item("partynamecol", CurRow).Value = MyReader.Item("suppliername")
                            .Item("billrefnocol", CurRow).Value = MyReader.Item("dcrefno")
                        End While
                    End If
                ElseIf TransType = "Purchase Bill" Then

                ElseIf TransType = "Sales Return" Then

                ElseIf TransType = "Purchase Return" Then
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Every typed character is passed through TCase together with the current text before it
    ''' reaches the box.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Shows the lookup grid on each text change. Blank text loads the full item list for the
    ''' company and year; otherwise the like-filtered list is loaded. Fill errors are shown to the
    ''' user instead of being thrown.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVItemMaster.Visible = True

        If Trim(TextEdit1.Text) = "" Then
            Try
                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Focus stays in the item box while it is blank or the lookup holds no rows. Because Or
    ''' evaluates both sides, both conditions are always tested.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If DGVItemMaster.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on a lookup row chooses that item.
    ''' </summary>
    Private Sub DGVItemMaster_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVItemMaster
                ' Name, code and ItemID are set before GetItemData and before the ledger loads,
                ' because the loaders read TextEdit1, TextEdit2 and LoadStockDetail reads ItemID.
                TextEdit1.Text = .Item("itemnamecol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("itemcodecol", .CurrentRow.Index).Value
                ItemID = .Item("itemidcol", .CurrentRow.Index).Value
            End With

            GetItemData()

            ' IsSingleStkSystem decides which loader fills the ledger. Only LoadSingleItemTrack is
            ' shown here.
            If IsSingleStkSystem = True Then
                LoadSingleItemTrack()
            Else
                LoadItemTrack()
            End If
            DGVItemMaster.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marking the key handled stops the grid's own Enter/Tab navigation, so the current
            ' row stays selected while the bill opens.
            e.Handled = True

            With DataGridView1

                ' Opening-stock rows have no billtypecol value, so no branch matches them. Each
                ' branch opens a form only when the row's company id equals the current company.
                If .Item("billtypecol", .CurrentRow.Index).Value = "Sales Bill" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        ' screencol chooses between the credit and cash sales forms. Any other
                        ' value opens nothing.
                        If .Item("screencol", .CurrentRow.Index).Value = "Credit Sales" Then
                            Dim BillNew As New SaleBill
                            ' Each bill form is loaded by bill reference number and voucher name,
                            ' with 0 as the third argument, and then shown without blocking this
                            ' form.
                            BillNew.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            BillNew.Show()
                        ElseIf .Item("screencol", .CurrentRow.Index).Value = "Cash Sales" Then
                            Dim BillNew As New CashBill
                            BillNew.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            BillNew.Show()
                        End If
                    End If
                ElseIf .Item("billtypecol", .CurrentRow.Index).Value = "Sales Return" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        Dim BillNew As New SalesReturn
                        BillNew.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                        BillNew.Show()
                    End If
                ElseIf .Item("billtypecol", .CurrentRow.Index).Value = "Purchase Bill" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        If .Item("screencol", .CurrentRow.Index).Value = "Credit Purchase" Then
                            Dim BillNew As New PurchaseBill
                            BillNew.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            BillNew.Show()
                        ElseIf .Item("screencol", .CurrentRow.Index).Value = "Credit Purchase" Then
                            Dim BillNew As New PurchaseBillCash
                            BillNew.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            BillNew.Show()
                        End If
                    End If
                ElseIf .Item("billtypecol", .CurrentRow.Index).Value = "Purchase Return" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        Dim BillNew As New PurchaseReturn
                        BillNew.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                        BillNew.Show()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Toggles the stock detail panel. The detail is reloaded each time the panel is shown, so it
    ''' reflects the currently selected ItemID.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If GroupControl2.Visible = False Then
            GroupControl2.Visible = True
            LoadStockDetail()
            SimpleButton1.Text = "Hide Stock Detail"
        Else
            GroupControl2.Visible = False
            SimpleButton1.Text = "Show Stock Detail"
        End If
    End Sub

    ''' <summary>
    ''' Lists box-level stock for ItemID in DGVStockDetail from two sources: unselected purchase
    ''' bill descriptions and unsent ItemMasterSub box numbers.
    ''' </summary>
    Private Sub LoadStockDetail()
        DGVStockDetail.Rows.Clear()

        Dim I As Integer = 0
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConn As New SqlConnection(ConStr)
            MyConn.Open()

            Dim MyReader As SqlDataReader
            ' UNION drops duplicate (description, qty) pairs across both sources. ORDER BY then
            ' sorts the combined set by description.
            Dim MyCommand As SqlCommand = New SqlCommand("SELECT Description, Qty " &
                        "FROM PurBillDetail WHERE (Description <> '') AND (IsDescSelected = 'False') " &
                        "AND (CompID = " & MyCompanyID & ") AND (ItemID = " & ItemID & ") UNION " &
                        "SELECT BoxNo AS description, Qty FROM ItemMasterSub WHERE (IsSent = 'False') AND (CompID = " & MyCompanyID & ") " &
                        "AND (ItemID =" & ItemID & ") ORDER BY Description", MyConn)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If MyReader.HasRows = True Then
                While MyReader.Read
                    With DGVStockDetail
                        .Rows.Add()
                        .Item("boxnocol", I).Value = MyReader.Item("description")
                        .Item("qtycol", I).Value = MyReader.Item("qty")
                    End With
                    I += 1
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The export runs only if HaveRight approves the "RExcel" right for this form's name.
    ''' Otherwise the user is told and the handler exits.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel(DataGridView1)
    End Sub
End Class
