' Runs a job-work raw-material inward delivery-challan entry form. On load it points the table
' adapters at the configured connection, computes the next challan number, limits four date
' pickers to the company's accounting period and reads two company flags. The customer name box
' works as a type-ahead: each focus or text change refills a party lookup grid, and Enter or Tab
' copies the current grid row's address and IDs into the form. Item lines in DataGridView1 are
' edited through floating editors placed over the clicked or entered cell and written back when
' the cell is left. Handlers share state such as CustomerID, LedgerID, JobInDCID and DataLoad.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports easyaccount.EasyaccountDataSet

Partial Public Class JobInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on form load and again after ToolStripButton1 rebuilds every control, so it must leave
    ''' the form as a blank new challan. Connection strings must be set before any Fill call in the
    ''' focus and text handlers.
    ''' </summary>
    Private Sub LoadSettings()

        Me.Text = FText("JobWork Raw Material Inward DC")

        Me.TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAGodownMast.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' NextDCNo opens its own database connection, so a connection failure throws out of form
        ' load before the date pickers are set up.
        JobInDCNumber = NextDCNo()

        Label3.Text = JobInDCNumber

        ' The same pattern is applied to each of the four date editors: entry is bounded to the
        ' CSFromDate to CSToDate period, and the editor defaults to CSLastDate.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate

        Me.DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit2.DateTime = CSLastDate

        Me.DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit5.DateTime = CSLastDate

        Me.DateEdit6.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit6.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit6.DateTime = CSLastDate
        ' Keyboard flow starts at the first date, and DateEdit1_KeyDown then hands focus on to the
        ' customer name box.
        Me.DateEdit1.Focus()

        ' Zero means nothing is chosen yet. CustomerID and LedgerID are filled only when a party
        ' row is picked, and JobInDCID = 0 makes the unit editor preselect the main unit rather
        ' than a stored unit.
        JobInDCNumber = 0
        LedgerID = 0
        CustomerID = 0
        ItemMasterGridIDX = 0

        ' Both company flags are read once per load, so a change in company settings is seen only
        ' after the form reloads or is reset.
        UsePurItemDesc = IsPurDescFound()

        UseSalesDescFrPurchase = IsSalesDescFromPurchase()

        JobInDCID = 0

        LoadingExData = False

    End Sub

    ''' <summary>
    ''' Blinks the status label while Timer1 is enabled. The customer handlers enable it when no
    ''' party is selected and disable it and hide the label once a row is picked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the salesdescfrpurchase flag from the compmast row for MyCompanyID. When no row
    ''' matches, the local keeps its default and the function returns False. A NULL column value
    ''' would fail the Boolean conversion and throw.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean

        Dim constr As String
        constr = ConfigurationManager.AppSettings("MyConnectionString")

        Using cn As New SqlConnection(constr)

            Dim salesdescfrpurchase As Boolean
            Dim cmd As SqlCommand
            Dim rs As SqlDataReader
            Dim sqlstr As String

            cn.Open()
            sqlstr = "SELECT salesdescfrpurchase FROM compmast WHERE compid=@compid"
            cmd = New SqlCommand(sqlstr, cn)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection's closing to the reader, on top of the Using
            ' block disposing the connection.
            rs = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rs
                If .HasRows Then
                    .Read()
                    salesdescfrpurchase = .Item("salesdescfrpurchase")
                End If
            End With

            Return salesdescfrpurchase
        End Using


    End Function

    ''' <summary>
    ''' Same lookup as IsSalesDescFromPurchase but for the puritemdescription column. It returns
    ''' False when the company has no compmast row.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean

        Dim constr As String

        constr = ConfigurationManager.AppSettings("MyConnectionString")

        Using cn As New SqlConnection(constr)
            Dim UsePurItemDescForSales As Boolean
            Dim cmd As SqlCommand
            Dim rs As SqlDataReader
            Dim sqlstr As String

            cn.Open()
            sqlstr = "SELECT puritemdescription FROM compmast WHERE compid=@compid"
            cmd = New SqlCommand(sqlstr, cn)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            rs = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rs
                If .HasRows Then
                    .Read()
                    UsePurItemDescForSales = .Item("puritemdescription")
                End If
            End With

            Return UsePurItemDescForSales
        End Using

    End Function

    ''' <summary>
    ''' Disposes the form and then calls FlushMemory on every close path. The Exit menu item does
    ''' the same.
    ''' </summary>
    Private Sub JobInDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub


    Private Sub JobInDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Resets the screen to a fresh challan. It disposes the components container and every child
    ''' control, rebuilds them with InitializeComponent, then reruns LoadSettings to get a new
    ''' number and defaults.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so Count drops on
        ' each pass and index 0 is always the next control left.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest dcrefno stored for this company and accounting year, or 1
    ''' when none exist. For example, if the top row holds 41, the result is 42.
    ''' </summary>
    Private Function NextDCNo() As Integer

        Dim constr As String
        constr = ConfigurationManager.AppSettings("MyConnectionString")

        Using cn As New SqlConnection(constr)
            cn.Open()

            Dim sql As String
            sql = "SELECT TOP 1 dcrefno FROM JobInDCMain WHERE CompID =@compid and year=@year order by dcrefno DESC"
            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, so the query still runs and matches
            ' only rows whose year is empty.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim rs As SqlDataReader
            rs = cmd.ExecuteReader

            With rs
                If .HasRows Then
                    .Read()
                    ' !dcrefno reads the column through the reader's default Item property, and
                    ' the value is converted for the integer return.
                    Return !dcrefno + 1
                Else
                    Return 1
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' When the whole date text is selected, the selection is cleared before the key is processed.
    ''' Enter or Tab then moves on to the customer name.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

