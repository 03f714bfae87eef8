' Lists cash sales bills from SalesBillMain that are flagged as other bills, either still pending
' or already received, for every customer or for the one picked in the combo, and lets the user
' record a received amount, receipt date and remark per row before saving the changed rows in one
' transaction. SimpleButton4 fills the grid and MakeTotal appends a closing total row, which is
' why most row loops stop at RowCount - 2. Editing floats TextEdit1, DateEdit1 and TextEdit2 over
' grid columns 4, 5 and 6 on CellEnter or CellClick, copies their values back on CellLeave, and
' chains Enter or Tab from amount to date to remark to the next row. CustomerID, set by the combo,
' and DataLoad, which suppresses the overlays while rows are added, are the state these handlers
' share. The same grid also feeds an Excel export and a plain text report that is written to a
' temp file and then sent to the printer device.
Imports System.Data.SqlClient
Imports System.Configuration

Public Class CashSalesLedger
    ''' <summary>
    ''' Party id of the selected customer, taken from the combo item's ItemData; it only filters the
    ''' two per-customer queries in SimpleButton4, and stays 0 until a combo selection sets it.
    ''' </summary>
    Dim CustomerID As Integer = 0
    ''' <summary>
    ''' True only while SimpleButton4 is adding rows, so CellEnter and CellClick do not float
    ''' editors over cells that become current during the fill.
    ''' </summary>
    Dim DataLoad As Boolean = False

