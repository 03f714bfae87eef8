' Runs the entry form for a job-work inward delivery challan, recording finished items received
' back from a contractor. LoadSettings resets the form's state fields, points the table adapters
' at the configured database and proposes the next challan number from subindcmain. The contractor
' is picked by typing into TextEdit2: a grid below it is refilled from PartyMastQuery on each
' keystroke. Enter or Tab then copies that party's address and IDs into the form. Item cells in
' DataGridView1 are edited through separate editor controls that are laid over the clicked cell,
' and ToolStripButton1 rebuilds the whole form to start a fresh entry.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SubInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into the blank new-entry state; it runs on Load and again after
    ''' ToolStripButton1 rebuilds the controls, so every field that tracks the current challan must
    ''' be reset here.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Job Work Finished Items Inward DC")
        SubInDCNumber = 0
        LedgerID = 0
        ContractorID = 0
        ItemMasterGridIDX = 0
        UsePurItemDesc = IsPurDescFound()
        UseSalesDescFrPurchase = IsSalesDescFromPurchase()
        SubInDCID = 0
        LoadingExData = False
        IsBilled = False
        ' The three table adapters get the connection string from app settings here, before any
        ' Fill call in the contractor lookup can run against them.
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TASubOrderFinishItem.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' Label3 gets its own NextDCNo query, so it shows the number read at that moment rather
        ' than reusing SubInDCNumber.
        SubInDCNumber = NextDCNo()
        Label3.Text = NextDCNo()
        ' Both date editors are limited to the range from CSFromDate to CSToDate and open on
        ' CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit1.Focus()

    End Sub
    ''' <summary>
    ''' Toggles the status label on every tick so it blinks; TextEdit2_KeyDown turns the timer on
    ''' when no contractor matches and off once one is picked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Reads the salesdescfrpurchase flag of compmast for the current company. If there is no row,
    ''' no Return runs, so the function ends with the Boolean default, False.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim str As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using salesDescFromPurConnection As New SqlConnection(str)
            salesDescFromPurConnection.Open()
            Dim SalesDes As SqlDataReader
            Dim ComDesCommand As New SqlCommand("SELECT salesdescfrpurchase FROM compmast WHERE compid=@compid", salesDescFromPurConnection)
            ComDesCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' CloseConnection ties the connection to the reader; the Using block also closes it
            ' when the Return leaves it.
            SalesDes = ComDesCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With SalesDes
                If .HasRows = True Then
                    .Read()
                    Return CBool(SalesDes.Item("salesdescfrpurchase"))
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Same pattern as IsSalesDescFromPurchase, but for the puritemdescription flag; it gives False
    ''' when the company has no compmast row.
    ''' </summary>
    Private Function IsPurDescFound() As Boolean
        Dim str As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SearchDescConnection As New SqlConnection(str)
            SearchDescConnection.Open()
            Dim ComDes As SqlDataReader
            Dim ComDesCommand As New SqlCommand("SELECT puritemdescription FROM compmast WHERE compid=@compid", SearchDescConnection)
            ComDesCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ComDes = ComDesCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With ComDes
                If .HasRows = True Then
                    .Read()
                    Return CBool(ComDes.Item("puritemdescription"))
                End If
            End With
        End Using

    End Function

    Private Sub SubInDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub SubInDC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Starts a new entry by throwing away every control and building the form again from the
    ''' designer code, rather than clearing each field by hand.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Disposes the designer's non-visual components container; InitializeComponent below
        ' creates a new one.
        Me.components.Dispose()
        ' Disposing a control removes it from Controls, so index 0 always points at the next one
        ' left and the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        ' InitializeComponent re-creates the controls and rewires their Handles events;
        ' LoadSettings must follow because the new adapters have no connection string yet.
        Me.InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    ''' <summary>
    ''' Proposes the next challan reference number for the current company and CurAcYear: it takes
    ''' the highest existing dcrefno and adds 1. For example, if the last number is 41 it returns
    ''' 42; with no challans that year it returns 1.
    ''' </summary>
    Private Function NextDCNo() As Integer

        Dim str As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using NextDCNoConnection As New SqlConnection(str)
            NextDCNoConnection.Open()
            Dim LastDCMaxNo As SqlDataReader
            Dim strgetno As String = "SELECT TOP 1 dcrefno FROM subindcmain WHERE CompID =@compid and year=@year order by dcrefno DESC"
            Dim str1 As New SqlCommand(strgetno, NextDCNoConnection)
            str1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            str1.Parameters.AddWithValue("@year", CurAcYear)
            LastDCMaxNo = str1.ExecuteReader()
            With LastDCMaxNo
                If .HasRows = True Then
                    .Read()
                    Return CInt(LastDCMaxNo.Item("dcrefno") + 1)
                Else
                    Return 1
                End If

            End With
        End Using
    End Function

    ''' <summary>
    ''' When the whole date text is selected, the selection is dropped before the key is handled.
    ''' Enter or Tab moves on to the contractor name.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown

        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opening the contractor field shows the lookup grid. With a blank name it is filled with
    ''' every party of type Contractor for the company and year; otherwise only names like the typed
    ''' text are loaded.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True

        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message())
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message())
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid if it has rows. Enter or Tab accepts the grid's
    ''' current row, or rejects the entry when the grid is empty.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Any runtime error jumps to LINE1.
        On Error GoTo LINE1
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
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit7.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' Clearing the text fires TextChanged, which loads the full contractor list back
                ' into the grid; the blinking status label and the message box then ask the user
                ' to choose a name.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CONTRACTOR NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CONTRACTOR NAME..!!", MsgBoxStyle.Information, "CONTRACTOR NAME..!!")
                TextEdit2.Focus()
            End If

        End If
        Exit Sub
