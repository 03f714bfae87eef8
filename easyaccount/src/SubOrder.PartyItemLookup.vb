' Sets up a job work order entry form and drives keyboard lookup of a contractor and a finished
' item from grids that refilter as the user types. LoadSettings clears the per-order fields, fills
' the process list, points the table adapters at the configured connection string, shows the next
' order number and limits the three date editors to the company date range. The contractor box and
' its grid share one selection path: Enter or Tab copies the current grid row into the address
' boxes, ContractorID and LedgerID, then moves focus to the item code box. The item code must be
' picked before the item name, because the name lookup filters on the code box, and confirming a
' name reads the item row to set the unit choices, unit fields and quantity mask. While a required
' pick is missing, Timer1 blinks the status label; a successful pick stops it.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on Load and again after the toolbar reset rebuilds the controls, so every per-order
    ''' field starts at zero or empty and each run yields a blank new order.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Job Work Order Entry")
        SubOrdNumber = 0
        LedgerID = 0
        ContractorID = 0
        ItemMasterGridIDX = 0
        ' SubOrdID of 0 marks a new order; TextEdit19_KeyDown only fills a default unit when it is
        ' still 0.
        SubOrdID = 0
        LoadingExData = False
        FinishItemID = 0
        IMainUnit = ""
        IInnerUnit = ""
        IUnitNos = 0
        IDecPlace = 0
        ReInputDCID = 0
        IUnitType = ""
        IsOrdComplete = False
        ' Items are appended without clearing, which relies on ComboBoxEdit5 being a freshly built
        ' control on each call.
        LoadProcess()
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASubOrder.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' The number is read once here and shown in Label3, so orders saved by others after this
        ' point do not change it.
        SubOrdNumber = NextOrderNo()
        Label3.Text = SubOrdNumber
        ' All three date editors get the same range, and each defaults to CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit1.Focus()
        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit6.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit6.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit6.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Each tick flips the label's visibility, so the label blinks for as long as the timer stays
    ''' enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SubOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        FlushMemory()
    End Sub

    Private Sub SubOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Resets the form in place: it disposes the components container and every child control, then
    ''' rebuilds them and reruns LoadSettings for a new order number.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a child control removes it from Controls, so index 0 is always the next
        ' remaining control and the loop stops once the collection is empty.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest suborderno for the current company and year, or 1 when
    ''' none exist. For example, if the latest order is 41, the result is 42.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim MyConnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim DCNumber As Integer

        Using MySqlConnect As SqlConnection = New SqlConnection(MyConnStr)
            MySqlConnect.Open()
            Dim MyDataReader As SqlDataReader
            Dim MySqlStr As String
            MySqlStr = "SELECT TOP 1 suborderno FROM Subordermain WHERE CompID =@CompID and year=@Year order by suborderno DESC"
            Dim MySqlComm As SqlCommand = New SqlCommand(MySqlStr, MySqlConnect)
            MySqlComm.Parameters.AddWithValue("@CompID", MyCompanyID)
            MySqlComm.Parameters.AddWithValue("@Year", CurAcYear)
            MyDataReader = MySqlComm.ExecuteReader

            If MyDataReader.HasRows = True Then
                MyDataReader.Read()
                DCNumber = MyDataReader!suborderno + 1
            Else
                DCNumber = 1
            End If
        End Using

        Return DCNumber
    End Function

    ''' <summary>
    ''' The query groups on process across the whole table, with no company or year filter, so each
    ''' distinct process name is added once.
    ''' </summary>
    Private Sub LoadProcess()
        Dim MyConnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MySqlConnect As SqlConnection = New SqlConnection(MyConnStr)
            MySqlConnect.Open()
            Dim MyDataReader As SqlDataReader
            Dim Sqlstr As String = "SELECT process FROM Subordermain group by process"
            Dim MyCmd As SqlCommand = New SqlCommand(Sqlstr, MySqlConnect)
            MyDataReader = MyCmd.ExecuteReader
            If MyDataReader.HasRows = True Then
                While MyDataReader.Read
                    ComboBoxEdit5.Properties.Items.Add(MyDataReader!Process)
                End While
            End If
        End Using
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is dropped, so the next key edits at
        ' the caret instead of replacing the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

