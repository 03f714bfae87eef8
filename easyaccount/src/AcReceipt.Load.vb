' Runs the receipt-voucher entry screen: it prepares dates, the next voucher number and the grid,
' then lets the user edit the voucher grid through floating editors laid over its cells. The grid
' works in pairs of rows: each even row (0, 2, 4…) is an entry with the Dr/Cr side in column 0,
' the ledger name in column 1 and amounts in columns 2 and 3, and the odd row after it holds that
' ledger's current balance. CellClick and CellEnter place and show an editor over an even-row
' cell, and CellLeave writes the editor's text back and hides it. Picking a ledger in
' LedMastQueryDataGridView fills the entry row and its balance row, then moves on to the amount
' cell. The DataLoad flag stops editors from opening while the grid is being filled.
Imports System.Core
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Threading


Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraNavBar
Imports DevExpress.Utils

Imports DevExpress.LookAndFeel

Imports System.Data.SqlClient

Imports System.Collections.Generic

Partial Public Class AcReceipt
    Inherits System.Windows.Forms.Form

    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        ' Settings are applied before ExDataLoad, so the reset of totals, flags and dates in
        ' LoadSettings comes first, and LoadFrom is raised only after the load returns.
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Receipt Entry")
        CurBalance.GetAllLedgerBalanceUpdated()
        ' Both table adapters use the same app setting as the SqlConnections opened later in this
        ' class, so lookups and queries hit one database.
        TALedMastQuery.Connection.ConnectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' Each date editor is limited to the range CSFromDate to CSToDate and starts on
        ' CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        FindVouchers("Receipt")

        ' The shown number is the next free receipt number for this company and year, or 0 if
        ' LoadReceiptNo failed.
        ReceiptEntryRefNo = LoadReceiptNo()
        Label3.Text = ReceiptEntryRefNo

        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy

        ' Focus goes to ComboBoxEdit7 only when it offers a real choice, meaning more than one
        ' item; otherwise it goes to TextEdit14.
        If ComboBoxEdit7.Properties.Items.Count > 1 Then
            ComboBoxEdit7.Focus()
        Else
            TextEdit14.Focus()
        End If
        ' Running totals and entry flags are cleared so that a reused form starts from zero.
        TotCrAmt = 0
        TotDbAmt = 0

        DirectEntry = True
        modkey = False
        SelLedID = 0
        With DataGridView1
            ' Only the display order of the two amount columns is swapped. Code keeps addressing
            ' them as columns 2 and 3 by index, so the cell logic below is unaffected.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While Timer1 is enabled, each tick toggles the status label, which makes the warning
        ' blink. It starts on a duplicate-ledger pick and stops after a valid pick.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub AcReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Editors are not overlaid while the grid is filled by code, so loading doesn't pop up
        ' editors or move focus.
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Only entry rows (the even rows) are editable. Odd rows carry balance details and
                ' are left alone.
                If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                    ' Column 0 is editable only from row 1 on, because DateEdit1_KeyDown fixes row
                    ' 0 to the DrTo side.
                    If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ' The cell rectangle is relative to the grid, so the grid's Left and Top
                        ' are added to place the editor in the grid's container.
                        ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit1.Visible = True
                        ComboBoxEdit1.Focus()
                    End If
                    If e.ColumnIndex = 1 Then
                        TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If
                    ' The column 2 amount can be edited only on a DrTo row, and the column 3
                    ' amount only on a CrBy row, so each entry takes an amount on its own side
                    ' only.
                    If .Item(0, e.RowIndex).Value = DrTo Then
                        If e.ColumnIndex = 2 Then
                            TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit2.Visible = True
                            TextEdit2.Focus()
                        End If
                    End If
                    If .Item(0, e.RowIndex).Value = CrBy Then
                        If e.ColumnIndex = 3 Then
                            TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit3.Visible = True
                            TextEdit3.Focus()

                        End If
                    End If
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so that moving into a cell by keyboard, or by code setting
    ''' CurrentCell, opens the same editor as a mouse click.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                    If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit1.Visible = True
                        ComboBoxEdit1.Focus()
                    End If
                    If e.ColumnIndex = 1 Then
                        TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If
                    If .Item(0, e.RowIndex).Value = DrTo Then
                        If e.ColumnIndex = 2 Then
                            TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit2.Visible = True
                            TextEdit2.Focus()
                        End If
                    End If
                    If .Item(0, e.RowIndex).Value = CrBy Then
                        If e.ColumnIndex = 3 Then
                            TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit3.Visible = True
                            TextEdit3.Focus()
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is collapsed, so typing doesn't
        ' replace the full date at once.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Rows are added as a pair, an entry row and its balance row, because the ledger pick
            ' writes the balance into the row below the entry.
            If DataGridView1.RowCount = 0 Then DataGridView1.Rows.Add(2)
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
            End With
            ' The first entry is always on the DrTo side. Moving to its ledger-name cell raises
            ' CellEnter, which opens TextEdit1 there.
            DataGridView1.Item(0, 0).Value = DrTo
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            ' Text is written back only from an editor that is still visible. That keeps a hidden
            ' editor's old text out of the cell and makes repeated leave events harmless. Because
            ' the column tests are exclusive, Exit Sub skips no other column.
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    If ComboBoxEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                End If
                If e.ColumnIndex = 1 Then
                    If TextEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
                If e.ColumnIndex = 2 Then
                    If TextEdit2.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
                If e.ColumnIndex = 3 Then
                    If TextEdit3.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                    TextEdit3.Visible = False
                End If
            End If
        End With
    End Sub

    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim i As Integer
        Dim curbal As Decimal = 0
        Dim ldrcr As String = ""
        ' Runs only when a ledger row is chosen with Enter or Tab. The name goes into TextEdit1
        ' and the current entry row's column 1 before the duplicate check.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With LedMastQueryDataGridView
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                ' Every pick, the first row's included, is compared by name with every other entry
                ' row.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For i = 0 To DataGridView1.RowCount - 1
                        ' Only even rows are compared, with the current row skipped by index. For
                        ' example, picking a name already on row 2 while on row 4 clears row 4's
                        ' name.
                        If i Mod 2 = 0 AndAlso DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex AndAlso DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                            ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                            ' Rejects the pick in four ways at once: a blinking status text, an
                            ' error mark on TextEdit1, a message box, and a cleared cell with
                            ' focus back in the editor.
                            Timer1.Enabled = True
                            ErrorProvider1.SetError(Me.TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                            TextEdit1.Text = ""
                            TextEdit1.Focus()
                            Exit Sub
                        End If
                    Next
                End If
                Try
                    Dim myConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using myConnection As New SqlConnection(myConnectionString)
                        myConnection.Open()
                        ' Reads tax settings for the chosen ledger. The match needs the ledger id,
                        ' the exact trimmed name, the current year row in ledgermastyear and the
                        ' company.
                        Dim sqlstring As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod" & _
                        " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid" & _
                        " WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid" & _
                        " and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                        Dim myDataAdapter As New SqlCommand(sqlstring, myConnection)
                        myDataAdapter.Parameters.AddWithValue("@year", CurAcYear)
                        myDataAdapter.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                        myDataAdapter.Parameters.AddWithValue("@ledgername", Trim(Me.TextEdit1.Text))
                        myDataAdapter.Parameters.AddWithValue("@compid", MyCompanyId)
                        Dim myRow As SqlDataReader
                        myRow = myDataAdapter.ExecuteReader()
                        If myRow.HasRows Then
                            myRow.Read()
                            ' A duty/tax ledger fills the tax percent and type columns of the
                            ' entry row. Every other case, including no matching row, writes
                            ' "0.00" and an empty type.
                            If myRow.Item("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = myRow.Item("dttax")
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = myRow.Item("dutytaxtype")
                                If myRow.Item("calcmethod") = "VAT Rate" Then
                                ElseIf myRow.Item("Calcmethod") = "Additional Duty" Then
                                ElseIf myRow.Item("calcmethod") = "On Total Sales" Then
                                ElseIf myRow.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf myRow.Item("calcmethod") = "Tax Based On Item Rate" Then
                                Else
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using
                Catch myerror As Exception
                    ' On a query failure the handler exits before the ledger id, balance and
                    ' cursor move are set, so the row keeps only the name.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                ' The balance is taken as of the entry date when ShowBalOnEntryDate is set, and
                ' otherwise as of the period end CSToDate.
                If ShowBalOnEntryDate Then
                    Dim CB As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    ' The loop keeps the last pair in the dictionary. An empty result leaves the
                    ' balance at 0 with no Dr/Cr side.
                    For Each keyVar As KeyValuePair(Of Decimal, String) In CB
                        curbal = Format(keyVar.Key, CSGenDecNos)
                        ldrcr = keyVar.Value
                    Next
                Else
                    Dim CB As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each keyVar As KeyValuePair(Of Decimal, String) In CB
                        curbal = Format(keyVar.Key, CSGenDecNos)
                        ldrcr = keyVar.Value
                    Next
                End If
                ' The balance goes into the row below the entry, which must already exist, as the
                ' two-row pairs guarantee. Amount and side are also stored apart in curamt and
                ' CurDrCr.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(curbal, CSGenDecNos) & " " & ldrcr
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(curbal, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = ldrcr
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                ' Moves a typed amount to the side that matches the row. For example, a DrTo row
                ' with 500 in column 3 ends with 500 in column 2 and column 3 blank.
                If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                    If Val(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value
                        DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = ""
                    End If
                ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                    If Val(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                    End If
                End If
            End With


            DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
            If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                ' From the ledger-name column, a DrTo row moves one column to the column 2 amount
                ' and a CrBy row moves two to column 3. The move raises CellLeave, which writes
                ' TextEdit1 back and hides it, and then CellEnter, which opens the amount editor.
                DataGridView1.CurrentCell = DataGridView1.Item(DataGridView1.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
            ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                DataGridView1.CurrentCell = DataGridView1.Item(DataGridView1.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
            End If
            ' Closes the lookup and clears any duplicate warning left from an earlier rejected
            ' pick.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest Receipt entryrefno for the current company and year plus one (a highest
    ''' of 41 gives 42), or 1 when no receipts exist. On an error it shows the message and returns
    ''' the default 0.
    ''' </summary>
    Private Shared Function LoadReceiptNo() As Integer
        Try
            Dim Sqlstring As String
            Dim myConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using myConnection As New SqlConnection(myConnectionString)
                myConnection.Open()
                Sqlstring = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Receipt' and compid=@compid and year=@year order by entryrefno DESC"

                Dim sqlCommand As New SqlCommand(Sqlstring, myConnection)
                sqlCommand.Parameters.AddWithValue("@compid", Val(MyCompanyId))
                sqlCommand.Parameters.AddWithValue("@year", CurAcYear)
                Using sqlReader As SqlDataReader = sqlCommand.ExecuteReader()
                    If sqlReader.HasRows Then
                        sqlReader.Read()
                        LoadReceiptNo = sqlReader("entryrefno") + 1
                    Else
                        LoadReceiptNo = 1
                    End If
                End Using
                myConnection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        ' Copies the chosen narration into TextEdit4 and puts the caret after the text, so the
        ' user can keep typing.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso NarrationDataGridView.RowCount > 0 Then
            TextEdit4.Text = NarrationDataGridView("colnarration", NarrationDataGridView.CurrentRow.Index).Value
            TextEdit4.Focus()
            TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
        End If
    End Sub
End Class