LINE1:
        ' Error 13 is the VB type-mismatch error, raised here when a grid cell's value cannot be
        ' converted for the text box or ID field. Execution resumes at the next statement, so that
        ' field keeps its old value; any other error is shown to the user.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Every typed character is replaced by whatever TCase returns for it, given the text
        ' already in the field.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Keeps the lookup grid in step with the typed text, using the same two queries as
    ''' TextEdit2_GotFocus.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged

        If Trim(TextEdit2.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message())
            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Contractor", CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' When the lookup grid is empty, focus cannot leave the contractor field, so the form can't
    ''' move on with a name that matches no contractor.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selecting a row straight from the grid works the same way as Enter or Tab in TextEdit2.
    ''' Field values and IDs are copied before the name is set, because setting the name starts a
    ''' refill of this grid.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo LINE1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView

                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit7.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
LINE1:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Edits an item cell by placing a separate editor control over it: columns 1 to 4 use
    ''' TextEdit15, 18, 19 and 20, column 5 uses ComboBoxEdit4, column 6 uses TextEdit16, column 7
    ''' uses ComboBoxEdit9 and column 8 uses CheckEdit1. Clicks are ignored while DataLoad is True,
    ''' and header clicks (row -1) are ignored too.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then

                ' For Single rows only column 5 is blocked; column 7 still opens its unit editor.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 5 Then Exit Sub

                End If

                If e.ColumnIndex = 1 Then
                    TextEdit15.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle gives coordinates relative to the grid, so adding
                    ' the grid's Left and Top puts the editor exactly over the cell within the
                    ' grid's parent.
                    TextEdit15.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit15.Visible = True
                    TextEdit15.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    ' The unit list always holds the row's main and inner units. For a new challan
                    ' (SubInDCID 0) the main unit is selected first; for a saved one it is the
                    ' row's qtyunitcol.
                    If SubInDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SubInDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' This assignment replaces the text chosen above with the clicked cell's own
                    ' value, so the cell's current unit is what the editor shows.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()

                End If

                If e.ColumnIndex = 6 Then
                    TextEdit16.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit16.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit16.Visible = True
                    TextEdit16.Focus()
                End If

                If e.ColumnIndex = 7 Then
                    ' Same unit-choice setup as column 5, using ComboBoxEdit9.
                    If SubInDCID = 0 Then
                        With ComboBoxEdit9
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SubInDCID > 0 Then
                        With ComboBoxEdit9
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit9.Visible = True
                    ComboBoxEdit9.Focus()
                End If

                If e.ColumnIndex = 8 Then
                    ' Late binding converts the cell value to Boolean for the check box.
                    CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                    CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    CheckEdit1.Visible = True
                    CheckEdit1.Focus()
                End If

            End If
        End With
    End Sub

End Class
