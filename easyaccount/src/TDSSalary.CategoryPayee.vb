' Drives a two-step lookup. Typing in TextEdit1 filters TDS categories in TDSCatQueryDataGridView,
' and Enter or Tab copies the chosen row into the form and sets TaxDedID. TextEdit4 then filters
' payees by that TaxDedID, and choosing one sets TDSPayeeID, fills the surcharge and cess boxes
' and calls LoadData with both IDs. TaxDedID and TDSPayeeID are form-level state shared by these
' handlers, so the category step must run before the payee step. ToolStripButton1 rebuilds the
' whole form and sets both IDs back to 0.
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils
Imports DevExpress.XtraNavBar
Imports DevExpress.Data
Imports DevExpress.XtraExport
Partial Public Class TDSSalary
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' On focus the grid is shown and refilled with the same two-way query as TextChanged, so rows
    ''' match whatever text is already in the box. Blank or whitespace-only text uses the unfiltered
    ''' query. The literal "192" goes unchanged to both queries.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        TDSCatQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                ' A failed fill is only reported in a message box, and the grid keeps the rows it
                ' already had.
                Me.TATDSCatQuery.FillByTDSCatSecCode(Me.EasyaccountDataSet.TDSCatQuery, "192")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATDSCatQuery.FillByTDSCatSecCodeLike(Me.EasyaccountDataSet.TDSCatQuery, TextEdit1.Text, "192")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the category grid so the user can pick a row there. With no
    ''' rows, focus stays in the box.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If TDSCatQueryDataGridView.RowCount > 0 Then
                TDSCatQueryDataGridView.Focus()
            Else
                Me.TextEdit1.Focus()
            End If
        End If
        ' Enter or Tab commits the grid's current row. Afterwards TextEdit1 is disabled, and
        ' nothing in this file sets Enabled back to True except rebuilding the form in
        ' ToolStripButton1_Click.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If TDSCatQueryDataGridView.RowCount > 0 Then
                With Me.TDSCatQueryDataGridView
                    Me.TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                    TaxDedID = .Item("TDSIDCol1", .CurrentRow.Index).Value
                    Me.TextEdit1.Text = .Item("tdscatcol1", .CurrentRow.Index).Value
                    Me.TextEdit4.Focus()
                    Me.TDSCatQueryDataGridView.Visible = False
                    Me.TextEdit1.Enabled = False
                    ' Clearing the error and stopping Timer1 ends the prompt started by the Else
                    ' branch. The label is hidden outright because the timer may have stopped
                    ' while the label was visible.
                    Me.DxErrorProvider1.ClearErrors()
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.Timer1.Enabled = False
                End With
            Else
                ' When no category matches, the user is prompted three ways: a blinking status
                ' label (Timer1 toggles it), an information icon on TextEdit1 and a message box.
                ' Focus then returns to the box.
                Me.ToolStripStatusLabel1.Text = "Please Select/Type TDS GATEGORY..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit1, "Please Select/Type TDS GATEGORY..!!", ErrorType.Information)
                MessageBox.Show("Please Select/Type TDS GATEGORY..!!", "TDS GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Re-queries on every change so the grid follows the typed text. This also fires when a commit
    ''' writes the chosen category into TextEdit1, which refilters the grid on that text.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TATDSCatQuery.FillByTDSCatSecCode(Me.EasyaccountDataSet.TDSCatQuery, "192")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATDSCatQuery.FillByTDSCatSecCodeLike(Me.EasyaccountDataSet.TDSCatQuery, TextEdit1.Text, "192")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Leaving the box is cancelled while it is blank or matches no rows. This tests only the
        ' grid's row count, not whether a row was committed.
        If Me.TDSCatQueryDataGridView.RowCount <= 0 Or Trim(Me.TextEdit1.Text) = "" Then
            e.Cancel = True
            Me.TextEdit1.Focus()
        End If
    End Sub

    Private Sub TDSCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDSCatQueryDataGridView.KeyDown
        ' Does the same copy as TextEdit1_KeyDown but runs only when the grid has more than one
        ' row. It does not clear errors or stop Timer1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.TDSCatQueryDataGridView.RowCount > 1 Then
                With Me.TDSCatQueryDataGridView
                    Me.TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                    TaxDedID = .Item("TDSIDCol1", .CurrentRow.Index).Value
                    Me.TextEdit1.Text = .Item("tdscatcol1", .CurrentRow.Index).Value
                    Me.TextEdit4.Focus()
                    Me.TDSCatQueryDataGridView.Visible = False
                    Me.TextEdit1.Enabled = False
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        ' Payees are filtered by the current TaxDedID. Right after ToolStripButton1_Click resets
        ' it, that value is 0.
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TATDSPayeeListQuery.FillByPayeeCat(Me.EasyaccountDataSet.TDSPayeeListQuery, TaxDedID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATDSPayeeListQuery.FillByPayeeCatLike(Me.EasyaccountDataSet.TDSPayeeListQuery, TextEdit4.Text, TaxDedID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.TDSPayeeListQueryDataGridView.RowCount > 0 Then
                Me.TDSPayeeListQueryDataGridView.Focus()
            Else
                Me.TextEdit4.Focus()
            End If
        End If
        ' There are three outcomes: blank text prompts and keeps focus; matching rows commit the
        ' payee and call LoadData; text with no matches moves on to the salary grid without
        ' setting TDSPayeeID or calling LoadData.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(Me.TextEdit4.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Select/Type DEDUCTEE GATEGORY..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit4, "Please Select/Type DEDUCTEE GATEGORY..!!", ErrorType.Information)
                MessageBox.Show("Please Select/Type DEDUCTEE GATEGORY..!!", "DEDUCTEE GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit4.Focus()
            ElseIf Me.TDSPayeeListQueryDataGridView.RowCount > 0 Then
                With Me.TDSPayeeListQueryDataGridView
                    TDSPayeeID = .Item("payeeidcol", .CurrentRow.Index).Value
                    ' The rates are shown with VB Format using the CSGenDecNos format string.
                    Me.TextEdit7.Text = Format(.Item("surchargecol", .CurrentRow.Index).Value, CSGenDecNos)
                    Me.TextEdit8.Text = Format(.Item("educesscol", .CurrentRow.Index).Value, CSGenDecNos)
                    Me.TextEdit9.Text = Format(.Item("shecesscol", .CurrentRow.Index).Value, CSGenDecNos)
                    Me.TextEdit4.Text = .Item("payeecatcol", .CurrentRow.Index).Value
                    ' This guarantees the salary grid has a row, so cell (0, 0) exists before it
                    ' becomes CurrentCell.
                    If Me.TDSSalaryListDataGridView.RowCount = 0 Then
                        Me.TDSSalaryListDataGridView.Rows.Add()
                    End If
                    Me.TDSSalaryListDataGridView.CurrentCell = Me.TDSSalaryListDataGridView.Item(0, 0)
                    Me.TDSPayeeListQueryDataGridView.Visible = False
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.DxErrorProvider1.ClearErrors()
                End With
                ' LoadData runs after the payee grid is hidden and the prompt state is cleared,
                ' using both IDs set so far.
                LoadData(TaxDedID, TDSPayeeID)
            Else
                ' This repeats the salary-grid setup from the matching branch so the user can
                ' still move on when no payee row matches.
                If Me.TDSSalaryListDataGridView.RowCount = 0 Then
                    Me.TDSSalaryListDataGridView.Rows.Add()
                End If
                Me.TDSSalaryListDataGridView.CurrentCell = Me.TDSSalaryListDataGridView.Item(0, 0)
                Me.TDSPayeeListQueryDataGridView.Visible = False
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' Keeps the payee grid in step with the typed text, just as TextEdit1_TextChanged does for
    ''' categories.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TATDSPayeeListQuery.FillByPayeeCat(Me.EasyaccountDataSet.TDSPayeeListQuery, TaxDedID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATDSPayeeListQuery.FillByPayeeCatLike(Me.EasyaccountDataSet.TDSPayeeListQuery, TextEdit4.Text, TaxDedID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips the label's visibility, which makes it blink. The prompts start the
        ' timer and the commits stop it.
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Disposes the components container and then every control. Controls(0) is disposed
        ' repeatedly because disposing a child removes it from the collection, so the loop ends
        ' when the collection is empty.
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent creates new table adapters, so their connection strings must be read
        ' from app settings again.
        TATDSCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATDSPayeeListQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATDSSalaryList.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("TDS Salary Payee Master")
        ' Zeroing both IDs means a later payee lookup cannot reuse the previous category.
        TaxDedID = 0
        TDSPayeeID = 0
        ' After the rebuild, both grids are refilled with the full category and payee lists before
        ' focus returns to TextEdit1.
        TATDSCatQuery.FillByTDSCat(EasyaccountDataSet.TDSCatQuery)
        Me.TATDSPayeeListQuery.FillByAllPayee(Me.EasyaccountDataSet.TDSPayeeListQuery)
        Me.TextEdit1.Focus()
    End Sub

    Private Sub NewTDSPayeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTDSPayeeToolStripMenuItem.Click
        ' Opening a new payee uses the same full rebuild as ToolStripButton1.
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExiToolStripMenuItem.Click
        ' Disposes the form and then calls FlushMemory. ToolStripButton3 does exactly the same.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

End Class
