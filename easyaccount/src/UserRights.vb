' Edits the per-group rights on each listed form: view, save, modify, delete, print and Excel.
' Pressing Enter or Tab in ComboBoxEdit1 fills the grid. The grid takes its forms from FormList,
' limited to the sections that genoptions switches on, and reads each right through ISRecordFound.
' Six CheckEdit controls act as in-place editors. Grid cell events lay them over columns 1 to 6
' and write their values back, and their KeyDown handlers chain through a row and then on to the
' next. Save and delete rewrite the usergroup table inside one transaction and then press
' ToolStripButton5, which rebuilds every control on the form.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class UserRights
    Dim DataLoad As Boolean

    ''' <summary>
    ''' Closing disposes the form and then calls MemoryManagement.FlushMemory; the Exit button, the
    ''' Exit menu item and a confirmed Escape all use the same two steps.
    ''' </summary>
    Private Sub UserRights_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Any runtime error from here on jumps to the Err block, which rolls back and closes
        ' whatever was opened.
        On Error GoTo Err
        ' Three gates come before any database work: HaveRight for "RDelete" on this form's Name,
        ' a Yes/No confirmation, then the Admin/Owner group check.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim ans As MsgBoxResult = XtraMessageBox.Show("Are You Sure To DELETE..!!", "DELETE..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
        If ans = vbNo Then Exit Sub

        ' Only the Admin and Owner groups get through; any other group name, including an empty
        ' one, stops here before a connection is opened.
        If Not GeneralSetting.MyUserGrp = "Admin" And Not GeneralSetting.MyUserGrp = "Owner" Then
            CurBalance.msg("Not Able to MODIFY/DELETE by this USER RIGHTS..!!", "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim str1 As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(str1)
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        Dim tn As SqlTransaction
        ' The delete runs inside a transaction, so the Err block can undo it if the later steps
        ' fail.
        tn = conn.BeginTransaction
        cmd.Transaction = tn

        If Not GeneralSetting.MyUserGrp = "Admin" And Not GeneralSetting.MyUserGrp = "Owner" Then
            CurBalance.msg("Not Able to MODIFY/DELETE by this USER RIGHTS..!!", "NO RIGHTS..!!")
            Exit Sub
        End If

        ' Removes every usergroup row for the group name currently in ComboBoxEdit1, across all
        ' forms. A name with no rows deletes nothing and still reports success.
        cmd.CommandText = "DELETE FROM usergroup WHERE usertype=@usertype"
        cmd.Parameters.AddWithValue("@usertype", ComboBoxEdit1.Text)
        cmd.ExecuteNonQuery()

        tn.Commit()
        MsgBox("DELETED Successfully..!!")
        ' tn is cleared right after the commit, so an error raised later (for example during the
        ' rebuild) does not reach Rollback on a committed transaction.
        tn = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()

        ' Pressing ToolStripButton5 rebuilds all controls, so the grid comes back empty and the
        ' combo regains focus.
        ToolStripButton5.PerformClick()
        Exit Sub
Err:
        ' tn is still Nothing if the error came before BeginTransaction, for example when
        ' conn.Open fails, and the rollback is skipped.
        If tn IsNot Nothing Then tn.Rollback()
        If conn IsNot Nothing Then conn.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is rewritten to Keys.None before the base call, so the base class does no Tab focus
        ' movement of its own; the KeyDown handlers of ComboBoxEdit1 and the CheckEdits also treat
        ' Tab like Enter.
        If (keyData = Keys.Tab) Then
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            ' Escape asks for confirmation; on No the form stays open and the key passes on to the
            ' base handling.
            Dim res As MsgBoxResult
            res = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (res = MsgBoxResult.Yes) Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Empties the grid first. cntr is used as the index of the row just added, which matches
    ''' because rows then start at 0.
    ''' </summary>
    Private Sub LoadForms()
        Dim cntr As Integer = 0
        DataGridView1.Rows.Clear()

        ' A step of 1, with Maximum set below to the form count, makes each PerformStep advance
        ' the bar by exactly one form.
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        Dim str1 As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(str1)
            conn.Open()
            Dim dr1 As SqlDataReader
            ' sec is the body of a SQL IN list, built only from the literals here. The seven base
            ' sections are always included. For example, with showauditor and showservice true it
            ' ends "..., 'Inventory Report', 'Audit', 'Service'".
            Dim sec As String = "'File', 'Company', 'Supplier', 'Customer', 'Accounts', 'Company Report', 'Inventory Report'"

            Dim cmd1 As New SqlCommand("SELECT * FROM genoptions", conn)
            Dim dr2 As SqlDataReader = cmd1.ExecuteReader()
            With dr2
                ' Only the first genoptions row is read; with no row at all, only the seven base
                ' sections are listed.
                If .HasRows Then
                    .Read()
                    If dr2("showauditor") = True Then
                        sec = sec & ", 'Audit'"
                    End If
                    If dr2("showpayroll") = True Then
                        sec = sec & ", 'Payroll', 'Payroll Report'"
                    End If
                    If dr2("showoutjobwork") = True Then
                        sec = sec & ", 'Job Outward'"
                    End If
                    If dr2("showinjobwork") = True Then
                        sec = sec & ", 'Job Inward', 'Job Inward Report'"
                    End If
                    If dr2("showutilities") = True Then
                        sec = sec & ", 'Utilities'"
                    End If
                    If dr2("showservice") = True Then
                        sec = sec & ", 'Service'"
                    End If
                End If
            End With
            ' Closed before the next command, as one connection holds one open reader at a time.
            dr2.Close()

            ' Uses the same IN list as the row query below, so the progress maximum matches the
            ' number of rows that query returns. Count(*) always yields one row, possibly 0.
            Dim cmd As New SqlCommand("SELECT Count(*) as FCount FROM FormList where section in (" & sec & ")", conn)
            dr1 = cmd.ExecuteReader()
            With dr1
                If .HasRows Then
                    .Read()
                    cntr = dr1("Fcount")
                End If
            End With
            dr1.Close()
            ProgressBarControl1.Properties.Maximum = cntr
            ' cntr is reset so it can serve as the index of each grid row as it is added.
            cntr = 0
            ToolStripStatusLabel1.Visible = True
            Dim cmd2 As New SqlCommand("SELECT * FROM FormList where section in (" & sec & ") Order by section, FormText", conn)
            ' CloseConnection makes closing the reader close the connection; the Using block
            ' disposes the connection in any case.
            Dim dr As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows Then
                While dr.Read
                    With DataGridView1
                        .Rows.Add()
                        .Item("formTextCol", cntr).Value = dr("formtext")
                        ToolStripStatusLabel1.Text = "Loading " & dr("formtext")
                        .Item("formnamecol", cntr).Value = dr("formname")
                        ' Each right cell calls ISRecordFound, which opens its own connection and
                        ' runs one query. A load of 40 forms therefore costs 240 extra round
                        ' trips, which is why progress and DoEvents are updated per row.
                        .Item("viewcol", cntr).Value = ISRecordFound(dr("formname"), "RView")
                        .Item("Savecol", cntr).Value = ISRecordFound(dr("formname"), "RSave")
                        .Item("Modifycol", cntr).Value = ISRecordFound(dr("formname"), "RModify")
                        .Item("deletecol", cntr).Value = ISRecordFound(dr("formname"), "RDelete")
                        .Item("printcol", cntr).Value = ISRecordFound(dr("formname"), "RPrint")
                        .Item("excelcol", cntr).Value = ISRecordFound(dr("formname"), "RExcel")
                        .Item("sectioncol", cntr).Value = dr("section")
                        ' DoEvents lets the status label, grid and progress bar repaint during the
                        ' long load; user input is also processed in between rows.
                        My.Application.DoEvents()
                    End With

                    ProgressBarControl1.PerformStep()
                    ProgressBarControl1.Update()
                    My.Application.DoEvents()

                    cntr = cntr + 1
                End While
            End If
        End Using
        ToolStripStatusLabel1.Visible = False
        ' Setting CurrentCell raises CellEnter for that cell, which puts the matching CheckEdit
        ' over it so editing can start at once.
        DataGridView1.CurrentCell = DataGridView1.Item("viewcol", 0)
        ProgressBarControl1.Visible = False
    End Sub
    ''' <summary>
    ''' Returns the value stored in column RStr of the usergroup row for this form and the group in
    ''' ComboBoxEdit1, or False when no such row exists. RStr is spliced into the SQL as a column
    ''' name, because a column cannot be a parameter; LoadForms passes only the fixed names RView
    ''' through RExcel. If several rows match, only the first is read. The Using disposes the
    ''' connection on either Return.
    ''' </summary>
    Private Function ISRecordFound(ByVal frmName As String, ByVal RStr As String) As Boolean
        Dim str1 As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(str1)
            conn.Open()
            Dim sSql As String = "SELECT " & RStr & " as Rights " & _
                                 " FROM usergroup WHERE formname=@formname" & _
                                 " and usertype=@usertype"

            Dim cmd As New SqlCommand(sSql, conn)
            ' If() turns a Nothing argument into an empty string, so the parameter always has a
            ' value and a missing name simply matches no row.
            cmd.Parameters.AddWithValue("@formname", If(frmName, String.Empty))
            cmd.Parameters.AddWithValue("@usertype", If(ComboBoxEdit1.Text, String.Empty))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            With dr1
                If .HasRows Then
                    .Read()
                    Return dr1("Rights")
                Else
                    Return False
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Rebuilds the form from scratch. It disposes the designer components and every child control,
    ''' then InitializeComponent creates them again, which clears the grid, the combo and all six
    ''' editors.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.components.Dispose()
        ' Disposing a control removes it from Controls, so the loop always takes index 0 until the
        ' collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent resets the caption to its designer value, so the formatted title is
        ' applied again, as in UserRights_Load.
        Text = GeneralSetting.FText("User Group Rights Settings")
        MemoryManagement.FlushMemory()
        ' Focusing the combo raises GotFocus, which opens its dropdown for the next group choice.
        ComboBoxEdit1.Focus()
    End Sub
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Enter or Tab loads the grid for the group typed or chosen; picking an item alone does
        ' not load it.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            LoadForms()
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton5.PerformClick()
    End Sub
    ''' <summary>
    ''' This menu item runs the same handler as ToolStripButton3, the delete of the selected group's
    ''' rights.
    ''' </summary>
    Private Sub NewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUserToolStripMenuItem.Click
        ToolStripButton3.PerformClick()
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        With DataGridView1
            ' Header clicks (RowIndex -1), column 0 and columns beyond 6 are ignored. Columns 1 to
            ' 6 map one to one onto CheckEdit1 to CheckEdit6.
            If e.RowIndex < 0 OrElse (e.ColumnIndex = 0 Or Not (e.ColumnIndex <= 6)) Then
                Exit Sub
            End If
            If e.ColumnIndex = 1 Then
                ' The editor is loaded with the cell value, then positioned over the cell.
                ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top are
                ' added to reach the coordinates of the grid's parent. For example, a cell at
                ' X=120 in a grid with Left=10 puts the editor at 130. The size is taken from
                ' CurrentCell, the clicked cell.
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
            If e.ColumnIndex = 2 Then
                CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit2.Visible = True
                CheckEdit2.Focus()
            End If
            If e.ColumnIndex = 3 Then
                CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
            If e.ColumnIndex = 4 Then
                CheckEdit4.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit4.Visible = True
                CheckEdit4.Focus()
            End If
            If e.ColumnIndex = 5 Then
                CheckEdit5.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit5.Visible = True
                CheckEdit5.Focus()
            End If
            If e.ColumnIndex = 6 Then
                CheckEdit6.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit6.Visible = True
                CheckEdit6.Focus()
            End If
        End With
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        With DataGridView1
            ' The same placement as CellClick, used when a cell becomes current by keyboard or
            ' code, such as the KeyDown handlers or the end of LoadForms setting CurrentCell.
            If e.RowIndex >= 0 AndAlso (e.ColumnIndex = 0 Or Not (e.ColumnIndex <= 6)) Then
                Exit Sub
            End If
            If e.ColumnIndex = 1 Then
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
            If e.ColumnIndex = 2 Then
                CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit2.Visible = True
                CheckEdit2.Focus()
            End If
            If e.ColumnIndex = 3 Then
                CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
            If e.ColumnIndex = 4 Then
                CheckEdit4.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit4.Visible = True
                CheckEdit4.Focus()
            End If
            If e.ColumnIndex = 5 Then
                CheckEdit5.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit5.Visible = True
                CheckEdit5.Focus()
            End If
            If e.ColumnIndex = 6 Then
                CheckEdit6.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit6.Visible = True
                CheckEdit6.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes an editor's state back into the cell being left and hides the editor. The write
    ''' happens only while the editor is visible, so a cell whose editor was never shown keeps its
    ''' value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            ' Columns outside 1 to 6 match no branch, so leaving them changes nothing.
            If (e.ColumnIndex = 1) Then
                If CheckEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                    CheckEdit1.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If (e.ColumnIndex = 2) Then
                If CheckEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit2.Checked
                    CheckEdit2.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If (e.ColumnIndex = 3) Then
                If CheckEdit3.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit3.Checked
                    CheckEdit3.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If (e.ColumnIndex = 4) Then
                If CheckEdit4.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit4.Checked
                    CheckEdit4.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If (e.ColumnIndex = 5) Then
                If CheckEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit5.Checked
                    CheckEdit5.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If (e.ColumnIndex = 6) Then
                If CheckEdit6.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit6.Checked
                    CheckEdit6.Visible = False
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Enter or Tab commits the view value and moves to the save cell. Changing CurrentCell fires
    ''' CellLeave (write back and hide CheckEdit1) and then CellEnter (show CheckEdit2). The
    ''' handlers chain view, save, modify, delete, print, excel and then the next row.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("viewcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                .CurrentCell = .Item("savecol", .CurrentRow.Index)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Clearing view also clears the other five rights in the current row. Only the grid cells
    ''' change; the other editors pick up the new values the next time they are placed.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        With DataGridView1
            If CheckEdit1.Checked = False Then
                .Item("savecol", .CurrentRow.Index).Value = False
                .Item("modifycol", .CurrentRow.Index).Value = False
                .Item("deletecol", .CurrentRow.Index).Value = False
                .Item("printcol", .CurrentRow.Index).Value = False
                .Item("excelcol", .CurrentRow.Index).Value = False
            End If
        End With
    End Sub
    Private Sub CheckEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("printcol", .CurrentRow.Index).Value = CheckEdit5.Checked
                .CurrentCell = .Item("excelcol", .CurrentRow.Index)
            End With
        End If
    End Sub
    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("savecol", .CurrentRow.Index).Value = CheckEdit2.Checked
                .CurrentCell = .Item("modifycol", .CurrentRow.Index)
            End With
        End If
    End Sub
    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("modifycol", .CurrentRow.Index).Value = CheckEdit3.Checked
                .CurrentCell = .Item("deletecol", .CurrentRow.Index)
            End With
        End If
    End Sub
    Private Sub CheckEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("deletecol", .CurrentRow.Index).Value = CheckEdit4.Checked
                .CurrentCell = .Item("printcol", .CurrentRow.Index)
            End With
        End If
    End Sub
    Private Sub CheckEdit2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        ' Ticking save forces view on for the current row. CheckEdit3, CheckEdit4 and CheckEdit5
        ' do the same for modify, delete and print.
        If CheckEdit2.Checked = True Then
            With DataGridView1
                .Item("viewcol", .CurrentRow.Index).Value = True
            End With
        End If
    End Sub
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        If CheckEdit3.Checked = True Then
            With DataGridView1
                .Item("viewcol", .CurrentRow.Index).Value = True
            End With
        End If
    End Sub
    Private Sub CheckEdit4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        If CheckEdit4.Checked = True Then
            With DataGridView1
                .Item("viewcol", .CurrentRow.Index).Value = True
            End With
        End If
    End Sub
    Private Sub CheckEdit5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit5.CheckedChanged
        If CheckEdit5.Checked = True Then
            With DataGridView1
                .Item("viewcol", .CurrentRow.Index).Value = True
            End With
        End If
    End Sub
    Private Sub UserRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = GeneralSetting.FText("User Group Rights Settings")
    End Sub
    Private Sub CheckEdit6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit6.CheckedChanged
        ' Ticking writes True into excelcol of the current row at once; unticking leaves the cell
        ' until CellLeave or KeyDown copies the editor state.
        If CheckEdit6.Checked = True Then
            With DataGridView1
                .Item("excelcol", .CurrentRow.Index).Value = True
            End With
        End If
    End Sub
    Private Sub CheckEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("excelcol", .CurrentRow.Index).Value = CheckEdit6.Checked
                ' The last editor in a row moves to the next row's view cell and wraps to row 0
                ' after the last row. With RowCount 5, row 4 goes to row 0.
                If .CurrentRow.Index < .RowCount - 1 Then
                    .CurrentCell = .Item("viewcol", .CurrentRow.Index + 1)
                Else
                    .CurrentCell = .Item("viewcol", 0)
                End If
            End With
        End If
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Replaces the group's whole rights set in one transaction: delete all its usergroup rows,
    ''' then insert one row per grid row whose view is ticked. Forms left without view get no row,
    ''' which ISRecordFound later reads back as False.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        On Error GoTo Err
        Dim cntr As Integer = 0
        Dim str1 As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(str1)
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        Dim tn As SqlTransaction
        tn = conn.BeginTransaction
        cmd.Transaction = tn

        ' This check runs after the transaction has started, so the failure path rolls it back and
        ' closes the connection itself before leaving.
        If Not GeneralSetting.MyUserGrp = "Admin" And Not GeneralSetting.MyUserGrp = "Owner" Then
            CurBalance.msg("Not Able to MODIFY/DELETE by this USER RIGHTS..!!", "NO RIGHTS..!!")
            tn.Rollback()
            conn.Close()
            Exit Sub
        End If

        cmd.CommandText = "DELETE FROM usergroup WHERE usertype=@usertype"
        cmd.Parameters.AddWithValue("@usertype", ComboBoxEdit1.Text)
        cmd.ExecuteNonQuery()
        If DataGridView1.RowCount > 0 Then
            With DataGridView1
                For cntr = 0 To .RowCount - 1
                    ' A cell that was never set is not True, so its row is skipped like an
                    ' unticked one.
                    If (.Item("viewcol", cntr).Value = True) Then
                        ' The command is reused, so the parameters left from the delete or the
                        ' previous insert must be cleared; otherwise AddWithValue would add a
                        ' second parameter with the same name.
                        cmd.Parameters.Clear()
                        cmd.CommandText = "INSERT INTO [dbo].[userGroup] ([usertype], [formname], [formtext], [rview], [rsave], [rmodify], [rdelete], [rprint], [rexcel])" & _
                                        " VALUES(@usertype, @formname, @formtext, @rview, @rsave, @rmodify, @rdelete, @rprint, @rexcel);"
                        cmd.Parameters.AddWithValue("@usertype", ComboBoxEdit1.Text)
                        cmd.Parameters.AddWithValue("@formname", Convert.ToString(.Item("formnamecol", cntr).Value))
                        cmd.Parameters.AddWithValue("@formtext", Convert.ToString(.Item("formtextcol", cntr).Value))
                        ' Each right is sent as the string form of the cell value, for example
                        ' "True" or "False"; an empty cell gives an empty string.
                        cmd.Parameters.AddWithValue("@rview", Convert.ToString(.Item("viewcol", cntr).Value))
                        cmd.Parameters.AddWithValue("@rsave", Convert.ToString(.Item("savecol", cntr).Value))
                        cmd.Parameters.AddWithValue("@rmodify", Convert.ToString(.Item("modifycol", cntr).Value))
                        cmd.Parameters.AddWithValue("@rdelete", Convert.ToString(.Item("deletecol", cntr).Value))
                        cmd.Parameters.AddWithValue("@rprint", Convert.ToString(.Item("printcol", cntr).Value))
                        cmd.Parameters.AddWithValue("@rexcel", Convert.ToString(.Item("excelcol", cntr).Value))
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End With

        End If
        tn.Commit()
        ' The commit happens even when the grid is empty, so the delete still takes effect; only
        ' the message depends on there being rows.
        If DataGridView1.RowCount > 0 Then MsgBox("Saved Successfully..!!")
        tn = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()

        ToolStripButton5.PerformClick()
        Exit Sub
Err:
        ' Same recovery as the delete handler. tn was set to Nothing after the commit, so errors
        ' from the rebuild do not roll back saved data.
        If tn IsNot Nothing Then tn.Rollback()
        If conn IsNot Nothing Then conn.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Sends the grid to a new, visible Excel workbook through COM. Row 1 holds the company name,
    ''' row 3 the title, row 5 the bold shaded headers, and data starts at row 6. r tracks the
    ''' current sheet row (1, 3, 5, then 6).
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim rw As Integer = 0
        Dim col As Integer = 0
        Dim oRng As Excel.Range
        Dim xlsheet As Excel.Worksheet
        Dim xlbook As Excel.Workbook
        Dim oXL As Excel.Application
        oXL = CreateObject("Excel.Application")
        oXL.Visible = True
        xlbook = oXL.Workbooks.Add()
        xlsheet = xlbook.ActiveSheet
        Dim r As Integer = 1
        ' Resize widens the single cell to ColumnCount columns before merging, so the text spans
        ' the width of the grid columns.
        With xlsheet.Range("A" & r, "A" & r).Resize(, DataGridView1.ColumnCount)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        r = r + 2
        With xlsheet.Range("A" & r, "A" & r).Resize(, DataGridView1.ColumnCount)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "ALL AVAILABLE LEDGER LIST..."
        End With
        r = r + 2
        With xlsheet.Range("A" & r, "A" & r).Resize(, DataGridView1.ColumnCount)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        ' rw is reused here as the column index while the headers are written from each grid
        ' column's HeaderText.
        For rw = 0 To DataGridView1.ColumnCount - 1
            xlsheet.Cells(r, rw + 1).value = DataGridView1.Columns(rw).HeaderText
        Next
        r = r + 1
        With DataGridView1
            For rw = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 1
                    ' Trim turns each cell value into a string before it is written, so Boolean
                    ' rights appear as "True" or "False" text.
                    xlsheet.Cells(rw + r, col + 1).value = Trim(.Item(col, rw).Value)
                Next
            Next
        End With


        ' After the loop, rw equals RowCount, so the bordered block runs from the header row
        ' through RowCount rows below it. With 10 grid rows, that is A5:H15.
        oRng = xlsheet.Range("A" & r - 1, "H" & r - 1).Resize(rw + 1)
        oRng.Borders.Weight = Excel.XlBorderWeight.xlThin
        ' Right-aligns columns F and G from the header row down RowCount+2 rows, one more than the
        ' bordered block; with 10 grid rows that is F5:G17.
        oRng = xlsheet.Range("F" & r - 1, "G" & r - 1).Resize(rw + 2)
        oRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

        ' Resize to ColumnCount-1 columns from A1; with 8 grid columns this autofits A through G.
        oRng = xlsheet.Range("A1", "A1").Resize(, DataGridView1.ColumnCount - 1)
        oRng.EntireColumn.AutoFit()
        ' UserControl set to True keeps Excel open for the user after the references below are
        ' released.
        oXL.UserControl = True
        oXL.WindowState = Excel.XlWindowState.xlMaximized
        oRng = Nothing
        xlsheet = Nothing
        xlbook = Nothing
        oXL = Nothing
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

    End Sub
End Class
