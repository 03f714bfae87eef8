' A Windows Forms master screen that maintains TDS and TCS categories, each with a section code
' and a payment code, stored in the SQL Server tables tdscat and tcscat. ComboBoxEdit1 chooses
' which kind is being edited and which of two grids is shown. Typing in TextEdit1 refilters that
' grid, and Enter or Tab copies the grid's current row into the three editors and records its id
' in TDSTCSID. Saving inserts when TDSTCSID is zero and updates otherwise, and deleting removes
' the row that matches both the id and the category text; both operations check a right first, run
' inside a transaction, and then click ToolStripButton1, which rebuilds every control and sets
' TDSTCSID back to zero. Tab is swallowed at form level so the KeyDown handlers drive field
' movement.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Configuration
Imports System.Data.OleDb
Imports System.Data.sqlclient

Public Class TDSTCSMast
    ''' <summary>
    ''' Id of the category picked from a grid, or zero for a new one; SimpleButton1_Click uses it to
    ''' choose insert versus update, and ToolStripButton2_Click uses it in the delete filter. The
    ''' same field serves both the TDS and the TCS kind.
    ''' </summary>
    Dim TDSTCSID As Integer
    ''' <summary>
    ''' Closing disposes the form and flushes memory, the same two steps used by the exit menu item,
    ''' ToolStripButton3 and the Escape confirmation.
    ''' </summary>
    Private Sub TDSTCSMast_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The connection strings come from the MyConnectionString app setting and must be set before
    ''' the Fill calls, so both grids open with their full, unfiltered lists.
    ''' </summary>
    Private Sub TDSTCSMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("TDS/TCS Category Master")
        TATCSCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATDSCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
        TATCSCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, making the warning text set by the KeyDown
    ''' handlers blink; those handlers disable the timer and hide the label once the input passes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to the category box and shows only the grid for the chosen kind; any
    ''' text other than TDS or TCS leaves grid visibility as it was.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            Me.TextEdit1.Focus()
            If ComboBoxEdit1.Text = "TDS" Then
                Me.TDSCatQueryDataGridView.Visible = True
                Me.TCSCatQueryDataGridView.Visible = False
            ElseIf ComboBoxEdit1.Text = "TCS" Then
                Me.TCSCatQueryDataGridView.Visible = True
                Me.TDSCatQueryDataGridView.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refilters the visible kind's grid on entry, so returning here after switching kind shows
    ''' fresh rows. Blank text after Trim loads the full list; otherwise the untrimmed text goes to
    ''' the Like query. Errors are shown in a message box instead of propagating.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        If ComboBoxEdit1.Text = "TDS" Then
            If Trim(Me.TextEdit1.Text) = "" Then
                Try
                    TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, Me.TextEdit1.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit1.Text = "TCS" Then
            If Trim(Me.TextEdit1.Text) = "" Then
                Try
                    TATCSCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TATCSCatQuery.FillByTCSCatLike(Me.EasyaccountDataSet.TCSCatQuery, Me.TextEdit1.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same filtering as on focus, run on every keystroke so the grid narrows while the user
    ''' types.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If ComboBoxEdit1.Text = "TDS" Then
            If Trim(Me.TextEdit1.Text) = "" Then
                Try
                    TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, Me.TextEdit1.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit1.Text = "TCS" Then
            If Trim(Me.TextEdit1.Text) = "" Then
                Try
                    TATCSCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TATCSCatQuery.FillByTCSCatLike(Me.EasyaccountDataSet.TCSCatQuery, Me.TextEdit1.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the grids exactly as the combo's Enter/Tab handler does, but without moving focus.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedValueChanged
        If ComboBoxEdit1.Text = "TDS" Then
            Me.TDSCatQueryDataGridView.Visible = True
            Me.TCSCatQueryDataGridView.Visible = False
        ElseIf ComboBoxEdit1.Text = "TCS" Then
            Me.TCSCatQueryDataGridView.Visible = True
            Me.TDSCatQueryDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus here while the text is empty or only spaces, so the category cannot
    ''' be left blank by clicking elsewhere.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(Me.TextEdit1.Text) = "" Then
            e.Cancel = True
            Me.TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Up or Down hands focus to the visible grid when it has rows, letting arrow keys browse
        ' matches; with no rows, focus stays in the box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit1.Text = "TDS" Then
                If Me.TDSCatQueryDataGridView.RowCount > 0 Then
                    Me.TDSCatQueryDataGridView.Focus()
                Else
                    Me.TextEdit1.Focus()
                End If
            ElseIf ComboBoxEdit1.Text = "TCS" Then
                If Me.TCSCatQueryDataGridView.RowCount > 0 Then
                    Me.TCSCatQueryDataGridView.Focus()
                Else
                    Me.TextEdit1.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ' Blank input sets the status text, starts the blink timer, flags an error icon, shows
            ' a message, and keeps focus here.
            If Trim(Me.TextEdit1.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Select/Type " + ComboBoxEdit1.Text + " GATEGORY..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit1, "Please Select/Type " + ComboBoxEdit1.Text + " GATEGORY..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Select/Type " + ComboBoxEdit1.Text + " GATEGORY..!!", ComboBoxEdit1.Text + " GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit1.Focus()
            ElseIf ComboBoxEdit1.Text = "TDS" Then
                ' With rows, the grid's current row overwrites all three editors and sets
                ' TDSTCSID, so the typed text is replaced by that row's full category and its
                ' saved codes load for editing.
                If Me.TDSCatQueryDataGridView.RowCount > 0 Then
                    With Me.TDSCatQueryDataGridView
                        Me.TextEdit1.Text = .Item("tdscatcol2", .CurrentRow.Index).Value
                        Me.TextEdit2.Text = .Item("sectioncodecol2", .CurrentRow.Index).Value
                        Me.TextEdit3.Text = .Item("paymentcodecol2", .CurrentRow.Index).Value
                        TDSTCSID = .Item("tdsidcol2", .CurrentRow.Index).Value
                        Me.TextEdit2.Focus()
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False
                        Me.DxErrorProvider1.ClearErrors()
                    End With
                Else
                    ' With no matching rows, the typed text is kept as a new category and TDSTCSID
                    ' is reset to zero.
                    TDSTCSID = 0
                    Me.TextEdit2.Focus()
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.DxErrorProvider1.ClearErrors()
                End If
            ElseIf ComboBoxEdit1.Text = "TCS" Then
                ' The TCS branch mirrors the TDS one, reading the tcs column names and id.
                If Me.TCSCatQueryDataGridView.RowCount > 0 Then
                    With Me.TCSCatQueryDataGridView
                        Me.TextEdit1.Text = .Item("tcscatcol1", .CurrentRow.Index).Value
                        Me.TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                        Me.TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                        TDSTCSID = .Item("tcsidcol1", .CurrentRow.Index).Value
                        Me.TextEdit2.Focus()
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False
                        Me.DxErrorProvider1.ClearErrors()
                    End With
                Else
                    TDSTCSID = 0
                    Me.TextEdit2.Focus()
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.DxErrorProvider1.ClearErrors()
                End If
            End If
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to L0, which rolls back and reports Err.Number and
        ' Err.Description.
        On Error GoTo L0
        Dim jc As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As New sqlclient.SqlConnection(jc)
        cn.Open()
        Dim cmd As New sqlclient.SqlCommand
        cmd.Connection = cn
        Dim cmdt As SqlClient.SqlTransaction
        ' The transaction begins before the rights check, so a refused check rolls it back before
        ' the connection is disposed.
        cmdt = cn.BeginTransaction
        cmd.Transaction = cmdt
        cmd.Parameters.AddWithValue("@cat", Trim(Me.TextEdit1.Text))
        cmd.Parameters.AddWithValue("@sectioncode", Trim(Me.TextEdit2.Text))
        cmd.Parameters.AddWithValue("@paymentcode", Trim(Me.TextEdit3.Text))
        ' Zero means no existing row was picked, so this becomes an insert that needs the RSave
        ' right.
        If TDSTCSID = 0 Then
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                cmdt.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            ' If the combo text is neither TCS nor TDS, CommandText stays empty and
            ' ExecuteNonQuery raises, which lands at L0.
            If ComboBoxEdit1.Text = "TCS" Then
                cmd.CommandText = "INSERT INTO [dbo].[tcscat] ([tcscat], [sectioncode], [paymentcode]) VALUES (@cat, @sectioncode, @paymentcode);"
            ElseIf ComboBoxEdit1.Text = "TDS" Then
                cmd.CommandText = "INSERT INTO [dbo].[tdscat] ([tdscat], [sectioncode], [paymentcode]) VALUES (@cat, @sectioncode, @paymentcode);"
            End If
            cmd.ExecuteNonQuery()
        Else
            ' A picked row means an update, which needs the RModify right instead.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                cmdt.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            If ComboBoxEdit1.Text = "TCS" Then
                ' The integer id is concatenated via CStr, and the category is matched through the
                ' @cat parameter.
                cmd.CommandText = "UPDATE tcscat SET sectioncode=@sectioncode, paymentcode=@paymentcode WHERE tcsid=" + CStr(TDSTCSID) + " and tcscat=@cat"
            ElseIf ComboBoxEdit1.Text = "TDS" Then
                cmd.CommandText = "UPDATE tdscat SET sectioncode=@sectioncode, paymentcode=@paymentcode WHERE tdsid=" + CStr(TDSTCSID) + " and tdscat=@cat"
            End If
            cmd.ExecuteNonQuery()
        End If
        ' Commit is reached only after ExecuteNonQuery returns without error.
        cmdt.Commit()
        MsgBox("Saved Successfully..!!")
        cmdt = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        ' Clicking the reset button rebuilds the form, reloads both grids and returns TDSTCSID to
        ' zero, ready for the next entry.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' cmdt and cn are checked for Nothing because the error may occur before the transaction
        ' or connection exists, for example when cn.Open fails.
        If cmdt IsNot Nothing Then cmdt.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If cn IsNot Nothing Then cn.Dispose()
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Blank section code shows the warning and, unlike the other fields, sends focus back to
        ' the category box; a filled one moves on to the payment code.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            If Trim(Me.TextEdit2.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Type " + ComboBoxEdit1.Text + " Section Code..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit2, "Please Type " + ComboBoxEdit1.Text + " Section Code..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type " + ComboBoxEdit1.Text + " Section Code..!!", ComboBoxEdit1.Text + " Section Code..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit1.Focus()
                Exit Sub
            End If
            Me.TextEdit3.Focus()
            Me.Timer1.Enabled = False
            Me.ToolStripStatusLabel1.Visible = False
            Me.DxErrorProvider1.ClearErrors()
        End If
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by TCase's result for that character and the current
        ' text.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Keeps focus here while the section code is blank or only spaces.
        If Trim(Me.TextEdit2.Text) = "" Then
            e.Cancel = True
            Me.TextEdit2.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        ' A filled payment code reveals GroupControl3 and focuses SimpleButton1, the save handler;
        ' a blank one warns and keeps focus.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            If Trim(Me.TextEdit3.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Type " + ComboBoxEdit1.Text + " Payment Code..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit3, "Please Type " + ComboBoxEdit1.Text + " Payment Code..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type " + ComboBoxEdit1.Text + " Payment Code..!!", ComboBoxEdit1.Text + " Payment Code..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit3.Focus()
            Else
                Me.GroupControl3.Visible = True
                Me.SimpleButton1.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        ' Same per-character TCase conversion as the other text boxes.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit3.Text)
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        ' Unlike the other two Validating handlers this compares without Trim, so spaces alone
        ' count as a value.
        If TextEdit3.Text = "" Then
            e.Cancel = True
            TextEdit3.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Hides GroupControl3 and returns focus to the kind selector without saving; the editors keep
    ''' their text.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.ComboBoxEdit1.Focus()
        Me.GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' The rights check and the Yes/No confirmation both run before any connection is opened, so
    ''' refusing either touches nothing.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim uck As MsgBoxResult
        uck = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If uck = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim jc As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As New sqlclient.SqlConnection(jc)
        cn.Open()
        Dim cmd As New sqlclient.SqlCommand
        cmd.Connection = cn
        Dim cmdt As SqlClient.SqlTransaction
        cmdt = cn.BeginTransaction
        cmd.Transaction = cmdt
        ' Only the category is a parameter; the id is concatenated into the text as in the update.
        cmd.Parameters.AddWithValue("@cat", Trim(Me.TextEdit1.Text))
        If Me.ComboBoxEdit1.Text = "TCS" Then
            cmd.CommandText = "DELETE FROM tcscat WHERE tcsid=" + CStr(TDSTCSID) + " and tcscat=@cat"
        ElseIf Me.ComboBoxEdit1.Text = "TDS" Then
            cmd.CommandText = "DELETE FROM tdscat WHERE tdsid=" + CStr(TDSTCSID) + " and tdscat=@cat"
        End If
        ' Zero affected rows means the id and category text do not refer to the same row, for
        ' example when the text was edited after a row was picked; this is rolled back and
        ' reported instead of committing.
        If cmd.ExecuteNonQuery() = 0 Then
            cmdt.Rollback()
            cn.Dispose()
            MsgBox("No Matching Entry Found..!!", MsgBoxStyle.Information, "DELETE..?!")
            Exit Sub
        End If
        cmdt.Commit()
        MsgBox("Deleted Successfully..!!")
        cmdt = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        Me.ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' Same cleanup as the save handler's L0: roll back if a transaction exists, report, and
        ' dispose the connection.
        If cmdt IsNot Nothing Then cmdt.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If cn IsNot Nothing Then cn.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the form by destroying and recreating every control. Load does not run again, so the
    ''' connection strings, title and grid fills are repeated here, and TDSTCSID is cleared for a
    ''' fresh entry.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing Controls(0) removes it from the collection, so the loop always takes index 0
        ' until the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        TATCSCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATDSCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = GeneralSetting.FText("TDS/TCS Category Master")
        TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
        TATCSCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
        ' Zero makes the next save insert a new category.
        TDSTCSID = 0
        Me.ComboBoxEdit1.Focus()
    End Sub

    Private Sub NewTDSTCSCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTDSTCSCategoryToolStripMenuItem.Click
        ' Delegates to the reset button so the menu and toolbar share one code path.
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCategoryToolStripMenuItem.Click
        ' Delegates to the delete button, reusing its rights check and confirmation.
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Exit disposes the form and flushes memory, like closing does.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Category input passes through TCase one character at a time, like the code fields.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None so the base class does not move focus itself; the KeyDown
    ''' handlers then decide where Tab goes after validating. Escape asks before disposing the form,
    ''' and the possibly changed key still goes to the base method.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim ugk As MsgBoxResult
            ugk = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ugk = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
End Class
