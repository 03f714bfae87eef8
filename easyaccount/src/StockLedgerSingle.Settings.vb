' Drives a single-item stock tracking form: it resets the item's unit fields, limits both date
' pickers to the company period, reads a company option, and adjusts grid columns and a button by
' IsSingleStkSystem. LoadFromStockLedger is the entry used when a caller already has an item and
' date range; it sets LoadFrom so the Load handler skips resetting. Otherwise the user enters
' dates, then types in TextEdit1 to fill the DGVItemMaster lookup, and Enter or Tab copies the
' chosen row's name, code and id. Escape, the exit menu item, ToolStripButton3 and form closing
' dispose the form and call FlushMemory.
Imports System.Configuration
Imports System.Data.sqlClient
Imports DevExpress.XtraEditors

Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' LoadSettings must run first because it clears ItemID and the unit fields and resets both
    ''' dates to the period bounds. Assigning the item and dates afterwards keeps them. LoadFrom
    ''' stops the Load handler from calling LoadSettings again if Load runs after this call.
    ''' </summary>
    Friend Sub LoadFromStockLedger(ByVal ExItemID As Integer, ByVal ExItemName As String, ByVal ExItemCode As String, ByVal FrDate As Date, ByVal ToDate As Date)
        LoadSettings()
        ItemID = ExItemID
        GetItemData()
        TextEdit1.Text = ExItemName
        TextEdit2.Text = ExItemCode
        ' Format turns each date into a string in CSDateFormat, which is converted back to Date on
        ' assignment, within the MinValue and MaxValue set in LoadSettings.
        DateEdit1.DateTime = Format(FrDate, CSDateFormat)
        DateEdit2.DateTime = Format(ToDate, CSDateFormat)
        LoadFrom = True
        ' Single-stock companies use LoadSingleItemTrack, all others LoadItemTrack.
        If IsSingleStkSystem = True Then
            LoadSingleItemTrack()
        Else
            LoadItemTrack()
        End If
        ' The item is already chosen, so the lookup grid and the blinking warning started by
        ' TextEdit1_KeyDown are switched off.
        DGVItemMaster.Visible = False
        Timer1.Enabled = False
        ToolStripStatusLabel1.Visible = False
    End Sub

    ''' <summary>
    ''' Returns the salesdescfrpurchase column of the compmast row for MyCompanyID, converted to
    ''' Boolean. When no row matches, the function ends without Return and yields False.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim Connstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlClient.SqlConnection(Connstr)
            Conn.Open()
            Dim DROptions As SqlDataReader
            Dim CmdOptions As New SqlCommand("SELECT salesdescfrpurchase FROM compmast WHERE compid=@compid", Conn)
            CmdOptions.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection closes the connection with the reader, and Using also disposes it
            ' when the block ends.
            DROptions = CmdOptions.ExecuteReader(CommandBehavior.CloseConnection)
            With DROptions
                If .HasRows = True Then
                    .Read()
                    Return .Item("salesdescfrpurchase")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Puts the form in its default state. It is called on first load, from LoadFromStockLedger,
    ''' and after ToolStripButton1 rebuilds the controls.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Single Item Stock Tracking")
        ItemID = 0
        IMainUnit = ""
        IInnerUnit = ""
        IUnitNos = 0
        IUnitType = ""
        IDecimal = 0
        IUnit = ""
        ' The table adapter uses the same connection setting as the direct queries, so the lookup
        ' lists items from the same database.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Both pickers accept only CsFromDate to CsToDate and start at those ends, so a fresh form
        ' covers the whole period.
        DateEdit1.Properties.MaxValue = CsToDate
        DateEdit1.Properties.MinValue = CsFromDate
        DateEdit1.DateTime = CsFromDate
        DateEdit2.Properties.MaxValue = CsToDate
        DateEdit2.Properties.MinValue = CsFromDate
        DateEdit2.DateTime = CsToDate
        DateEdit1.Focus()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()

        'StockLedgerDesign
        If IsSingleStkSystem = True Then
            ' In a single-stock system the company name column is shown and the bill type column
            ' narrowed to 90. Otherwise the name is hidden and bill type widened to 160.
            With DataGridView1
                .Columns("compnamecol").Visible = True
                .Columns("billtypecol").Width = 90
            End With
        Else
            With DataGridView1
                .Columns("compnamecol").Visible = False
                .Columns("billtypecol").Width = 160
            End With
        End If
        ' SimpleButton1 is offered only when the company option read above is set.
        If UseSalesDescFrPurchase = True Then
            SimpleButton1.Visible = True
        Else
            SimpleButton1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the unit settings of the item in ItemID, so ItemID must be set first. With no matching
    ''' row the fields keep their earlier values.
    ''' </summary>
    Private Sub GetItemData()
        Dim Connstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlClient.SqlConnection(Connstr)
            Conn.Open()
            Dim DRBillMast As SqlDataReader
            Dim cmd As New SqlCommand("SELECT mainunit, innerunit, unittype, unitnos, decimal, unit FROM itemmaster where itemid=@itemid", Conn)
            cmd.Parameters.AddWithValue("@itemid", ItemID)
            DRBillMast = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With DRBillMast
                If .HasRows = True Then
                    .Read()
                    IMainUnit = .Item("mainunit")
                    IInnerUnit = .Item("innerunit")
                    IDecimal = .Item("decimal")
                    IUnitNos = .Item("unitnos")
                    IUnitType = .Item("unittype")
                    IUnit = .Item("unit")
                End If
            End With
        End Using
    End Sub

    Private Sub StockLedgerSingle_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' When LoadFromStockLedger has already prepared the form, only the lookup grid is hidden.
    ''' </summary>
    Private Sub StockLedgerSingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            DGVItemMaster.Visible = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flips visibility on each tick so the status message blinks while Timer1 is enabled.
        If ToolStripStatusLabel1.Visible = False Then ToolStripStatusLabel1.Visible = True Else ToolStripStatusLabel1.Visible = False
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is changed to Keys.None before the base call, so the form does not move focus
        ' itself. The KeyDown handlers route Tab as they route Enter.
        If keyData = Windows.Forms.Keys.Tab Then
            keyData = Windows.Forms.Keys.None
        ElseIf keyData = Windows.Forms.Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Refresh disposes the components container and every child control, then rebuilds them
        ' with InitializeComponent and restores defaults through LoadSettings.
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Delegates to the toolbar button so both commands share one handler.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is cleared before the key is
        ' handled.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Enter or Tab moves from the start date to the end date, and DateEdit2 then moves on to
        ' the item name.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit2.Focus()
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' Shows the lookup and fills ItemMaster for the current company and year. A blank box
        ' lists all items, and typed text filters through FillByItemNameLike. A failed fill only
        ' shows the error message.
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

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Up or Down hands focus to the lookup grid when it has rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If

        ' Enter or Tab takes name, code and id from the grid's current row and moves on to
        ' SimpleButton2. With an empty grid it starts the blinking prompt, shows a message and
        ' clears the box for another search.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount > 0 Then
                With DGVItemMaster
                    TextEdit1.Text = .Item("itemnamecol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("itemcodecol", .CurrentRow.Index).Value
                    ItemID = .Item("itemidcol", .CurrentRow.Index).Value
                End With
                SimpleButton2.Focus()
                DGVItemMaster.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Select ITEM NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select ITEM NAME..!!", _
                    "ITEM NAME..?!", MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)
                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub
End Class