#Region "PARTY MAST QUERY TEXT EDIT4"
    ''' <summary>
    ''' Shows the party grid on entry. Empty text lists every "Contractor" party for the company and
    ''' year, and any other text filters by name.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        DGVPartyMastQuery.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Error 13 (type mismatch) comes from a cell value that won't convert, such as a database
        ' null. Resume Next skips only that assignment and carries on with the remaining fields.
        On Error GoTo PROC_ERR
        ' Up or Down hands focus to the grid only when it has rows, so arrow keys in an empty
        ' result leave the caret in place.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVPartyMastQuery.RowCount > 0 Then
                DGVPartyMastQuery.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVPartyMastQuery.RowCount > 0 Then
                With DGVPartyMastQuery
                    ' Assigning the name raises TextChanged, which refills the grid using that
                    ' name as the filter before the remaining columns are read from CurrentRow.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    ' Focusing TextEdit18 raises its GotFocus, which shows and fills the item
                    ' grid.
                    TextEdit18.Focus()
                    DGVPartyMastQuery.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no matching party, the box is cleared, the status label starts blinking and
                ' focus stays here until a contractor is found.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CONTRACTOR NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CONTRACTOR NAME..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "CONTRACTOR NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
' Every error other than 13 shows its number and description, then leaves the handler.
PROC_ERR:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by TCase's result, which is given the text typed so
        ' far.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refilters the grid on every change to the text, using the same rule as GotFocus, so the list
    ''' follows what is typed.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Focus cannot leave the box while the typed text matches no contractor. The check counts
        ' matching rows only, not whether a row was actually chosen.
        If DGVPartyMastQuery.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick from the grid itself, with the same column-to-field copy and the same
    ''' error-13 handling as the text box.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPartyMastQuery.KeyDown
        On Error GoTo PROC_ERR
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVPartyMastQuery
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                DGVPartyMastQuery.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                TextEdit18.Focus()
            End With
        End If
        Exit Sub
PROC_ERR:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region

#Region "ITEMMST1"
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        ' The code box and the name box share this grid, so each one places it at the same Top
        ' before filling it.
        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 164
        If Trim(TextEdit18.Text) = "" Then
            Try
                ' Empty text lists every item code for the company and year, and any other text
                ' filters by code.
                TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If Trim(TextEdit18.Text) = "" Then
            Try
                TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "ITEMMST2"
    ''' <summary>
    ''' Name lookup always filters on the code in TextEdit18, so a code has to be chosen first;
    ''' empty text lists every name under that code.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 164
        If Trim(TextEdit19.Text) = "" Then
            Try
                TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, TextEdit18.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, TextEdit18.Text, CurAcYear, TextEdit19.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        Dim RV As Byte = 0
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ' ItemMasterGridIDX records which box sent focus to the grid: 2 for the name box,
                ' 1 for the code box.
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount > 0 Then
                ' The chosen name and item id come from the current grid row; the id is then used
                ' below to read the full item record.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                FinishItemID = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit20.Focus()
                Dim MyConnStr As String = ConfigurationManager.AppSettings("MyConnectionString")

                Using MySqlConnect As SqlConnection = New SqlConnection(MyConnStr)
                    MySqlConnect.Open()
                    Dim MySqlStr As String
                    Dim MyDataReader As SqlDataReader
                    ' The row must match the id, the trimmed code, the trimmed name and the
                    ' company. If nothing matches, the unit fields keep their earlier values.
                    MySqlStr = "SELECT * FROM Itemmaster WHERE itemid=@ItemID and itemcode=@ItemCode and itemname=@ItemName and  CompID =@CompID"
                    Dim MySqlComm As SqlCommand = New SqlCommand(MySqlStr, MySqlConnect)
                    MySqlComm.Parameters.AddWithValue("@ItemID", FinishItemID)
                    MySqlComm.Parameters.AddWithValue("@ItemCode", Trim(TextEdit18.Text))
                    MySqlComm.Parameters.AddWithValue("@ItemName", Trim(TextEdit19.Text))
                    MySqlComm.Parameters.AddWithValue("@CompID", MyCompanyID)
                    MyDataReader = MySqlComm.ExecuteReader
                    If MyDataReader.HasRows = True Then
                        MyDataReader.Read()
                        ComboBoxEdit4.Properties.Items.Clear()
                        ' A "Single" unit type offers one unit; any other type offers both the
                        ' main and the inner unit.
                        If MyDataReader!unittype = "Single" Then
                            ComboBoxEdit4.Properties.Items.Add(MyDataReader!unit)
                        Else
                            With ComboBoxEdit4
                                .Properties.Items.Add(MyDataReader!mainunit)
                                .Properties.Items.Add(MyDataReader!innerunit)
                            End With
                        End If
                        ' The default unit from Salesper is applied only to a new order, so an
                        ' order being edited keeps the unit it already has.
                        If SubOrdID = 0 Then
                            ComboBoxEdit4.Text = MyDataReader!Salesper
                        End If
                        IMainUnit = MyDataReader!mainunit
                        IInnerUnit = MyDataReader!innerunit
                        IUnitNos = MyDataReader!unitnos
                        IDecPlace = MyDataReader![decimal]
                        IUnitType = MyDataReader!unittype
                        ' The quantity box's edit mask is built by TextMask from the item's
                        ' decimal-place count.
                        TextEdit20.Properties.Mask.EditMask = TextMask(MyDataReader![decimal])
                    End If
                End Using
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Select ORDER FINISHED ITEM NAME..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select ORDER FINISHED ITEM NAME...!!", "ITEM NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' With no matching item name, the box is cleared and focus stays, so TextEdit20 is
                ' not reached until an item is chosen.
                TextEdit19.Text = ""
                TextEdit19.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        ' Showing the grid again here matters because a selection hides it, and typing should
        ' bring the list back.
        DGVItemMaster.Visible = True
        If Trim(TextEdit19.Text) = "" Then
            Try
                TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, TextEdit18.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, TextEdit18.Text, CurAcYear, TextEdit19.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVItemMaster.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        ' Only the code is copied here, and FinishItemID is left unchanged. Moving focus to
        ' TextEdit19 refills the grid with names under the new code.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount > 0 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' An empty result clears the code, starts the blinking status and keeps focus,
                ' which also stops the name lookup from running with a stale code.
                TextEdit18.Text = ""
                ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ITEM CODE..!?")
                TextEdit18.Focus()
            End If
        End If
    End Sub
#End Region

End Class