#Region "FORM SETTINGS"
    ''' <summary>
    ''' Runs on form load and again after the refresh button rebuilds all controls, so it must leave
    ''' the form in its starting state on both paths.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Cash Sales Receivables")

        'LOAD DEFAULT SETTINGS
        CustomerID = 0
        DataLoad = False

        'LOAD CUSTOMERS
        LoadCustomers()
        RadioGroup2.Focus()
    End Sub
#End Region

#Region "FORM EVENTS"
    ''' <summary>
    ''' Intercepts dialog keys before the form's default handling: Tab is turned into Keys.None so
    ''' the base call does not move focus, leaving Tab to the KeyDown handlers that step between the
    ''' grid editors themselves.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape closes the form by disposing it, the same path used by the close button and
            ' the Exit menu item.
            Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Closing from the title bar takes the same dispose path as Escape and the close buttons.
    ''' </summary>
    Private Sub CashSalesLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub CashSalesLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Refresh rebuilds the whole form in place: every control is disposed, InitializeComponent
    ''' creates fresh ones with an empty grid and default radio selections, and LoadSettings reloads
    ''' the customers.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'REFRESH
        components.Dispose()
        ' Always disposes the control at index 0 because disposing a child removes it from
        ' Controls, so Count shrinks each pass; stepping by an index would skip every other
        ' control.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Fills the customer combo with one LedList per partymast row of type Customer for the current
    ''' company, sorted by name, carrying the party id that ComboBoxEdit1_SelectedIndexChanged later
    ''' copies into CustomerID.
    ''' </summary>
    Private Sub LoadCustomers()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conDB As New SqlConnection(conStr)
            conDB.Open()
            Dim cmdDB As New SqlCommand("SELECT name, partyid FROM partymast WHERE compid=" + CStr(MyCompanyID) + " and type='Customer' ORDER BY name", conDB)
            ' CloseConnection ties the connection's lifetime to the reader; the Using block
            ' disposes the connection as well when the method leaves.
            Dim dtrDR As SqlDataReader = cmdDB.ExecuteReader(CommandBehavior.CloseConnection)
            With dtrDR
                If .HasRows Then
                    While .Read
                        ComboBoxEdit1.Properties.Items.Add(New LedList(.Item("name"), .Item("partyid")))
                    End While
                    ' Selecting the first customer only happens when rows exist; with no customers
                    ' the combo stays empty and CustomerID stays 0.
                    ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Entering the combo opens its list and switches RadioGroup1 to index 1, the single-customer
    ''' mode that SimpleButton4 and the export title test for, so picking a customer also selects
    ''' that mode.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
        RadioGroup1.SelectedIndex = 1
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Index -1 occurs while the list is cleared or empty, and there is then no item to read.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim CustItem As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        CustomerID = CustItem.ItemData
    End Sub
#End Region

#Region "DATAGRID EVENTS"
    ''' <summary>
    ''' Sums billamountcol and recdamtcol over every row currently in the grid and appends one total
    ''' row; it must be called once, after the fill, since a second call would add the existing
    ''' total row into the sums. Example: bill amounts 1000.00 and 500.00 with received 200.00 and
    ''' 0.00 give a total row of 1500.00 and 200.00.
    ''' </summary>
    Private Sub MakeTotal()
        Dim i As Integer
        Dim BillTotal As Decimal = 0
        Dim RecdTotal As Decimal = 0
        Dim BalanceTotal As Decimal = 0
        With DataGridView1
            For i = 0 To .RowCount - 1
                ' The cells hold text formatted with CSGenDecNos, so CDec parses them back to
                ' numbers before adding.
                BillTotal = BillTotal + CDec(.Item("billamountcol", i).Value)
                RecdTotal = RecdTotal + CDec(.Item("recdamtcol", i).Value)
            Next
            ' The total row is added after the loop so it is not part of its own sum; from here on
            ' the last grid row is always this total row.
            .Rows.Add()
            i = .RowCount - 1
            .Item("namecol", i).Value = "TOTAL AMOUNT..."
            .Item("billamountcol", i).Value = Format((BillTotal), CSGenDecNos)
            .Item("billamountcol", i).Style.BackColor = Color.Yellow
            .Item("recdamtcol", i).Value = Format((RecdTotal), CSGenDecNos)
            .Item("recdamtcol", i).Style.BackColor = Color.Yellow
        End With
    End Sub

    ''' <summary>
    ''' Export is gated by the RExcel right for this form's name; without it the handler stops
    ''' before Excel is started.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Builds a new Excel workbook from the grid: a merged company title in row 1, a merged report
    ''' title in row 3, column headers in row 5 and grid rows from row 6 on, including the total
    ''' row. The grid's last column is left out, since both loops stop at ColumnCount - 2.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim row As Integer = 0
        Dim col As Integer = 0
        Dim objRange As Microsoft.Office.Interop.Excel.Range
        Dim workSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim workBook As Microsoft.Office.Interop.Excel.Workbook
        ' Late-bound CreateObject starts a new Excel instance, made visible at once so the sheet
        ' fills on screen.
        Dim ObjXcel As Microsoft.Office.Interop.Excel.Application = CreateObject("Excel.Application")
        ObjXcel.Visible = True
        workBook = ObjXcel.Workbooks.Add
        workSheet = workBook.ActiveSheet
        '*** START COMPANY TITLE
        Dim CurRow = 1
        ' Resize widens the single cell to ColumnCount - 1 columns, the same number of columns the
        ' data loops write; with 12 grid columns the title merges A1 across 11 columns.
        objRange = workSheet.Range("A" & CurRow, "A" & CurRow).Resize(, DGV.ColumnCount - 1)
        objRange.Font.Bold = True
        objRange.Font.Size = 16
        objRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        objRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        objRange.Merge()
        objRange.Value = MyCompanyName
        objRange = Nothing
        ' CurRow steps 1, 3, 5, 6: title, report title, headers, then the first data row.
        CurRow = CurRow + 2
        objRange = workSheet.Range("A" & CurRow, "A" & CurRow).Resize(, DGV.ColumnCount - 1)
        objRange.Font.Bold = True
        objRange.Font.Size = 12
        objRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter

        objRange.Merge()
        ' The title follows RadioGroup1 rather than what was actually loaded, so it reflects the
        ' radio choice at export time.
        If RadioGroup1.SelectedIndex = 0 Then
            objRange.Value = "ALL CUSTOMER RECEIABLE DETAILS..."
        Else
            objRange.Value = "PARTY NAME :" + ComboBoxEdit1.Text + " CUSTOMER RECEIABLE DETAILS..."
        End If
        objRange = Nothing
        '*** END COMPANY TITLE
        CurRow = CurRow + 2

        ' The loop variable named row walks columns here, writing each header text in bold with a
        ' fill colour on the header row.
        For row = 0 To DGV.ColumnCount - 2
            workSheet.Cells(CurRow, row + 1).value = DGV.Columns(row).HeaderText
            workSheet.Cells(CurRow, row + 1).font.bold = True
            workSheet.Cells(CurRow, row + 1).Interior.ColorIndex = 36
        Next
        CurRow = CurRow + 1
        With DGV
            For row = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 2
                    ' Each cell value is trimmed and written as text; an unset cell becomes an
                    ' empty string under VB conversion rules.
                    workSheet.Cells(row + CurRow, col + 1).value = Trim(.Item(col, row).Value)
                Next
            Next
        End With

        ' After the For loop row equals RowCount, so Resize(row + 1) spans the header row plus
        ' every grid row; with 10 grid rows the borders cover rows 5 to 15 in columns A to I.
        objRange = workSheet.Range("A" & CurRow - 1, "I" & CurRow - 1).Resize(row + 1)
        objRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        objRange = workSheet.Range("D" & CurRow - 1, "I" & CurRow - 1).Resize(row + 2)
        objRange.NumberFormat = "0.00"

        ' Auto-fits every column from A across the exported width.
        objRange = workSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        objRange.EntireColumn.AutoFit()

        ' UserControl hands the instance to the user, so Excel stays open after the references
        ' below are released; the window is then minimized.
        ObjXcel.UserControl = True
        ObjXcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        objRange = Nothing
        workSheet = Nothing
        workBook = Nothing
        ObjXcel = Nothing
    End Sub

    ''' <summary>
    ''' The menu item reuses the toolbar button, so the rights check and export logic live in one
    ''' place.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Delegates to the refresh button so the menu and toolbar run the same rebuild.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Mirrors DataGridView1_CellEnter; clicking the cell that is already current does not raise
    ''' CellEnter, so this handler is what reopens an editor after it was closed on the same cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Return
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 4 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added to place the editor in the grid's container exactly over the cell,
                    ' sized like the current cell.
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    ' The receipt date picker is limited to the range from the row's bill date to
                    ' CSToDate, so a receipt can never be dated before its bill.
                    DateEdit1.Properties.MinValue = Format(CDate(.Item("datecol", e.RowIndex).Value), CSDateFormat)
                    DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
                    ' An unset cell compares equal to an empty string under VB rules, so rows
                    ' without a stored receipt date start the picker at the bill date.
                    If .Item(e.ColumnIndex, e.RowIndex).Value = "" Then
                        DateEdit1.DateTime = Format(CDate(.Item("datecol", e.RowIndex).Value), CSDateFormat)
                    Else
                        DateEdit1.DateTime = .Item(e.ColumnIndex, e.RowIndex).Value
                    End If
                    DateEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    DateEdit1.Visible = True
                    DateEdit1.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab on a grid row opens that bill in a CashBill form; the total row has no bill id,
    ''' CInt of its empty cell gives 0, so nothing opens there.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If CInt(.Item("salesbillidcol", .CurrentRow.Index).Value) > 0 Then
                    ' Marking the key handled stops the grid's own Enter behaviour of moving down
                    ' a row before the bill form appears.
                    e.Handled = True
                    Dim BillForm As New CashBill
                    BillForm.LoadFromDaybook(.Item("salesbillidcol", .CurrentRow.Index).Value, "Sales", 1)
                    BillForm.Show()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Commits the remark and moves on: on the last data row, index RowCount - 2 because the total
    ''' row follows it, editing ends and the save panel GroupControl5 opens with focus on
    ''' SimpleButton1; otherwise the next row's recdamtcol becomes current, which raises CellLeave
    ''' and CellEnter to close this editor and open the next.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("remarkscol", .CurrentRow.Index).Value = TextEdit2.Text
                If .CurrentRow.Index = .RowCount - 2 Then
                    ' The editor is hidden before CurrentCell is cleared, so the CellLeave raised
                    ' by clearing finds it invisible and returns without copying again.
                    TextEdit2.Visible = False
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                    .CurrentCell = Nothing
                Else
                    .CurrentCell = .Item("recdamtcol", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Loads the grid from SalesBillMain, restricted to other bills of the current company and
    ''' account year. RadioGroup2 index 0 selects bills with ispaymentrecd False and any other index
    ''' those with it True; RadioGroup1 index 0 takes every customer, any other index only
    ''' CustomerID. The four branches differ only in that WHERE clause; the select lists differ in
    ''' column order only, and cells are filled by column name.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Set before Rows.Clear and the adds so that current-cell moves during the fill do not
        ' float editors.
        DataLoad = True
        If RadioGroup2.SelectedIndex = 0 Then
            If RadioGroup1.SelectedIndex = 0 Then
                ' rowcount is the index of the row just added, since each pass appends exactly one
                ' row to a grid that started empty.
                Dim rowcount As Integer = 0
                DataGridView1.Rows.Clear()
                Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conDB As New SqlConnection(conStr)
                    conDB.Open()
                    Dim cmdDB As New SqlCommand("SELECT SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid, partamt, receiptrefdate, remarks, LedgerID FROM SalesBillMain WHERE isotherbill='True' and ispaymentrecd='False' and (CompID =" & MyCompanyID & ") AND (Year ='" & CurAcYear & "') ORDER BY SalesDate", conDB)
                    Dim rdrData As SqlDataReader = cmdDB.ExecuteReader(CommandBehavior.CloseConnection)
                    If rdrData.HasRows Then
                        While rdrData.Read()
                            With DataGridView1
                                .Rows.Add()
                                .Item("datecol", rowcount).Value = Format(rdrData.Item("salesdate"), CSDateFormat)
                                .Item("billnocol", rowcount).Value = rdrData.Item("salesbillrefno")
                                .Item("namecol", rowcount).Value = rdrData.Item("customername")
                                .Item("billamountcol", rowcount).Value = Format(rdrData.Item("billamount"), CSGenDecNos)
                                .Item("remarkscol", rowcount).Value = rdrData.Item("remarks")
                                .Item("recdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                ' The loaded amount is kept in oldrecdamtcol so the save can tell
                                ' which rows the user changed.
                                .Item("oldrecdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                If IsDBNull(rdrData.Item("ReceiptRefDate")) = False Then
                                    .Item("recddatecol", rowcount).Value = Format(rdrData.Item("ReceiptRefDate"), CSDateFormat)
                                End If
                                ' Ages the bill by the absolute day distance between today and the
                                ' sales date and fills exactly one bucket: up to 30 days goes to
                                ' _30DaysCol, 31 to 60 to _60DaysCol, anything older to
                                ' _90DaysCol. Example: a bill dated 45 days ago puts 45 in
                                ' _60DaysCol and leaves the other two empty.
                                If Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 30 Then
                                    .Item("_30DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 60 Then
                                    .Item("_60DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                Else
                                    .Item("_90DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                End If
                                .Item("salesbillidcol", rowcount).Value = rdrData.Item("salesbillid")
                                .Item("ledgeridcol", rowcount).Value = rdrData.Item("LedgerID")
                                rowcount = rowcount + 1
                            End With
                        End While
                        ' The total row is only added when the query returned rows, so an empty
                        ' result leaves the grid with no rows at all.
                        MakeTotal()
                    End If
                    DataGridView1.Focus()
                End Using
            Else
                Dim rowcount As Integer = 0
                DataGridView1.Rows.Clear()
                Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conDB As New SqlConnection(conStr)
                    conDB.Open()
                    Dim cmdDB As New SqlCommand("SELECT remarks, SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid, partamt, receiptrefdate, LedgerID FROM SalesBillMain WHERE isotherbill='True' and customerid=" + CStr(CustomerID) + " and ispaymentrecd='False' and (CompID =" & MyCompanyID & ") AND (Year ='" & CurAcYear & "') ORDER BY SalesDate", conDB)
                    Dim rdrData As SqlDataReader = cmdDB.ExecuteReader(CommandBehavior.CloseConnection)
                    If rdrData.HasRows Then
                        While rdrData.Read()
                            With DataGridView1
                                .Rows.Add()
                                .Item("datecol", rowcount).Value = Format(rdrData.Item("salesdate"), CSDateFormat)
                                .Item("billnocol", rowcount).Value = rdrData.Item("salesbillrefno")
                                .Item("namecol", rowcount).Value = rdrData.Item("customername")
                                .Item("billamountcol", rowcount).Value = Format(rdrData.Item("billamount"), CSGenDecNos)
                                .Item("remarkscol", rowcount).Value = rdrData.Item("remarks")
                                .Item("recdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                .Item("oldrecdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                If IsDBNull(rdrData.Item("ReceiptRefDate")) = False Then
                                    .Item("recddatecol", rowcount).Value = Format(rdrData.Item("ReceiptRefDate"), CSDateFormat)
                                End If
                                If Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 30 Then
                                    .Item("_30DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 60 Then
                                    .Item("_60DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                Else
                                    .Item("_90DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                End If
                                .Item("salesbillidcol", rowcount).Value = rdrData.Item("salesbillid")
                                .Item("ledgeridcol", rowcount).Value = rdrData.Item("LedgerID")
                                rowcount = rowcount + 1
                            End With
                        End While
                        MakeTotal()
                    End If
                    DataGridView1.Focus()
                End Using
            End If
        Else
            If RadioGroup1.SelectedIndex = 0 Then
                Dim rowcount As Integer = 0
                DataGridView1.Rows.Clear()
                Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conDB As New SqlConnection(conStr)
                    conDB.Open()
                    Dim cmdDB As New SqlCommand("SELECT remarks, SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid, partamt, receiptrefdate, LedgerID FROM SalesBillMain WHERE isotherbill='True' and ispaymentrecd='True' and (CompID =" & MyCompanyID & ") AND (Year ='" & CurAcYear & "') ORDER BY SalesDate", conDB)
                    Dim rdrData As SqlDataReader = cmdDB.ExecuteReader(CommandBehavior.CloseConnection)
                    If rdrData.HasRows Then
                        While rdrData.Read()
                            With DataGridView1
                                .Rows.Add()
                                .Item("datecol", rowcount).Value = Format(rdrData.Item("salesdate"), CSDateFormat)
                                .Item("billnocol", rowcount).Value = rdrData.Item("salesbillrefno")
                                .Item("namecol", rowcount).Value = rdrData.Item("customername")
                                .Item("remarkscol", rowcount).Value = rdrData.Item("remarks")
                                .Item("billamountcol", rowcount).Value = Format(rdrData.Item("billamount"), CSGenDecNos)
                                .Item("recdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                .Item("oldrecdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                If IsDBNull(rdrData.Item("ReceiptRefDate")) = False Then
                                    .Item("recddatecol", rowcount).Value = Format(rdrData.Item("ReceiptRefDate"), CSDateFormat)
                                End If
                                If Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 30 Then
                                    .Item("_30DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 60 Then
                                    .Item("_60DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                Else
                                    .Item("_90DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                End If
                                .Item("salesbillidcol", rowcount).Value = rdrData.Item("salesbillid")
                                .Item("ledgeridcol", rowcount).Value = rdrData.Item("LedgerID")
                                rowcount = rowcount + 1
                            End With
                        End While
                        MakeTotal()
                    End If
                    DataGridView1.Focus()
                End Using
            Else
                Dim rowcount As Integer = 0
                DataGridView1.Rows.Clear()
                Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conDB As New SqlConnection(conStr)
                    conDB.Open()
                    Dim cmdDB As New SqlCommand("SELECT remarks, SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid, partamt, receiptrefdate, LedgerID FROM SalesBillMain WHERE isotherbill='True' and customerid=" + CStr(CustomerID) + " and ispaymentrecd='True' and (CompID =" & MyCompanyID & ") AND (Year ='" & CurAcYear & "') ORDER BY SalesDate", conDB)
                    Dim rdrData As SqlDataReader = cmdDB.ExecuteReader(CommandBehavior.CloseConnection)
                    If rdrData.HasRows Then
                        While rdrData.Read()
                            With DataGridView1
                                .Rows.Add()
                                .Item("datecol", rowcount).Value = Format(rdrData.Item("salesdate"), CSDateFormat)
                                .Item("billnocol", rowcount).Value = rdrData.Item("salesbillrefno")
                                .Item("namecol", rowcount).Value = rdrData.Item("customername")
                                .Item("remarkscol", rowcount).Value = rdrData.Item("remarks")
                                .Item("billamountcol", rowcount).Value = Format(rdrData.Item("billamount"), CSGenDecNos)
                                .Item("recdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                .Item("oldrecdamtcol", rowcount).Value = Format(rdrData.Item("partamt"), CSGenDecNos)
                                If IsDBNull(rdrData.Item("ReceiptRefDate")) = False Then
                                    .Item("recddatecol", rowcount).Value = Format(rdrData.Item("ReceiptRefDate"), CSDateFormat)
                                End If
                                If Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 30 Then
                                    .Item("_30DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate"))) <= 60 Then
                                    .Item("_60DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                Else
                                    .Item("_90DaysCol", rowcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, rdrData.Item("salesdate")))
                                End If
                                .Item("salesbillidcol", rowcount).Value = rdrData.Item("salesbillid")
                                .Item("ledgeridcol", rowcount).Value = rdrData.Item("LedgerID")
                                rowcount = rowcount + 1
                            End With
                        End While
                        MakeTotal()
                    End If
                    DataGridView1.Focus()
                End Using
            End If
        End If
        ' Overlays are re-enabled before the first data cell is made current, so CellEnter runs
        ' for that cell with editing active.
        DataLoad = False

        With DataGridView1
            ' RowCount is 0 only when nothing was loaded, in which case no cell is selected.
            If .RowCount > 0 Then .CurrentCell = .Item("recdamtcol", 0)
        End With
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Floats the editor that belongs to the entered column over the cell: column 4 gets TextEdit1
    ''' for the amount, column 5 DateEdit1 for the receipt date, column 6 TextEdit2 for the remark.
    ''' Header cells with RowIndex -1 are ignored, and nothing happens while DataLoad is set.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Return
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 4 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    DateEdit1.Properties.MinValue = Format(CDate(.Item("datecol", e.RowIndex).Value), CSDateFormat)
                    DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
                    If .Item(e.ColumnIndex, e.RowIndex).Value = "" Then
                        DateEdit1.DateTime = Format(CDate(.Item("datecol", e.RowIndex).Value), CSDateFormat)
                    Else
                        DateEdit1.DateTime = .Item(e.ColumnIndex, e.RowIndex).Value
                    End If
                    DateEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    DateEdit1.Visible = True
                    DateEdit1.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the floating editor's value back into the cell being left and hides it. An editor's
    ''' visibility marks an open edit, so leaving a cell whose editor is already hidden changes
    ''' nothing.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 4 Then
                If TextEdit1.Visible = False Then Return
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If DateEdit1.Visible = False Then Return
                ' The picked date is stored as text in CSDateFormat, matching how loaded dates
                ' were written and how the save reads them back with CDate.
                .Item(e.ColumnIndex, e.RowIndex).Value = Format(DateEdit1.DateTime, CSDateFormat)
                DateEdit1.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit2.Visible = False Then Return
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Validates the typed amount against the current row: it must be at least 0 and no more than
    ''' billamountcol. Example: with a bill of 1000.00, typing 1200 shows the message, resets the
    ''' text to 0.00 and keeps focus; typing 400 moves to recddatecol, whose CellLeave stores 400
    ''' and whose CellEnter opens the date picker.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If CDec(TextEdit1.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type CASH BILL RECEIVED AMOUNT..!!"
                    ' Starting Timer1 makes the status message blink until a valid amount is
                    ' entered, when the timer stops and the label is hidden.
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CASH BILL RECEIVED AMOUNT..!!", "RECEIVED AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Text = "0.00"
                    TextEdit1.Focus()
                ElseIf CDec(TextEdit1.Text) > CDec(.Item("billamountcol", .CurrentRow.Index).Value) Then
                    ToolStripStatusLabel1.Text = "Please Type CASH BILL RECEIVED AMOUNT..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CASH BILL RECEIVED AMOUNT..!!", "RECEIVED AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Text = "0.00"
                    TextEdit1.Focus()
                Else
                    .CurrentCell = .Item("recddatecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, which produces the blinking started by
    ''' TextEdit1_KeyDown.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the date picker moves to the same row's remarks cell; the CellLeave raised
    ''' by that move stores the date.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .CurrentCell = .Item("remarkscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Closes the save panel without writing anything; edited values remain in the grid until saved
    ''' or reloaded.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        SimpleButton1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Saves every data row whose received amount differs from the loaded one, all within one
    ''' transaction; any runtime error jumps to L0, which rolls the whole batch back. Rows with an
    ''' unchanged amount are skipped even if only their date or remark was edited.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlCon As New SqlConnection(conStr)
        sqlCon.Open()
        Dim sqlCmd As New SqlCommand()
        sqlCmd.Connection = sqlCon
        Dim sqlTran As SqlTransaction = sqlCon.BeginTransaction
        sqlCmd.Transaction = sqlTran
        With DataGridView1
            If .RowCount > 0 Then
                Dim r As Integer
                ' Stops at RowCount - 2 so the total row is never written.
                For r = 0 To .RowCount - 2
                    If CDec(.Item("recdamtcol", r).Value) <> CDec(.Item("oldrecdamtcol", r).Value) Then
                        ' A positive amount marks the bill received with its date and remark; zero
                        ' marks it pending again and clears the remark. Example: old 0.00 and new
                        ' 250.00 takes the first branch, so the bill leaves the pending list; old
                        ' 250.00 and new 0.00 takes the second and puts it back.
                        If CDec(.Item("recdamtcol", r).Value) > 0 Then
                            ' The receipt date is written as an MM/dd/yyyy literal; CDate on an
                            ' empty date cell raises an error, which sends the whole save to L0.
                            sqlCmd.CommandText = "UPDATE SalesBillMain SET partamt=" + CStr(CDec(.Item("recdamtcol", r).Value)) + ", receiptrefdate='" + Format(CDate(.Item("recddatecol", r).Value), "MM/dd/yyyy") + "', remarks=@remarks, ispaymentrecd='True' WHERE isotherbill='True' and salesbillid=" + CStr(CInt(.Item("salesbillidcol", r).Value)) + " and compid=" + CStr(MyCompanyID)
                            ' The command object is reused for every row, so the previous row's
                            ' parameter is cleared before adding this one.
                            sqlCmd.Parameters.Clear()
                            ' An unset remarks cell is sent as an empty string rather than a null
                            ' value.
                            sqlCmd.Parameters.AddWithValue("@remarks", If(CStr(.Item("remarkscol", r).Value), ""))
                            sqlCmd.ExecuteNonQuery()
                        Else
                            sqlCmd.CommandText = "UPDATE SalesBillMain SET partamt=" + CStr(CDec(.Item("recdamtcol", r).Value)) + ", receiptrefdate='" + Format(CDate(.Item("recddatecol", r).Value), "MM/dd/yyyy") + "', remarks='', ispaymentrecd='False' WHERE isotherbill='True' and salesbillid=" + CStr(CInt(.Item("salesbillidcol", r).Value)) + " and compid=" + CStr(MyCompanyID)
                            sqlCmd.ExecuteNonQuery()
                        End If
                    End If
                Next
            End If
        End With
        ' Commit only runs after every changed row was written without error.
        sqlTran.Commit()
        If DataGridView1.RowCount > 0 Then MsgBox("RECEIVED AMOUNT SAVED SUCCESSFULLY..!!", MsgBoxStyle.OkOnly, "SAVED..!!")
        sqlTran = Nothing
        sqlCmd = Nothing
        sqlCon.Close()
        sqlCon.Dispose()
        ' After saving, the refresh button rebuilds the form, so the user must load the list again
        ' to see the result.
        ToolStripButton1.PerformClick()
        Return
L0:
        ' The guards cover errors raised before the transaction or connection exists, such as a
        ' failed Open.
        If sqlTran IsNot Nothing Then sqlTran.Rollback()
        If sqlCon IsNot Nothing Then sqlCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region

#Region "PRINTING"
    ''' <summary>
    ''' Returns the given party name, a dash and the place from the partymast row with this ledger
    ''' id, followed by a line break; it returns an empty string when no row matches or the name is
    ''' blank. Only the first matching row is read.
    ''' </summary>
    Private Function GetCustomerPlacePrint(ByVal ExPartyName As String, ByVal ExLedgerID As Integer) As String
        Dim partyplace As String = ""
        Dim SqlConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlCn As New SqlConnection(SqlConStr)
            SqlCn.Open()
            Dim SqlCm As New SqlCommand("SELECT * FROM partymast WHERE LedgerID=" + CStr(ExLedgerID), SqlCn)
            Dim myData3 As SqlDataReader = SqlCm.ExecuteReader(CommandBehavior.CloseConnection)
            With myData3
                If .HasRows Then
                    .Read()
                    If Trim(ExPartyName) <> "" Then
                        partyplace = partyplace + (ExPartyName + " - " & .Item("place") & vbCrLf)
                    End If
                End If
            End With
            Return partyplace
        End Using
    End Function

    ''' <summary>
    ''' Builds a plain text report with one block per data row, skipping the total row: company
    ''' header, addressee with place, a bill line with amount, received, balance and due days,
    ''' optional item details, and the ledger's current balance. The result is shown in TextBox2
    ''' inside GroupControl11, laid over the grid, and saved to LBText.txt in the temp folder for
    ''' SimpleButton5 to print.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        GroupControl11.Visible = True
        GroupControl11.Location = DataGridView1.Location
        GroupControl11.Size = DataGridView1.Size
        Dim FullPrint As String = ""

        With DataGridView1
            Dim counts As Integer
            For counts = 0 To .RowCount - 2
                FullPrint = FullPrint + TableDosHeader()
                FullPrint = FullPrint + Replicate(" ", 5) + "To M/s." + GetCustomerPlacePrint(.Item("namecol", counts).Value, .Item("ledgeridcol", counts).Value) + vbCrLf
                FullPrint = FullPrint + Replicate(" ", 5) + "PENDING BILLS DETAILS" + vbCrLf
                FullPrint = FullPrint + Replicate(" ", 5) + Replicate("-", 75) + vbCrLf
                ' The bill line's field widths, 8, 11, 15, 15, 15 and 11, add up to 75, the length
                ' of the dash rules above and below it.
                FullPrint = FullPrint + Replicate(" ", 5) + "BILL NO BILL DATE         BILL AMT       RECD AMT        BAL AMT   DUE DAYS" + vbCrLf
                FullPrint = FullPrint + Replicate(" ", 5) + Replicate("-", 75) + vbCrLf

                'FILL DETAIL BILL DETAILS
                Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conDB As New SqlConnection(conStr)
                    conDB.Open()
                    ' Fetched by bill id alone, so each grid row yields exactly the one bill it
                    ' shows.
                    Dim cmdDB As New SqlCommand("SELECT SalesBillRefNo, SalesDate, BillAmount, BillReturnAmt, SalesBillID, IsPartAmt, PartAmt FROM SalesBillMain WHERE salesbillid=" + CStr(CInt(.Item("salesbillidcol", counts).Value)), conDB)
                    Dim myData As SqlDataReader = cmdDB.ExecuteReader(CommandBehavior.CloseConnection)
                    With myData
                        If .HasRows Then
                            While .Read
                                FullPrint = FullPrint + Replicate(" ", 5)
                                If Trim(.Item("salesbillrefno")) <> "" Then
                                    FullPrint = FullPrint + FT(1, Trim(.Item("salesbillrefno")), 8)
                                Else
                                    FullPrint = FullPrint + FT(8)
                                End If
                                If Trim(.Item("salesdate")) <> "" Then
                                    FullPrint = FullPrint + FT(1, Format(.Item("salesdate"), CSDateFormat), 11)
                                Else
                                    FullPrint = FullPrint + FT(11)
                                End If
                                'bill amount
                                If Trim(.Item("billamount")) <> "" Then
                                    FullPrint = FullPrint + FT(3, Format(.Item("billamount"), CSGenDecNos), 15)
                                Else
                                    FullPrint = FullPrint + FT(15)
                                End If

                                'recd amount
                                If Trim(.Item("partamt")) <> "" Then
                                    FullPrint = FullPrint + FT(3, Format(.Item("partamt"), CSGenDecNos), 15)
                                Else
                                    FullPrint = FullPrint + FT(15)
                                End If
                                'bal amount
                                If CDec(.Item("billamount") - .Item("partamt")) > 0 Then
                                    FullPrint = FullPrint + FT(3, Format(.Item("billamount") - .Item("partamt"), CSGenDecNos), 15)
                                Else
                                    FullPrint = FullPrint + FT(15)
                                End If
                                'due days
                                If Math.Abs(DateDiff(DateInterval.Day, Today, myData.Item("salesdate"))) > 0 Then
                                    FullPrint = FullPrint + FT(3, Math.Abs(DateDiff(DateInterval.Day, Today, myData.Item("salesdate"))) & " Days", 11)
                                Else
                                    FullPrint = FullPrint + FT(11)
                                End If
                                FullPrint = FullPrint + vbCrLf

                                'print bill item details also
                                If CheckEdit1.Checked = True Then
                                    Dim totalamt As Decimal = 0
                                    Using conDtl As New SqlConnection(conStr)
                                    conDtl.Open()
                                    Dim cm As New SqlCommand("SELECT * FROM SalesBillDetail WHERE salesbillid=" & myData.Item("salesbillid") & " ORDER BY slno", conDtl)
                                    Dim myData2 As SqlDataReader = cm.ExecuteReader()
                                    If myData2.HasRows Then
                                        FullPrint = FullPrint + Chr(15) + "****************************************************" + vbCrLf
                                        While myData2.Read()
                                            ' Item lines use widths 25, 8, 8 and 12, a total of
                                            ' 53, the same total as the 41 plus 12 of the ledger
                                            ' lines below.
                                            FullPrint = FullPrint + FT(1, CStr(myData2.Item("itemname")), 25)
                                            FullPrint = FullPrint + FT(3, FormatNumber((myData2.Item("qty")), 0), 8)
                                            FullPrint = FullPrint + FT(3, FormatNumber((myData2.Item("price")), 2), 8)
                                            FullPrint = FullPrint + FT(3, FormatNumber((myData2.Item("amount")), 2), 12)
                                            FullPrint = FullPrint + vbCrLf
                                        End While
                                        ' The item reader is closed before the ledger query runs
                                        ' on the same conDtl connection.
                                        myData2.Close()
                                        Dim cmLed As New SqlCommand("SELECT ledgername, amount FROM salesbillsub WHERE salesbillid=" & myData.Item("salesbillid") & " ORDER BY slno", conDtl)
                                        Dim myLed As SqlDataReader = cmLed.ExecuteReader(CommandBehavior.CloseConnection)
                                        If myLed.HasRows Then
                                            While myLed.Read
                                                FullPrint = FullPrint + FT(1, CStr(myLed.Item("ledgername")), 41)
                                                FullPrint = FullPrint + FT(3, FormatNumber((myLed.Item("amount")), 2), 12)
                                                FullPrint = FullPrint + vbCrLf
                                            End While
                                        End If
                                        FullPrint = FullPrint + "****************************************************" + Chr(18) + vbCrLf
                                    End If
                                    End Using
                                End If
                            End While
                            FullPrint = FullPrint + Replicate(" ", 5) + Replicate("-", 75) + vbCrLf + vbCrLf
                        End If
                    End With
                End Using
                ' Each entry of the dictionary returned by CurLedBalance for the row's ledger up
                ' to CSToDate prints one line: the key formatted as an amount followed by the
                ' entry's text.
                Dim ledgerBalance1 As Dictionary(Of Decimal, String) = CurLedBalance(CInt(.Item("ledgeridcol", counts).Value), CSToDate, CurAcYear)
                For Each kvp As KeyValuePair(Of Decimal, String) In ledgerBalance1
                    FullPrint = FullPrint + Replicate(" ", 5) + Chr(14) + "CURRENT BALANCE : " + Format(kvp.Key, CSGenDecNos) + " " + kvp.Value + Chr(18) + vbCrLf + vbCrLf
                Next
                FullPrint = FullPrint + vbCrLf
                FullPrint = FullPrint + vbCrLf
                FullPrint = FullPrint + vbCrLf

            Next
            ' The file is overwritten on each build, so printing always sends the latest report.
            TextBox2.Text = FullPrint
            Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            objWriter.WriteLine(TextBox2.Text)
            objWriter.Close()
        End With
    End Sub

    '*** HEADER PRINTING
    Private Function TableDosHeader() As String
        ' Returns a blank line and then the upper-cased company name, wrapped in control
        ' characters and passed through FT with width 80, followed by a line break; it begins
        ' every report block.
        Dim HeadString As String
        Dim FinalString As String
        Dim DefCompanyName As String = ""
        DefCompanyName = Chr(14) + UCase(MyCompanyName) + Chr(18)
        HeadString = ""
        HeadString = HeadString + vbCrLf
        HeadString = HeadString + FT(2, DefCompanyName, 80) + vbCrLf
        FinalString = HeadString
        Return FinalString
    End Function

    ''' <summary>
    ''' Hides the report panel and returns focus to the load button.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        SimpleButton4.Focus()
    End Sub

    ''' <summary>
    ''' Prints by having cmd type the temp file to the PRN device, so the report must have been
    ''' built with SimpleButton3 first; the process is started without waiting for it, and the same
    ''' RPrint right is checked again here.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim proc1 As New System.Diagnostics.Process
        proc1.StartInfo.FileName = "cmd.exe"
        proc1.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """ > prn"
        proc1.StartInfo.UseShellExecute = False
        proc1.StartInfo.ErrorDialog = False
        proc1.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        proc1.Start()
    End Sub
#End Region
End Class
