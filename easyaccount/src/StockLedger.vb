' A stock ledger window that lists each item's opening stock as of the from-date, its inward and
' outward quantities over a date range, its closing stock, and a value based on the latest
' purchase price. The user picks the dates, a scope (all items, one item by name, or one item
' code) and a row filter. SimpleButton2 then fills DataGridView1, through LoadItems or, when
' IsSingleStkSystem is set, through LoadSingleStockItems, which take their quantities from
' CurStockFunctions or SingleStock. The filled grid feeds the Excel export, a fixed-width text
' report built by PrintLedgerBook, and a single-item form opened by pressing Enter on a row. A
' second grid, offered only when the company's salesdescfrpurchase flag is set, lists box-wise
' quantities per item with subtotals. The loaders read the date pickers, both radio groups, the
' ItemID field and ComboBoxEdit3's text at the moment they run.
Imports System.Configuration
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Public Class StockLedger
    ''' <summary>
    ''' UseSalesDescFrPurchase holds the company flag read at load and after a reset, and it only
    ''' decides whether ToolStripButton6 is shown. ItemID is set from the name combo's selected
    ''' entry and is read by both loaders when RadioGroup1 is on index 1. It stays 0 until a name is
    ''' picked, and the reset button puts it back to 0.
    ''' </summary>
    Dim UseSalesDescFrPurchase As Boolean = False, ItemID As Integer = 0
    ''' <summary>
    ''' The close paths (this button, the Exit menu, FormClosing and Escape in ProcessDialogKey)
    ''' each dispose the form and then call FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub StockLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub
    ''' <summary>
    ''' Adds LedList entries that carry itemID as ItemData, so ComboBoxEdit1_SelectedIndexChanged
    ''' can recover the id from the selected index. Only the current company's items are loaded,
    ''' sorted by name, and an empty result leaves the list empty.
    ''' </summary>
    Private Sub LoadItemNames()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()
            Dim CmdStr As String = "SELECT itemname, itemID FROM itemmaster WHERE CompID =@CompID ORDER BY itemname"
            Dim CmdTrans As New SqlCommand(CmdStr, MyCon)
            CmdTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim rsTrans As SqlDataReader = CmdTrans.ExecuteReader
            If rsTrans.HasRows = True Then
                While rsTrans.Read
                    With ComboBoxEdit1
                        .Properties.Items.Add(New LedList(rsTrans.Item("itemname"), rsTrans.Item("itemID")))
                    End With
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Codes are added as plain strings, and GROUP BY merges a code shared by several items into
    ''' one entry. The loaders later read the code from ComboBoxEdit3.Text, not from a selected
    ''' index.
    ''' </summary>
    Private Sub LoadItemCodes()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()
            Dim CmdStr As String = "SELECT itemcode FROM itemmaster WHERE CompID =@CompID GROUP BY itemcode"
            Dim CmdTrans As New SqlCommand(CmdStr, MyCon)
            CmdTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim rsTrans As SqlDataReader = CmdTrans.ExecuteReader
            If rsTrans.HasRows = True Then
                While rsTrans.Read
                    With ComboBoxEdit3
                        .Properties.Items.Add(rsTrans.Item("itemcode"))
                    End With
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Both date pickers are limited to CSFromDate..CSToDate and default to the whole range.
    ''' ToolStripButton4_Click repeats this setup after rebuilding the controls, so a change here
    ''' must also be made there.
    ''' </summary>
    Private Sub StockLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Stock Ledger")
        TAAllBoxStock.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSFromDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSToDate
        DateEdit1.Focus()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        If UseSalesDescFrPurchase = True Then
            ToolStripButton6.Visible = True
        Else
            ToolStripButton6.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Returns the company's salesdescfrpurchase value. When compmast has no row for MyCompanyID
    ''' nothing is assigned, so the function returns False and the box-stock button stays hidden.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()
            Dim rsCompany As SqlDataReader
            Dim CmdCompany As New SqlCommand("SELECT salesdescfrpurchase FROM compmast WHERE compid=@CompID", MyCon)
            CmdCompany.Parameters.AddWithValue("@CompID", MyCompanyID)
            rsCompany = CmdCompany.ExecuteReader(CommandBehavior.CloseConnection)
            With rsCompany
                If .HasRows = True Then
                    .Read()
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                End If
            End With
        End Using

    End Function

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so the usual tab-order focus move never
    ''' happens. Instead, the KeyDown handlers of the dates, radio groups and combos move focus
    ''' themselves on Enter or Tab, in a fixed order. Escape disposes the form the same way the
    ''' close buttons do.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Adds one grid row per matching item. LoadFrom 1 shows every row, 2 hides rows whose closing
    ''' stock is zero, and 3 hides rows with neither inward nor outward quantity in the range.
    ''' SimpleButton2_Click maps RadioGroup2 indexes 0, 1 and 2 to these values.
    ''' </summary>
    Private Sub LoadItems(ByVal LoadFrom As Byte)
        Dim RepDate As Date
        Dim ToDate As Date
        Dim SalesQty As Decimal, PurQty As Decimal
        Dim CurBal As Decimal
        Dim OpBal As Decimal
        RepDate = DateEdit1.DateTime
        ToDate = DateEdit2.DateTime
        OpBal = 0
        CurBal = 0
        SalesQty = 0
        PurQty = 0
        Me.DataGridView1.Rows.Clear()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()

            Dim CmdStr As String = ""
            ' When MingleCompStock is False each query also filters on CompID; when it is True,
            ' items of every company for the year are listed. RadioGroup1 index 0 means all items,
            ' 1 means the single item in ItemID, and 2 means the items with the code in
            ' ComboBoxEdit3.
            If MingleCompStock = False Then
                If Me.RadioGroup1.SelectedIndex = 0 Then

                    ' The join to itemmasteryear with year=@Year keeps only items that have a row
                    ' for the current accounting year. Service items are excluded, and the GROUP
                    ' BY makes each item appear once even if the join yields several rows.
                    CmdStr = "SELECT itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.isserviceitem='False' and itemmasteryear.year=@Year" & _
                    " and itemmaster.CompID =@CompID GROUP BY itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "ORDER BY itemmaster.Itemname"

                ElseIf Me.RadioGroup1.SelectedIndex = 1 Then

                    CmdStr = "SELECT itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.itemid=@ItemID and itemmaster.isserviceitem='False' and itemmasteryear.year=@Year" & _
                    " and itemmaster.CompID =@CompID  GROUP BY itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "ORDER BY itemmaster.Itemname"

                ElseIf Me.RadioGroup1.SelectedIndex = 2 Then

                    CmdStr = "SELECT itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.itemcode=@ItemCode and itemmaster.isserviceitem='False' and itemmasteryear.year=@Year" & _
                    " and itemmaster.CompID =@CompID  GROUP BY itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "ORDER BY itemmaster.Itemname"
                End If

            Else
                If Me.RadioGroup1.SelectedIndex = 0 Then
                    CmdStr = "SELECT itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.isserviceitem='False' and itemmasteryear.year=@Year GROUP BY itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "ORDER BY itemmaster.Itemname"
                ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                    CmdStr = "SELECT itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.itemid=@ItemID and itemmaster.isserviceitem='False' and itemmasteryear.year=@Year" & _
                    " GROUP BY itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "ORDER BY itemmaster.Itemname"
                ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                    CmdStr = "SELECT itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.itemcode=@ItemCode and itemmaster.isserviceitem='False' and itemmasteryear.year=@Year" & _
                    " GROUP BY itemmaster.itemid, itemname, itemcode, mainunit, unit, decimal, unittype " & _
                    "ORDER BY itemmaster.Itemname"
                End If
            End If

            ' All four parameters are added whichever query was chosen, and each query text names
            ' only the ones it uses. A null CurAcYear is sent as an empty string.
            Dim CmdTrans As New SqlCommand(CmdStr, MyCon)
            CmdTrans.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            CmdTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
            CmdTrans.Parameters.AddWithValue("@ItemID", Me.ItemID)
            CmdTrans.Parameters.AddWithValue("@ItemCode", Me.ComboBoxEdit3.Text)
            Dim rsTrans As SqlDataReader = CmdTrans.ExecuteReader
            ' RowCount is the index of the row just added, because rows are appended in reader
            ' order to a grid that was cleared first.
            Dim RowCount As Integer = 0
            If rsTrans.HasRows = True Then
                While rsTrans.Read
                    With Me.DataGridView1
                        .Rows.Add()

                        ' DoEvents lets the status labels repaint and keeps the window responsive,
                        ' since every item costs several stock calls plus a price query.
                        System.Windows.Forms.Application.DoEvents()
                        Me.ToolStripStatusLabel1.Visible = True
                        Me.ToolStripStatusLabel1.Text = "Generating " & rsTrans.Item("itemname") & " Stock..."
                        Main.ToolStripStatusLabel.Text = "Generating " & rsTrans.Item("itemname") & " Stock..."

                        .Item("itemcodecol", RowCount).Value = rsTrans.Item("itemcode")
                        .Item("itemnamecol", RowCount).Value = rsTrans.Item("itemname")

                        ' Opening stock is taken as of the from-date, passed as a string in
                        ' CSDateFormat. The inward and outward calls below take the raw Date
                        ' values of both pickers instead.
                        OpBal = CurStockFunctions.GetFromDateStock(rsTrans.Item("itemid"), rsTrans.Item("itemname"), Format(DateEdit1.DateTime, CSDateFormat))


                        .Item("opstockcol", RowCount).Value = OpBal
                        .Item("opstockunitcol", RowCount).Value = rsTrans.Item("unit")

                        PurQty = CurStockFunctions.PurChaseFromToStock(rsTrans.Item("itemid"), rsTrans.Item("itemname"), RepDate, ToDate)

                        .Item("purqtycol", RowCount).Value = PurQty
                        .Item("purqtyunitcol", RowCount).Value = rsTrans.Item("unit")


                        SalesQty = CurStockFunctions.SalesFromToStock(rsTrans.Item("itemid"), rsTrans.Item("itemname"), RepDate, ToDate)

                        ' The outward quantity is shown and subtracted as an absolute value, so
                        ' the result is the same whether SalesFromToStock returns it positive or
                        ' negative.
                        .Item("salesqtycol", RowCount).Value = Math.Abs(SalesQty)
                        .Item("salesqtyunitcol", RowCount).Value = rsTrans.Item("unit")

                        ' Items whose unittype is "Multiple" go through ItemAdd and then ItemLess,
                        ' with mainunit on both sides. Other items use plain arithmetic; for
                        ' example, opening 10, inward 5 and outward -3 give 10 + 5 - 3 = 12.
                        If rsTrans.Item("unittype") = "Multiple" Then
                            CurBal = CurStockFunctions.ItemAdd(OpBal, rsTrans.Item("mainunit"), PurQty, rsTrans.Item("mainunit"), rsTrans.Item("itemid"))
                            CurBal = CurStockFunctions.ItemLess(CurBal, rsTrans.Item("mainunit"), Math.Abs(SalesQty), rsTrans.Item("mainunit"), rsTrans.Item("itemid"))
                        Else
                            CurBal = OpBal + PurQty - Math.Abs(SalesQty)
                        End If
                        ' Closing stock is stored as a formatted string with the item's own number
                        ' of decimals. The LoadFrom filters below read it back through CDec.
                        .Item("closestkcol", RowCount).Value = FormatNumber(CurBal, rsTrans.Item("decimal"))
                        .Item("closestkunitcol", RowCount).Value = rsTrans.Item("unit")

                        ' The value is closing quantity times GetPurchasePrice, rounded to 2
                        ' places; for example, 12 × 45.50 shows 546.00. Zero or negative closing
                        ' stock shows "0.00" without querying a price.
                        If CurBal > 0 Then
                            .Item("stockvaluecol", RowCount).Value = FormatNumber(CurBal * GetPurchasePrice(rsTrans.Item("itemid")), 2)
                        Else
                            .Item("stockvaluecol", RowCount).Value = "0.00"
                        End If

                        ' DataGridView1_KeyDown reads itemidcol to open the single-item ledger for
                        ' this row.
                        .Item("itemidcol", RowCount).Value = rsTrans.Item("itemid")
                        RowCount = RowCount + 1
                        ' The running figures are cleared so that nothing from this item carries
                        ' into the next row.
                        OpBal = 0
                        PurQty = 0
                        SalesQty = 0
                        CurBal = 0
                    End With
                End While
                ' The status labels are restored after the last item has been processed.
                Main.ToolStripStatusLabel.Text = "Today's Tips"
                Me.ToolStripStatusLabel1.Visible = False
            End If

        End Using
        ' Filtering runs over every grid row after the connection is closed, and it only changes
        ' row visibility. The Excel export skips hidden rows by checking Visible.
        With Me.DataGridView1
            If LoadFrom = 2 Then
                For i As Integer = 0 To .RowCount - 1
                    If CDec(.Item("closestkcol", i).Value) = 0 Then
                        .Rows(i).Visible = False
                    Else
                        .Rows(i).Visible = True
                    End If
                Next
            ElseIf LoadFrom = 3 Then
                For i As Integer = 0 To .RowCount - 1
                    ' This filter ignores opening stock, so an item that has stock but no movement
                    ' in the range is hidden.
                    If CDec(.Item("purqtycol", i).Value) = 0 And CDec(.Item("salesqtycol", i).Value) = 0 Then
                        .Rows(i).Visible = False
                    Else
                        .Rows(i).Visible = True
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' The price comes from the purbilldetail row with the highest Purbillid for this company and
    ''' item, so the newest bill by id decides the stock value. MyCompanyID is sent as a string
    ''' here.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExItemID As Integer) As Decimal
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()
            Dim CmdCurBalance As New SqlCommand("SELECT TOP 1 price FROM purbilldetail WHERE compid=@CompID and itemid=@ItemID ORDER BY Purbillid DESC", MyCon)
            CmdCurBalance.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            CmdCurBalance.Parameters.AddWithValue("@ItemID", ExItemID)
            Dim rsCurBalance As SqlDataReader = CmdCurBalance.ExecuteReader(CommandBehavior.CloseConnection)
            With rsCurBalance
                If .HasRows = True Then
                    .Read()
                    Return .Item("price")
                End If
            End With
            Dim CmdItemMaster As New SqlCommand("SELECT purchaserate FROM itemmaster WHERE compid=@CompID and itemid=@ItemID", MyCon)
            CmdItemMaster.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            CmdItemMaster.Parameters.AddWithValue("@ItemID", ExItemID)
            Dim rsItemMaster As SqlDataReader = CmdItemMaster.ExecuteReader(CommandBehavior.CloseConnection)
            With rsItemMaster
                If .HasRows = True Then
                    .Read()
                    Return .Item("purchaserate")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Same lookup as GetPurchasePrice, but keyed by item name, for LoadSingleStockItems whose rows
    ''' carry no item id. A null name is sent as an empty string.
    ''' </summary>
    Private Function GetSinglePurchasePrice(ByVal ExItemName As String) As Decimal
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()
            Dim CmdCurBalance As New SqlCommand("SELECT TOP 1 price FROM purbilldetail WHERE compid=@CompID and itemname=@ItemName ORDER BY Purbillid DESC", MyCon)
            CmdCurBalance.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            CmdCurBalance.Parameters.AddWithValue("@ItemName", If(ExItemName, ""))
            Dim rsCurBalance As SqlDataReader = CmdCurBalance.ExecuteReader(CommandBehavior.CloseConnection)
            With rsCurBalance
                If .HasRows = True Then
                    .Read()
                    Return .Item("price")
                End If
            End With
            Dim CmdItemMaster As New SqlCommand("SELECT purchaserate FROM itemmaster WHERE compid=@CompID and itemname=@ItemName", MyCon)
            CmdItemMaster.Parameters.AddWithValue("@CompID", CStr(MyCompanyID))
            CmdItemMaster.Parameters.AddWithValue("@ItemName", If(ExItemName, ""))
            Dim rsItemMaster As SqlDataReader = CmdItemMaster.ExecuteReader(CommandBehavior.CloseConnection)
            With rsItemMaster
                If .HasRows = True Then
                    .Read()
                    Return .Item("purchaserate")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' When the whole text is selected, the selection is collapsed so the next keystroke does not
    ''' replace the entire date. Enter or Tab checks the range and then moves to DateEdit2. A
    ''' from-date later than the to-date shows a message and keeps focus here.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.DateEdit1.DateTime > Me.DateEdit2.DateTime Then
                MsgBox("Please Select Proper FROM - TO Date..!!", MsgBoxStyle.Information, "WRONG DATE SELECTION..!!")
                DateEdit1.Focus()
                Exit Sub
            End If
            Me.DateEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same selection handling and range check as DateEdit1_KeyDown. A bad range sends focus back
    ''' to DateEdit1; otherwise focus moves on to the scope radio group.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If Me.DateEdit2.SelectionLength = Me.DateEdit2.Text.Length Then
            Me.DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.DateEdit1.DateTime > Me.DateEdit2.DateTime Then
                MsgBox("Please Select Proper FROM - TO Date..!!", MsgBoxStyle.Information, "WRONG DATE SELECTION..!!")
                DateEdit1.Focus()
                Exit Sub
            End If
            Me.RadioGroup1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the form in place: components and every child control are disposed, and
    ''' InitializeComponent builds them again, which drops the grid rows, combo lists and
    ''' selections. Disposing a control removes it from Controls, so the loop keeps taking index 0
    ''' until the collection is empty.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()

        ' Repeats the StockLedger_Load setup, because the rebuilt controls start from designer
        ' defaults. ItemID is cleared here because it is a field, not a control.
        Me.Text = FText("Stock Ledger")
        Me.ItemID = 0
        TAAllBoxStock.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSFromDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSToDate
        DateEdit1.Focus()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        If UseSalesDescFrPurchase = True Then
            ToolStripButton6.Visible = True
        Else
            ToolStripButton6.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Requires the export right for this form. When the box-stock grid is shown it is exported;
    ''' otherwise the ledger grid is.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If Me.AllBoxStockDataGridView.Visible = True Then
            ExportAllStockExcel(Me.AllBoxStockDataGridView)
            Exit Sub
        End If
        ExportExcel(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens a new, visible Excel workbook and writes the company name in row 1, the title with the
    ''' date range in row 3, the headings in row 5 and the visible rows from row 6. The title rows
    ''' are merged across ColumnCount - 1 columns; for example, 12 grid columns give A to K.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0, j As Integer = 0
        Dim xlRowCount As Integer, xlColCount As Integer, RowCount As Integer
        Dim xlRange As Excel.Range
        Dim xlSheet As Excel.Worksheet
        Dim xlBook As Excel.Workbook
        Dim xlApp As New Excel.Application()
        xlApp.Visible = True
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.ActiveSheet
        xlRowCount = 1
        With xlSheet
            xlRange = .Range("A" & xlRowCount, "A" & xlRowCount).Resize(, DGV.ColumnCount - 1)
            xlRange.Font.Bold = True
            xlRange.Font.Size = 16
            xlRange.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            xlRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlRange.Merge()
            xlRange.Value = MyCompanyName
            xlRange = Nothing
            xlRowCount = xlRowCount + 2

            xlRange = .Range("A" & xlRowCount, "A" & xlRowCount).Resize(, DGV.ColumnCount - 1)
            xlRange.Font.Bold = True
            xlRange.Font.Size = 12
            xlRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlRange.Merge()
            xlRange.Value = "STOCK LEDGER DATE FROM " & Format(Me.DateEdit1.DateTime, CSDateFormat) & " TO " & Format(Me.DateEdit2.DateTime, CSDateFormat)
            xlRange = Nothing
            xlRowCount = xlRowCount + 2

            ' The loop stops at ColumnCount - 2, so the last grid column is left out here and in
            ' the data loop below.
            For xlColCount = 0 To DGV.ColumnCount - 2
                .Cells(xlRowCount, xlColCount + 1).value = DGV.Columns(xlColCount).HeaderText
                .Cells(xlRowCount, xlColCount + 1).font.bold = True
                .Cells(xlRowCount, xlColCount + 1).Interior.ColorIndex = 36
            Next
            xlRowCount = xlRowCount + 1
            RowCount = 0

            ' RowCount counts only the rows written, so hidden, filtered rows leave no gap in the
            ' sheet.
            With DGV
                For i = 0 To .RowCount - 1
                    If .Rows(i).Visible = True Then
                        For j = 0 To .ColumnCount - 2
                            ' Each value passes through Trim, so it reaches the cell as a string.
                            xlSheet.Cells(RowCount + xlRowCount, j + 1).value = Trim(.Item(j, i).Value)
                        Next
                        RowCount = RowCount + 1
                    End If
                Next
            End With

            'This will draw border around the data
            xlRange = .Range("A" & xlRowCount - 1, "K" & xlRowCount - 1).Resize(RowCount + 1)
            ' The border range starts at the heading row and spans RowCount + 1 rows, the heading
            ' plus the data, over the fixed columns A to K. For example, 3 visible rows give
            ' A5:K8.
            xlRange.Borders.Weight = Excel.XlBorderWeight.xlThick

            ' To AutoFit the Worksheet Columns
            xlRange = .Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            ' AutoFit covers the same ColumnCount - 1 columns that were written.
            xlRange.EntireColumn.AutoFit()

            'To show generated excel file
            xlApp.UserControl = True
            ' With UserControl set, the Excel window stays open for the user after the method
            ' drops its references below.
            xlApp.WindowState = Excel.XlWindowState.xlMaximized
            xlRange = Nothing
        End With
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
    End Sub
    ''' <summary>
    ''' Same layout as ExportExcel, but with a fixed title and no date range. This version writes
    ''' every grid column, up to ColumnCount - 1, and the border covers the fixed columns A to D.
    ''' </summary>
    Private Sub ExportAllStockExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0, j As Integer = 0
        Dim xlRowCount As Integer, xlColCount As Integer, RowCount As Integer
        Dim xlRange As Excel.Range
        Dim xlSheet As Excel.Worksheet
        Dim xlBook As Excel.Workbook
        Dim xlApp As New Excel.Application()
        xlApp.Visible = True
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.ActiveSheet
        xlRowCount = 1
        With xlSheet
            xlRange = .Range("A" & xlRowCount, "A" & xlRowCount).Resize(, DGV.ColumnCount - 1)
            xlRange.Font.Bold = True
            xlRange.Font.Size = 16
            xlRange.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            xlRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlRange.Merge()
            xlRange.Value = MyCompanyName
            xlRange = Nothing
            xlRowCount = xlRowCount + 2

            xlRange = .Range("A" & xlRowCount, "A" & xlRowCount).Resize(, DGV.ColumnCount - 1)
            xlRange.Font.Bold = True
            xlRange.Font.Size = 12
            xlRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlRange.Merge()
            xlRange.Value = "ALL ITEM BOX WISE STOCK DETAILS..."
            xlRange = Nothing
            xlRowCount = xlRowCount + 2


            For xlColCount = 0 To DGV.ColumnCount - 1
                .Cells(xlRowCount, xlColCount + 1).value = DGV.Columns(xlColCount).HeaderText
                .Cells(xlRowCount, xlColCount + 1).font.bold = True
                .Cells(xlRowCount, xlColCount + 1).Interior.ColorIndex = 36
            Next
            xlRowCount = xlRowCount + 1
            RowCount = 0

            With DGV
                For i = 0 To .RowCount - 1
                    If .Rows(i).Visible = True Then
                        For j = 0 To .ColumnCount - 1
                            xlSheet.Cells(RowCount + xlRowCount, j + 1).value = Trim(.Item(j, i).Value)
                        Next
                        RowCount = RowCount + 1
                    End If
                Next
            End With

            'This will draw border around the data
            xlRange = .Range("A" & xlRowCount - 1, "D" & xlRowCount - 1).Resize(RowCount + 1)
            ' After the For loop ends, i equals the grid's row count, so the column D format spans
            ' every grid row; the border spans the written rows.
            xlRange.Borders.Weight = Excel.XlBorderWeight.xlThick
            xlRange = .Range("D" & xlRowCount - 1, "D" & xlRowCount - 1).Resize(i + 2)
            xlRange.NumberFormat = "0.000"

            ' To AutoFit the Worksheet Columns
            xlRange = .Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            xlRange.EntireColumn.AutoFit()

            'To show generated excel file
            xlApp.UserControl = True
            xlApp.WindowState = Excel.XlWindowState.xlMaximized
            xlRange = Nothing
        End With
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
    End Sub

    ''' <summary>
    ''' Requires the print right. It builds the text report into TextBox1 and then shows
    ''' GroupControl2, whose buttons save it (SimpleButton3), print it (SimpleButton6) or close it
    ''' (SimpleButton5).
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
        Me.GroupControl2.Visible = True
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text report from DataGridView1 in pages of 47 lines, each page framed
    ''' by DayBookHeader and DayBookFooter. The page count comes from RowCount - 1: 48 rows give 47
    ''' Mod 47 = 0 and 1 page, 49 rows give 48 \ 47 + 1 = 2 pages, and 1 row gives 0, which is
    ''' raised to 1.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim PageLength As Integer, i As Integer, k As Integer
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        Dim PgNumber As Integer = 0
        Dim WholeCopy As String

        PageLength = 47
        WholeCopy = ""
        If (Me.DataGridView1.RowCount - 1) Mod PageLength = 0 Then
            PgNumber = (Me.DataGridView1.RowCount - 1) / PageLength
        Else
            PgNumber = ((Me.DataGridView1.RowCount - 1) \ PageLength) + 1
        End If
        ' k is the grid row index shared across all pages. It advances once per printed line and
        ' stops at the last row, so the last page ends early instead of being padded to 47 lines.
        k = 0
        If PgNumber = 0 Then PgNumber = 1
        For i = 1 To PgNumber
            WholeCopy = WholeCopy & DayBookHeader(i)
            With Me.DataGridView1
                For j As Integer = 0 To PageLength - 1
                    ' Cells 0 to 9 are read by position, so the output depends on the grid's
                    ' column order. An empty cell gets an FT call with only a number in place of
                    ' the value, one higher where the filled branch adds a leading space (space
                    ' plus 5, against 6).
                    If Trim(.Item(0, k).Value) <> "" Then
                        WholeCopy = WholeCopy & FT(1, Trim(.Item(0, k).Value), 15)
                    Else
                        WholeCopy = WholeCopy & FT(15)
                    End If


                    If Trim(.Item(1, k).Value) <> "" Then
                        WholeCopy = WholeCopy & FT(1, Trim(.Item(1, k).Value), 25)
                    Else
                        WholeCopy = WholeCopy & FT(25)
                    End If

                    If Trim(.Item(2, k).Value) <> "" Then
                        WholeCopy = WholeCopy & FT(3, Trim(.Item(2, k).Value), 10)
                    Else
                        WholeCopy = WholeCopy & FT(10)
                    End If

                    If Trim(.Item(3, k).Value) <> "" Then
                        WholeCopy = WholeCopy & " " & FT(1, Trim(.Item(3, k).Value), 5)
                    Else
                        WholeCopy = WholeCopy & FT(6)
                    End If

                    If Trim(.Item(4, k).Value) <> "" Then
                        WholeCopy = WholeCopy & FT(3, Trim(.Item(4, k).Value), 10)
                    Else
                        WholeCopy = WholeCopy & FT(10)
                    End If

                    If Trim(.Item(5, k).Value) <> "" Then
                        WholeCopy = WholeCopy & " " & FT(1, Trim(.Item(5, k).Value), 5)
                    Else
                        WholeCopy = WholeCopy & FT(6)
                    End If

                    If Trim(.Item(6, k).Value) <> "" Then
                        WholeCopy = WholeCopy & FT(3, Trim(.Item(6, k).Value), 10)
                    Else
                        WholeCopy = WholeCopy & FT(10)
                    End If

                    If Trim(.Item(7, k).Value) <> "" Then
                        WholeCopy = WholeCopy & " " & FT(1, Trim(.Item(7, k).Value), 5)
                    Else
                        WholeCopy = WholeCopy & FT(6)
                    End If

                    If Trim(.Item(8, k).Value) <> "" Then
                        WholeCopy = WholeCopy & FT(3, Trim(.Item(8, k).Value), 10)
                    Else
                        WholeCopy = WholeCopy & FT(10)
                    End If

                    If Trim(.Item(9, k).Value) <> "" Then
                        WholeCopy = WholeCopy & " " & FT(1, Trim(.Item(9, k).Value), 5)
                    Else
                        WholeCopy = WholeCopy & FT(6)
                    End If
                    WholeCopy = WholeCopy & vbCrLf
                    If k = .RowCount - 1 Then Exit For
                    k = k + 1
                Next
            End With

            ' Only the last page gets the closing footer; every other page gets the page-break
            ' footer.
            If i = PgNumber Then
                WholeCopy = WholeCopy & DayBookFooter(True, DrTot, CrTot)
            Else
                WholeCopy = WholeCopy & DayBookFooter(False, DrTot, CrTot)
            End If
        Next i
        Me.TextBox1.Text = WholeCopy
    End Sub
    ''' <summary>
    ''' Builds the page header: the company name and address lines (FT with 2 and 105), the
    ''' date-range line with the page number pushed to the right, and the column headings between
    ''' two 105-character rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim HeadLine As String
        Dim PgNo As String, SetLine As String
        DayBookHeader = ""
        HeadLine = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DayBookHeader = DayBookHeader & vbCrLf

        DayBookHeader = DayBookHeader & FT(2, HeadLine, 105) & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, GetCompanyAddress(), 105) & vbCrLf
        DayBookHeader = DayBookHeader & vbCrLf

        SetLine = "STOCK LEDGER DATE FROM " & Format(Me.DateEdit1.DateTime, CSDateFormat) & " TO " & Format(Me.DateEdit2.DateTime, CSDateFormat)

        'Create the page no paragraph
        PgNo = "Page No : " & PgNumber
        ' The padding right-aligns the page number within 105 characters. With 10-character dates,
        ' SetLine is 47 characters and "Page No : 1" is 11, so 47 spaces go between them. The
        ' Chr(27) pairs around the line are outside this count.
        DayBookHeader = DayBookHeader & Chr(27) & "E" & SetLine & Replicate(" ", 105 - (SetLine.Length + PgNo.Length)) & PgNo & Chr(27) & "F" & vbCrLf

        'Draw the line
        DayBookHeader = DayBookHeader & Replicate("-", 105) & vbCrLf

        ' The heading spacing is fixed text and has to be kept in step with the numbers passed to
        ' FT in PrintLedgerBook.
        DayBookHeader = DayBookHeader & "ITEM GROUP" & Replicate(" ", 5) & "ITEM NAME" & Replicate(" ", 20)
        DayBookHeader = DayBookHeader & "OP.STK/UNIT" & Replicate(" ", 5) & "IN.QTY/UNIT"
        DayBookHeader = DayBookHeader & Replicate(" ", 4) & "OUT.QTY/UNIT" & Replicate(" ", 2) & "CLOSE.STK/UNIT" & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 105) & vbCrLf          'The bottom of the head
    End Function

    ''' <summary>
    ''' Only IsLastPage changes the output: a rule of '=' after the last page and a rule of '-'
    ''' after the others. The two totals are accepted but not written.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If IsLastPage = False Then
            DayBookFooter = DayBookFooter & Replicate("-", 105) & vbCrLf
        Else
            DayBookFooter = DayBookFooter & Replicate("=", 105) & vbCrLf
        End If
    End Function

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Me.GroupControl2.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the preview text to a .txt file the user picks, suggesting the form name plus today's
    ''' date as ddMMyyyy. Finally closes the writer on success and on error, and any exception is
    ''' shown as a message.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim S As String
        Dim TextWriter As System.IO.StreamWriter = Nothing
        S = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"

                If .ShowDialog() = DialogResult.OK Then
                    S = .FileName
                    TextWriter = New System.IO.StreamWriter(.FileName)
                    TextWriter.Write(Me.TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not (TextWriter Is Nothing) Then
                TextWriter.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the preview text to DBText.txt in the temp folder, replacing any earlier copy. It
    ''' then runs cmd's print command on that file in a hidden window and does not wait for it to
    ''' finish.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim p As New System.Diagnostics.Process
        System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt"), TextBox1.Text)
        p.StartInfo.FileName = "cmd.exe"
        p.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt") & """"
        p.StartInfo.UseShellExecute = False
        p.StartInfo.ErrorDialog = False
        p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        p.Start()
    End Sub
    ''' <summary>
    ''' Loader for the single-stock system. Rows are keyed by item name and code rather than id,
    ''' read through StockConStr with no company filter, and their quantities come from SingleStock.
    ''' The LoadFrom filters match LoadItems, except that filter 3 also needs zero opening stock
    ''' before it hides a row.
    ''' </summary>
    Private Sub LoadSingleStockItems(ByVal LoadFrom As Byte)
        Dim i As Integer = 0
        Dim CurBal As Decimal = 0

        Me.DataGridView1.Rows.Clear()
        Using MyCon As New SqlConnection(StockConStr)
            MyCon.Open()

            Dim MainStr As String = ""
            If Me.RadioGroup1.SelectedIndex = 0 Then
                MainStr = "SELECT itemname, itemcode FROM itemmaster GROUP BY itemname, itemcode ORDER BY Itemname, itemcode"
            ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                MainStr = "SELECT itemname, itemcode FROM itemmaster WHERE itemid=@ItemID GROUP BY itemname, itemcode ORDER BY Itemname, itemcode"
            ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                MainStr = "SELECT itemname, itemcode FROM itemmaster WHERE itemcode=@ItemCode GROUP BY itemname, itemcode ORDER BY Itemname, itemcode"
            End If
            ' When RadioGroup1 has no valid selection, the all-items query is used.
            If MainStr = "" Then MainStr = "SELECT itemname, itemcode FROM itemmaster GROUP BY itemname, itemcode ORDER BY Itemname, itemcode"
            Dim CmdItemMaster As New SqlCommand(MainStr, MyCon)
            CmdItemMaster.Parameters.AddWithValue("@ItemID", Me.ItemID)
            CmdItemMaster.Parameters.AddWithValue("@ItemCode", Me.ComboBoxEdit3.Text)
            Dim rsItemMaster As SqlDataReader = CmdItemMaster.ExecuteReader(CommandBehavior.CloseConnection)
            If rsItemMaster.HasRows = True Then
                Dim rsItemMasterDet As SqlDataReader
                While rsItemMaster.Read
                    ' For each name and code pair, the first matching itemmaster row supplies the
                    ' decimals, unit, unit type and mainunit.
                    Dim CmdItemMasterDet As New SqlCommand("SELECT * FROM itemmaster WHERE itemname=@ItemName and itemcode=@ItemCode", MyCon)
                    CmdItemMasterDet.Parameters.AddWithValue("@ItemName", rsItemMaster.Item("itemname").ToString())
                    CmdItemMasterDet.Parameters.AddWithValue("@ItemCode", rsItemMaster.Item("itemcode").ToString())
                    rsItemMasterDet = CmdItemMasterDet.ExecuteReader(CommandBehavior.CloseConnection)
                    If rsItemMasterDet.HasRows = True Then

                        rsItemMasterDet.Read()
                        With Me.DataGridView1
                            .Rows.Add()


                            .Item("itemcodecol", i).Value = rsItemMaster.Item("itemcode")
                            .Item("itemnamecol", i).Value = rsItemMaster.Item("itemname")

                            ' Each quantity is formatted with the item's decimals before it is
                            ' stored. The closing calculation below reads these formatted cells
                            ' back, so the rounded figures are the ones added and subtracted.
                            .Item("opstockcol", i).Value = FormatNumber(SingleStock.GetSingleItemOpStockAsOnDate(rsItemMaster.Item("itemcode"), rsItemMaster.Item("itemname"), Format(DateEdit1.DateTime, CSDateFormat)), rsItemMasterDet.Item("decimal"))
                            .Item("opstockunitcol", i).Value = rsItemMasterDet.Item("unit")

                            .Item("purqtycol", i).Value = FormatNumber(SingleStock.GetSingleItemInwardStockAsOnDate(rsItemMaster.Item("itemcode"), rsItemMaster.Item("itemname"), Format(DateEdit1.DateTime, CSDateFormat), Format(DateEdit2.DateTime, CSDateFormat)), rsItemMasterDet.Item("decimal"))
                            .Item("purqtyunitcol", i).Value = rsItemMasterDet.Item("unit")

                            .Item("salesqtycol", i).Value = FormatNumber(SingleStock.GetSingleItemOutwardStockAsOnDate(rsItemMaster.Item("itemcode"), rsItemMaster.Item("itemname"), Format(DateEdit1.DateTime, CSDateFormat), Format(DateEdit2.DateTime, CSDateFormat)), rsItemMasterDet.Item("decimal"))
                            .Item("salesqtyunitcol", i).Value = rsItemMasterDet.Item("unit")
                            If rsItemMasterDet.Item("unittype") = "Multiple" Then
                                CurBal = SingleStock.SingleItemAdd(.Item("opstockcol", i).Value, rsItemMasterDet.Item("mainunit"), .Item("purqtycol", i).Value, rsItemMasterDet.Item("mainunit"), rsItemMaster.Item("itemname"), rsItemMaster.Item("itemcode"))
                                CurBal = SingleStock.SingleItemLess(CurBal, rsItemMasterDet.Item("mainunit"), .Item("salesqtycol", i).Value, rsItemMasterDet.Item("mainunit"), rsItemMaster.Item("itemname"), rsItemMaster.Item("itemcode"))
                            Else
                                ' The outward quantity is subtracted as returned, with no Math.Abs
                                ' as in LoadItems.
                                CurBal = CDec(.Item("opstockcol", i).Value) + CDec(.Item("purqtycol", i).Value) - CDec(.Item("salesqtycol", i).Value)
                            End If
                            .Item("closestkcol", i).Value = FormatNumber(CurBal, rsItemMasterDet.Item("decimal"))
                            .Item("closestkunitcol", i).Value = rsItemMasterDet.Item("unit")
                            If CurBal > 0 Then
                                .Item("stockvaluecol", i).Value = FormatNumber(CurBal * GetSinglePurchasePrice(rsItemMasterDet.Item("itemname")), 2)
                            Else
                                .Item("stockvaluecol", i).Value = "0.00"
                            End If
                            ' itemidcol is 0 on every row here, so the single-item form gets 0 and
                            ' must identify the item by the row's name and code.
                            .Item("itemidcol", i).Value = 0

                            ' The status text is set after the row is filled, whereas LoadItems
                            ' sets it before.
                            System.Windows.Forms.Application.DoEvents()
                            Me.ToolStripStatusLabel1.Visible = True
                            Me.ToolStripStatusLabel1.Text = "Generating " & rsItemMaster.Item("itemname") & " Stock..."
                            Main.ToolStripStatusLabel.Text = "Generating " & rsItemMaster.Item("itemname") & " Stock..."

                            CurBal = 0

                            i = i + 1
                        End With
                    End If
                End While
                Main.ToolStripStatusLabel.Text = "Today's Tips"
                Me.ToolStripStatusLabel1.Visible = False
            End If
        End Using
        With Me.DataGridView1
            If LoadFrom = 2 Then
                For i = 0 To .RowCount - 1
                    If CDec(.Item("closestkcol", i).Value) = 0 Then
                        .Rows(i).Visible = False
                    Else
                        .Rows(i).Visible = True
                    End If
                Next
            ElseIf LoadFrom = 3 Then
                For i = 0 To .RowCount - 1
                    If CDec(.Item("opstockcol", i).Value) = 0 And CDec(.Item("purqtycol", i).Value) = 0 And CDec(.Item("salesqtycol", i).Value) = 0 Then
                        .Rows(i).Visible = False
                    Else
                        .Rows(i).Visible = True
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' This menu entry and the two below call PerformClick on the toolbar buttons, so both paths
    ''' run the same handler, including its rights check where there is one.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Me.ToolStripButton5.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab opens a new StockLedgerSingle for the current row, passing its id, name, code
    ''' and the date range. Handled stops the grid's own Enter/Tab navigation.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            With Me.DataGridView1
                Dim SingleLedSingle As New StockLedgerSingle
                SingleLedSingle.LoadFromStockLedger(.Item("itemidcol", .CurrentRow.Index).Value, .Item("itemnamecol", .CurrentRow.Index).Value, .Item("itemcodecol", .CurrentRow.Index).Value, DateEdit1.DateTime, DateEdit2.DateTime)
                SingleLedSingle.Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Toggles the box-stock grid, reloading it from the database each time it is shown. Hiding it
    ''' makes the export fall back to the ledger grid.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Me.AllBoxStockDataGridView.Visible = False Then
            Me.AllBoxStockDataGridView.Visible = True
            LoadAllItemBoxStock()
        Else
            Me.AllBoxStockDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For the current company, the UNION merges rows from purchase, sales-return, SubInDCSub and
    ''' sub-bill details that are not flagged IsDescSelected with ItemMasterSub boxes not flagged
    ''' IsSent. UNION drops rows that are equal in all four columns, so matching item, code,
    ''' description and quantity from two sources give a single row.
    ''' </summary>
    Private Sub LoadAllItemBoxStock()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Me.AllBoxStockDataGridView.Rows.Clear()
        Dim RowCount As Integer = 0, SKey As String, LedgerType As String
        Dim CurItem As Decimal = 0, TotItem As Decimal = 0
        SKey = ""
        LedgerType = ""
        Using MyCon As New SqlConnection(ConStr)
            MyCon.Open()
            Dim CmdStr As String

            CmdStr = "SELECT ItemName, ItemCode, Description, Qty " & _
                     "FROM PurBillDetail " & _
                      "WHERE (Description <> '') AND (IsDescSelected = 'False') AND (CompID = @CompID) " & _
                     "UNION " & _
                     "SELECT ItemMaster.ItemName, ItemMaster.ItemCode, ItemMasterSub.BoxNo AS description, ItemMasterSub.Qty " & _
                     "FROM ItemMasterSub INNER JOIN " & _
                     "ItemMaster ON ItemMasterSub.ItemID = ItemMaster.ItemID " & _
                     "WHERE (ItemMasterSub.IsSent = 'False') AND (ItemMasterSub.CompID = @CompID) " & _
                     "UNION " & _
                     "SELECT ItemName, ItemCode, Description, Qty " & _
                     "FROM SalesReturnDetail " & _
                     "WHERE (IsDescSelected = 'False') AND (CompID = @CompID) " & _
                     "UNION " & _
                     "SELECT ItemName, ItemCode, Description, Qty " & _
                     "FROM SubInDCSub " & _
                     "WHERE (IsDescSelected = 'False') AND (CompID = @CompID) " & _
                     "UNION " & _
                     "SELECT SubBillDetail.ItemName, SubBillDetail.ItemCode, SubBillDetail.Description, SubBillDetail.Qty " & _
                     "FROM SubBillDetail INNER JOIN " & _
                     "SubBillMain ON SubBillMain.SubBillID = SubBillDetail.SubBillID " & _
                     "WHERE (SubBillDetail.IsDescSelected = 'False') AND (SubBillDetail.CompID = @CompID) " & _
                     "ORDER BY ItemCode, ItemName, Description"

            Dim CmdTrans As New SqlCommand(CmdStr, MyCon)
            CmdTrans.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim rsTrans As SqlDataReader = CmdTrans.ExecuteReader(CommandBehavior.CloseConnection)
            If rsTrans.HasRows = True Then
                While rsTrans.Read
                    With Me.AllBoxStockDataGridView
                        ' Rows arrive ordered by code, name and description, and a total row plus
                        ' a blank row are inserted whenever the name differs from the previous
                        ' row's. For example, A 2, A 3 and B 5 give A 2.000, A 3.000, "A TOTAL
                        ' STOCK..." 5.000, a blank row, B 5.000, and then B's total after the
                        ' loop.
                        If RowCount = 0 Then
                            SKey = rsTrans.Item("itemname")
                            LedgerType = rsTrans.Item("itemname")
                        Else
                            SKey = rsTrans.Item("itemname")
                        End If

                        If SKey <> LedgerType Then
                            .Rows.Add()
                            .Item("sitemnamecol", RowCount).Value = LedgerType & " TOTAL STOCK..."
                            .Item("sQtyCol", RowCount).Value = FormatNumber(TotItem, 3)
                            TotItem = 0
                            RowCount = RowCount + 1
                            .Rows.Add()
                            RowCount = RowCount + 1
                        End If
                        .Rows.Add()
                        .Item("sitemcodecol", RowCount).Value = rsTrans.Item("itemcode")
                        .Item("sitemnamecol", RowCount).Value = rsTrans.Item("itemname")
                        .Item("sboxnocol", RowCount).Value = rsTrans.Item("description")
                        .Item("sqtycol", RowCount).Value = FormatNumber(rsTrans.Item("qty"), 3)

                        CurItem = CurItem + CDec(.Item("sqtycol", RowCount).Value)
                        ' The total adds the quantity read back from the cell, which has already
                        ' been rounded to 3 decimals.
                        TotItem = TotItem + CDec(.Item("sqtycol", RowCount).Value)

                        LedgerType = SKey
                        RowCount = RowCount + 1
                    End With
                End While
            End If

        End Using

        ' The last group's total and a trailing blank row are always added. With no data, this
        ' gives one row reading " TOTAL STOCK..." with 0.000.
        With Me.AllBoxStockDataGridView
            .Rows.Add()
            .Item("sitemnamecol", RowCount).Value = LedgerType & " TOTAL STOCK..."
            .Item("sQtyCol", RowCount).Value = FormatNumber(TotItem, 3)
            RowCount = RowCount + 1
            .Rows.Add()
        End With
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Opens the item master form modally, but only when the user has view rights on it.
        If GeneralSetting.HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Focusing the name combo switches the scope to a single item (index 1), reloads the names
    ''' from the database on every focus and opens the list.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.RadioGroup1.SelectedIndex = 1
        ComboBoxEdit1.Properties.Items.Clear()
        Call LoadItemNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.RadioGroup2.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' With no selection, ItemID keeps its previous value.
        If Me.ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim ItemName As LedList = Me.ComboBoxEdit1.Properties.Items.Item(Me.ComboBoxEdit1.SelectedIndex)
        Me.ItemID = ItemName.ItemData
    End Sub

    ''' <summary>
    ''' Focusing the code combo switches the scope to index 2 and reloads the codes. The loaders
    ''' read the code from Text, so a typed code is used the same way as a picked one.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        Me.RadioGroup1.SelectedIndex = 2
        Me.ComboBoxEdit3.Properties.Items.Clear()
        Call LoadItemCodes()
        Me.ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit3.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' RadioGroup2 index 0, 1 or 2 becomes LoadFrom 1, 2 or 3, and IsSingleStkSystem decides
    ''' whether LoadSingleStockItems runs instead of LoadItems. Any other index loads nothing.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        If Me.RadioGroup2.SelectedIndex = 0 Then
            If IsSingleStkSystem = False Then
                Call LoadItems(1)
                Exit Sub
            End If
            Call LoadSingleStockItems(1)
        ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
            If IsSingleStkSystem = False Then
                Call LoadItems(2)
                Exit Sub
            End If
            Call LoadSingleStockItems(2)
        ElseIf Me.RadioGroup2.SelectedIndex = 2 Then
            If IsSingleStkSystem = False Then
                Call LoadItems(3)
                Exit Sub
            End If
            Call LoadSingleStockItems(3)
        End If

    End Sub

    Private Sub DateEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged

    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus according to the scope: all items go straight to the filter group,
    ''' a single item by name to the name combo, and an item code to the code combo.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.RadioGroup1.SelectedIndex = 0 Then
                Me.RadioGroup2.Focus()
            ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                Me.ComboBoxEdit1.Focus()
            ElseIf Me.RadioGroup1.SelectedIndex = 2 Then
                Me.ComboBoxEdit3.Focus()
            End If
        End If
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' From the filter group, Enter or Tab moves focus to the load button, which ends the keyboard
    ''' path through the form.
    ''' </summary>
    Private Sub RadioGroup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SimpleButton2.Focus()
        End If
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
