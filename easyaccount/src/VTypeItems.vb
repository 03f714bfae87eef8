' Maintains the list of item codes linked to each voucher type and voucher name pair, stored in
' the vtypeitems table. The user picks a type in ComboBoxEdit1, which loads that type's voucher
' names into ComboBoxEdit2. Confirming a name loads the pair's item codes into DataGridView1.
' TextEdit18 floats over the grid's first column as its editor: it filters the DGVItemMaster
' lookup grid as the user types and rejects codes already used in another row. Saving deletes the
' pair's rows and reinserts the grid in one transaction, then rebuilds the form through the
' refresh button, while the shared DataLoad flag quiets the editor during database fills.
Imports DevExpress.XtraEditors
Imports System.Globalization

Public Class VTypeItems
    ''' <summary>
    ''' Set True only while LoadData adds rows, so CellEnter and CellClick do not move the overlay
    ''' editor and focus on every row added.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Tab is replaced with Keys.None before the base call, so the default Tab focus move does not
    ''' run. Escape asks for confirmation and then disposes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Tab
                keyData = Keys.None
            Case Keys.Escape
                Dim response As MsgBoxResult
                response = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If response = MsgBoxResult.Yes Then
                    Me.Dispose()
                    FlushMemory()
                End If
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Entering the editor shows the lookup grid and refills it. A blank box loads every item code
    ''' for MyCompanyID, and any text uses FillGrpItemCodeLike with that text instead. A failure is
    ''' only shown as a message, so the lookup keeps its previous rows.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVItemMaster.Visible = True

        If Trim(TextEdit18.Text) = "" Then
            Try
                TAItemMaster.FillGrpItemCode(EasyaccountDataSet1.ItemMaster, MyCompanyID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillGrpItemCodeLike(EasyaccountDataSet1.ItemMaster, MyCompanyID, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Up or Down moves focus into the lookup grid when it has rows, so a code can be picked with
    ''' the arrows. Enter or Tab on a blank box offers to finish selection. On a non-blank box it
    ''' takes the lookup grid's highlighted row as the code.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit18.Text) = "" Then
                If DataGridView1.RowCount >= 0 Then
                    Dim resp As MsgBoxResult = MsgBox("Are You FINISH ITEM CODE SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If resp = MsgBoxResult.Yes Then
                        ' Finishing drops the current row, the one the blank editor sat over. It
                        ' hides both editors and shows GroupControl4, so focus lands on the save
                        ' button SimpleButton1.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        TextEdit18.Visible = False
                        DGVItemMaster.Visible = False
                        GroupControl4.Visible = True
                        SimpleButton1.Focus()
                    Else
                        TextEdit18.Focus()
                    End If
                Else
                    TextEdit18.Focus()
                End If
            Else
                If DGVItemMaster.RowCount > 0 Then
                    With DataGridView1
                        ' The code is read from the lookup grid's current row, not from the typed
                        ' text. Partial text is therefore replaced by the full code of the
                        ' highlighted match.
                        TextEdit18.Text = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                        .Item("itemcodecol", .CurrentRow.Index).Value = TextEdit18.Text

                        ' The just-written cell is compared with every other row. For example,
                        ' with rows holding "A", "B", "A" and row 2 current, the match at row 0
                        ' blanks row 2 and returns focus to the editor before any row is added.
                        If .RowCount > 1 Then
                            For it = 0 To .RowCount - 1
                                If it <> .CurrentRow.Index Then
                                    If .Item("itemcodecol", .CurrentRow.Index).Value = .Item("itemcodecol", it).Value Then
                                        ToolStripStatusLabel1.Text = "This ITEM CODE Already Selected..! Not able to Select Again..!!"
                                        Timer1.Enabled = True
                                        XtraMessageBox.Show("This ITEM CODE Already Selected..! Not able to Select Again..!!", "ALREADY SELECTED..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        .Item("itemcodecol", .CurrentRow.Index).Value = ""
                                        TextEdit18.Text = ""
                                        TextEdit18.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If

                        ' A blank row is appended only when the edited row is the last one, so the
                        ' next line always has a row to move to. Setting CurrentCell raises
                        ' CellLeave and CellEnter, which write the text back and move the editor
                        ' down.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    End With
                Else
                    ' An empty lookup grid means nothing matched the typed text. The entry is
                    ' cleared and the warning also blinks in the status bar through Timer1.
                    ToolStripStatusLabel1.Text = "Please Select ITEM GROUP..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select ITEM GROUP..!!", "ITEM GROUP..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit18.Text = ""
                    TextEdit18.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Each typed character is passed through TCase along with the current text before it is
        ' accepted.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub
    ''' <summary>
    ''' Repeats the GotFocus refill on every text change, so the lookup narrows as the user types.
    ''' Each keystroke runs a new database query.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVItemMaster.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                TAItemMaster.FillGrpItemCode(EasyaccountDataSet1.ItemMaster, MyCompanyID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAItemMaster.FillGrpItemCodeLike(EasyaccountDataSet1.ItemMaster, MyCompanyID, TextEdit18.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clicking a first-column cell copies its value into the editor and lays the editor over that
    ''' cell. GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top are added.
    ''' For example, a cell at (40,22) in a grid at (10,100) puts the editor at (50,122).
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1

            If e.ColumnIndex = 0 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Draws the 1-based row number in bold into each row header, 4 pixels below the row's top,
    ''' using the lookup grid's font and header colour. xpos subtracts the digit count, not a pixel
    ''' width: a 41-pixel header and row 10 give (41-2)/2 = 19.5.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Using fon As New Font(DGVItemMaster.Font, FontStyle.Bold)
        Dim xpos As Single = CSng((DGVItemMaster.RowHeadersWidth - Len(CStr(e.RowIndex + 1))) / 2)
        Using b As New SolidBrush(DGVItemMaster.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture), fon, b, xpos, e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub
    ''' <summary>
    ''' Closing disposes the form and then calls FlushMemory, the same path as the exit button and
    ''' menu item.
    ''' </summary>
    Private Sub VTypeItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub VTypeItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Inventory Item Voucher Type")
        ' The table adapter reads its connection string from the MyConnectionString app setting,
        ' the same setting every query in this form uses.
        TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        LoadVoucherTypes()
    End Sub
    ''' <summary>
    ''' Clears both combos' dependent state first, so no names or codes from an earlier type remain.
    ''' It then lists the stored voucher types plus a fixed set of names.
    ''' </summary>
    Private Sub LoadVoucherTypes()
        ComboBoxEdit1.Properties.Items.Clear()
        ComboBoxEdit2.Properties.Items.Clear()
        DataGridView1.Rows.Clear()

        Dim CONNECTION_STR As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(CONNECTION_STR)
            connection.Open()
            ' GROUP BY gives each stored type once. Credit Note, Debit Note, Payment and Receipt
            ' are never offered.
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT vouchertype FROM vtypestru WHERE vouchertype NOT in ('Credit Note','Debit Note', 'Payment', 'Receipt') Group By Vouchertype", connection)
            ' CloseConnection ties the connection's closing to the reader, and the Using block
            ' disposes the connection on exit.
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit1.Properties.Items.Add(.Item("vouchertype"))
                    End While
                End If
            End With

            ' These twelve names are added whether or not vtypestru holds them. Sorted then orders
            ' the whole list alphabetically.
            Dim tmpArr() As String = {"Call Register", "JobWork Output DC", "JobWork Input DC", "Daily Pro", "Job Card", "Daily Usage", "Purchase Order", "Purchase DC", "Proforma", "Sales Order", "Sub Order", "Sales DC"}
            ComboBoxEdit1.Properties.Items.AddRange(tmpArr)
            ComboBoxEdit1.Properties.Sorted = True

        End Using
    End Sub
    ''' <summary>
    ''' Opening the dropdown on focus lets the user pick straight from the list with the keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub
    ''' <summary>
    ''' Enter or Tab moves on to the voucher name combo.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every type change reloads the names and empties the item grid through LoadVoucherNames.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        LoadVoucherNames(ComboBoxEdit1.Text)
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit2 with the distinct voucher names stored for VType, in alphabetical order,
    ''' after clearing the grid.
    ''' </summary>
    Private Sub LoadVoucherNames(ByVal VType As String)
        ComboBoxEdit2.Properties.Items.Clear()
        DataGridView1.Rows.Clear()

        Dim CONNECTION_STR As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(CONNECTION_STR)
            connection.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT vouchername FROM vtypestru WHERE vouchertype =@vouchertype Group By Vouchername ORDER BY vouchername", connection)
            cmd.Parameters.AddWithValue("@vouchertype", VType)
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit2.Properties.Items.Add(.Item("vouchername"))
                    End While
                End If
            End With
            ' When the type has no stored names, as with a fixed type absent from vtypestru, the
            ' type text itself becomes the only name, so a pair can still be chosen.
            If ComboBoxEdit2.Properties.Items.Count = 0 Then
                ComboBoxEdit2.Properties.Items.Add(ComboBoxEdit1.Text)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Enter or Tab loads the pair's codes and makes sure at least one row exists. It then puts the
    ''' current cell on row 0's code column, which opens the editor there through CellEnter.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            LoadData()
            With DataGridView1
                If .RowCount <= 0 Then
                    .Rows.Add()
                End If
                DataGridView1.Focus()
                .CurrentCell = .Item("itemcodecol", 0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from vtypeitems for the two combo texts, ordered by itemcode. Because the
    ''' grid is cleared first, i always equals the index of the row just added. When no rows match,
    ''' the grid stays empty.
    ''' </summary>
    Private Sub LoadData()
        Dim i As Integer

        DataGridView1.Rows.Clear()
        i = 0
        Dim CONNECTION_STR As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(CONNECTION_STR)
            connection.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT itemcode FROM vtypeitems WHERE vouchertype=@vouchertype and vouchername=@vouchername ORDER BY itemcode", connection)
            cmd.Parameters.AddWithValue("@vouchertype", ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If reader.HasRows Then
                ' Raised only around the fill, so each Rows.Add does not trigger the editor logic
                ' in CellEnter.
                DataLoad = True
                While reader.Read
                    With DataGridView1
                        .Rows.Add()
                        .Item("itemcodecol", i).Value = reader.Item("itemcode")
                        i = i + 1
                    End With
                End While
                DataLoad = False
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs the same placement as CellClick for keyboard moves and for code that sets CurrentCell.
    ''' This is how moving to the next row reopens the editor there.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub

        With DataGridView1
            If e.ColumnIndex = 0 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Leaving column 0 copies the editor text into the cell and hides the editor. It does so only
    ''' when the editor is visible, so a hidden editor never writes stale text into a cell.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 0 Then
                If TextEdit18.Visible = True Then
                    'Put TexBox Value To Cell
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Each tick toggles the status label's visibility, which makes the warning text blink.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab in the lookup grid follows the editor's Enter path: it copies the highlighted
    ''' code, rejects duplicates, and advances or appends a row. The CurrentRow check skips the work
    ''' when no lookup row is selected.
    ''' </summary>
    Private Sub DGVItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            With DataGridView1
                TextEdit18.Text = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                .Item("itemcodecol", .CurrentRow.Index).Value = TextEdit18.Text

                If .RowCount > 1 Then
                    For it = 0 To .RowCount - 1
                        If it <> .CurrentRow.Index Then
                            If .Item("itemcodecol", .CurrentRow.Index).Value = .Item("itemcodecol", it).Value Then
                                ToolStripStatusLabel1.Text = "This ITEM CODE Already Selected..! Not able to Select Again..!!"
                                Timer1.Enabled = True
                                XtraMessageBox.Show("This ITEM CODE Already Selected..! Not able to Select Again..!!", "ALREADY SELECTED..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                .Item("itemcodecol", .CurrentRow.Index).Value = ""
                                TextEdit18.Text = ""
                                TextEdit18.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If

                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
            End With
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the whole form by disposing components and every child control, then rerunning
    ''' InitializeComponent. Disposing a control removes it from Controls, so the loop always
    ''' disposes index 0 until the collection is empty. The load steps are repeated afterwards on
    ''' the new controls.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("Inventory Item Voucher Type")
        LoadVoucherTypes()
        ' Reset so the new grid's CellEnter and CellClick handlers respond normally.
        DataLoad = False
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Refresh in the menu reuses the toolbar refresh handler.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    ''' <summary>
    ''' Delete in the menu reuses the toolbar delete handler, including its rights check and
    ''' confirmation.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub
    ''' <summary>
    ''' Opens the ItemMaster form modally, but only when HaveRight grants RView for that form's
    ''' name.
    ''' </summary>
    Private Sub ItemMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemMasterToolStripMenuItem.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Leaves the finish panel and returns to editing by making row 0's code cell current, which
    ''' reopens the editor through CellEnter.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        With DataGridView1
            .CurrentCell = .Item("itemcodecol", 0)
            GroupControl4.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Saves the grid as the complete item list for the selected pair. The rights check runs after
    ''' the connection and transaction are open, so the refusal path rolls back and disposes them.
    ''' Either RSave or RModify is enough.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo ERR1

        ' UPDATING
        Dim CONNECTION_STR As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CONNECTION_STR)
        conn.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = conn
        Dim tran As SqlClient.SqlTransaction = conn.BeginTransaction
        cmd.Transaction = tran

        If HaveRight(Me.Name, "RSave") = False And HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            tran.Rollback()
            conn.Dispose()
            Exit Sub
        End If

        'Delete FIRST
        cmd.CommandText = "DELETE FROM vtypeitems WHERE vouchertype=@vouchertype and vouchername=@vouchername"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@vouchertype", ComboBoxEdit1.Text)
        cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
        ' Deleting the pair's existing rows first turns the save into a full replacement. Codes
        ' removed from the grid disappear, and kept codes are not stored twice.
        cmd.ExecuteNonQuery()


        'INSERT INTO NEW
        With DataGridView1
            ' Each grid row becomes one insert with the current voucher type, voucher name and
            ' MyCompanyID, inside the same transaction as the delete.
            For it = 0 To .RowCount - 1
                cmd.CommandText = "INSERT INTO [dbo].[vtypeitems] ([vouchertype], [vouchername], [itemcode], [compid])VALUES (@vouchertype, @vouchername, @itemcode, @compid);"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@vouchertype", ComboBoxEdit1.Text)
                cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
                cmd.Parameters.AddWithValue("@itemcode", CStr(.Item("itemcodecol", it).Value))
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.ExecuteNonQuery()
            Next
        End With


        ' The commit runs only after every insert succeeds. Any error jumps to ERR1 and rolls
        ' back, so the delete and the inserts are stored together or not at all.
        tran.Commit()
        MsgBox("SAVED Successfully..!!", MsgBoxStyle.OkOnly, "SAVED...!!")
        tran = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        ' After a successful save the form is rebuilt, which clears both combos and the grid.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
' tran and conn are checked because an error can occur before they exist. For example, if Open
' fails, tran is still Nothing.
ERR1:
        If tran IsNot Nothing Then tran.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Checks the RDelete right and asks for confirmation before opening any connection. It then
    ''' removes the pair's rows from vtypeitems inside a transaction, commits, and refreshes the
    ''' form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo ERR1
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim response As MsgBoxResult
        response = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If response = MsgBoxResult.No Then Exit Sub


        ' UPDATING
        Dim CONNECTION_STR As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CONNECTION_STR)
        conn.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = conn
        Dim tran As SqlClient.SqlTransaction = conn.BeginTransaction
        cmd.Transaction = tran


        'Delete FIRST
        cmd.CommandText = "DELETE FROM vtypeitems WHERE vouchertype=@vouchertype and vouchername=@vouchername"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@vouchertype", ComboBoxEdit1.Text)
        cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
        cmd.ExecuteNonQuery()


        DataGridView1.Rows.Clear()
        'INSERT INTO NEW
        With DataGridView1
            For it = 0 To .RowCount - 1
                cmd.CommandText = "INSERT INTO [dbo].[vtypeitems] ([vouchertype], [vouchername], [itemcode], [compid])VALUES (@vouchertype, @vouchername, @itemcode, @compid);"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@vouchertype", ComboBoxEdit1.Text)
                cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit2.Text)
                cmd.Parameters.AddWithValue("@itemcode", CStr(.Item("itemcodecol", it).Value))
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.ExecuteNonQuery()
                MsgBox("SAVED Successfully..!!", MsgBoxStyle.OkOnly, "SAVED...!!")
            Next
        End With

        tran.Commit()
        tran = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        Me.ToolStripButton1.PerformClick()
        Exit Sub
ERR1:
        If tran IsNot Nothing Then tran.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub
    ''' <summary>
    ''' A blank or whitespace-only voucher type cancels validation, so focus cannot leave the combo
    ''' until a type is entered.
    ''' </summary>
    Private Sub ComboBoxEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit1.Validating
        If Trim(ComboBoxEdit1.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The voucher name is compared with an empty string without Trim, so a name made only of
    ''' spaces passes this check.
    ''' </summary>
    Private Sub ComboBoxEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit2.Validating
        If ComboBoxEdit2.Text = "" Then
            e.Cancel = True
            ComboBoxEdit2.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Refuses with a message when HaveRight does not grant RExcel for this form.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
End Class
