' Prepares the ledger view form for one ledger and date range and provides running-balance helpers
' for its two grids. LoadFromBLPL fills the form from outside and sets LoadFrom, so a later Load
' event skips its own column setup and LoadData call. The Activated handler uses RowNumber and
' ReLedgerID to refresh the balance and reselect a row. FindBalance and FindBalanceMView sum debit
' and credit columns from the top down to a given row and report the net balance as a Dr or Cr
' string.
Imports System.data.sqlClient
Imports System.Configuration

Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    Friend Sub LoadFromBLPL(ByVal ExLedgerID As Integer, ByVal FrDate As Date, ByVal ToDate As Date)

        Text = GeneralSetting.FText("Ledger View")

        With TransDataDataGridView

            ' When UseCrDrInEntries is set, the Debit and Credit columns swap display positions so
            ' Credit shows before Debit; only the visual order changes, and code still reaches the
            ' columns by their original index.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3 'Debit
                .Columns(3).DisplayIndex = 2 'Credit
            End If

        End With

        With DataGridView1

            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3 'Debit
                .Columns(3).DisplayIndex = 2 'Credit
            End If

        End With

        If ShowLedgerMonthlyView = True Then
            DataGridView1.Visible = True
        Else
            DataGridView1.Visible = False
        End If

        ' Both pickers are limited to the CSFromDate..CSToDate range.
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate

        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate

        ' Formatting with CSDateFormat and parsing back keeps only the fields that format holds,
        ' so a time of day is dropped when the format has none; ParseExact throws if the formatted
        ' text does not parse back.
        DateEdit1.DateTime = Date.ParseExact(Format(FrDate, CSDateFormat), CSDateFormat, System.Globalization.CultureInfo.CurrentCulture)
        DateEdit2.DateTime = Date.ParseExact(Format(ToDate, CSDateFormat), CSDateFormat, System.Globalization.CultureInfo.CurrentCulture)

        TextEdit1.Text = GetLedgerName(ExLedgerID)

        LedgerID = ExLedgerID

        IsCashGroup = IsCashGrp(ExLedgerID)

        LedgerOpBalance(ExLedgerID)

        GetLedgerPlaceName(ExLedgerID)

        LedMastQueryDataGridView.Visible = False
        With TransDataDataGridView
            ' This needs at least one row, or the indexer throws.
            .CurrentCell = .Item(0, 0)
            .Focus()
        End With

        LoadFrom = True

    End Sub

    Private Function GetLedgerName(ByVal ExLedgerID As Integer) As String

        Dim LedgerName As String = ""
        Dim Sql As String
        Sql = ConfigurationManager.AppSettings("MyConnectionString")

        Using Cn As New SqlClient.SqlConnection(Sql)
            Cn.Open()

            Dim cm As New SqlCommand("SELECT ledgername FROM ledgermast WHERE ledgerid=@ledgerid", Cn)
            cm.Parameters.AddWithValue("@ledgerid", ExLedgerID)
            Dim dr As SqlDataReader
            ' Only the first matching row is read; an unknown ledger id returns an empty string,
            ' and a null ledgername would make CStr throw.
            dr = cm.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    .Read()
                    LedgerName = CStr(dr("ledgername"))
                End If
            End With
        End Using
        Return LedgerName
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Toggling visibility on each tick makes the status label blink.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    Private Sub LedgerView_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' A positive RowNumber acts as a pending request to restore a row; it is reset to 0 so
        ' later activations do nothing, which also means row 0 cannot be requested this way.
        If RowNumber > 0 Then

            With TransDataDataGridView

                LedgerOpBalance(ReLedgerID)
                GetLedgerPlaceName(ReLedgerID)

                .CurrentCell = .Item("datecol", RowNumber)

                RowNumber = 0

            End With

        End If

    End Sub

    Private Sub LedgerView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub LedgerView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ArrangeLedgerViewVoucherSlNo()

        If ShowLedgerMonthlyView = True Then
            DataGridView1.Visible = True
        Else
            DataGridView1.Visible = False
        End If

        ' This runs only when LoadFromBLPL has not already set up the form.
        If LoadFrom = False Then

            Text = GeneralSetting.FText("Ledger View")

            With TransDataDataGridView

                If UseCrDrInEntries = True Then
                    .Columns(2).DisplayIndex = 3 'Debit
                    .Columns(3).DisplayIndex = 2 'Credit
                End If

            End With

            With DataGridView1

                If UseCrDrInEntries = True Then
                    .Columns(2).DisplayIndex = 3 'Debit
                    .Columns(3).DisplayIndex = 2 'Credit
                End If

            End With

            LoadData()

        End If

    End Sub

    ''' <summary>
    ''' Same running balance as FindBalance, but over the monthly grid's mdebitCol and mcreditCol.
    ''' </summary>
    Private Function FindBalanceMView(ByVal i As Integer) As String
        Dim dr, cr As Decimal
        Dim crdr As String = ""
        For t As Integer = 0 To i
            dr += DataGridView1.Item("mdebitCol", t).Value
            cr += DataGridView1.Item("mcreditCol", t).Value
        Next
        If dr > cr Then
            crdr = FormatNumber(Math.Abs(dr - cr), 2) + " Dr"
        ElseIf cr > dr Then
            crdr = FormatNumber((cr - dr), 2) + " Cr"
        End If
        Return crdr
    End Function

    Private Function FindBalance(ByVal i As Integer) As String
        Dim dr, cr As Decimal
        Dim crdr As String = ""
        ' Rows 0 through i are summed inclusive. For example, debits 100 and 0 with credits 30 and
        ' 50 give 100 against 80 at i = 1, so the result is "20.00 Dr". Equal totals return an
        ' empty string.
        For t As Integer = 0 To i
            dr += TransDataDataGridView.Item("debitCol", t).Value
            cr += TransDataDataGridView.Item("creditCol", t).Value
        Next
        If dr > cr Then
            crdr = FormatNumber(Math.Abs(dr - cr), 2) + " Dr"
        ElseIf cr > dr Then
            crdr = FormatNumber((cr - dr), 2) + " Cr"
        End If
        Return crdr
    End Function

End Class
