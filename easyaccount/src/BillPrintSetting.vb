' Edits a named layout for printed sales bills and stores it as rows of the salesbillstru table.
' Each row holds a column name, its top and left positions, and visible and bold flags, plus a
' line count and column width shared by the whole layout. Entering a name in TextEdit1 loads any
' stored rows into DataGridView1 in slno order. Grid cells are not typed into directly: entering
' or clicking a cell lays an overlay editor over it, leaving the cell copies the value back, and
' Enter or Tab steps to the next cell. Saving deletes the layout's rows and reinserts the grid in
' one transaction, then rebuilds the form blank.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class BillPrintSetting


    ''' <summary>
    ''' True only while the loader adds rows, so CellClick and CellEnter skip opening overlay
    ''' editors for cells touched by those programmatic changes.
    ''' </summary>
    Dim GridDataLoad As Boolean = False

    ''' <summary>
    ''' Closing disposes the form and then calls MemoryManagement.FlushMemory, the same pair used by
    ''' the Escape prompt, the exit button and the exit menu item.
    ''' </summary>
    Private Sub BillPrintSetting_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Enter and Tab both accept the name; ProcessDialogKey turns Tab into no key, so Tab does
        ' not move focus and reaches these KeyDown handlers instead.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name blinks the status message through Timer1 and keeps focus here, so
            ' nothing is looked up.
            If Trim(TextEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SALES BILL STRUCTURE NAME..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type SALES BILL STRUCTURE NAME..!!", "BILL STRUCTURE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            Else
                Dim MyConnection2 As String
                Dim I As Integer = 0
                ' The connection string comes from the MyConnectionString app setting; both the
                ' load and the save use it.
                MyConnection2 = ConfigurationManager.AppSettings("MyConnectionString")

                Using MyConnection3 As New SqlConnection(MyConnection2)
                    MyConnection3.Open()
                    Dim MyDR2 As SqlDataReader
                    ' ORDER BY slno returns the columns in the order they were saved, since the
                    ' save writes each grid row's index as slno.
                    Dim MyCommand2 As New SqlCommand("SELECT * FROM salesbillstru WHERE BillStruName=@BillStruName ORDER BY slno", MyConnection3)
                    MyCommand2.Parameters.AddWithValue("@BillStruName", Trim(TextEdit1.Text))
                    ' CloseConnection ties the connection to the reader; the Using block also
                    ' disposes the connection when it ends.
                    MyDR2 = MyCommand2.ExecuteReader(CommandBehavior.CloseConnection)
                    If MyDR2.HasRows = True Then
                        ' Raised before the clear and the row additions so the CellEnter and
                        ' CellClick handlers stay idle while rows are created.
                        GridDataLoad = True
                        DataGridView1.Rows.Clear()
                        Do While MyDR2.Read()
                            With MyDR2
                                ' noofline and colwidth are stored on every row of a layout; each
                                ' row overwrites the two boxes, so the last row read sets them,
                                ' and the save writes one value to all rows.
                                TextEdit2.Text = .Item("noofline")
                                TextEdit3.Text = .Item("colwidth")
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("colnamecol", I).Value = MyDR2("colname")
                                    .Item("topcol", I).Value = MyDR2("coltop")
                                    .Item("leftcol", I).Value = MyDR2("ColLeft")
                                    .Item("visiblecol", I).Value = MyDR2("visible")
                                    .Item("boldcol", I).Value = MyDR2("bold")
                                End With
                                I = I + 1
                            End With
                        Loop
                        ' Cleared after loading so later cell moves by the user open overlays
                        ' again; the current cell is then removed so no overlay appears until the
                        ' user reaches a cell.
                        GridDataLoad = False
                        DataGridView1.CurrentCell = Nothing
                        TextEdit2.Focus()
                        ' Exit Sub skips the not-found branch; leaving the Using block still
                        ' closes the connection.
                        Exit Sub
                    Else
                        ' No stored layout under this name: the user goes on to the line count as
                        ' for a new layout, and the status blink is stopped.
                        TextEdit2.Focus()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End If
                End Using
            End If
        End If
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Turning Tab into no key before the base handling keeps the form from moving focus, so
        ' each KeyDown handler decides where Tab goes.
        If keyData = Keys.Tab Then 'Tab is pressed now we ignore it
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim reply As MsgBoxResult
            reply = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If reply = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Each tick flips the status label's visibility, making the current message blink; handlers
    ''' stop it by disabling Timer1 and hiding the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for it and the current
        ' text; ComboBoxEdit1 uses the same call.
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.TextEdit1.Text)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the form to a blank state: components are disposed, then every child control.
        ' Disposing a control removes it from its parent's Controls collection, so the loop keeps
        ' taking index 0 until none remain, and InitializeComponent then builds a fresh set of
        ' controls.
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        TextEdit1.Focus()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The menu item reuses the toolbar button's reset, which the save also triggers after
        ' committing.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Cancelling validation keeps focus in the name box until a non-blank name is entered.
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number and yields 0 for text with none, so only a negative
            ' value such as -5 is rejected; it is reset to 0 and focus stays.
            If Val(TextEdit2.Text) < 0 Then
                TextEdit2.Text = 0
                TextEdit2.Focus()
            Else
                TextEdit3.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' As in the KeyDown check, only a negative line count blocks leaving the box.
        If Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A negative column width is reset to 0 as with the line count; otherwise the grid is
            ' entered.
            If Val(TextEdit3.Text) < 0 Then
                TextEdit3.Text = 0
                TextEdit3.Focus()
            Else
                With DataGridView1
                    ' A new layout has no rows yet, so one blank row is added first. Setting
                    ' CurrentCell to the first name cell fires CellEnter, which opens
                    ' ComboBoxEdit1 there.
                    If .RowCount <= 0 Then .Rows.Add()
                    .CurrentCell = .Item("colnamecol", 0)
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If Val(TextEdit3.Text) < 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Skipped while rows are being loaded by code.
        If GridDataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Each column index has its own overlay editor. The cell's value is copied into
                ' it, and it is sized to the current cell and placed at the cell's display
                ' rectangle shifted by the grid's own Left and Top. Focusing it sends typing to
                ' the overlay instead of the cell.
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    ' The check overlays take a Boolean from the cell; the loader fills these
                    ' cells from the visible and bold fields.
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit2.Visible = True
                    CheckEdit2.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Same overlay placement as CellClick, so moving into a cell by code, as the KeyDown
        ' handlers do by setting CurrentCell, opens its editor as a click would.
        If GridDataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit2.Visible = True
                    CheckEdit2.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        ' Writes the overlay's value back into the cell being left and hides the overlay. A hidden
        ' overlay means it was not opened for this cell, for example during loading, so the cell
        ' keeps its value.
        With DataGridView1
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                TextEdit5.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit6.Text
                TextEdit6.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If CheckEdit1.Visible = False Then Exit Sub
                ' Check overlays write back their Checked state, so these cells hold Booleans that
                ' the save converts with CBool.
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                CheckEdit1.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If CheckEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit2.Checked
                CheckEdit2.Visible = False
            End If
        End With
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opening the drop-down as soon as the overlay gets focus lets the user pick a column name
        ' without clicking the arrow.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' A blank name ends data entry only when another row exists. With more than one
                ' row the user is asked to finish, and Yes removes the current blank row, hides
                ' the overlay, shows GroupControl5 and moves to SimpleButton1. With a single row,
                ' or on No, focus stays in the overlay.
                If Trim(ComboBoxEdit1.Text) = "" Then
                    If .RowCount > 1 Then
                        Dim fg As MsgBoxResult
                        fg = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                        If fg = vbYes Then
                            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                            DataGridView1.CurrentCell = Nothing
                            GroupControl5.Visible = True
                            SimpleButton1.Focus()
                            ComboBoxEdit1.Visible = False
                        Else
                            ComboBoxEdit1.Focus()
                            Exit Sub
                        End If
                    Else
                        ComboBoxEdit1.Focus()
                        Exit Sub
                    End If
                Else
                    ' The name is written into the cell now, before CellLeave would do it, so the
                    ' duplicate scan below compares the new value.
                    .Item("colnamecol", .CurrentRow.Index).Value = ComboBoxEdit1.Text
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' Compares the current row's name with every other row's name. For
                        ' example, with row 2 newly set to the same name as row 0, the match at I
                        ' = 0 clears row 2 and keeps focus in the overlay for another choice.
                        For I As Integer = 0 To DataGridView1.RowCount - 1 Step 1
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(0, I).RowIndex Then
                                If DataGridView1.Item(0, I).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this COLUMN NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    MessageBox.Show("Already Selected this COLUMN NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = ""
                                    ComboBoxEdit1.Text = ""
                                    ComboBoxEdit1.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' A unique name moves on to the top position cell, whose CellEnter opens
                    ' TextEdit5.
                    DataGridView1.CurrentCell = DataGridView1.Item("topcol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.ComboBoxEdit1.Text)
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A negative top value is reported with the row's column name, reset to 0 and edited
            ' again. Any other value, including text Val reads as 0, moves on to the left position
            ' cell.
            If Val(TextEdit5.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type TOP UNIT OF " & DataGridView1.Item("colnamecol", DataGridView1.CurrentRow.Index).Value & " COLUMN..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type TOP UNIT OF " & DataGridView1.Item("colnamecol", DataGridView1.CurrentRow.Index).Value & " COLUMN..!!", "TOP UNIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Text = "0"
                TextEdit5.Focus()
            Else
                With DataGridView1
                    .CurrentCell = .Item("leftcol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Same check for the left value; the next cell is the bold column.
            If Val(TextEdit6.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type LEFT UNIT OF " & DataGridView1.Item("colnamecol", DataGridView1.CurrentRow.Index).Value & " COLUMN..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type LEFT UNIT OF " & DataGridView1.Item("colnamecol", DataGridView1.CurrentRow.Index).Value & " COLUMN..!!", "LEFT UNIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Text = "0"
                TextEdit6.Focus()
            Else
                With DataGridView1
                    .CurrentCell = .Item("boldcol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Enter or Tab moves to the visible column of the same row.
                .CurrentCell = .Item("visiblecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' On the last row a new blank row is added first, so a next row always exists.
                ' Moving to its name cell opens ComboBoxEdit1 again, and this repeats until a
                ' blank name is confirmed as the finish.
                If .RowCount - 1 = .CurrentRow.Index Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("colnamecol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' On Error sends any failure to L0, which rolls back the transaction if one was started
        ' and reports the error number and text.
        On Error GoTo L0
        Dim MyConnection2 As String
        MyConnection2 = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCommand2 As SqlCommand
        Dim MyTrans As SqlTransaction
        Dim MyConnection3 As SqlConnection

        MyConnection3 = New SqlConnection(MyConnection2)
        MyConnection3.Open()
        MyCommand2 = New SqlCommand

        MyCommand2.Connection = MyConnection3
        ' The delete and all the inserts share this transaction, so a failure part way leaves the
        ' stored layout as it was before the save.
        MyTrans = MyConnection3.BeginTransaction
        MyCommand2.Transaction = MyTrans

        ' The whole layout is replaced: its old rows are removed and each grid row is inserted, so
        ' rows deleted or reordered in the grid are stored as shown.
        MyCommand2.CommandText = "DELETE FROM salesbillstru WHERE billstruname=@billstruname"
        MyCommand2.Parameters.AddWithValue("@billstruname", Trim(TextEdit1.Text))
        MyCommand2.ExecuteNonQuery()

        With DataGridView1
            For I As Integer = 0 To .RowCount - 1 Step 1
                ' The command object is reused, so its parameters are cleared before each row's
                ' set is added.
                MyCommand2.Parameters.Clear()
                MyCommand2.Parameters.AddWithValue("@billstruname", Trim(TextEdit1.Text))
                ' An empty name cell gives Nothing from CStr, which If turns into an empty string.
                MyCommand2.Parameters.AddWithValue("@colname", If(CStr(.Item("colnamecol", I).Value), ""))
                ' slno takes the grid row index I; for example, three rows are saved with slno 0,
                ' 1 and 2, which the loader's ORDER BY slno reads back in that order. noofline and
                ' colwidth come from TextEdit2 and TextEdit3 and are the same on every row, and
                ' the flags are written as the quoted text of CBool's result.
                MyCommand2.CommandText = "INSERT INTO [dbo].[salesbillstru] ([billstruname], [colname], [colleft], [coltop], [visible], [noofline], [colwidth], [slno], [bold])" & _
                                    "VALUES (@billstruname, @colname, " & CInt(.Item("leftcol", I).Value) & ", " & CInt(.Item("topcol", I).Value) & ", '" & CBool(.Item("visiblecol", I).Value) & "', " & CInt(TextEdit2.Text) & ", " & CInt(TextEdit3.Text) & ", " & I & ", '" & CBool(.Item("boldcol", I).Value) & "');"
                MyCommand2.ExecuteNonQuery()
            Next
        End With
        ' Committed only after every row has been inserted; the form is then reset through
        ' ToolStripButton1 for the next layout.
        MyTrans.Commit()
        CurBalance.msg("SAVED..!!", "SAVED..!!")
        MyTrans = Nothing
        MyCommand2 = Nothing
        MyConnection3.Close()
        MyConnection3.Dispose()
        ToolStripButton1.PerformClick()

        Exit Sub
L0:
        ' MyTrans and MyConnection3 are still Nothing if the failure happened before they were
        ' assigned, hence the checks.
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If MyConnection3 IsNot Nothing Then MyConnection3.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Nothing is prepared on load; the form starts from its designer state.
    ''' </summary>
    Private Sub BillPrintSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
