' Runs a budget entry form: period rows are keyed into DataGridView4 through chained key handlers,
' group, ledger and cost-centre lines sit in DataGridView1 to DataGridView3, and SimpleButton1
' writes all of them to budgetmast and budgetsub in one transaction. DataGridView2 and
' DataGridView3 are edited through floating editors laid over the entered cell and written back
' when the cell is left, and none open while DataLoad is set. Group and cost-centre lookup grids
' refill on every keystroke in their search boxes. BudgetID stays 0 until the first save allocates
' it, and LoadGroupData and the save scope rows by it together with MyCompanyID and CurAcYear.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Configuration
Imports Microsoft.VisualBasic
Imports System.Data
Imports DevExpress.XtraEditors
Partial Public Class BudgetMast
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Lays a standalone editor over the entered cell, so DataGridView2 is edited through
    ''' TextEdit4, TextEdit6, ComboBoxEdit2 or TextEdit5 for columns 0 to 3; other columns get no
    ''' editor and the header row (-1) is skipped.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' With no editor opened here, the matching CellLeave finds it hidden and leaves the cell
        ' value alone.
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ' The cell value is copied in first so that leaving without typing writes the
                    ' same value back.
                    TextEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The display rectangle is relative to the grid, so adding the grid's Left and
                    ' Top gives a position in the grid's parent, which lines up only while the
                    ' editor shares that parent; a cell drawn at 40,22 in a grid at Left 12, Top
                    ' 100 puts the editor at 52,122, sized like the current cell.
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

    ''' <summary>
    ''' Copies the editor text back into the cell being left and hides the editor, matching
    ''' CellEnter by column index. The Visible test tells whether CellEnter really opened that
    ''' editor; without it, leaving a cell entered while DataLoad was set would overwrite it with
    ''' leftover editor text. Values go back as text, whatever the column held before.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If TextEdit4.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit4.Text
                    TextEdit4.Visible = False
                End If
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit6.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit6.Text
                    TextEdit6.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If ComboBoxEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit2.Text
                    ComboBoxEdit2.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                    TextEdit5.Visible = False
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Repeats the DataGridView3_CellEnter steps on a mouse click, so clicking a cell reopens its
    ''' editor even when no CellEnter is raised, as when the clicked cell is already current. Both
    ''' handlers share TextEdit7 to TextEdit10 for columns 0 to 3.
    ''' </summary>
    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView3
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit8.Visible = True
                    TextEdit8.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit9.Visible = True
                    TextEdit9.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit10.Visible = True
                    TextEdit10.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DataGridView3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView3
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit8.Visible = True
                    TextEdit8.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit9.Visible = True
                    TextEdit9.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit10.Visible = True
                    TextEdit10.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same write-back as the DataGridView2 version, deciding only from each editor's visibility
    ''' whether to write.
    ''' </summary>
    Private Sub DataGridView3_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellLeave
        With DataGridView3
            If e.ColumnIndex = 0 Then
                If TextEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit7.Text
                    TextEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit8.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit8.Text
                    TextEdit8.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit9.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit9.Text
                    TextEdit9.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit10.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit10.Text
                    TextEdit10.Visible = False
                End If
            End If

        End With
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Disposing closes the form and releases its controls and components before
        ' MemoryManagement.FlushMemory is called; the Exit menu item runs the same two steps.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Enter or Tab in TextEdit11 moves on to the same row's todatecol when it holds a value; a
    ''' blank value instead asks whether budget entry is finished. Yes removes the current row,
    ''' clears the grid's current cell and shows GroupControl5 with SimpleButton1 focused; No keeps
    ''' the user in TextEdit11.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        Dim Result As Microsoft.VisualBasic.MsgBoxResult
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit11.Text) = "" Then
                ' A lone row is never removed: with 3 rows a Yes leaves 2 periods, but with 1 row
                ' the question is not asked and focus simply returns.
                If DataGridView4.RowCount > 1 Then
                    Result = MsgBox("Are You FINISH BUDGET DETAILS..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If Result = MsgBoxResult.Yes Then
                        DataGridView4.Rows.RemoveAt(DataGridView4.CurrentRow.Index)
                        DataGridView4.CurrentCell = Nothing
                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                        Exit Sub
                    Else
                        TextEdit11.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit11.Focus()
                    Exit Sub
                End If
            Else
                With DataGridView4
                    .CurrentCell = .Item("todatecol", .CurrentRow.Index)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts the to date only when it is not earlier than the row's from date, so equal dates
    ''' pass. An empty or non-date to date is refused the same way, while a non-date from date
    ''' makes CDate throw.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                If Not IsDate(TextEdit12.Text) OrElse CDate(.Item("fromdatecol", .CurrentRow.Index).Value) > CDate(TextEdit12.Text) Then
                    ToolStripStatusLabel1.Text = "Please Type TO DATE..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type TO DATE..!!", "TO DATE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The rejected text is cleared and the grid's current cell is not moved, so
                    ' the user retypes the to date on the same row.
                    TextEdit12.Text = ""
                    TextEdit12.Focus()
                    Exit Sub
                Else
                    ' A valid to date advances to groupscol; CheckEdit1 and CheckEdit2 then step
                    ' on to ledgerscol and costcentrescol.
                    .CurrentCell = .Item("groupscol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                .CurrentCell = .Item("ledgerscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                .CurrentCell = .Item("costcentrescol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Ends a period row: a row is appended only when the current row is the last, then the
    ''' following row's from date becomes current. With 3 rows and row 2 current, 3 - 1 = 2 matches,
    ''' a fourth row is added and row 3 entered; with row 1 current nothing is added and the
    ''' existing row 2 is entered.
    ''' </summary>
    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                If .RowCount - 1 = .CurrentRow.Index Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("fromdatecol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Resets the form by tearing down and rebuilding every control instead of clearing fields one
    ''' by one. Disposing a child control removes it from Controls, so taking index 0 each time
    ''' empties the collection and ends the loop. InitializeComponent then recreates controls,
    ''' components and their Handles wiring. No statement here assigns BudgetID or DataLoad.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Checking switches to the first tab and puts the cursor on row 0's group name, adding a row
    ''' first when the grid is empty so index 0 exists; unchecking does nothing.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked = True Then
            XtraTabControl1.SelectedTabPageIndex = 0
            With DataGridView1
                If .RowCount = 0 Then
                    .Rows.Add()
                End If
                ' Column lookup by name ignores case, so GGroupNameCol here and ggroupnamecol
                ' elsewhere name the same column.
                .CurrentCell = .Item("GGroupNameCol", 0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows the DataGridView1 group lines of period line LineNo, fetching them from budgetsub only
    ''' the first time. Rows of every fetched line stay in the grid tagged by glinecol, and
    ''' visibility switches between them: if any row already carries LineNo those rows are shown and
    ''' the rest hidden, otherwise all rows are hidden and the fetched rows appended.
    ''' </summary>
    Private Sub LoadGroupData(ByVal LineNo As Integer, ByVal FrDate As Date, ByVal ToDate As Date)
        Dim Exist As Boolean = False
        Dim LineNumber As Integer = 0
        With DataGridView1
            If .RowCount > 0 Then
                For LineNumber = 0 To .RowCount - 1
                    If .Item("glinecol", LineNumber).Value = LineNo Then
                        Exist = True
                        Exit For
                    End If
                Next
            End If
        End With
        ' After the search loop ends without a match, LineNumber equals RowCount, and the hiding
        ' loop leaves it there too, so it indexes the first row Rows.Add appends: with 5 rows the
        ' first fetched row lands at index 5, the next at 6; with an empty grid it stays 0.
        If Exist = False Then
            With DataGridView1
                For LineNumber = 0 To .RowCount - 1
                    .Rows(LineNumber).Visible = False
                Next
            End With
            Dim MyConnectionString As String
            MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyConnection As SqlConnection
            MyConnection = New SqlConnection(MyConnectionString)
            Dim CMD As SqlCommand
            Dim DR As SqlDataReader
            Using MyConnection
                MyConnection.Open()
                CMD = New SqlCommand("SELECT * FROM budgetsub WHERE budgetid=@budgetid and budgetslno=@budgetslno and compid=@compid and year=@year", MyConnection)
                CMD.Parameters.AddWithValue("@budgetid", BudgetID)
                CMD.Parameters.AddWithValue("@budgetslno", LineNo)
                CMD.Parameters.AddWithValue("@compid", MyCompanyID)
                ' A Nothing CurAcYear is sent as an empty string, since a parameter added with
                ' Nothing carries no value and the query would fail.
                CMD.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                DR = CMD.ExecuteReader(CommandBehavior.CloseConnection)
                If DR.HasRows = True Then
                    Do While DR.Read()
                        With DataGridView1
                            .Rows.Add()
                            .Item("ggroupnamecol", LineNumber).Value = DR("groupname")
                            .Item("ggroupidcol", LineNumber).Value = DR("groupid")
                            .Item("gcostcentrecol", LineNumber).Value = DR("costcentre")
                            .Item("gcostcentreidcol", LineNumber).Value = DR("costcentreid")
                            .Item("gbudgettypecol", LineNumber).Value = DR("budgettype")
                            .Item("gamountcol", LineNumber).Value = FormatNumber(DR("amount"), 2)
                            ' Tagging each row with its line number is what lets the next call for
                            ' this line find these rows and skip the database.
                            .Item("glinecol", LineNumber).Value = LineNo
                            LineNumber += 1
                        End With
                    Loop
                End If
            End Using
        Else
            ' Cached case: only rows whose glinecol equals LineNo stay visible, so one line's
            ' groups show at a time.
            With DataGridView1
                For LineNumber = 0 To .RowCount - 1
                    If .Item("glinecol", LineNumber).Value = LineNo Then
                        .Rows(LineNumber).Visible = True
                    Else
                        .Rows(LineNumber).Visible = False
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Lists every group for the lookup grid DGVGenGrp. The UNION merges sub-groups, taken from
    ''' GrpMast rows with no GroupName and flagged IsSubGroup 'True', with named groups flagged
    ''' 'False', and drops duplicate rows. Because the grid is cleared first, the counter i always
    ''' equals the index of the row just added.
    ''' </summary>
    Private Sub FillByAllGroup()
        DGVGenGrp.Rows.Clear()
        Dim i As Integer = 0
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim CMD As SqlCommand
            Dim DR As SqlDataReader
            CMD = New SqlCommand("SELECT SubGroup AS GroupName, SubPrimary, 'True' AS IsSubGroup FROM GrpMast WHERE (GroupName IS NULL) UNION SELECT GroupName, SubPrimary, 'False' AS IsSubGroup FROM GrpMast AS GrpMast_1 WHERE (GroupName IS NOT NULL)", MyConnection)
            DR = CMD.ExecuteReader(CommandBehavior.CloseConnection)
            If DR.HasRows Then
                While DR.Read
                    With DGVGenGrp
                        .Rows.Add()
                        .Item("groupnamecol", i).Value = DR("groupname")
                        .Item("subprimarycol", i).Value = DR("subprimary")
                        .Item("issubgroupcol", i).Value = DR("issubgroup")
                    End With
                    i = i + 1
                End While
            End If
        End Using
    End Sub

    Private Sub FillByAllGroupLike(ByVal GrName As String)
        DGVGenGrp.Rows.Clear()
        Dim i As Integer = 0
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim CMD As SqlCommand
            Dim DR As SqlDataReader
            CMD = New SqlCommand("SELECT SubGroup AS GroupName, SubPrimary, 'True' AS IsSubGroup FROM GrpMast WHERE (GroupName IS NULL) AND (SubGroup LIKE @GrName + '%') UNION SELECT GroupName, SubPrimary, 'False' AS IsSubGroup FROM GrpMast AS GrpMast_1 WHERE (GroupName IS NOT NULL) AND (GroupName LIKE @GrName + '%')", MyConnection)
            CMD.Parameters.AddWithValue("@GrName", If(GrName, ""))
            DR = CMD.ExecuteReader(CommandBehavior.CloseConnection)
            If DR.HasRows Then
                While DR.Read
                    With DGVGenGrp
                        .Rows.Add()
                        .Item("groupnamecol", i).Value = DR("groupname")
                        .Item("subprimarycol", i).Value = DR("subprimary")
                        .Item("issubgroupcol", i).Value = DR("issubgroup")
                    End With
                    i = i + 1
                End While
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Refills DGVGenGrp on every change and shows it: blank or whitespace-only text lists all
    ''' groups, anything else is searched untrimmed, so a leading space becomes part of the prefix.
    ''' Database errors are shown in a message box rather than leaving the event.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVGenGrp.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                FillByAllGroup()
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
    ''' Same keystroke-driven refill for cost centres: TACostCentMast fills
    ''' EasyaccountDataSet11.CostCentMast for MyCompanyID, all rows when the text is blank,
    ''' otherwise through FillByCostCentreLike with the typed text.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        CostCentMastDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TACostCentMast.FillByCostCentre(Me.EasyaccountDataSet11.CostCentMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TACostCentMast.FillByCostCentreLike(Me.EasyaccountDataSet11.CostCentMast, TextEdit2.Text, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub CostCentMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CostCentMastDataGridView.KeyDown
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
        ElseIf XtraTabControl1.SelectedTabPageIndex = 2 Then
        End If
    End Sub

    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
        ElseIf XtraTabControl1.SelectedTabPageIndex = 2 Then
        End If
    End Sub

    Private Sub DGVGenGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGenGrp.KeyDown
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
        ElseIf XtraTabControl1.SelectedTabPageIndex = 2 Then
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                With DataGridView1
                End With
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves the whole budget in one transaction: allocate BudgetID if needed, delete its previous
    ''' rows, then insert one budgetmast row per DataGridView4 period and one budgetsub row per line
    ''' of DataGridView1, DataGridView2 and DataGridView3. Commit is the last step inside the Using
    ''' block, so if any conversion or insert throws, the connection is disposed with the
    ''' transaction open and SQL Server rolls it back, undoing the deletes too.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        Using con As New SqlClient.SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            con.Open()
            ' The command is built with the transaction and reused for every statement below,
            ' which keeps them all inside it. ISNULL makes the first budget 1 on an empty table;
            ' with a highest budgetid of 7 the new one is 8.
            Dim cmd As New SqlCommand("SELECT ISNULL(MAX(budgetid), 0) + 1 FROM budgetmast", con, con.BeginTransaction())
            ' A non-zero BudgetID is kept, so saving again replaces the same budget's rows; an
            ' allocated value stays set even if the save later fails.
            If BudgetID = 0 Then BudgetID = cmd.ExecuteScalar()
            ' Save rebinds the shared command with parameters named by array position, so the
            ' first value is @p0, the second @p1 and so on, and the array must follow the
            ' placeholders' order in the SQL.
            Dim Save = Sub(Sql As String, Values As Object())
                           cmd.CommandText = Sql
                           cmd.Parameters.Clear()
                           For i As Integer = 0 To Values.Length - 1
                               cmd.Parameters.AddWithValue("@p" & i, Values(i))
                           Next
                           cmd.ExecuteNonQuery()
                       End Sub
            ' Deleting first makes the inserts a full replacement: rows removed from the grids
            ' since the last save disappear and re-saved rows are not duplicated.
            Save("DELETE FROM budgetmast WHERE budgetid=@p0; DELETE FROM budgetsub WHERE budgetid=@p0", {BudgetID})
            For Each Row As DataGridViewRow In DataGridView4.Rows
                ' Each period repeats the budget id and name; CDate and CBool throw on text they
                ' cannot convert, aborting the whole save before Commit.
                Save("INSERT INTO budgetmast (budgetid, budgetname, compid, year, fromdate, todate, groups, ledgers, costcentres) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                     {BudgetID, Trim(ComboBoxEdit1.Text), MyCompanyID, CurAcYear, CDate(Row.Cells("FromDateCol").Value), CDate(Row.Cells("ToDateCol").Value), CBool(Row.Cells("GroupsCol").Value), CBool(Row.Cells("LedgersCol").Value), CBool(Row.Cells("CostCentresCol").Value)})
            Next
            Dim SubSql As String = "INSERT INTO budgetsub (budgetid, compid, year, type, slno, groupname, groupid, ledgername, ledgerid, costcentre, costcentreid, budgettype, amount, income, expense) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14)"
            For Each R As DataGridViewRow In DataGridView1.Rows
                ' Group lines get type Groups and slno equal to the row's 1-based position, with
                ' ledger, income and expense fields blank or zero. Appending an empty string turns
                ' an empty cell into "", from which Val reads 0, while Val of 250.75 gives 250.75.
                Save(SubSql, {BudgetID, MyCompanyID, CurAcYear, "Groups", R.Index + 1, R.Cells("GGroupNameCol").Value & "", Val(R.Cells("GGroupIDCol").Value & ""), "", 0, R.Cells("GCostCentreCol").Value & "", Val(R.Cells("GCostCentreIDCol").Value & ""), R.Cells("GBudgetTypeCol").Value & "", Val(R.Cells("GAmountCol").Value & ""), 0, 0})
            Next
            For Each R As DataGridViewRow In DataGridView2.Rows
                Save(SubSql, {BudgetID, MyCompanyID, CurAcYear, "Ledgers", R.Index + 1, "", 0, R.Cells("LLedgerNameCol").Value & "", Val(R.Cells("LLedgerIDCol").Value & ""), R.Cells("LCostCentreCol").Value & "", Val(R.Cells("LCostCentreIDCol").Value & ""), R.Cells("LBudgetTypeCol").Value & "", Val(R.Cells("LAmountCol").Value & ""), 0, 0})
            Next
            For Each R As DataGridViewRow In DataGridView3.Rows
                ' Cost-centre lines carry no budget type; their closing balance goes into amount
                ' and income and expense into their own columns.
                Save(SubSql, {BudgetID, MyCompanyID, CurAcYear, "CostCentres", R.Index + 1, "", 0, "", 0, R.Cells("CCostCentreCol").Value & "", Val(R.Cells("CCostCentreIDCol").Value & ""), "", Val(R.Cells("CClosingBalanceCol").Value & ""), Val(R.Cells("CIncomeCol").Value & ""), Val(R.Cells("CExpenseCol").Value & "")})
            Next
            cmd.Transaction.Commit()
        End Using
        ' The confirmation and hiding GroupControl5, which TextEdit11_KeyDown showed, come after
        ' the connection closes and so are skipped when the save throws.
        MsgBox("Saved Successfully..!!")
        GroupControl5.Visible = False
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

    End Sub
End Class
