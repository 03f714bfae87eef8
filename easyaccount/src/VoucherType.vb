' Edits the stored structure of a voucher name: the account groups it includes, excludes and
' taxes, kept as vtypestru rows with GrpType 1, 2 and 3. Choosing a name runs LoadExData to fill
' the three grids. Editing a cell lays a TextEdit or CheckEdit over it in CellClick or CellEnter
' and writes the value back in CellLeave, while the name editors query GrpMast into the shared
' lookup grid DGVGenGrp and commit the picked row on Enter. Entry runs as a keyboard chain (name,
' type, include rows, then tax or exclude rows, each list ended by Enter on a blank name) until
' the save panel GroupControl4 appears. SimpleButton1 replaces all rows for the name in one
' transaction and then rebuilds the form, with DataLoad and FocusGrid as the state the handlers
' share.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class VoucherType
    ''' <summary>
    ''' DataLoad is True only while LoadExData fills the grids. Every CellClick and CellEnter
    ''' handler returns at once while it is set, so adding rows and setting CurrentCell during a
    ''' load doesn't pop up the overlay editors or move focus.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' FocusGrid records which text editor last sent arrow-key focus into the shared lookup grid
    ''' DGVGenGrp: 1 for TextEdit1 (include), 2 for TextEdit2 (exclude), 3 for TextEdit3 (tax).
    ''' DGVGenGrp_KeyDown reads it to decide where the picked group goes, and 0, set by
    ''' LoadSettings, makes Enter there do nothing.
    ''' </summary>
    Dim FocusGrid As Byte = 0


    ''' <summary>
    ''' Closing the form disposes it and then calls MemoryManagement.FlushMemory, the same pair used
    ''' by the Escape key, ToolStripButton3 and the Exit menu item.
    ''' </summary>
    Private Sub VoucherType_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation and disposes the form only on Yes, and either way the key still
    ''' reaches the base handler. Tab is rewritten to Keys.None before the base call, so the form's
    ''' own tab navigation never runs and each editor's KeyDown handler decides where focus goes on
    ''' Tab.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Escape) Then
            Dim Msg As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Msg = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        ElseIf (keyData = Keys.Tab) Then
            keyData = Keys.None
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


#Region "SettingsGroups"

    ''' <summary>
    ''' Load only calls LoadSettings, which ToolStripButton1 also calls after it rebuilds the
    ''' controls.
    ''' </summary>
    Private Sub VoucherType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Fills the voucher-name combo with each distinct vouchername in vtypestru; GROUP BY yields
    ''' one entry per name however many group rows it has. The items are cleared first so a reload
    ''' doesn't list names twice.
    ''' </summary>
    Private Sub LoadVoucherNames()
        ComboBoxEdit2.Properties.Items.Clear()
        Dim connectionString As [String] = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As SqlConnection = New SqlConnection(connectionString)
            con.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT vouchername FROM vtypestru GROUP BY vouchername", con)
            ' CommandBehavior.CloseConnection closes the connection when the reader is closed, and
            ' the Using block disposes the connection at its end in any case.
            Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit2.Properties.Items.Add(.Item("vouchername"))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Entering the include name editor shows the lookup grid at the top right and fills it. A
    ''' blank box lists every group; otherwise only groups whose names start with the typed text are
    ''' listed. Query errors are shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        DGVGenGrp.Visible = True
        DGVGenGrp.Location = New System.Drawing.Point(330, 1)
        If Trim(TextEdit1.Text) = "" Then
            Try
                Call FillByAllGroup()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try

                FillByAllGroupLike(TextEdit1.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for it and the current
    ''' text; TextEdit2, TextEdit3 and ComboBoxEdit2 use the same call.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Same lookup fill as TextEdit1_GotFocus, but the lookup grid is placed near the top left for
    ''' the exclude editor.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        DGVGenGrp.Visible = True
        DGVGenGrp.Location = New System.Drawing.Point(31, 3)
        If Trim(TextEdit2.Text) = "" Then
            Try
                Call FillByAllGroup()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try

                FillByAllGroupLike(TextEdit2.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub
    ''' <summary>
    ''' Opening the voucher-type dropdown on focus lets keyboard users pick a type straight after
    ''' the name combo hands focus here.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' SimpleButton2 hides the save panel GroupControl4 and returns to the voucher-type combo, so
    ''' the user can go back through the grids instead of saving.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl4.Visible = False
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form to a blank state by disposing the designer's component container and every
    ''' child control, rebuilding them with InitializeComponent and running LoadSettings again.
    ''' Controls(0) is disposed repeatedly because disposing a control removes it from the
    ''' collection, so the loop ends when Count reaches 0. SimpleButton1 triggers this after a
    ''' successful save.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        MemoryManagement.FlushMemory()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Clears both state fields, refills the voucher names and puts focus on the name combo, whose
    ''' GotFocus handler opens its dropdown.
    ''' </summary>
    Private Sub LoadSettings()
        DataLoad = False
        FocusGrid = 0
        LoadVoucherNames()
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Enter or Tab on the voucher type starts include-group entry. An empty include grid gets one
    ''' blank row, and making its first name cell current raises CellEnter, which opens TextEdit1
    ''' over that cell.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With DGVInGrp
                If .RowCount <= 0 Then .Rows.Add()
                .CurrentCell = .Item("ingroupnamecol", 0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Loads the saved structure for the name in ComboBoxEdit2 with one query per GrpType: 1 fills
    ''' DGVInGrp, 2 fills DGVExGrp and 3 fills DGVTaxGrp, each ordered by slno so rows come back in
    ''' the order they were saved. Every row also writes its vouchertype into ComboBoxEdit1, so the
    ''' combo ends with the value from the last row read. A name with no stored rows leaves all
    ''' three grids empty.
    ''' </summary>
    Private Sub LoadExData()
        Dim i As Integer = 0
        Dim connectionString As [String] = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As SqlConnection = New SqlConnection(connectionString)
            con.Open()

            ' Set before the grids change so the cell handlers ignore the events raised by
            ' Rows.Clear, Rows.Add and the CurrentCell resets below; it is cleared again at the
            ' end of the Using block.
            DataLoad = True

            DGVInGrp.Rows.Clear()

            Dim cmd As SqlCommand = New SqlCommand("SELECT * FROM vtypestru where vouchername=@vouchername and grptype=1 ORDER BY slno", con)
            cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)

            Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If reader.HasRows Then
                Do While reader.Read

                    With Me.DGVInGrp
                        ' i counts the rows added so far, so each new row sits at index i when its
                        ' cells are set. For example, the third record read goes into row 2 and i
                        ' becomes 3.
                        .Rows.Add()
                        ComboBoxEdit1.Text = reader.Item("vouchertype")
                        .Item("ingroupnamecol", i).Value = reader.Item("groupname")
                        .Item("debitcol", i).Value = reader.Item("debit")
                        .Item("creditcol", i).Value = reader.Item("credit")
                        .Item("issubgroupincol", i).Value = reader.Item("issubgroup")
                        .Item("subprimaryincol", i).Value = reader.Item("subprimary")
                        i = i + 1
                    End With
                Loop
            End If
            ' i starts again at 0 because each grid is cleared and its row indexes begin from the
            ' top.
            i = 0
            DGVExGrp.Rows.Clear()
            Dim cmd1 As SqlCommand = New SqlCommand("SELECT * FROM vtypestru where vouchername=@vouchername and grptype=2 ORDER BY slno", con)
            cmd1.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
            Dim reader1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
            If reader1.HasRows Then
                Do While reader1.Read

                    With Me.DGVExGrp
                        .Rows.Add()
                        ComboBoxEdit1.Text = reader1.Item("vouchertype")
                        ' Exclude rows carry no debit or credit; SimpleButton1 stores both as
                        ' 'False' for them.
                        .Item("exgroupnamecol", i).Value = reader1.Item("groupname")
                        .Item("issubgroupexcol", i).Value = reader1.Item("issubgroup")
                        .Item("subprimaryexcol", i).Value = reader1.Item("subprimary")
                        i = i + 1
                    End With
                Loop
            End If
            i = 0
            DGVTaxGrp.Rows.Clear()
            Dim cmd2 As SqlCommand = New SqlCommand("SELECT * FROM vtypestru where vouchername=@vouchername and grptype=3 ORDER BY slno", con)
            cmd2.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
            Dim reader2 As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
            If reader2.HasRows Then
                Do While reader2.Read
                    With Me.DGVTaxGrp
                        .Rows.Add()
                        ComboBoxEdit1.Text = reader2.Item("vouchertype")
                        .Item("taxgroupnamecol", i).Value = reader2.Item("groupname")
                        .Item("taxdebitcol", i).Value = reader2.Item("debit")
                        .Item("taxcreditcol", i).Value = reader2.Item("credit")
                        .Item("issubgrouptaxcol", i).Value = reader2.Item("issubgroup")
                        .Item("subprimarytaxcol", i).Value = reader2.Item("subprimary")
                        i = i + 1
                    End With
                Loop
            End If

            ' Clearing the current cells leaves no cell selected in any grid after a load, so the
            ' next CellEnter comes only from the user or from the key handlers.
            DGVExGrp.CurrentCell = Nothing
            DGVInGrp.CurrentCell = Nothing
            DGVTaxGrp.CurrentCell = Nothing
            DataLoad = False
        End Using

    End Sub

#End Region

    ''' <summary>
    ''' Clicking a visible cell of the include grid overlays the matching editor on it: TextEdit1
    ''' for the group name in column 0, CheckEdit1 for debit in column 1 and CheckEdit2 for credit
    ''' in column 2. The editor gets the cell's value, is sized to the cell and is shown and
    ''' focused. CellLeave later copies its value back.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVInGrp.CellClick
        If DataLoad = True Then Exit Sub
        With Me.DGVInGrp
            ' Columns 0 to 2 are name, debit and credit; the columns after them are hidden flags
            ' and are never edited, nor is the header row (-1).
            If e.RowIndex < 0 Or e.ColumnIndex > 2 Then Exit Sub
            If e.ColumnIndex = 0 Then
                TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' The cell rectangle is relative to the grid, so adding the grid's Left and Top
                ' gives form coordinates. For example, a cell drawn at (10, 22) in a grid whose
                ' Left is 40 and Top is 100 puts the editor at (50, 122).
                TextEdit1.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit1.Visible = True
                TextEdit1.Focus()
            End If
            If e.ColumnIndex = 1 Then
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
            If e.ColumnIndex = 2 Then
                CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit2.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit2.Visible = True
                CheckEdit2.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the same overlay as the click handler when the keyboard or code moves the current cell,
    ''' such as the CurrentCell assignments in the KeyDown handlers. This is what chains name, debit
    ''' and credit entry row by row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVInGrp.CellEnter
        If DataLoad = True Then Exit Sub
        With Me.DGVInGrp
            If e.RowIndex >= 0 And e.ColumnIndex > 2 Then Exit Sub
            If e.ColumnIndex = 0 Then
                TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit1.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit1.Visible = True
                TextEdit1.Focus()
            End If
            If e.ColumnIndex = 1 Then
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
            If e.ColumnIndex = 2 Then
                CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit2.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit2.Visible = True
                CheckEdit2.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The exclude grid has a single editable column, the group name in column 0, which is edited
    ''' through TextEdit2. Other columns and the header row are ignored.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVExGrp.CellClick
        If DataLoad = True Then Exit Sub
        With Me.DGVExGrp
            If e.RowIndex < 0 Or e.ColumnIndex > 0 Then Exit Sub
            If e.ColumnIndex = 0 Then
                TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit2.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit2.Visible = True
                TextEdit2.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the same TextEdit2 overlay when the current cell moves into the exclude name column.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVExGrp.CellEnter
        If DataLoad = True Then Exit Sub
        With Me.DGVExGrp
            If e.RowIndex >= 0 And e.ColumnIndex > 0 Then Exit Sub
            If e.ColumnIndex = 0 Then
                TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit2.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit2.Visible = True
                TextEdit2.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the overlay editor's value back into the cell being left and hides the editor. A
    ''' hidden editor means nothing was being edited, so the cell keeps its value; for example,
    ''' leaving the credit cell while CheckEdit2 is hidden writes nothing.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVInGrp.CellLeave
        With Me.DGVInGrp
            If e.ColumnIndex = 0 Then
                If TextEdit1.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
            End If
            If e.ColumnIndex = 1 Then
                If CheckEdit1.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                    CheckEdit1.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If CheckEdit2.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit2.Checked
                    CheckEdit2.Visible = False
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies TextEdit2's text into the exclude name cell being left, but only while the editor is
    ''' showing.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVExGrp.CellLeave
        With Me.DGVExGrp
            If e.ColumnIndex = 0 Then
                If TextEdit2.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
            End If
        End With
    End Sub

#Region "GENERAL Grp"


    ''' <summary>
    ''' Fills the lookup grid with every group in GrpMast. The first SELECT takes rows whose
    ''' GroupName is null, listing their SubGroup as the name and flagging them 'True' as subgroups;
    ''' the second takes rows that have a GroupName and flags them 'False'. UNION drops rows that
    ''' are duplicated across the two sets. The flag and SubPrimary are later copied into the target
    ''' grid's hidden columns when a name is picked.
    ''' </summary>
    Private Sub FillByAllGroup()
        DGVGenGrp.Rows.Clear()
        Dim i As Integer = 0
        Dim connectionString As [String] = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As SqlConnection = New SqlConnection(connectionString)
            con.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT SubGroup AS GroupName, SubPrimary, 'True' AS IsSubGroup FROM GrpMast WHERE (GroupName IS NULL) " & _
                                   "UNION SELECT GroupName, SubPrimary, 'False' AS IsSubGroup FROM GrpMast AS GrpMast_1 WHERE (GroupName IS NOT NULL)", con)

            Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If reader.HasRows Then
                Do While reader.Read
                    With Me.DGVGenGrp
                        .Rows.Add()
                        .Item("groupnamecol", i).Value = reader.Item("groupname")
                        .Item("subprimarycol", i).Value = reader.Item("subprimary")
                        .Item("issubgroupcol", i).Value = reader.Item("issubgroup")
                        i = i + 1
                    End With
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same union as FillByAllGroup, narrowed to names that start with GrName, because the
    ''' parameter is joined to '%' inside the SQL. Typing "Sal" matches "Sales" but not "Resale". A
    ''' Nothing argument is sent as an empty string, which matches every name. The typed text
    ''' travels as a parameter value, not as part of the command text.
    ''' </summary>
    Private Sub FillByAllGroupLike(ByVal GrName As String)
        DGVGenGrp.Rows.Clear()
        Dim i As Integer = 0
        Dim connectionString As [String] = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As SqlConnection = New SqlConnection(connectionString)
            con.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT SubGroup AS GroupName, SubPrimary, 'True' AS IsSubGroup FROM GrpMast WHERE (GroupName IS NULL) " & _
                                   "AND (SubGroup LIKE @GrName + '%') UNION SELECT GroupName, SubPrimary, 'False' AS IsSubGroup FROM GrpMast AS GrpMast_1 " & _
                                   "WHERE (GroupName IS NOT NULL) AND (GroupName LIKE @GrName + '%')", con)
            cmd.Parameters.AddWithValue("@GrName", If(GrName, ""))

            Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If reader.HasRows Then
                Do While reader.Read
                    With Me.DGVGenGrp
                        .Rows.Add()
                        .Item("groupnamecol", i).Value = reader.Item("groupname")
                        .Item("subprimarycol", i).Value = reader.Item("subprimary")
                        .Item("issubgroupcol", i).Value = reader.Item("issubgroup")
                        i = i + 1
                    End With
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Each change to the include name editor queries again and refills the lookup grid, so its
    ''' rows always match the current prefix.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVGenGrp.Visible = True

        If Trim(TextEdit1.Text) = "" Then
            Try
                Call FillByAllGroup()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try

                FillByAllGroupLike(TextEdit1.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Key handling for the include name editor. Up or Down moves focus into the lookup grid and
    ''' sets FocusGrid to 1, so that grid's Enter handler sends the choice back here. Enter or Tab
    ''' with text commits the lookup grid's current row, and Enter or Tab on a blank name signals
    ''' that the include list is finished.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If DGVGenGrp.RowCount > 0 Then
                DGVGenGrp.Focus()
                FocusGrid = 1
            Else
                TextEdit1.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then

            ' Blank name on Enter: after Yes, the next step depends on the voucher type. The eight
            ' types listed in the condition go to the tax grid with its first name cell current.
            ' For other types, entry moves to the exclude grid when no include rows remain, or
            ' goes straight to the save panel when some do.
            If Trim(TextEdit1.Text) = "" Then
                If DGVInGrp.RowCount >= 0 Then
                    Dim ans As MsgBoxResult = MsgBox("Are You FINISH INCLUDE GROUP SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If ans = MsgBoxResult.Yes Then
                        ' CurrentRow here is the blank row the user typed nothing into, so
                        ' removing it leaves only completed groups in the include grid.
                        DGVInGrp.Rows.RemoveAt(DGVInGrp.CurrentRow.Index)
                        DGVInGrp.CurrentCell = Nothing
                        TextEdit1.Visible = False

                        ' When the include list ends up empty, the tax types still go to the tax
                        ' grid, while all other types must collect exclude groups instead.
                        If DGVInGrp.RowCount = 0 Then

                            ''''''''''''IF SERVICE OR RENTALS''''''''''''''''''''''''
                            If ComboBoxEdit1.Text = "Service" Or ComboBoxEdit1.Text = "Rental" Or ComboBoxEdit1.Text = "Job Work Outward" Or ComboBoxEdit1.Text = "Job Work Inward" Or ComboBoxEdit1.Text = "Purchase" Or ComboBoxEdit1.Text = "Purchase Return" Or ComboBoxEdit1.Text = "Sales" Or ComboBoxEdit1.Text = "Sales Return" Then
                                ' The tax grid is enabled only for the listed types and disabled
                                ' otherwise, so its cells can't be edited for other types.
                                DGVTaxGrp.Enabled = True
                                If DGVTaxGrp.RowCount = 0 Then
                                    DGVTaxGrp.Rows.Add()
                                End If
                                DGVTaxGrp.CurrentCell = DGVTaxGrp.Item("taxgroupnamecol", 0)
                            Else
                                DGVTaxGrp.Enabled = False
                                If DGVExGrp.RowCount = 0 Then
                                    DGVExGrp.Rows.Add()
                                End If
                                DGVExGrp.CurrentCell = DGVExGrp.Item("exgroupnamecol", 0)
                            End If       ''''''''''''END IF SERVICE OR RENTALS''''''''''''''''''''''''
                            DGVGenGrp.Visible = False

                        Else
                            ''''''''''''IF SERVICE OR RENTALS''''''''''''''''''''''''
                            If ComboBoxEdit1.Text = "Service" Or ComboBoxEdit1.Text = "Rental" Or ComboBoxEdit1.Text = "Job Work Outward" Or ComboBoxEdit1.Text = "Job Work Inward" Or ComboBoxEdit1.Text = "Purchase" Or ComboBoxEdit1.Text = "Purchase Return" Or ComboBoxEdit1.Text = "Sales" Or ComboBoxEdit1.Text = "Sales Return" Then

                                DGVTaxGrp.Enabled = True
                                If DGVTaxGrp.RowCount = 0 Then
                                    DGVTaxGrp.Rows.Add()
                                End If
                                DGVTaxGrp.CurrentCell = DGVTaxGrp.Item("taxgroupnamecol", 0)
                            Else
                                ' Non-tax type with include rows: the exclude grid is skipped, the
                                ' blinking prompt is stopped and the save panel is shown with
                                ' focus on the save button.
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                GroupControl4.Visible = True
                                SimpleButton1.Focus()
                                Exit Sub
                            End If
                            ''''''''''''END IF SERVICE OR RENTALS''''''''''''''''''''''''
                            DGVGenGrp.Visible = False
                        End If
                    Else
                        TextEdit1.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit1.Focus()
                    Exit Sub
                End If
            Else
                If DGVGenGrp.RowCount > 0 Then
                    With Me.DGVGenGrp
                        ' The lookup grid's current row is the highlighted match; its hidden
                        ' subgroup flag and SubPrimary are copied with the name so the saved row
                        ' records them. Moving to the debit cell fires CellLeave on the name cell,
                        ' which stores TextEdit1's text.
                        TextEdit1.Text = .Item("groupnamecol", .CurrentRow.Index).Value
                        DGVInGrp.Item("issubgroupincol", DGVInGrp.CurrentRow.Index).Value = .Item("issubgroupcol", .CurrentRow.Index).Value
                        DGVInGrp.Item("subprimaryincol", DGVInGrp.CurrentRow.Index).Value = .Item("subprimarycol", .CurrentRow.Index).Value
                    End With
                    With Me.DGVInGrp
                        .CurrentCell = .Item("debitcol", .CurrentRow.Index)
                    End With

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVGenGrp.Visible = False
                Else
                    ' No match for the typed text: the status label gets the prompt and Timer1
                    ' makes it blink until a later successful pick stops the timer and hides the
                    ' label.
                    ToolStripStatusLabel1.Text = "Please Select GROUP NAME..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select GROUP NAME..!!", "GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab inside the lookup grid commits its current row to whichever editor sent focus
    ''' here, according to FocusGrid. Include (1) and tax (3) picks move on to that row's debit
    ''' cell. Exclude picks (2) move to the next row's name cell, adding a row when the current one
    ''' is last, since exclude rows have no debit or credit to fill.
    ''' </summary>
    Private Sub DGVGenGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGenGrp.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If FocusGrid = 1 Then
                With Me.DGVGenGrp
                    TextEdit1.Text = .Item("groupnamecol", .CurrentRow.Index).Value
                    DGVInGrp.Item("issubgroupincol", DGVInGrp.CurrentRow.Index).Value = .Item("issubgroupcol", .CurrentRow.Index).Value
                    DGVInGrp.Item("subprimaryincol", DGVInGrp.CurrentRow.Index).Value = .Item("subprimarycol", .CurrentRow.Index).Value
                End With
                With Me.DGVInGrp
                    .CurrentCell = .Item("debitcol", .CurrentRow.Index)
                End With

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVGenGrp.Visible = False
            End If
            If FocusGrid = 2 Then
                With Me.DGVGenGrp
                    TextEdit2.Text = .Item("groupnamecol", .CurrentRow.Index).Value
                    DGVExGrp.Item("issubgroupexcol", DGVExGrp.CurrentRow.Index).Value = .Item("issubgroupcol", .CurrentRow.Index).Value
                    DGVExGrp.Item("subprimaryexcol", DGVExGrp.CurrentRow.Index).Value = .Item("subprimarycol", .CurrentRow.Index).Value
                End With
                With Me.DGVExGrp
                    ' For example, with 3 exclude rows and row 2 current, RowCount - 1 equals 2,
                    ' so a fourth row is added and its name cell becomes current.
                    If .RowCount - 1 = .CurrentRow.Index Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("exgroupnamecol", .CurrentRow.Index + 1)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVGenGrp.Visible = False
            End If
            If FocusGrid = 3 Then
                With Me.DGVGenGrp
                    TextEdit3.Text = .Item("groupnamecol", .CurrentRow.Index).Value
                    DGVTaxGrp.Item("issubgrouptaxcol", DGVTaxGrp.CurrentRow.Index).Value = .Item("issubgroupcol", .CurrentRow.Index).Value
                    DGVTaxGrp.Item("subprimarytaxcol", DGVTaxGrp.CurrentRow.Index).Value = .Item("subprimarycol", .CurrentRow.Index).Value
                End With
                With Me.DGVTaxGrp
                    .CurrentCell = .Item("taxdebitcol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVGenGrp.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Debit and credit exclude each other: checking debit clears credit in the same include row.
    ''' Unchecking does nothing, so both can end up False, which CheckEdit2_KeyDown catches.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked = True Then
            With Me.DGVInGrp
                If .Item("creditcol", .CurrentRow.Index).Value = True Then
                    .Item("creditcol", .CurrentRow.Index).Value = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on debit moves to the credit cell; that move fires CellLeave, which stores
    ''' CheckEdit1's state in the debit cell first.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With Me.DGVInGrp
                .CurrentCell = .Item("creditcol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Checking credit clears debit in the current include row.
    ''' </summary>
    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        If CheckEdit2.Checked = True Then
            With Me.DGVInGrp
                If .Item("debitcol", .CurrentRow.Index).Value = True Then
                    .Item("debitcol", .CurrentRow.Index).Value = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving credit with Enter or Tab requires the row to have debit or credit set. If neither is
    ''' set, the blinking prompt and a message appear and focus stays here. Otherwise the current
    ''' cell moves to the next row's name, adding a row when this one is last, so entry continues
    ''' until a blank name ends the list.
    ''' </summary>
    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With Me.DGVInGrp
                If CheckEdit2.Checked = False AndAlso .Item("debitcol", .CurrentRow.Index).Value = False And CheckEdit2.Checked = False Then
                    ToolStripStatusLabel1.Text = "Please Select DEBIT or CREDIT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select DEBIT or CREDIT..!!", "DEBIT/CREDIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CheckEdit2.Focus()
                    Exit Sub
                End If
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If

                .CurrentCell = .Item("ingroupnamecol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same refill as TextEdit1_TextChanged, for the exclude editor; the lookup grid is also moved
    ''' back to its exclude position on each change.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        DGVGenGrp.Visible = True
        DGVGenGrp.Location = New System.Drawing.Point(31, 3)
        If Trim(TextEdit2.Text) = "" Then
            Try

                Call FillByAllGroup()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try

                FillByAllGroupLike(TextEdit2.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Key handling for the exclude name editor, following TextEdit1_KeyDown but with FocusGrid 2.
    ''' A pick fills the row's hidden flags and moves to the next exclude row's name, adding a row
    ''' at the end.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If DGVGenGrp.RowCount > 0 Then
                DGVGenGrp.Focus()
                FocusGrid = 2
            Else
                TextEdit2.Focus()
            End If
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' A blank name on Enter ends the exclude list. A RowCount of 1 with no include rows
            ' means only the blank row being typed in exists, so nothing would be saved and the
            ' user is sent back. Otherwise, after Yes, the blank row is removed and the save panel
            ' is shown.
            If Trim(TextEdit2.Text) = "" Then
                If DGVExGrp.RowCount >= 0 Then
                    If DGVExGrp.RowCount = 1 AndAlso DGVInGrp.RowCount = 0 Then
                        ToolStripStatusLabel1.Text = "Please Select AT LEAST ONE INCLUDE/EXCLUDE GROUP..!!"
                        Timer1.Enabled = True
                        XtraMessageBox.Show("Please Select AT LEAST ONE INCLUDE/EXCLUDE GROUP..!!", "INCLUDE/EXCLUDE GROUP..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextEdit2.Focus()
                        Exit Sub
                    Else
                        Dim ans As MsgBoxResult = MsgBox("Are You FINISH EXCLUDE GROUP SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                        If ans = MsgBoxResult.Yes Then
                            TextEdit2.Visible = False
                            DGVExGrp.Rows.RemoveAt(DGVExGrp.CurrentRow.Index)
                            DGVExGrp.CurrentCell = Nothing
                            GroupControl4.Visible = True
                            SimpleButton1.Focus()
                            DGVGenGrp.Visible = False
                        Else
                            TextEdit2.Focus()
                            Exit Sub
                        End If
                    End If
                Else
                    TextEdit2.Focus()
                    Exit Sub
                End If
            Else
                If DGVGenGrp.RowCount > 0 Then
                    With Me.DGVGenGrp
                        TextEdit2.Text = .Item("groupnamecol", .CurrentRow.Index).Value
                        DGVExGrp.Item("issubgroupexcol", DGVExGrp.CurrentRow.Index).Value = .Item("issubgroupcol", .CurrentRow.Index).Value
                        DGVExGrp.Item("subprimaryexcol", DGVExGrp.CurrentRow.Index).Value = .Item("subprimarycol", .CurrentRow.Index).Value
                    End With
                    With Me.DGVExGrp
                        If .RowCount - 1 = .CurrentRow.Index Then
                            .Rows.Add()
                        End If
                        .CurrentCell = .Item("exgroupnamecol", .CurrentRow.Index + 1)
                    End With

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVGenGrp.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select GROUP NAME..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select GROUP NAME..!!", "GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit2.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the voucher structure in one transaction. Every vtypestru row for the name is deleted,
    ''' then one row is inserted per grid row with GrpType '1' for include, '2' for exclude and '3'
    ''' for tax. slno counts from 1 within each grid so LoadExData reads the rows back in the same
    ''' order. An error in any statement jumps to L0, which rolls back, so either the old rows all
    ''' stay or the new set replaces them.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any runtime error from here on, from opening the connection to the last insert,
        ' transfers control to L0.
        On Error GoTo L0

        Dim connectionString As [String] = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As SqlConnection = New SqlConnection(connectionString)
        myConnection.Open()
        Dim myCommand As New SqlCommand
        myCommand.Connection = myConnection

        Dim tran As SqlTransaction = myConnection.BeginTransaction()

        ' myCommand is reused for every statement and has to carry this transaction, because
        ' SqlClient refuses commands without it on a connection that has a pending local
        ' transaction.
        myCommand.Transaction = tran

        ' The save runs only when the user holds the RSave or the RModify right for this form.
        ' When both checks return False, the transaction opened above is rolled back and the
        ' connection disposed before leaving.
        If GeneralSetting.HaveRight(Me.Name, "RSave") = False And GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            tran.Rollback()
            myConnection.Dispose()
            Exit Sub
        Else
            ' Replacing rather than updating: every row of this voucher name is deleted, whatever
            ' type it was saved under, then all three grids are written back in full.
            myCommand.CommandText = "DELETE FROM vtypestru WHERE vouchername=@vouchername"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@vouchername", Trim(ComboBoxEdit2.Text))
            myCommand.ExecuteNonQuery()


            With DGVInGrp
                ' For include rows, each flag cell goes through CBool and then CStr, so it is
                ' stored as the text "True" or "False"; a cell that was never set (Nothing)
                ' converts to False.
                For m As Integer = 0 To .RowCount - 1
                    myCommand.CommandText = "INSERT INTO [dbo].[vtypestru] ([vouchername], [vouchertype], [groupname], [issubgroup], [subprimary], [debit], [credit], [slno], [GrpType])VALUES (@vouchername, @vouchertype, @groupname, @issubgroup, @subprimary, @debit, @credit, @slno, '1');"
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("@vouchername", If(Me.ComboBoxEdit2.Text, ""))
                    myCommand.Parameters.AddWithValue("@vouchertype", If(Me.ComboBoxEdit1.Text, ""))
                    ' If(CStr(...), "") turns an empty name or SubPrimary cell into an empty
                    ' string, so each parameter always has a value.
                    myCommand.Parameters.AddWithValue("@groupname", If(CStr(.Item("ingroupnamecol", m).Value), ""))
                    myCommand.Parameters.AddWithValue("@issubgroup", CStr(CBool(.Item("issubgroupincol", m).Value)))
                    myCommand.Parameters.AddWithValue("@subprimary", If(CStr(.Item("subprimaryincol", m).Value), ""))
                    myCommand.Parameters.AddWithValue("@debit", CStr(CBool(.Item("debitcol", m).Value)))
                    myCommand.Parameters.AddWithValue("@credit", CStr(CBool(.Item("creditcol", m).Value)))
                    ' slno is the row's position plus one: the first include row is saved as 1 and
                    ' the fifth as 5.
                    myCommand.Parameters.AddWithValue("@slno", m + 1)
                    myCommand.ExecuteNonQuery()
                Next
            End With

            ' Exclude rows use the same statement shape, with debit and credit fixed to 'False'
            ' because this grid has no such columns.
            With DGVExGrp
                For k As Integer = 0 To .RowCount - 1
                    myCommand.CommandText = "INSERT INTO [dbo].[vtypestru] ([vouchername], [vouchertype], [groupname], [issubgroup], [subprimary], [debit], [credit], [slno], [GrpType])VALUES (@vouchername, @vouchertype, @groupname, @issubgroup, @subprimary, 'False', 'False', @slno, '2');"
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("@vouchername", If(Me.ComboBoxEdit2.Text, ""))
                    myCommand.Parameters.AddWithValue("@vouchertype", If(Me.ComboBoxEdit1.Text, ""))
                    myCommand.Parameters.AddWithValue("@groupname", If(CStr(.Item("exgroupnamecol", k).Value), ""))
                    myCommand.Parameters.AddWithValue("@issubgroup", CStr(CBool(.Item("issubgroupexcol", k).Value)))
                    myCommand.Parameters.AddWithValue("@subprimary", If(CStr(.Item("subprimaryexcol", k).Value), ""))
                    myCommand.Parameters.AddWithValue("@slno", k + 1)
                    myCommand.ExecuteNonQuery()
                Next
            End With

            ' Tax rows store their debit and credit choices in the same way as include rows, under
            ' GrpType '3'.
            With DGVTaxGrp
                For j As Integer = 0 To .RowCount - 1
                    myCommand.CommandText = "INSERT INTO [dbo].[vtypestru] ([vouchername], [vouchertype], [groupname], [issubgroup], [subprimary], [debit], [credit], [slno], [GrpType])VALUES (@vouchername, @vouchertype, @groupname, @issubgroup, @subprimary, @debit, @credit, @slno, '3');"
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("@vouchername", If(Me.ComboBoxEdit2.Text, ""))
                    myCommand.Parameters.AddWithValue("@vouchertype", If(Me.ComboBoxEdit1.Text, ""))
                    myCommand.Parameters.AddWithValue("@groupname", If(CStr(.Item("taxgroupnamecol", j).Value), ""))
                    myCommand.Parameters.AddWithValue("@issubgroup", CStr(CBool(.Item("issubgrouptaxcol", j).Value)))
                    myCommand.Parameters.AddWithValue("@subprimary", If(CStr(.Item("subprimarytaxcol", j).Value), ""))
                    myCommand.Parameters.AddWithValue("@debit", CStr(CBool(.Item("taxdebitcol", j).Value)))
                    myCommand.Parameters.AddWithValue("@credit", CStr(CBool(.Item("taxcreditcol", j).Value)))
                    myCommand.Parameters.AddWithValue("@slno", j + 1)
                    myCommand.ExecuteNonQuery()
                Next
            End With

            ' Commit is reached only after the delete and every insert have succeeded; the
            ' connection is then released before the form is reset.
            tran.Commit()
            CurBalance.msg(Me.ComboBoxEdit1.Text & " " & "VOUCHER MODIFIED SUCCESSFULLY..!!", "MODIFIED..!!")
            tran.Dispose()
            myCommand.Dispose()
            myConnection.Close()
            myConnection.Dispose()
            ' PerformClick on ToolStripButton1 rebuilds the form from scratch, clearing the grids
            ' and reloading the name list, which then includes a newly saved name.
            ToolStripButton1.PerformClick()
            Exit Sub
        End If
L0:
        ' tran is still Nothing when the error happened before BeginTransaction, for example when
        ' the connection fails to open, and the rollback is skipped in that case. Err still holds
        ' the error's number and description for the message.
        If tran IsNot Nothing Then tran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Tax grid version of the overlay editing: TextEdit3 for the group name, CheckEdit3 for debit
    ''' and CheckEdit4 for credit, in columns 0 to 2.
    ''' </summary>
    Private Sub DGVTax_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTaxGrp.CellClick
        If DataLoad = True Then Exit Sub
        With Me.DGVTaxGrp
            If e.RowIndex < 0 Or e.ColumnIndex > 2 Then Exit Sub
            If e.ColumnIndex = 0 Then
                TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit3.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit3.Visible = True
                TextEdit3.Focus()
            End If
            If e.ColumnIndex = 1 Then
                CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit3.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
            If e.ColumnIndex = 2 Then
                CheckEdit4.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit4.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit4.Visible = True
                CheckEdit4.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the tax grid overlay when the current cell moves, chaining name, debit and credit entry
    ''' as the KeyDown handlers set CurrentCell.
    ''' </summary>
    Private Sub DGVTax_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTaxGrp.CellEnter
        If DataLoad = True Then Exit Sub
        With Me.DGVTaxGrp
            If e.RowIndex >= 0 And e.ColumnIndex > 2 Then Exit Sub
            If e.ColumnIndex = 0 Then
                TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit3.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit3.Visible = True
                TextEdit3.Focus()
            End If
            If e.ColumnIndex = 1 Then
                CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit3.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
            If e.ColumnIndex = 2 Then
                CheckEdit4.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit4.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X)) + .Left, ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y)) + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit4.Visible = True
                CheckEdit4.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the showing tax editor's value back into the cell being left, then hides the editor;
    ''' a hidden editor leaves the cell unchanged.
    ''' </summary>
    Private Sub DGVTax_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTaxGrp.CellLeave
        With Me.DGVTaxGrp
            If e.ColumnIndex = 0 Then
                If TextEdit3.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                    TextEdit3.Visible = False
                End If
            End If
            If e.ColumnIndex = 1 Then
                If CheckEdit3.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit3.Checked
                    CheckEdit3.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If CheckEdit4.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit4.Checked
                    CheckEdit4.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the name dropdown whenever the combo gets focus, including the focus LoadSettings
    ''' gives it after each reset.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus

        ComboBoxEdit2.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab on the voucher name requires text; a blank name starts a blinking prompt and
    ''' keeps focus here. Otherwise the saved structure for that name is loaded and focus passes to
    ''' the voucher type, which opens its dropdown. A newly typed name that has no stored rows loads
    ''' empty grids.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If Trim(ComboBoxEdit2.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type/Select VOUCHER NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type/Select VOUCHER NAME..!!", "VOUCHER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit2.Focus()
            Else
                LoadExData()
                ComboBoxEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit2.Text)
    End Sub

    ''' <summary>
    ''' Picking a name from the dropdown loads its structure at once, without waiting for Enter.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        LoadExData()
    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus on the name combo while it holds nothing but spaces, so a
    ''' voucher name exists before the grids are filled in.
    ''' </summary>
    Private Sub ComboBoxEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit2.Validating
        If Trim(ComboBoxEdit2.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows and fills the lookup grid when the tax name editor gets focus, in the same way and at
    ''' the same position as TextEdit1_GotFocus.
    ''' </summary>
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        DGVGenGrp.Visible = True
        DGVGenGrp.Location = New System.Drawing.Point(330, 1)
        If Trim(TextEdit3.Text) = "" Then
            Try
                Call FillByAllGroup()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try

                FillByAllGroupLike(TextEdit3.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Key handling for the tax name editor, following TextEdit1_KeyDown but with FocusGrid 3; a
    ''' pick moves on to the row's tax debit cell.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If DGVGenGrp.RowCount > 0 Then
                DGVGenGrp.Focus()
                FocusGrid = 3
            Else
                TextEdit3.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' A blank name ends the tax list only when the grid holds more than the one blank row;
            ' with a single row, focus stays here. After Yes, the blank row is removed. If include
            ' rows exist, the save panel opens; otherwise entry moves to the exclude grid's first
            ' name cell, adding a row when that grid is empty.
            If Trim(TextEdit3.Text) = "" Then
                If DGVTaxGrp.RowCount > 1 Then
                    Dim ans As MsgBoxResult = MsgBox("Are You FINISH TAX GROUP SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If ans = MsgBoxResult.Yes Then
                        TextEdit3.Visible = False
                        DGVTaxGrp.Rows.RemoveAt(DGVTaxGrp.CurrentRow.Index)
                        DGVTaxGrp.CurrentCell = Nothing
                        If DGVInGrp.RowCount > 0 Then
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            GroupControl4.Visible = True
                            SimpleButton1.Focus()
                            DGVGenGrp.Visible = False
                            Exit Sub
                        Else
                            If DGVExGrp.RowCount = 0 Then DGVExGrp.Rows.Add()
                            DGVExGrp.CurrentCell = DGVExGrp.Item("exgroupnamecol", 0)
                        End If
                    Else
                        TextEdit3.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit3.Focus()
                    Exit Sub
                End If
            Else
                If DGVGenGrp.RowCount > 0 Then
                    With Me.DGVGenGrp
                        TextEdit3.Text = .Item("groupnamecol", .CurrentRow.Index).Value
                        DGVTaxGrp.Item("issubgrouptaxcol", DGVTaxGrp.CurrentRow.Index).Value = .Item("issubgroupcol", .CurrentRow.Index).Value
                        DGVTaxGrp.Item("subprimarytaxcol", DGVTaxGrp.CurrentRow.Index).Value = .Item("subprimarycol", .CurrentRow.Index).Value
                    End With
                    With Me.DGVTaxGrp
                        .CurrentCell = .Item("taxdebitcol", .CurrentRow.Index)
                    End With


                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVGenGrp.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select GROUP NAME..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select GROUP NAME..!!", "GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit3.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit3.Text)
    End Sub

    ''' <summary>
    ''' Same refill as TextEdit1_TextChanged, for the tax name editor, with the lookup grid kept at
    ''' its top-right position.
    ''' </summary>
    Private Sub TextEdit3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.TextChanged
        DGVGenGrp.Visible = True
        DGVGenGrp.Location = New System.Drawing.Point(330, 1)
        If Trim(TextEdit3.Text) = "" Then
            Try
                Call FillByAllGroup()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try

                FillByAllGroupLike(TextEdit3.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checking tax debit clears tax credit in the current tax row.
    ''' </summary>
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        If CheckEdit3.Checked = True Then
            With Me.DGVTaxGrp
                If .Item("taxcreditcol", .CurrentRow.Index).Value = True Then
                    .Item("taxcreditcol", .CurrentRow.Index).Value = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on tax debit moves to tax credit; CellLeave stores the debit state in its cell
    ''' first.
    ''' </summary>
    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With Me.DGVTaxGrp
                .CurrentCell = .Item("taxcreditcol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Checking tax credit clears tax debit in the current tax row.
    ''' </summary>
    Private Sub CheckEdit4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        If CheckEdit4.Checked = True Then
            With Me.DGVTaxGrp
                If .Item("taxdebitcol", .CurrentRow.Index).Value = True Then
                    .Item("taxdebitcol", .CurrentRow.Index).Value = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving tax credit requires debit or credit to be set, as in CheckEdit2_KeyDown. The current
    ''' cell then moves to the next tax row's name, adding a row at the end.
    ''' </summary>
    Private Sub CheckEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit4.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With Me.DGVTaxGrp
                If CheckEdit4.Checked = False AndAlso .Item("taxdebitcol", .CurrentRow.Index).Value = False And CheckEdit4.Checked = False Then
                    ToolStripStatusLabel1.Text = "Please Select DEBIT or CREDIT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select DEBIT or CREDIT..!!", "DEBIT/CREDIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CheckEdit4.Focus()
                    Exit Sub
                End If
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("taxgroupnamecol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, so enabling Timer1 makes the prompt blink.
    ''' The handlers that stop the timer also hide the label, so it doesn't stay in whatever state
    ''' the last tick left.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If GeneralSetting.HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
#End Region

End Class
