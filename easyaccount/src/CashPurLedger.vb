' Lists cash purchase bills (purbillmain rows with isotherbill set) for the current company and
' accounting year in a grid. The user enters a paid amount, paid date and remarks for each bill,
' and the changes are written back in one transaction. RadioGroup2 chooses unpaid or paid bills,
' and RadioGroup1 chooses all suppliers or only the supplier whose partyid is held in CustomerID,
' which the supplier combo sets. SimpleButton4 fills the grid and appends a totals row through
' MakeTotal; while it runs, DataLoad stops the cell handlers from placing the floating editors.
' TextEdit1, DateEdit1 and TextEdit2 are laid over grid cells, copied back on cell leave, and
' chained by Enter or Tab from amount to date to remarks to the next row. SimpleButton1 saves the
' changed rows and then rebuilds the form through ToolStripButton1.
Imports System.Data.SqlClient
Imports System.Math

Public Class CashPurLedger
    Dim CustomerID As Integer = 0

    ''' <summary>
    ''' True only while SimpleButton4 fills the grid, so CellEnter and CellClick return early
    ''' instead of opening an editor for every row added.
    ''' </summary>
    Dim DataLoad As Boolean = False

    ''' <summary>
    ''' Runs on first load and after the ToolStripButton1 rebuild. It clears the selected supplier
    ''' and the load flag, then refills the supplier list, which reselects the first supplier
    ''' through SelectedIndexChanged. Focus goes to the paid/unpaid choice.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Cash Purchase Payables")
        CustomerID = 0
        DataLoad = False
        LoadCustomers()
        RadioGroup2.Focus()
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so it is not used here for focus
    ''' movement; the KeyDown handlers below treat Tab like Enter. Escape disposes the form, and the
    ''' base call still runs afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Closing by any route releases the form and calls MemoryManagement.FlushMemory, the same pair
    ''' used by Escape and the exit commands.
    ''' </summary>
    Private Sub CashPurLedger_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub CashPurLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Rebuilds the form from scratch: every child control is disposed and the designer layout is
    ''' recreated, so the grid, editors and selections return to their first state. LoadSettings
    ''' then reloads the suppliers. Disposing a control removes it from Me.Controls, which is why
    ''' the loop always takes index 0 and ends when the collection is empty. The refresh menu item
    ''' and SimpleButton1 both route through this button.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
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
    ''' Fills the supplier combo with LedList entries for suppliers of the current company, in name
    ''' order. Each entry shows the name and carries the partyid as ItemData. Selecting index 0
    ''' fires SelectedIndexChanged, so CustomerID becomes the first supplier's partyid. With no
    ''' suppliers the combo stays empty and CustomerID keeps 0.
    ''' </summary>
    Private Sub LoadCustomers()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myConn As New SqlConnection(connectionString)
            myConn.Open()
            Dim myCmd As New SqlCommand("SELECT name, partyid FROM partymast WHERE compid=@compid and type='Supplier' ORDER BY name", myConn)
            myCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim RDR1 As SqlDataReader
            ' CloseConnection ties the connection's lifetime to the reader; the Using block also
            ' disposes it when the method ends.
            RDR1 = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With RDR1
                If .HasRows Then
                    While .Read()
                        Me.ComboBoxEdit1.Properties.Items.Add(New LedList(CStr(RDR1("name")), CInt(RDR1("partyid"))))
                    End While
                    ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Focusing the supplier list opens its drop-down and switches RadioGroup1 to index 1. That is
    ''' the single-supplier mode, in which the load queries filter on CustomerID.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.ComboBoxEdit1.ShowPopup()
        RadioGroup1.SelectedIndex = 1
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim ll As LedList
        ' An index of -1, as after the list is cleared, leaves the previous CustomerID in place.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ll = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        CustomerID = ll.ItemData
    End Sub

