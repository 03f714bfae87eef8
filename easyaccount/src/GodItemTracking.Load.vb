' Loads and runs a form that tracks one item's stock movements across godowns between two dates.
' It starts either through the form's Load event, which calls LoadSettings for a fresh form, or
' through LoadFromStockLedger, which applies the settings, presets the item and date range, and
' runs the track at once. The item is picked from a grid that is filled when TextEdit1 gains
' focus. Enter or Tab in TextEdit1 copies the current row into ItemID and the text boxes, reads
' the item's units with GetItemData, then calls LoadSingleItemTrack or LoadItemTrack depending on
' IsSingleStkSystem. The refresh button rebuilds all controls and reapplies LoadSettings.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Partial Public Class GodItemTracking
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Opens the form already set to a given item and period. LoadSettings runs first because it
    ''' resets ItemID, the units and the dates, so the values below must be set after it or they
    ''' would be wiped.
    ''' </summary>
    Friend Sub LoadFromStockLedger(ByVal ExItemID As Integer, ByVal ExItemName As String, ByVal ExItemCode As String, ByVal FrDate As Date, ByVal ToDate As Date)
        LoadSettings()
        ItemID = ExItemID
        GetItemData()
        TextEdit1.Text = ExItemName
        TextEdit2.Text = ExItemCode
        DateEdit1.DateTime = Format(FrDate, CSDateFormat)
        DateEdit2.DateTime = Format(ToDate, CSDateFormat)
        ' With LoadFrom True the Load handler skips LoadSettings, so the item and dates set here
        ' are kept when the form is shown.
        LoadFrom = True
        If IsSingleStkSystem = True Then
            LoadSingleItemTrack()
        Else
            LoadItemTrack()
        End If
        ' Hides the lookup grid and stops the blinking warning, the same way as after a manual
        ' pick in TextEdit1_KeyDown.
        DGVItemMaster.Visible = False
        Timer1.Enabled = False
        ToolStripStatusLabel1.Visible = False
    End Sub
    ''' <summary>
    ''' Reads the company's salesdescfrpurchase flag from compmast for MyCompanyID. If no row
    ''' matches, the function returns its default value, False.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim compsetstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim compsetconn As New SqlConnection(compsetstr)
        Dim compsetcmd As SqlCommand
        Dim compsetdr As SqlDataReader
        Using compsetconn
            compsetconn.Open()
            compsetcmd = New SqlCommand("SELECT salesdescfrpurchase FROM compmast WHERE compid=@compid", compsetconn)
            compsetcmd.Parameters.AddWithValue("@compid", MyCompanyID)
            compsetdr = compsetcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With compsetdr
                If .HasRows = True Then
                    .Read()
                    IsSalesDescFromPurchase = CBool(.Item("salesdescfrpurchase"))
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Resets the per-item state to zero or empty. Both date pickers are limited to the CSFromDate
    ''' to CSToDate range and default to that whole span.
    ''' </summary>
    Private Sub LoadSettings()
        Text = FText("Godown Item Stock Tracking")
        ItemID = 0
        IMainUnit = ""
        IInnerUnit = ""
        IUnitNos = 0
        IUnitType = ""
        IDecimal = 0
        IUnit = ""
        GodownID = 0
        LoadGodowns()
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.DateTime = CSToDate
        DateEdit1.Focus()
        ' The flag is read again on each call, so a refresh picks up a changed company setting.
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()

        ' In single stock mode the company name column is shown, so the bill type column shrinks
        ' from 160 to 90 to make room.
        If IsSingleStkSystem = True Then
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


        ' SimpleButton1 is shown only when the company flag is set.
        If UseSalesDescFrPurchase = True Then
            SimpleButton1.Visible = True
        Else
            SimpleButton1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the unit fields for the current ItemID. If no itemmaster row matches, the fields keep
    ''' the empty or zero values that LoadSettings gave them.
    ''' </summary>
    Private Sub GetItemData()
        Dim Str As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Con As New SqlConnection(Str)
        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader
        Using Con
            Con.Open()
            Cmd = New SqlCommand("SELECT mainunit, innerunit, unittype, unitnos, decimal, unit FROM itemmaster where itemid=@itemid", Con)
            Cmd.Parameters.AddWithValue("@itemid", ItemID)
            Dr = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Dr
                If .HasRows = True Then
                    .Read()
                    IMainUnit = .Item("mainunit")
                    IInnerUnit = .Item("innerunit")
                    IDecimal = .Item("decimal")
                    IUnitNos = CInt(.Item("unitnos"))
                    IUnitType = .Item("unittype")
                    IUnit = .Item("unit")
                End If
            End With
        End Using
    End Sub
    ''' <summary>
    ''' When the form closes it disposes itself and then calls FlushMemory.
    ''' </summary>
    Private Sub GodItemTracking_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Skips LoadSettings when LoadFromStockLedger has already run it, so the item and dates it set
    ''' are kept.
    ''' </summary>
    Private Sub GodItemTracking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            DGVItemMaster.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the status label on each tick, which makes the "select item" warning blink while
    ''' Timer1 is enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            ' Tab is changed to Keys.None before the base call, so the default focus move does not
            ' happen. The KeyDown handlers here move focus on Enter or Tab themselves.
            Case Is = Keys.Tab
                keyData = Keys.None
            ' Escape closes the form the same way as the Exit menu and ToolStripButton3 do.
            Case Is = Keys.Escape
                Dispose()
                FlushMemory()
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Refresh disposes the components and every child control, rebuilds them with
    ''' InitializeComponent, then reapplies LoadSettings. This returns the form to its blank state.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a child removes it from Controls, so index 0 always points at the next
        ' remaining control. The loop ends when the collection is empty.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        FlushMemory()
    End Sub

    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' If the whole text is selected, the selection is collapsed. Enter or Tab moves on to
    ''' DateEdit2, and DateEdit2 in turn moves on to ComboBoxEdit1.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit2.Focus()
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the item lookup grid and fills it for MyCompanyID and CurAcYear. A blank box lists all
    ''' items; otherwise only items matching the typed text are listed. Fill errors are shown in a
    ''' message box.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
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
        ' Up or Down moves focus into the grid only when it has rows, so the user can choose one.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount > 0 Then
                With DGVItemMaster
                    ' The name, code and ID come from the grid's current row.
                    TextEdit1.Text = .Item("itemnamecol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("itemcodecol", .CurrentRow.Index).Value
                    ItemID = .Item("itemidcol", .CurrentRow.Index).Value
                End With
                ' The units are loaded before the track runs, so the track works with the chosen
                ' item's units.
                GetItemData()


                If IsSingleStkSystem = True Then
                    LoadSingleItemTrack()
                Else
                    LoadItemTrack()
                End If

                DGVItemMaster.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Select ITEM NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select ITEM NAME..!!", "ITEM NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub

End Class
