' Maintains salary slabs (from salary, to salary, fixed tax amount, TDS %) for one payee category
' under a tax-deduction entry, and deletes them. Pressing Enter or Tab in the payee grid sets
' TDSPayeeID and the category text, then LoadData fills the slab grid from tdssalarylist using
' those values and TaxDedID. Slab cells are edited through floating editors: CellClick and
' CellEnter lay an editor over the cell, the editors' KeyDown handlers validate and move on or add
' a row, and CellLeave writes the text back. The DataLoad flag, raised while LoadData fills the
' grid, keeps the cell handlers from opening editors during that fill.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class TDSSalary
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks the delete right and asks for confirmation, then removes the payee's salary link and
    ''' all its slabs inside one transaction. Either both deletes are committed or, on any error,
    ''' the pending work is rolled back.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error, including a failed connection open or SQL error, jumps to err1. There
        ' the transaction is rolled back only if it was already begun, because myTrans stays
        ' Nothing until BeginTransaction runs.
        On Error GoTo err1

        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim Action As MsgBoxResult
        Action = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Action = MsgBoxResult.No Then
            Exit Sub
        End If

        'do necessary updation in the database
        Dim myConnectionString As String
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Dim myConnection As New SqlConnection(myConnectionString)
        myConnection.Open()

        Dim myCommand As New SqlCommand
        myCommand.Connection = myConnection

        Dim myTrans As SqlTransaction
        myTrans = myConnection.BeginTransaction

        myCommand.Transaction = myTrans

        ' Matches only tdspayeelist rows flagged salary='True' for this entry and payee. Rows for
        ' the same ids without that flag are left in place.
        myCommand.CommandText = "DELETE tdspayeelist WHERE tdsid=@tdsid and payeeid=@payeeid and salary='True'"
        myCommand.Parameters.AddWithValue("@tdsid", TaxDedID)
        myCommand.Parameters.AddWithValue("@payeeid", TDSPayeeID)
        myCommand.ExecuteNonQuery()

        ' The command text is replaced, but the parameter collection is kept. @tdsid and @payeeid
        ' added for the first statement are reused here, and only @payeecat is new, so those two
        ' AddWithValue calls must stay ahead of this statement.
        myCommand.CommandText = "DELETE FROM tdssalarylist WHERE tdsid=@tdsid and payeeid=@payeeid and payeecat=@payeecat"
        myCommand.Parameters.AddWithValue("@payeecat", Trim(TextEdit4.Text))
        myCommand.ExecuteNonQuery()

        ' Commit comes only after both deletes succeed. If the second delete throws, err1 rolls
        ' back the first one as well.
        myTrans.Commit()
        MsgBox("Deleted Successfully..!!", MsgBoxStyle.OkOnly)
        ' Clearing myTrans after the commit means an error in the later cleanup steps reaches err1
        ' with myTrans = Nothing. Rollback is therefore not attempted on a committed transaction.
        myTrans = Nothing
        myCommand = Nothing
        myConnection.Close()
        myConnection.Dispose()
        ' Runs ToolStripButton1's Click handler once the rows are gone and the connection is
        ' closed.
        Me.ToolStripButton1.PerformClick()

        Exit Sub