#Region "PAYABLE START"

    ''' <summary>
    ''' Sums bill amounts and paid amounts over every row in the grid, then appends one more row
    ''' carrying the totals, so it must run once, after all bill rows are added. For bills of 100.00
    ''' and 250.50 with 0.00 and 50.00 paid, the new row shows 350.50 and 50.00 on yellow. Because
    ''' this row is always last, the save loop and the remarks editor treat index RowCount - 2 as
    ''' the last real bill.
    ''' </summary>
    Private Sub MakeTotal()
        Dim c As Integer
        Dim Bamount As Decimal = 0
        Dim Pamount As Decimal = 0
        Dim Damount As Decimal = 0

        With DataGridView1
            For c = 0 To DataGridView1.RowCount - 1
                ' CDec parses the formatted text that SimpleButton4 put in these cells, so every
                ' row summed must hold numeric text here.
                Bamount = Bamount + CDec(.Item("billamountcol", c).Value)
                Pamount = Pamount + CDec(.Item("recdamtcol", c).Value)
            Next

            .Rows.Add()
            c = DataGridView1.RowCount - 1
            .Item("namecol", c).Value = "TOTAL AMOUNT..."

            .Item("billamountcol", c).Value = Format(Bamount, CSGenDecNos)
            .Item("billamountcol", c).Style.BackColor = Color.Yellow

            .Item("recdamtcol", c).Value = Format(Pamount, CSGenDecNos)
            .Item("recdamtcol", c).Style.BackColor = Color.Yellow

        End With
    End Sub

    ''' <summary>
    ''' Export needs the RExcel right for this form's name; without it the user only gets a message.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Writes the grid to a new, visible Excel workbook. The company name goes on row 1, a title on
    ''' row 3, headers on row 5, and one sheet row per grid row from row 6; the grid's last column
    ''' is left out. With four grid rows (three bills and the totals row), data fills rows 6 to 9,
    ''' thin borders cover A5:I9, and the 0.00 number format covers D5:I10.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0, j As Integer = 0
        Dim row As Integer

        Dim Ex As New Microsoft.Office.Interop.Excel.Application
        Ex.Visible = True
        Dim Wb As Microsoft.Office.Interop.Excel.Workbook = Ex.Workbooks.Add
        Dim wsh As Microsoft.Office.Interop.Excel.Worksheet = Wb.ActiveSheet
        Dim cell As Microsoft.Office.Interop.Excel.Range

        row = 1
        ' Resize widens the single cell to ColumnCount - 1 columns, the same count exported below,
        ' so the merged company name spans the table.
        With wsh.Range("A" & row, "A" & row).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        row = row + 2
        With wsh.Range("A" & row, "A" & row).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            ' The title follows RadioGroup1 as it is at export time, which may differ from the
            ' choice used when the grid was filled.
            If RadioGroup1.SelectedIndex = 0 Then
                .Value = "ALL CUSTOMER RECEIABLE DETAILS..."
            Else
                .Value = "PARTY NAME :" & ComboBoxEdit1.Text & " CUSTOMER RECEIABLE DETAILS..."
            End If
        End With

        row = row + 2
        ' Loops stop at ColumnCount - 2, so the grid's last column is never exported. Header cells
        ' are bold and shaded.
        For i = 0 To DGV.ColumnCount - 2
            wsh.Cells(row, (i + 1)).value = DGV.Columns(i).HeaderText
            wsh.Cells(row, (i + 1)).font.bold = True
            wsh.Cells(row, (i + 1)).Interior.ColorIndex = 36
        Next

        row = row + 1
        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Values go in as trimmed text; the amount columns get their number format
                    ' afterwards by range.
                    wsh.Cells(i + row, (j + 1)).value = (Trim(.Item(j, i).Value))
                Next
            Next

            cell = wsh.Range("A" & row - 1, "I" & row - 1).Resize(i + 1)
            cell.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
            cell = wsh.Range("D" & row - 1, "I" & row - 1).Resize(i + 2)
            cell.NumberFormat = "0.00"

        End With

        cell = wsh.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        cell.EntireColumn.AutoFit()

        ' Handing control to the user keeps Excel open after the references below are released.
        Ex.UserControl = True
        Ex.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

        cell = Nothing
        wsh = Nothing
        Wb = Nothing
        Ex = Nothing
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Places the editors the same way CellEnter does, so clicking a cell that is already current
    ''' still brings its editor back.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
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
    ''' Enter or Tab on a row with a bill id opens that bill in a CashBill window through
    ''' LoadFromDaybook. The totals row has no id, and CInt of its empty cell gives 0, so the key
    ''' then goes to the grid as usual.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If CInt(.Item("salesbillidcol", .CurrentRow.Index).Value) > 0 Then
                    e.Handled = True
                    Dim frmCash As New CashBill
                    frmCash.LoadFromDaybook(CInt(.Item("salesbillidcol", .CurrentRow.Index).Value), "Sales", 1)
                    frmCash.Show()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab ends remarks entry. The text is written to the cell here because, on the last
    ''' bill, the editor is hidden before the current cell is cleared, and CellLeave only copies
    ''' back from a visible editor. On the last bill (RowCount - 2, the row before the totals) the
    ''' confirmation panel GroupControl5 opens with focus on the save button. Otherwise the current
    ''' cell moves to the next row's paid amount and the entry cycle repeats there.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("remarkscol", .CurrentRow.Index).Value = TextEdit2.Text
                If .CurrentRow.Index = .RowCount - 2 Then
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

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for that character and the
    ''' text typed so far.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Fills the grid from purbillmain for the current company and year, cash-purchase bills only.
    ''' RadioGroup2 index 0 selects unpaid bills (ispaid False) and any other index paid ones.
    ''' RadioGroup1 index 0 takes all suppliers and any other index only CustomerID. The four
    ''' branches differ only in these filters; each clears the grid and adds one row per bill in
    ''' purchase-date order, plus the totals row when at least one bill was read. With no bills the
    ''' grid stays empty.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton4.Click
        ' Set before any row is added, so the CellEnter events raised while the grid changes do
        ' not open editors mid-load.
        DataLoad = True
        If RadioGroup2.SelectedIndex = 0 Then
            If RadioGroup1.SelectedIndex = 0 Then
                Dim c As Integer = 0
                DataGridView1.Rows.Clear()
                Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Using cn As New SqlConnection(connectionString)
                    cn.Open()
                    Dim MyCmd As New SqlCommand("SELECT purchaseDate, purBillNo, suppliername, BillAmount, transrefno, purbillid, partamt, paiddate, remarks FROM purbillmain WHERE isotherbill='True' and ispaid='False' and (CompID =@compid) AND (Year =@year) ORDER BY purchasedate", cn)
                    MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyCmd.Parameters.AddWithValue("@year", CurAcYear)
                    Dim RDR As SqlDataReader
                    RDR = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With RDR
                        If .HasRows Then
                            While .Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("datecol", c).Value = Format(RDR("purchasedate"), CSDateFormat)
                                    .Item("billnocol", c).Value = RDR("purbillno")
                                    .Item("namecol", c).Value = RDR("suppliername")
                                    .Item("billamountcol", c).Value = Format(RDR("billamount"), CSGenDecNos)
                                    .Item("remarkscol", c).Value = RDR("remarks")
                                    .Item("recdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    ' oldrecdamtcol keeps the amount as loaded, so SimpleButton1
                                    ' can tell which rows the user changed.
                                    .Item("oldrecdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    ' A null paid date leaves the date cell empty, and the date
                                    ' editor then starts at the bill date.
                                    If Not IsDBNull(RDR("paiddate")) Then .Item("recddatecol", c).Value = Format(RDR("paiddate"), CSDateFormat)
                                    ' The age is the whole days between the purchase date and
                                    ' today, with the sign dropped, and it goes into exactly one
                                    ' bucket. Ages of 0 to 30 go in _30DaysCol, 31 to 60 in
                                    ' _60DaysCol, and anything older in _90DaysCol; a bill dated
                                    ' 45 days ago shows 45 in _60DaysCol.
                                    If Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 30 Then
                                        .Item("_30DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    ElseIf Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 60 Then
                                        .Item("_60DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    Else
                                        .Item("_90DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    End If
                                    ' salesbillidcol carries purbillid; the save and the CashBill
                                    ' drill-down both key on it.
                                    .Item("salesbillidcol", c).Value = RDR("purbillid")
                                    c = c + 1
                                End With
                            End While
                            ' Runs only when rows were read, after the read loop, so the totals
                            ' row is always last.
                            MakeTotal()
                        End If
                    End With
                    DataGridView1.Focus()
                End Using
            Else
                Dim c As Integer = 0
                DataGridView1.Rows.Clear()
                Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Using cn As New SqlConnection(connectionString)
                    cn.Open()
                    Dim MyCmd As New SqlCommand("SELECT remarks, purchasedate, purBillNo, suppliername, BillAmount, transrefno, purbillid, partamt, paiddate FROM purbillmain WHERE isotherbill='True' and supplierid=@supplierid and ispaid='False' and (CompID =@compid) AND (Year =@year) ORDER BY purchasedate", cn)
                    ' CustomerID comes from the supplier combo and is 0 when no supplier was
                    ' listed.
                    MyCmd.Parameters.AddWithValue("@supplierid", CustomerID)
                    MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyCmd.Parameters.AddWithValue("@year", CurAcYear)
                    Dim RDR As SqlDataReader
                    RDR = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With RDR
                        If .HasRows Then
                            While .Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("datecol", c).Value = Format(RDR("purchasedate"), CSDateFormat)
                                    .Item("billnocol", c).Value = RDR("purbillno")
                                    .Item("namecol", c).Value = RDR("suppliername")
                                    .Item("billamountcol", c).Value = Format(RDR("billamount"), CSGenDecNos)
                                    .Item("remarkscol", c).Value = RDR("remarks")
                                    .Item("recdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    .Item("oldrecdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    If Not IsDBNull(RDR("paiddate")) Then .Item("recddatecol", c).Value = Format(RDR("paiddate"), CSDateFormat)
                                    If Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 30 Then
                                        .Item("_30DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    ElseIf Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 60 Then
                                        .Item("_60DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    Else
                                        .Item("_90DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    End If
                                    .Item("salesbillidcol", c).Value = RDR("purbillid")
                                    c = c + 1
                                End With
                            End While
                            MakeTotal()
                        End If
                    End With
                    DataGridView1.Focus()
                End Using
            End If
        Else
            If RadioGroup1.SelectedIndex = 0 Then
                Dim c As Integer = 0
                DataGridView1.Rows.Clear()
                Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Using cn As New SqlConnection(connectionString)
                    cn.Open()
                    Dim MyCmd As New SqlCommand("SELECT remarks, purchasedate, purBillNo, suppliername, BillAmount, transrefno, purbillid, partamt, paiddate FROM purbillmain WHERE isotherbill='True' and ispaid='True' and (CompID =@compid) AND (Year =@year) ORDER BY purchasedate", cn)
                    MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyCmd.Parameters.AddWithValue("@year", CurAcYear)
                    Dim RDR As SqlDataReader
                    RDR = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With RDR
                        If .HasRows Then
                            While .Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("datecol", c).Value = Format(RDR("purchasedate"), CSDateFormat)
                                    .Item("billnocol", c).Value = RDR("purbillno")
                                    .Item("namecol", c).Value = RDR("suppliername")
                                    .Item("remarkscol", c).Value = RDR("remarks")
                                    .Item("billamountcol", c).Value = Format(RDR("billamount"), CSGenDecNos)
                                    .Item("recdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    .Item("oldrecdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    If Not IsDBNull(RDR("paiddate")) Then .Item("recddatecol", c).Value = Format(RDR("paiddate"), CSDateFormat)
                                    If Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 30 Then
                                        .Item("_30DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    ElseIf Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 60 Then
                                        .Item("_60DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    Else
                                        .Item("_90DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    End If
                                    .Item("salesbillidcol", c).Value = RDR("purbillid")
                                    c = c + 1
                                End With
                            End While
                            MakeTotal()
                        End If
                    End With
                    DataGridView1.Focus()
                End Using
            Else
                Dim c As Integer = 0
                DataGridView1.Rows.Clear()
                Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Using cn As New SqlConnection(connectionString)
                    cn.Open()
                    Dim MyCmd As New SqlCommand("SELECT remarks, purchasedate, purbillno, suppliername, BillAmount, transrefno, purbillid, partamt, paiddate FROM purbillmain WHERE isotherbill='True' and supplierid=@supplierid and ispaid='True' and (CompID =@compid) AND (Year =@year) ORDER BY purchasedate", cn)
                    MyCmd.Parameters.AddWithValue("@supplierid", CustomerID)
                    MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyCmd.Parameters.AddWithValue("@year", CurAcYear)
                    Dim RDR As SqlDataReader
                    RDR = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With RDR
                        If .HasRows Then
                            While .Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("datecol", c).Value = Format(RDR("purchasedate"), CSDateFormat)
                                    .Item("billnocol", c).Value = RDR("purbillno")
                                    .Item("namecol", c).Value = RDR("suppliername")
                                    .Item("remarkscol", c).Value = RDR("remarks")
                                    .Item("billamountcol", c).Value = Format(RDR("billamount"), CSGenDecNos)
                                    .Item("recdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    .Item("oldrecdamtcol", c).Value = Format(RDR("partamt"), CSGenDecNos)
                                    If Not IsDBNull(RDR("paiddate")) Then .Item("recddatecol", c).Value = Format(RDR("paiddate"), CSDateFormat)
                                    If Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 30 Then
                                        .Item("_30DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    ElseIf Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate"))) <= 60 Then
                                        .Item("_60DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    Else
                                        .Item("_90DaysCol", c).Value = Abs(DateDiff(DateInterval.Day, Today, RDR("purchasedate")))
                                    End If
                                    .Item("salesbillidcol", c).Value = RDR("purbillid")
                                    c = c + 1
                                End With
                            End While
                            MakeTotal()
                        End If
                    End With
                    DataGridView1.Focus()
                End Using
            End If
        End If
        ' Cleared before the current cell is set, so this assignment fires CellEnter and opens the
        ' editor on the first bill's paid amount.
        DataLoad = False
        With DataGridView1
            If .RowCount > 0 Then .CurrentCell = .Item("recdamtcol", 0)
        End With
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the matching floating editor when the current cell moves into column 4, 5 or 6, loads
    ''' it with the cell value and lays it over the cell. GetCellDisplayRectangle is relative to the
    ''' grid, and adding the grid's Left and Top converts it to the grid's container. The editors
    ''' must share that container for this placement to line up.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 4 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    ' The paid date is limited to the range from the bill date to CSToDate. An
                    ' empty date cell starts the editor at the bill date.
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
    ''' Copies the editor's value back into the cell being left and hides the editor; dates are
    ''' stored as text in CSDateFormat. The Visible check means a cell left while its editor is
    ''' hidden keeps its value. TextEdit2_KeyDown relies on this when it hides the editor first on
    ''' the last row.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 4 Then
                If TextEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If DateEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Format(DateEdit1.DateTime, CSDateFormat)
                DateEdit1.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab accepts the paid amount only when it lies between 0 and the row's bill amount.
    ''' For a bill of 1200.00, typing 1500 is rejected: the editor resets to 0.00 and Timer1 sets
    ''' the status label blinking. An accepted amount moves the current cell to the paid date, which
    ''' copies the amount back through CellLeave and opens the date editor through CellEnter.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If CDec(TextEdit1.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type CASH BILL PAID AMOUNT..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CASH BILL PAID AMOUNT..!!", "PAID AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Text = "0.00"
                    TextEdit1.Focus()
                    Exit Sub
                End If
                If CDec(TextEdit1.Text) > CDec(.Item("billamountcol", .CurrentRow.Index).Value) Then
                    ToolStripStatusLabel1.Text = "Please Type CASH BILL PAID AMOUNT..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CASH BILL PAID AMOUNT..!!", "PAID AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Text = "0.00"
                    TextEdit1.Focus()
                    Exit Sub
                End If
                .CurrentCell = .Item("recddatecol", .CurrentRow.Index)
                ' Stops any blinking left from an earlier rejected entry and hides the label.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Toggling visibility on each tick makes the warning blink until TextEdit1_KeyDown disables
    ''' the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves from the paid date to remarks. CellLeave copies the date into its cell on
    ''' the way.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .CurrentCell = .Item("remarkscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Closes the confirmation panel without saving; the grid keeps the values entered.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton2.Click
        SimpleButton1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Saves, inside one transaction, every bill row whose paid amount differs from the amount
    ''' loaded; rows 0 to RowCount - 2 are checked, which leaves out the totals row. A positive
    ''' amount marks the bill paid and stores the amount, date and remarks. Zero or less marks it
    ''' unpaid and clears remarks, while still storing the amount and date. Any error jumps to
    ''' Tran_Error, and every update made so far is rolled back.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton1.Click
        On Error GoTo Tran_Error
        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(connectionString)
        conn.Open()

        Dim myCmd As New SqlCommand()
        myCmd.Connection = conn

        Dim myTrans As SqlTransaction
        myTrans = conn.BeginTransaction()
        myCmd.Transaction = myTrans

        Dim c As Integer
        With DataGridView1
            If .RowCount > 0 Then
                For c = 0 To .RowCount - 2
                    ' A negative loaded amount counts as 0 here, so a row loaded at -10.00 and
                    ' left at 0.00 is not written.
                    If .Item("recdamtcol", c).Value <> IIf(.Item("oldrecdamtcol", c).Value < 0, 0, .Item("oldrecdamtcol", c).Value) Then
                        If .Item("recdamtcol", c).Value > 0 Then

                            myCmd.CommandText = "UPDATE purbillmain SET partamt=@partamt, paiddate=@paiddate, remarks=@remarks, ispaid='True' WHERE isotherbill='True' and purbillid=@purbillid and compid=@compid"
                            myCmd.Parameters.Clear()
                            myCmd.Parameters.AddWithValue("@partamt", CDec(.Item("recdamtcol", c).Value))
                            ' The paid date goes to the database as MM/dd/yyyy text. CDate needs
                            ' the date cell to hold a date; an empty cell raises an error, which
                            ' sends control to Tran_Error.
                            myCmd.Parameters.AddWithValue("@paiddate", Format(CDate(.Item("recddatecol", c).Value), "MM/dd/yyyy"))
                            ' Appending an empty string turns a missing remark into empty text.
                            myCmd.Parameters.AddWithValue("@remarks", .Item("remarkscol", c).Value & "")
                            myCmd.Parameters.AddWithValue("@purbillid", CInt(.Item("salesbillidcol", c).Value))
                            myCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            myCmd.ExecuteNonQuery()

                        Else

                            myCmd.CommandText = "UPDATE purbillmain SET partamt=@partamt, paiddate=@paiddate, remarks='', ispaid='False' WHERE isotherbill='True' and purbillid=@purbillid and compid=@compid"
                            myCmd.Parameters.Clear()
                            myCmd.Parameters.AddWithValue("@partamt", CDec(.Item("recdamtcol", c).Value))
                            myCmd.Parameters.AddWithValue("@paiddate", Format(CDate(.Item("recddatecol", c).Value), "MM/dd/yyyy"))
                            myCmd.Parameters.AddWithValue("@purbillid", CInt(.Item("salesbillidcol", c).Value))
                            myCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            myCmd.ExecuteNonQuery()

                        End If
                    End If
                Next
            End If
        End With

        ' Commit happens only after every changed row is written. The success message appears
        ' whenever the grid has rows, even if no row changed.
        myTrans.Commit()
        If DataGridView1.RowCount > 0 Then MsgBox("PAID AMOUNT SAVED SUCCESSFULLY..!!", MsgBoxStyle.OkOnly, "SAVED..!!")
        myTrans.Dispose()
        myTrans = Nothing
        myCmd = Nothing
        conn.Close()
        conn.Dispose()
        ' Rebuilding the form empties the grid, so the user must load again to see the saved
        ' state.
        ToolStripButton1.PerformClick()
        Exit Sub

' Reached from any failing step, including opening the connection. The transaction is rolled back
' only if it was begun, and the error number and text are shown.
Tran_Error:
        If myTrans IsNot Nothing Then myTrans.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub
End Class
