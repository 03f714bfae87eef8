' Builds a stock movement ledger for one item and supports the controls around it. Typing in
' TextEdit1 refills an item lookup grid, and Enter or Tab in that grid copies the chosen item's
' name, code and ItemID onto the form. LoadSingleItemTrack fills DataGridView1 with an
' opening-stock row and then one row per ItemTrans record in the DateEdit1 to DateEdit2 range.
' Each row's balance is derived from the row above it, so rows must be built strictly in order.
' Pressing Enter on a ledger row opens the matching voucher form, using hidden columns filled
' during the load. A separate panel lists box numbers and descriptions for the current ItemID, and
' the Excel export is gated by a rights check.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Math

Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns the price on the purbilldetail row with the highest Purbillid for this item and
    ''' MyCompanyID. When no such row exists, it falls back to the item's purchaserate in
    ''' itemmaster.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExItemID As Integer) As Decimal
        Dim RateInPurchase As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SSLCon As New SqlConnection(MyConnectionString)
            SSLCon.Open()
            ' TOP 1 combined with ORDER BY Purbillid DESC keeps only the row with the largest bill
            ' id, so an item bought several times yields a single price.
            Dim RateCom As New SqlCommand("SELECT TOP 1 price FROM purbilldetail WHERE compid='" & MyCompanyID & "' and itemid=" & ExItemID & " ORDER BY Purbillid DESC", SSLCon)
            Dim RateRead As SqlDataReader = RateCom.ExecuteReader(CommandBehavior.CloseConnection)
            If RateRead.HasRows = True Then
                RateRead.Read()
                RateInPurchase = RateRead("price")
            Else
                Dim RateCom2 As New SqlCommand("SELECT purchaserate FROM itemmaster WHERE compid='" & MyCompanyID & "' and itemid=" & ExItemID, SSLCon)
                Dim RateRead2 As SqlDataReader = RateCom2.ExecuteReader(CommandBehavior.CloseConnection)
                If RateRead2.HasRows = True Then
                    RateRead2.Read()
                    RateInPurchase = RateRead2("purchaserate")
                End If
            End If
        End Using
        ' When neither query returns a row, RateInPurchase keeps its Decimal default, so the
        ' caller receives 0.
        Return RateInPurchase
    End Function

    ''' <summary>
    ''' Clears and refills DataGridView1. currow always equals the index of the row just added,
    ''' which lets each transaction read the balance and unit from row currow - 1.
    ''' </summary>
    Private Sub LoadSingleItemTrack()
        Dim currow As Integer = 0
        DataGridView1.Rows.Clear()
        With DataGridView1
            .Rows.Add()
            .Item("partynamecol", currow).Value = "Opening Stock..."
            ' The opening quantity comes from GetSingleItemOpStockAsOnDate, using the item code,
            ' the item name and the DateEdit1 start date.
            .Item("inqtycol", currow).Value = FormatNumber(GetSingleItemOpStockAsOnDate(TextEdit2.Text, TextEdit1.Text, CDate(Format(DateEdit1.DateTime, CSDateFormat))), IDecimal)
            ' Multiple-unit items show the opening figure in IMainUnit with IDecimal places. Other
            ' items are rounded to whole numbers in IUnit; for example, 12.4 is shown as "12".
            If IUnitType = "Multiple" Then
                .Item("balqtycol", currow).Value = FormatNumber(.Item("inqtycol", currow).Value, IDecimal)
                .Item("balunitcol", currow).Value = IMainUnit
                .Item("inunitcol", currow).Value = IMainUnit
            Else
                .Item("balqtycol", currow).Value = FormatNumber(.Item("inqtycol", currow).Value, 0)
                .Item("balunitcol", currow).Value = IUnit
                .Item("inunitcol", currow).Value = IUnit
            End If
            ' Moves past the opening row, so the first transaction lands on row 1 and takes row 0
            ' as its previous balance.
            currow += 1
            Using StockConn As New SqlConnection(StockConStr)
                StockConn.Open()
                ' The running balance follows this ORDER BY. Rows with the same date are ordered
                ' by transtype, which keeps the balance sequence repeatable.
                Dim StockQuery As String = "SELECT * FROM ItemTrans WHERE (ItemName = @ItemName) AND (ItemCode = @ItemCode) AND (Year = @Year) AND (TransDate >= @FromDate) AND (TransDate <= @ToDate)" & " ORDER BY TransDate, transtype"
                Dim StockCom As New SqlCommand(StockQuery, StockConn)
                StockCom.Parameters.AddWithValue("@ItemName", Trim(TextEdit1.Text))
                StockCom.Parameters.AddWithValue("@ItemCode", Trim(TextEdit2.Text))
                ' Replaces a Nothing year with an empty string. In ADO.NET a parameter whose Value
                ' is Nothing is not sent at all.
                StockCom.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                ' Both dates are passed as MM/dd/yyyy strings, and the query includes both range
                ' ends.
                StockCom.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                StockCom.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                Dim StockRd As SqlDataReader = StockCom.ExecuteReader(CommandBehavior.CloseConnection)
                If StockRd.HasRows Then
                    While StockRd.Read
                        .Rows.Add()
                        .Item("datecol", currow).Value = Format(StockRd("TransDate"), CSDateFormat)
                        .Item("billnocol", currow).Value = StockRd("billno")
                        .Item("partynamecol", currow).Value = StockRd("partyname")
                        ' isinput is compared as text. Rows with "True" fill the in columns and
                        ' add to the balance; every other value fills the out columns and
                        ' subtracts.
                        If StockRd("isinput") = "True" Then
                            If StockRd("unittype") = "Multiple" Then
                                ' Quantities entered in the main unit keep the row's decimal
                                ' places, while quantities in any other unit show none. The unit
                                ' columns still show IMainUnit either way.
                                If StockRd("qtyunit") = StockRd("mainunit") Then
                                    .Item("inqtycol", currow).Value = FormatNumber(StockRd("qty"), StockRd("decimal"))
                                Else
                                    .Item("inqtycol", currow).Value = FormatNumber(StockRd("qty"), 0)
                                End If
                                .Item("inunitcol", currow).Value = IMainUnit
                                .Item("balunitcol", currow).Value = IMainUnit
                            Else
                                .Item("inqtycol", currow).Value = FormatNumber(StockRd("qty"), 0)
                                .Item("inunitcol", currow).Value = StockRd("qtyunit")
                                .Item("balunitcol", currow).Value = StockRd("qtyunit")
                            End If
                            ' SingleItemAdd receives the previous row's balance and unit, this
                            ' row's quantity and qtyunit, and the item name and code. Its result
                            ' is formatted with this row's Decimal value and becomes the balance
                            ' the next row reads.
                            .Item("balqtycol", currow).Value = FormatNumber(SingleItemAdd(.Item("balqtycol", currow - 1).Value, .Item("balunitcol", currow - 1).Value, .Item("inqtycol", currow).Value, StockRd("qtyunit"), Trim(TextEdit1.Text), Trim(TextEdit2.Text)), StockRd("Decimal"))
                        Else
                            If StockRd("unittype") = "Multiple" Then
                                If StockRd("qtyunit") = StockRd("mainunit") Then
                                    .Item("outqtycol", currow).Value = FormatNumber(StockRd("qty"), StockRd("decimal"))
                                Else
                                    .Item("outqtycol", currow).Value = FormatNumber(StockRd("qty"), 0)
                                End If
                                .Item("outunitcol", currow).Value = IMainUnit
                                .Item("balunitcol", currow).Value = IMainUnit
                            Else
                                .Item("outqtycol", currow).Value = FormatNumber(StockRd("qty"), 0)
                                .Item("outunitcol", currow).Value = StockRd("qtyunit")
                                .Item("balunitcol", currow).Value = StockRd("qtyunit")
                            End If
                            ' Mirrors the input branch but calls SingleItemLess with the out
                            ' quantity. A single bad balance therefore carries forward into every
                            ' later row.
                            .Item("balqtycol", currow).Value = FormatNumber(SingleItemLess(.Item("balqtycol", currow - 1).Value, .Item("balunitcol", currow - 1).Value, .Item("outqtycol", currow).Value, StockRd("QtyUnit"), Trim(TextEdit1.Text), Trim(TextEdit2.Text)), StockRd("Decimal"))
                        End If
                        ' billtypecol, billrefnocol, compidcol and vouchernamecol are read by
                        ' DataGridView1_KeyDown to choose and load the voucher form for a row.
                        .Item("billtypecol", currow).Value = StockRd("transtype")
                        .Item("billrefnocol", currow).Value = StockRd("billrefno")
                        .Item("compidcol", currow).Value = StockRd("compid")
                        .Item("compnamecol", currow).Value = StockRd("compname")
                        .Item("pricecol", currow).Value = StockRd("price")
                        .Item("vouchernamecol", currow).Value = StockRd("vouchername")
                        currow += 1
                    End While
                End If
            End Using
        End With
    End Sub

    ''' <summary>
    ''' For "Sales Bill", writes dcrefno and suppliername from gensetting into row CurRow of
    ''' DataGridView1. For any other TransType the grid is left unchanged.
    ''' </summary>
    Private Sub GetBillDetails(ByVal CurRow As Integer, ByVal TransID As Integer, ByVal TransType As String, ByVal CompID As Integer, ByVal ExYear As String)
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SSLCon As New SqlConnection(MyConnectionString)
            SSLCon.Open()
            If TransType = "Sales Bill" Then
                Dim extranscom As New SqlCommand("SELECT * FROM gensetting", SSLCon)
                Dim extransread As SqlDataReader = extranscom.ExecuteReader(CommandBehavior.CloseConnection)
                If extransread.HasRows Then
                    With DataGridView1
                        ' Every gensetting row overwrites the same three cells, so the values from
                        ' the last row read are the ones that stay.
                        While extransread.Read()
                            .Item("billnocol", CurRow).Value = extransread("dcrefno")
                            .Item("partynamecol", CurRow).Value = extransread("suppliername")
                            .Item("billrefnocol", CurRow).Value = extransread("dcrefno")
                        End While
                    End With
                End If
            ElseIf TransType = "Purchase Bill" Then

            ElseIf TransType = "Sales Return" Then

            ElseIf TransType = "Purchase Return" Then

            End If
        End Using
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The character TCase returns, computed from the key and the current text, replaces the
        ' typed key before it reaches the editor.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Shows the lookup grid on every change. Empty or blank text loads all items for the company
    ''' and year, while other text filters through FillByItemNameLike. Fill errors appear in a
    ''' message box instead of being raised.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVItemMaster.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub DGVItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        ' Requires a current row, so Enter or Tab on an empty lookup list does nothing.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            With DGVItemMaster
                TextEdit1.Text = .Item("itemnamecol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("itemcodecol", .CurrentRow.Index).Value
                ' This ItemID is the value LoadStockDetail filters on. GetItemData runs only after
                ' the name, code and ItemID are set. Focus then moves to SimpleButton2, the lookup
                ' is hidden, and Timer1 and the status label are switched off.
                ItemID = .Item("itemidcol", .CurrentRow.Index).Value
            End With
            GetItemData()
            SimpleButton2.Focus()
            DGVItemMaster.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab opens the voucher for the selected ledger row, but only when its compidcol
    ''' equals MyCompanyID. Setting e.Handled stops the grid's own Enter and Tab navigation.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            With DataGridView1
                If .Item("billtypecol", .CurrentRow.Index).Value = "Sales Bill" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        ' Sales Bill and Purchase Bill rows then choose a form by screencol; any
                        ' other screencol value opens nothing. Each form is loaded through
                        ' LoadFromDaybook with the bill reference, the voucher name and 0, and is
                        ' shown without blocking this form.
                        If .Item("screencol", .CurrentRow.Index).Value = "Credit Sales" Then
                            Dim SaleVouch As New SaleBill
                            SaleVouch.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            SaleVouch.Show()
                        ElseIf .Item("screencol", .CurrentRow.Index).Value = "Cash Sales" Then
                            Dim CashSale As New CashBill
                            CashSale.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            CashSale.Show()
                        End If
                    End If
                ElseIf .Item("billtypecol", .CurrentRow.Index).Value = "Sales Return" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        Dim SRetVouch As New SalesReturn
                        SRetVouch.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                        SRetVouch.Show()
                    End If
                ElseIf .Item("billtypecol", .CurrentRow.Index).Value = "Purchase Bill" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        If .Item("screencol", .CurrentRow.Index).Value = "Credit Purchase" Then
                            Dim PurchaseVouch As New PurchaseBill
                            PurchaseVouch.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            PurchaseVouch.Show()
                        ElseIf .Item("screencol", .CurrentRow.Index).Value = "Cash Purchase" Then
                            Dim PBC As New PurchaseBillCash
                            PBC.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                            PBC.Show()
                        End If
                    End If
                ElseIf .Item("billtypecol", .CurrentRow.Index).Value = "Purchase Return" Then
                    If CInt(.Item("compidcol", .CurrentRow.Index).Value) = GeneralSetting.MyCompanyID Then
                        Dim PurchaseRet As New PurchaseReturn()
                        PurchaseRet.LoadFromDaybook(.Item("billrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 0)
                        PurchaseRet.Show()
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Opening the panel reloads the list each time, so it reflects the data as it stands then.
        ' Closing it only hides the panel and leaves the rows in place.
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
    ''' Lists purchase line descriptions not yet selected, together with ItemMasterSub box numbers
    ''' not yet sent, for the current ItemID and company. Both sets appear under the boxno column.
    ''' </summary>
    Private Sub LoadStockDetail()
        DGVStockDetail.Rows.Clear()
        Dim MyConnectionString As String
        Dim currow As Integer = 0
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using SSLCon As New SqlConnection(MyConnectionString)
            SSLCon.Open()
            ' UNION drops exact duplicates across both sets; for example, two ("B1", 5) rows
            ' appear once. The combined list is sorted by Description.
            Dim Purbillcom As New SqlCommand("SELECT Description, Qty FROM PurBillDetail WHERE (Description <> '') AND (IsDescSelected = 'False') AND (CompID = " & GeneralSetting.MyCompanyID & ") AND (ItemID = " & ItemID & ") UNION SELECT BoxNo AS description, Qty FROM ItemMasterSub WHERE (IsSent = 'False') AND (CompID = " & GeneralSetting.MyCompanyID & ") AND (ItemID =" & ItemID & ") ORDER BY Description", SSLCon)
            Dim Purbillread As SqlDataReader = Purbillcom.ExecuteReader(CommandBehavior.CloseConnection)
            If Purbillread.HasRows Then
                While Purbillread.Read
                    With DGVStockDetail
                        .Rows.Add()
                        .Item("boxnocol", currow).Value = Purbillread("description")
                        .Item("qtycol", currow).Value = Purbillread("qty")
                    End With
                    currow += 1
                End While
            End If
        End Using
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The rights check uses this form's Name and "RExcel", and stops before any export runs.
        If Not HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' When CheckEdit2 is unchecked, the ledger in DataGridView1 is exported. When it is
        ' checked, DataGridView2 is exported through ExportGroupExcel instead.
        If CheckEdit2.Checked = False Then
            ExportExcel(DataGridView1)
        Else
            ExportGroupExcel(DataGridView2)
        End If
    End Sub


End Class
