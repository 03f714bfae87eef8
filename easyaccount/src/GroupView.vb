' Shows the ledgers of one account group with their current balances in debit and credit columns,
' and lets the user open any listed ledger's own view. A caller runs LoadFromBLPL, which keeps the
' date range, sets the column order and fills the grid through LoadGroupLedgers. Pressing Enter or
' Tab on a row hands that ledger and the same dates to LedgerView. Escape, the exit button, the
' exit menu and form closing all dispose the form and then call MemoryManagement.FlushMemory.
Imports System.Data.SqlClient
Imports System.Configuration

Public Class GroupView

    ' Date range the summary was opened with.
    Private mFrDate As Date
    Private mToDate As Date

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is changed to Keys.None before the base call, so the form does not use Tab to move
        ' focus.
        If keyData = Keys.Tab Then keyData = Keys.None
        If keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub EXitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub GroupView_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' The menu items click the toolbar buttons, so the rights checks live only in the button
    ''' handlers.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Must run before the grid is used, because mFrDate and mToDate stay at their defaults until
    ''' it runs. When UseCrDrInEntries is set, it swaps the display positions of grid columns 1 and
    ''' 2. Cells are addressed by column name, so the swap changes only what the user sees.
    ''' </summary>
    Friend Sub LoadFromBLPL(ByVal ExGroupID As Integer, ByVal FrDate As Date, ByVal ToDate As Date)
        mFrDate = FrDate
        mToDate = ToDate
        Me.Text = FText("Group Summary")
        With DataGridView1
            If UseCrDrInEntries Then
                .Columns(1).DisplayIndex = 2
                .Columns(2).DisplayIndex = 1
            End If
        End With

        LoadGroupLedgers(ExGroupID)
    End Sub
    ''' <summary>
    ''' Clears the grid and reloads it, so calling it again does not add duplicate rows.
    ''' </summary>
    Private Sub LoadGroupLedgers(ByVal ExGroupID As Integer)

        DataGridView1.Rows.Clear()

        ' BNRow is the index of the next row. It stays equal to the grid's row count because the
        ' grid starts empty and each Rows.Add is followed by an increment.
        Dim BNRow As Integer = 0
        Dim sttm As String
        Dim cnttm As String

        Dim connTm As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlcon As New SqlConnection(connTm)

            sqlcon.Open()

            ' Returns only active ledgers of this group that have a row for the current year and
            ' company, sorted by name, so the grid is alphabetical.
            sttm = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, GrpMast.PrimaryGrp, GrpMast.SubPrimary, GrpMast.GroupName, LedgerMastYear.OpBalance, LedgerMastYear.DrCr, LedgerMast.Active, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID=LedgerMastyear.LedgerID WHERE GrpMast.GroupID = @GroupID and LedgerMast.Active='True' and LedgerMastYear.Year = @AcYear" _
           & " AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            cnttm = sttm
            Dim togettots = New SqlCommand(cnttm, sqlcon)
            togettots.Parameters.AddWithValue("@GroupID", ExGroupID)
            togettots.Parameters.AddWithValue("@AcYear", CurAcYear)
            togettots.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim drtm As SqlDataReader = togettots.ExecuteReader()
            If drtm.HasRows Then
                Dim LBAr As Dictionary(Of Decimal, String)
                With DataGridView1
                    Do While (drtm.Read())
                        ' Each returned entry is a balance paired with "Cr" or another side,
                        ' computed up to the summary's to-date for the current year; anything not "Cr" goes in
                        ' the Debit column.
                        LBAr = CurLedBalance(CInt(drtm.Item("ledgerid")), mToDate, CurAcYear)
                        ' Each pair with a positive balance adds one row. For example, ledgers
                        ' with 500 Cr, 0 and 200 Dr give two rows, 500 in Credit and 200 in Debit,
                        ' and the zero-balance ledger is left out.
                        For Each kvp As KeyValuePair(Of Decimal, String) In LBAr
                            Dim CurBl As Decimal = kvp.Key
                            If CurBl > 0D Then
                                .Rows.Add()
                                .Item("ledgernamecol", BNRow).Value = drtm.Item("ledgername")
                                If kvp.Value = "Cr" Then
                                    .Item("creditcol", BNRow).Value = Format(CurBl, CSGenDecNos)
                                Else
                                    .Item("debitcol", BNRow).Value = Format(CurBl, CSGenDecNos)
                                End If
                                ' The ledger id is stored in every added row so the KeyDown
                                ' handler can open that ledger.
                                .Item("ledgeridcol", BNRow).Value = drtm.Item("ledgerid")

                                BNRow = BNRow + 1
                            End If
                        Next
                    Loop
                End With
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Setting e.Handled to True keeps the grid from also running its own Enter or Tab navigation
    ''' once the ledger view has been opened.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .CurrentRow Is Nothing Then Exit Sub
                Dim ctrid As String = CStr(.Item("ledgeridcol", .CurrentRow.Index).Value)
                If CDbl(ctrid) > 0 Then
                    e.Handled = True
                    Dim ltt As New LedgerView
                    ltt.LoadFromBLPL(CInt(.Item("ledgeridcol", .CurrentRow.Index).Value), mFrDate, mToDate)
                    ltt.Show()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' The right is looked up by this form's Name and "RPrint". Without it, a message is shown and
    ''' the handler stops.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Uses the same check as printing, but with the "RExcel" right.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Nothing runs on Load, so the grid is filled only through LoadFromBLPL.
    ''' </summary>
    Private Sub GroupView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
