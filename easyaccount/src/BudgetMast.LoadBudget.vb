' Loads a saved budget into the form when the budget name is confirmed, and provides in-place
' editing for four grids. The key handler reads the period rows from budgetmast into
' DataGridView4. It then uses the resulting BudgetID to fill the ledger, group and cost-centre
' detail grids from budgetsub, running each query in turn on one connection. While the grids fill,
' the DataLoad flag is True, so the cell handlers stay idle; those handlers float an editor
' control over the clicked or entered cell. CellLeave writes the editor's value back into the cell
' and hides it, so Click/Enter and Leave act as a pair around each edit.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class BudgetMast
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reacts only to Enter or Tab; any other key passes through untouched. A blank or all-space
    ''' name is rejected before any database work. Otherwise every period and detail line stored
    ''' under that name, company and accounting year is read back into the grids.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Trim makes a name of only spaces count as blank, so focus stays on the combo box and
            ' no query runs.
            If Trim(ComboBoxEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select/Type BUDGET NAME..!!"
                Timer1.Enabled = True
                ' The status label and the message box show the same text, and Timer1 is enabled
                ' alongside them.
                XtraMessageBox.Show("Please Select/Type BUDGET NAME..!!", "BUDGET NAME..?!", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                ComboBoxEdit1.Focus()
                Exit Sub
            End If
            Dim str As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlClient.SqlConnection(str)
                con.Open()
                ' Rows are ordered by FromDate, so DataGridView4 lists periods chronologically.
                ' Filtering by company and year as well as name keeps budgets with the same name
                ' in other companies or years out of the result.
                Dim cmnd As SqlCommand = New SqlCommand("SELECT * FROM budgetmast WHERE budgetname=@budgetname and compid=@compid and year=@year ORDER BY FromDate", con)
                cmnd.Parameters.AddWithValue("@budgetname", ComboBoxEdit1.Text)
                cmnd.Parameters.AddWithValue("@compid", MyCompanyID)
                ' If(CurAcYear, "") passes an empty string when CurAcYear is Nothing, so
                ' AddWithValue always receives a String value rather than Nothing.
                cmnd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Dim dr As SqlDataReader
                ' The Using block closes the connection at End Using. Each reader is closed
                ' before the next query runs on con.
                dr = cmnd.ExecuteReader()

                ' HasRows chooses between loading a stored budget into all four grids and
                ' preparing DataGridView4 for a new one.
                If dr.HasRows Then
                    Dim j As Integer = 0
                    With DataGridView4
                        .Rows.Clear()
                        ' DataLoad is set before any Rows.Add. Any CellEnter raised while rows are
                        ' appended therefore exits early instead of placing an editor over a
                        ' half-filled row.
                        DataLoad = True
                        While dr.Read()
                            .Rows.Add()
                            ' BudgetID is overwritten on every row read, so after the loop it
                            ' holds the id of the last row, the one with the latest FromDate. For
                            ' example, periods with ids 7 and 9 in date order leave BudgetID at 9,
                            ' and all three detail queries below use that single id.
                            BudgetID = dr.Item("budgetid")
                            ' Dates are stored as formatted text using CSDateFormat, so these
                            ' cells hold strings, not Date values.
                            .Item("fromdatecol", j).Value = Format(dr.Item("fromdate"), CSDateFormat)
                            .Item("todatecol", j).Value = Format(dr.Item("todate"), CSDateFormat)
                            .Item("groupscol", j).Value = dr.Item("groups")
                            .Item("ledgerscol", j).Value = dr.Item("ledgers")
                            .Item("costcentrescol", j).Value = dr.Item("costcentres")
                            ' j is the index of the row just added by Rows.Add. It is reset to 0
                            ' before each detail grid because each of those grids was cleared and
                            ' starts at row 0.
                            j += 1
                        End While
                        dr.Close()
                        j = 0
                        DataGridView2.Rows.Clear()
                        ' Each detail grid comes from the same budgetsub table, split by type:
                        ' 'Ledgers' fills DataGridView2, 'Groups' fills DataGridView1 and
                        ' 'CostCentres' fills DataGridView3. Each query is ordered by slno, so
                        ' lines appear in their stored serial order.
                        Dim cmnd2 As SqlCommand = New SqlCommand("SELECT * FROM budgetsub WHERE compid=@compid and year=@year and budgetid=@budgetid and type='Ledgers' ORDER BY slno", con)
                        cmnd2.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmnd2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        cmnd2.Parameters.AddWithValue("@budgetid", BudgetID)
                        Dim dr2 As SqlDataReader
                        dr2 = cmnd2.ExecuteReader()
                        ' With no ledger lines, the loop is skipped and DataGridView2 stays empty
                        ' after the Clear above.
                        If dr2.HasRows Then
                            While dr2.Read()
                                With DataGridView2
                                    .Rows.Add()
                                    .Item("LLedgerNameCol", j).Value = dr2.Item("ledgername")
                                    .Item("LLedgerIDCol", j).Value = dr2.Item("ledgerid")
                                    .Item("Lcostcentrecol", j).Value = dr2.Item("costcentre")
                                    .Item("LCostCentreIDCol", j).Value = dr2.Item("costcentreid")
                                    .Item("LBudgetTypeCol", j).Value = dr2.Item("budgettype")
                                    ' FormatNumber with 2 turns the amount into display text with
                                    ' two decimals and digit grouping under the current culture.
                                    ' For example, 1234.5 becomes "1,234.50" under a typical
                                    ' English culture.
                                    .Item("LAmountcol", j).Value = FormatNumber(dr2.Item("amount"), 2)
                                End With
                                j += 1
                            End While
                        End If
                        dr2.Close()
                        j = 0
                        DataGridView1.Rows.Clear()
                        ' Same query shape as the ledger query, with type 'Groups'. Its reader can
                        ' open only because dr2 was closed just before.
                        Dim cmnd3 As SqlCommand = New SqlCommand("SELECT * FROM budgetsub WHERE compid=@compid and year=@year and budgetid=@budgetid and type='Groups' ORDER BY slno", con)
                        cmnd3.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmnd3.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        cmnd3.Parameters.AddWithValue("@budgetid", BudgetID)
                        Dim dr3 As SqlDataReader
                        dr3 = cmnd3.ExecuteReader()
                        If dr3.HasRows Then
                            While dr3.Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("GGroupNameCol", j).Value = dr3.Item("groupname")
                                    .Item("GGroupIDCol", j).Value = dr3.Item("groupid")
                                    .Item("Gcostcentrecol", j).Value = dr3.Item("costcentre")
                                    .Item("GCostCentreIDCol", j).Value = dr3.Item("costcentreid")
                                    .Item("GBudgetTypeCol", j).Value = dr3.Item("budgettype")
                                    ' Group amounts use the same two-decimal text formatting as
                                    ' ledger amounts.
                                    .Item("GAmountcol", j).Value = FormatNumber(dr3.Item("amount"), 2)
                                End With
                                j += 1
                            End While
                        End If
                        dr3.Close()
                        j = 0
                        DataGridView3.Rows.Clear()
                        Dim cmnd4 As SqlCommand = New SqlCommand("SELECT * FROM budgetsub WHERE compid=@compid and year=@year and budgetid=@budgetid and type='CostCentres' ORDER BY slno", con)
                        cmnd4.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmnd4.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        cmnd4.Parameters.AddWithValue("@budgetid", BudgetID)
                        Dim dr4 As SqlDataReader
                        ' CommandBehavior.CloseConnection ties the connection's closing to this
                        ' last reader. No query follows it, and the Using block still disposes con
                        ' at End Using.
                        dr4 = cmnd4.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr4.HasRows Then
                            While dr4.Read()
                                With DataGridView3
                                    .Rows.Add()
                                    .Item("Ccostcentrecol", j).Value = dr4.Item("costcentre")
                                    .Item("CCostCentreIDCol", j).Value = dr4.Item("costcentreid")
                                    ' Cost-centre lines carry separate income and expense values.
                                    ' Their amount column is shown under the closing-balance
                                    ' heading, and all three are formatted to two decimals.
                                    .Item("CIncomecol", j).Value = FormatNumber(dr4.Item("income"), 2)
                                    .Item("CExpenseCol", j).Value = FormatNumber(dr4.Item("expense"), 2)
                                    .Item("Cclosingbalancecol", j).Value = FormatNumber(dr4.Item("amount"), 2)
                                End With
                                j += 1
                            End While
                        End If
                        ' DataLoad is reset to False after loading, so the overlay handlers
                        ' respond again.
                        DataLoad = False
                    End With
                Else
                    ' No budget matched. Any rows DataGridView4 already holds are kept, and a
                    ' single blank row is added only if it is empty, so the row-0 cell selected
                    ' below always exists.
                    With DataGridView4
                        If .RowCount = 0 Then
                            .Rows.Add()
                        End If
                    End With
                    ' BudgetID is reset to 0 so the id of a previously loaded budget does not stay
                    ' in effect for the new name.
                    BudgetID = 0
                End If
                ' Selecting the first From Date cell normally raises CellEnter. DataLoad is False
                ' by now, so that handler places TextEdit11 over the cell and focuses it, and
                ' entry continues there.
                DataGridView4.CurrentCell = DataGridView4.Item("fromdatecol", 0)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced with the value TCase returns for that character and the
    ''' combo box's current text, which shapes the budget name as it is typed.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    ''' <summary>
    ''' Opens an editor over a DataGridView4 cell by column index. Columns 0 and 1 get text editors
    ''' and columns 2 to 4 get check editors, each seeded from the cell's value. Clicks on other
    ''' columns, or on the header row (RowIndex -1), do nothing.
    ''' </summary>
    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        ' Stays idle while a load is filling the grids, so no editor appears over rows still being
        ' written.
        If DataLoad = True Then Exit Sub
        With DataGridView4
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to place the editor in the grid's container. For example, a cell
                    ' at X=120, Y=22 in a grid at Left=10, Top=50 puts the editor at 130, 72,
                    ' sized to the current cell.
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit12.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit12.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit12.Visible = True
                    TextEdit12.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    ' Assigning the cell value to Checked requires a value that converts to
                    ' Boolean. A check editor shows the cell's stored flag rather than a default.
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit2.Visible = True
                    CheckEdit2.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit3.Visible = True
                    CheckEdit3.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so that keyboard moves into a cell, such as Tab, arrows or the
    ''' CurrentCell assignment after loading, open the same editor. A mouse click can raise both
    ''' events; the second call just re-seeds and repositions the same editor.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView4
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ' The editor is re-seeded from the cell each time, so a stale value left from
                    ' another row is never shown.
                    TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit11.Visible = True
                    TextEdit11.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit12.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit12.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit12.Visible = True
                    TextEdit12.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    CheckEdit2.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit2.Visible = True
                    CheckEdit2.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit3.Visible = True
                    CheckEdit3.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Closes the editor for the column being left. The editor's text or checked state is written
    ''' into the cell and the editor is hidden, so the next Click or Enter can place it over another
    ''' cell. It runs even while DataLoad is True.
    ''' </summary>
    Private Sub DataGridView4_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellLeave
        With DataGridView4
            If e.ColumnIndex = 0 Then
                ' Only a visible editor writes back. Leaving a column whose editor was never
                ' opened, for example during loading, keeps the cell unchanged instead of
                ' overwriting it with leftover editor content.
                If TextEdit11.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                    TextEdit11.Visible = False
                End If
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit12.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit12.Text
                    TextEdit12.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If CheckEdit1.Visible = True Then
                    ' Check columns receive a Boolean from Checked, which matches the Boolean
                    ' conversion used when the editor was seeded.
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                    CheckEdit1.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If CheckEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit2.Checked
                    CheckEdit2.Visible = False
                End If
            End If
            If e.ColumnIndex = 4 Then
                If CheckEdit3.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit3.Checked
                    CheckEdit3.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same overlay pattern for DataGridView1, the group lines grid. Columns 0, 1 and 3 use
    ''' TextEdit1, TextEdit2 and TextEdit3, and column 2 uses the drop-down ComboBoxEdit3. Each
    ''' editor is seeded with the cell's value and sized to the current cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    ' ComboBoxEdit3 receives the cell value as text, so a value not in its item
                    ' list is still shown as typed.
                    ComboBoxEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit3.Visible = True
                    ComboBoxEdit3.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of DataGridView1_CellClick with identical column-to-editor mapping,
    ''' guarded by DataLoad in the same way.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    ComboBoxEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit3.Visible = True
                    ComboBoxEdit3.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes back whichever DataGridView1 editor is visible for the column being left and hides
    ''' it. The combo box's Text is what is stored in column 2.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 0 Then
                If TextEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If ComboBoxEdit3.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit3.Text
                    ComboBoxEdit3.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit3.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                    TextEdit3.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Overlay pattern for DataGridView2, the ledger lines grid. Column 0 uses TextEdit4, column 1
    ''' TextEdit6, column 2 the drop-down ComboBoxEdit2 and column 3 TextEdit5, so editor numbers do
    ''' not follow column order.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' Skipped during loading for the same reason as the other grids, since DataGridView2 is
        ' filled while DataLoad is True.
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit4.Visible = True
                    TextEdit4.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    ' As with ComboBoxEdit3, the cell value is shown as text in ComboBoxEdit2
                    ' whether or not it matches one of its items.
                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
            End If
        End With
    End Sub
End Class