err1:
        'if any error occurs RollBack the transaction
        If Not myTrans Is Nothing Then
            myTrans.Rollback()
        End If
        ' The error is only reported, not rethrown, so the form stays open after a failed delete.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Routes the menu command through the toolbar delete, so the rights check and the confirmation
    ''' also apply here.
    ''' </summary>
    Private Sub DeleteTDSPayeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTDSPayeeToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub


    Private Sub TDSSalary_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Each table adapter's connection string is overwritten from the MyConnectionString app
    ''' setting before any Fill. All three adapters then read the same database that the delete and
    ''' LoadData use.
    ''' </summary>
    Private Sub TDSSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("TDS Salary Payee Master")

        Me.TATDSCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATDSPayeeListQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATDSSalaryList.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Me.TATDSSalaryList.Fill(Me.EasyaccountDataSet.TDSSalaryList)
        Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
        Me.TATDSPayeeListQuery.FillByAllPayee(Me.EasyaccountDataSet.TDSPayeeListQuery)

    End Sub

    ''' <summary>
    ''' For a data row (RowIndex &gt;= 0 skips the header), copies the value of columns 0 to 3 into
    ''' TextEdit5, 6, 10 or 11. The editor is then laid over the cell. The display rectangle is
    ''' relative to the grid, so the grid's Left and Top are added: a cell at X=40 in a grid whose
    ''' Left is 12 puts the editor at X=52. Other columns get no editor.
    ''' </summary>
    Private Sub TDSSalaryListDataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TDSSalaryListDataGridView.CellClick
        If DataLoad = True Then Exit Sub
        With TDSSalaryListDataGridView
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit10.Visible = True
                    TextEdit10.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same placement as CellClick. It also fires when the KeyDown handlers set CurrentCell, which
    ''' is how keyboard navigation opens the next editor. It is skipped while DataLoad is True so
    ''' LoadData's row adds do not pop editors.
    ''' </summary>
    Private Sub TDSSalaryListDataGridView_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TDSSalaryListDataGridView.CellEnter
        If DataLoad = True Then Exit Sub
        With TDSSalaryListDataGridView
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit10.Visible = True
                    TextEdit10.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the floating editor's text back into the cell being left and hides the editor. If
    ''' that editor is already hidden, the method exits without writing, so a cell entered during
    ''' loading is not overwritten with stale editor text.
    ''' </summary>
    Private Sub TDSSalaryListDataGridView_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TDSSalaryListDataGridView.CellLeave
        With TDSSalaryListDataGridView
            If e.ColumnIndex = 0 Then
                If TextEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                TextEdit5.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit6.Text
                TextEdit6.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit10.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit10.Text
                TextEdit10.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit11.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                TextEdit11.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' A blank category cancels validation and keeps focus. The trimmed category text is part of
    ''' the key used by LoadData and the delete.
    ''' </summary>
    Private Sub TextEdit4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit4.Validating
        If Trim(TextEdit4.Text) = "" Then
            e.Cancel = True
            TextEdit4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the fixed-amount editor (column 2) moves on to the TDS % cell of the same
    ''' row. Blank text is taken as 0 and shown as 0.00. A negative value raises the status text,
    ''' the timer, the error-provider hint and a message box, and focus stays in the editor.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit10.Text) = "" Then
                TextEdit10.Text = 0
                TextEdit10.Text = FormatNumber(TextEdit10.Text, 2)
                ' Changing CurrentCell fires CellLeave for column 2, which stores TextEdit10's
                ' text, and CellEnter for column 3, which opens TextEdit11.
                TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(3, TDSSalaryListDataGridView.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            ElseIf CDec(TextEdit10.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type FIXED TAX AMOUNT (If any)..!!"
                Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(TextEdit10, "Please Type FIXED TAX AMOUNT (If any)..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type FIXED TAX AMOUNT (If any)..!!", "FIXED TAX AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit10.Focus()
            Else
                If Trim(TextEdit10.Text) = "" Then
                    TextEdit10.Text = 0
                End If
                ' FormatNumber with two decimals turns input such as 1500 into a two-decimal
                ' string before it is written back to the grid.
                TextEdit10.Text = FormatNumber(TextEdit10.Text, 2)
                TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(3, TDSSalaryListDataGridView.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part, so "-5" cancels the focus change, while text with
    ''' no leading number evaluates to 0 and is accepted.
    ''' </summary>
    Private Sub TextEdit10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit10.Validating
        If Val(TextEdit10.Text) < 0 Then
            e.Cancel = True
            TextEdit10.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the TDS % editor (column 3). Blank text becomes 0 and focus stays, so a
    ''' second key press is needed. On that press, 0 is accepted on the first row only: for any row
    ''' index above 0, a value of 0 is rejected by the next check.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit11.Text) = "" Then
                TextEdit11.Text = 0
                TextEdit11.Focus()
            ElseIf CDec(TextEdit11.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type TDS %..!!"
                Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(TextEdit11, "Please Type TDS %..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type TDS %..!!", "TDS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit11.Focus()
            ElseIf TDSSalaryListDataGridView.CurrentRow.Index > 0 AndAlso CDec(TextEdit11.Text) = 0 Then
                ToolStripStatusLabel1.Text = "Please Type TDS %..!!"
                Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(TextEdit11, "Please Type TDS %..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type TDS %..!!", "TDS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit11.Focus()
            Else
                If TDSSalaryListDataGridView.CurrentRow.Index = 0 AndAlso Trim(TextEdit11.Text) = "" Then
                    TextEdit11.Text = 0
                End If
                TextEdit11.Text = FormatNumber(TextEdit11.Text, 2)
                With TDSSalaryListDataGridView
                    ' If a row exists below, the handler moves to its from-salary cell. On the
                    ' last row it adds a row and pre-fills that row's from-salary as the previous
                    ' to-salary plus 1. For example, a to-salary of 250000 starts the next slab at
                    ' 250001, shown with two decimals.
                    If .RowCount - 1 > .CurrentRow.Index Then
                        TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(0, TDSSalaryListDataGridView.CurrentRow.Index + 1)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Me.DxErrorProvider1.ClearErrors()
                    Else
                        TDSSalaryListDataGridView.Rows.Add()
                        TDSSalaryListDataGridView.Item(0, .CurrentRow.Index + 1).Value = FormatNumber(TDSSalaryListDataGridView.Item(1, .CurrentRow.Index).Value + 1, 2)
                        TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(0, TDSSalaryListDataGridView.CurrentRow.Index + 1)
                        MsgBox(TDSSalaryListDataGridView.CurrentCell.Value)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Me.DxErrorProvider1.ClearErrors()
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the saved slabs for the current entry, payee and trimmed category in slno order and
    ''' puts each into a grid row, formatted with two decimals. The query binds the class-level
    ''' TaxDedID and TDSPayeeID, not the TDSID and PAYID arguments. The grid is cleared only when
    ''' rows are found, so a payee with no saved slabs keeps whatever rows the grid already had. The
    ''' function returns Nothing.
    ''' </summary>
    Private Function LoadData(ByVal TDSID As Integer, ByVal PAYID As Integer) As Object
        Try
            ' Row counter, advanced once per record read. Because the grid is cleared before the
            ' loop, it matches the index of the row just added.
            Dim I As Byte = 0
            Dim myConnection As SqlConnection
            Dim myCommand As SqlCommand
            Dim myReader As SqlDataReader

            Dim myConnectionString As String
            myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            myConnection = New SqlConnection(myConnectionString)
            myConnection.Open()
            myCommand = New SqlCommand("SELECT * FROM tdssalarylist WHERE tdsid=@tdsid and payeeid=@payeeid and payeecat=@payeecat order by slno", myConnection)
            myCommand.Parameters.AddWithValue("@tdsid", TaxDedID)
            myCommand.Parameters.AddWithValue("@payeeid", TDSPayeeID)
            myCommand.Parameters.AddWithValue("@payeecat", Trim(TextEdit4.Text))
            myReader = myCommand.ExecuteReader

            If myReader.HasRows = True Then
                ' Raised before the grid is cleared and rows are added, so CellEnter and CellClick
                ' ignore the cell changes this causes. It is lowered after the loop.
                DataLoad = True
                TDSSalaryListDataGridView.Rows.Clear()
                Do While myReader.Read
                    With TDSSalaryListDataGridView
                        .Rows.Add()
                        .Item(0, I).Value = FormatNumber(myReader.Item("fromsalary"), 2)
                        .Item(1, I).Value = FormatNumber(myReader.Item("tosalary"), 2)
                        .Item(2, I).Value = FormatNumber(myReader.Item("fixamount"), 2)
                        .Item(3, I).Value = FormatNumber(myReader.Item("tds"), 2)
                        I = I + 1
                    End With
                Loop
                DataLoad = False
            End If
            myCommand = Nothing
            myConnection.Close()
            myConnection.Dispose()
            myReader.Close()

            ' GroupControl1 is shown only when the query ran without an exception; the Catch path
            ' leaves it as it was.
            GroupControl1.Visible = True

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("CONTRA Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter or Tab on a payee copies its category, id and the three formatted rates (surcharge,
    ''' education cess, SHE cess) into the form. The handler also makes sure the slab grid has at
    ''' least one row, selects cell (0,0), hides the payee list and then loads saved slabs.
    ''' TextEdit4 and TDSPayeeID are set before LoadData because its query keys on them.
    ''' </summary>
    Private Sub TDSPayeeListQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDSPayeeListQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With TDSPayeeListQueryDataGridView
                TextEdit4.Text = .Item("payeecatcol", .CurrentRow.Index).Value
                TDSPayeeID = .Item("payeeidcol", .CurrentRow.Index).Value
                TextEdit7.Text = Format(.Item("surchargecol", .CurrentRow.Index).Value, CSGenDecNos)
                TextEdit8.Text = Format(.Item("educesscol", .CurrentRow.Index).Value, CSGenDecNos)
                TextEdit9.Text = Format(.Item("shecesscol", .CurrentRow.Index).Value, CSGenDecNos)
                If TDSSalaryListDataGridView.RowCount = 0 Then
                    TDSSalaryListDataGridView.Rows.Add()
                End If
                ' DataLoad is False at this point, so selecting the first cell goes through
                ' CellEnter and opens TextEdit5 over it.
                TDSSalaryListDataGridView.CurrentCell = TDSSalaryListDataGridView.Item(0, 0)
                TDSPayeeListQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End With
            LoadData(TaxDedID, TDSPayeeID)
        End If
    End Sub

    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so the form does not run its default Tab
    ''' focus move. Tab is left to the editors' KeyDown handlers, which treat it like Return. Escape
    ''' asks for confirmation and, on Yes, disposes the form and calls FlushMemory; the base method
    ''' is still called with the original Escape key.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Tab) Then
            keyData = Keys.None
        ElseIf keyData = (Keys.Escape) Then
            Dim Action As MsgBoxResult
            Action = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Action = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub TDSSalaryListDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TDSSalaryListDataGridView.CellContentClick

    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged

    End Sub

    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged

    End Sub
End Class