#Region "Customer"

    ''' <summary>
    ''' Shows the party lookup grid and fills it with "Job Work" parties for the current company and
    ''' year. An empty box lists all of them, and typed text lists those matching it. A fill error
    ''' is shown in a message box, and focus stays in the box.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus

        PartyMastQueryDataGridView.Visible = True

        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try

                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Up and Down move into the lookup grid only when it has rows. Enter or Tab takes the grid's
    ''' current row as the customer, or, with an empty grid, clears the name, starts the blinking
    ''' status warning and keeps focus here.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrorHandler
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If


        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Setting the name here raises TextChanged, which refills the grid before the
                    ' remaining columns are read from the current row.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value

                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value


                    TextEdit7.Focus()

                    ' Hiding the grid and stopping the timer marks the selection as complete.
                    ' Focus has already moved to TextEdit7.
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True

                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
                Exit Sub
            End If

        End If
        Exit Sub
' Error 13 is the VB type-mismatch error, for example a DBNull address cell assigned to a Text
' property. Resume Next skips just that assignment so the other fields and IDs are still copied.
' Any other error is only shown.
ErrorHandler:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever TCase returns for it given the text already in
    ''' the box.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        Dim NewChar As Char
        NewChar = e.KeyChar
        e.KeyChar = TCase(NewChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and on every programmatic change of the name, including those made
    ''' by the Enter and Tab handlers. Each run requeries the database with the same two queries as
    ''' GotFocus.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try

                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the name box while the filtered party list is empty, so the form never
    ''' moves on with a name that matches no party.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same selection as Enter or Tab in TextEdit2, but started from the grid itself. The name is
    ''' assigned last, after the address fields and both IDs have been read from the current row.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrorHandler
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value

                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value


                TextEdit7.Focus()

                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With

        End If
        Exit Sub
' As in TextEdit2_KeyDown, a type mismatch skips only the failing field assignment and carries on
' with the rest.
ErrorHandler:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

    ''' <summary>
    ''' Opens the floating editor for the clicked cell: columns 1 to 3 use TextEdit18 to TextEdit20,
    ''' and column 4 (unit) uses ComboBoxEdit4. It does nothing while DataLoad is set, for header
    ''' clicks (RowIndex -1), or for the unit cell of rows whose unit type is "Single".
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub

        With DataGridView1
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 4 Then
                Exit Sub
            End If

            If e.ColumnIndex = 1 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' The editor is sized to the cell and positioned at the cell's display rectangle
                ' offset by the grid's Left and Top, so it lands over the cell in the grid's
                ' parent coordinates.
                TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If

            If e.ColumnIndex = 2 Then
                TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit19.Visible = True
                TextEdit19.Focus()
            End If

            If e.ColumnIndex = 3 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If

            If e.ColumnIndex = 4 Then

                ' The unit list holds the row's main and inner units. A new challan (JobInDCID =
                ' 0) preselects the main unit, while a loaded one preselects the stored qtyunitcol
                ' value.
                If JobInDCID = 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)

                        .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value

                    End With

                ElseIf JobInDCID > 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)

                        .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value

                    End With

                End If

                ' The cell's current value is then written into the combo text, so this is what
                ' the editor finally shows.
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same editor setup as CellClick, reached when a cell is entered by keyboard or mouse. A mouse
    ''' click raises CellEnter before CellClick, so the setup can run twice for the same cell.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub

        With DataGridView1
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 4 Then
                Exit Sub
            End If

            If e.ColumnIndex = 1 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If

            If e.ColumnIndex = 2 Then
                TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit19.Visible = True
                TextEdit19.Focus()
            End If

            If e.ColumnIndex = 3 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If

            If e.ColumnIndex = 4 Then

                If JobInDCID = 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)

                        .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value

                    End With

                ElseIf JobInDCID > 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)

                        .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value

                    End With

                End If

                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits a floating editor's text into the cell being left and hides the editor. It writes
    ''' only when that column's editor is visible, so a cell whose editor never opened, such as a
    ''' "Single" unit cell, keeps its value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If

            End If

            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                End If

            End If

            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = (ComboBoxEdit4.Text)
                    ComboBoxEdit4.Visible = False
                End If

            End If

        End With
    End Sub

    ''' <summary>
    ''' Shows the item lookup grid and fills it for the current company and year, with all items
    ''' when the box is empty or matching items otherwise. When CSUseItemFilter is on, the filtered
    ''' queries are used instead, with "JobWork Input DC" passed for both filter arguments.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus

        DGVItemMaster.Visible = True

        If CSUseItemFilter = False Then
            'When User Has Not checked Use Item Filter in Comp Settings
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Else
            'When User Has checked Use Item Filter in Comp Settings
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, "JobWork Input DC", "JobWork Input DC")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text, "JobWork Input DC", "JobWork Input DC")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        End If

    End Sub

End Class
