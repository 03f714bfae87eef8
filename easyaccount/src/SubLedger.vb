' Shows a ledger for parties of type 'Contractor', listing their Job Work, Payment and Debit Note
' entries between two dates. It works either for one selected party, with an opening-balance row,
' or for all contractors together. Choosing a party sets SupplierID, seeds the grid with the
' opening balance and appends transactions through LoadData, while RadioGroup1 index 0 switches to
' LoadFirstData for all parties. Both loaders finish with FindClosingBal, which sums the grid into
' the total and closing labels, and RowEnter shows a running balance up to the current row. The
' Excel export and PrintLedgerBook both read the grid and those labels; PrintLedgerBook fills
' TextBox1 and a temp file, which the print and save buttons then use, so it must run before them.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Office.Interop
Public Class SubLedger
    ''' <summary>
    ''' Ledger id of the contractor picked in ComboBoxEdit1. LoadData filters on it and
    ''' DayBookHeader looks up its place name; it is zero until a selection is made.
    ''' </summary>
    Private SupplierID As Integer = 0
    ''' <summary>
    ''' Resets the form to its start state. Both date pickers are limited to the company period
    ''' (CSFromDate to CSToDate) and default to its ends, then the contractor list is filled, which
    ''' selects the first party and loads its ledger. Runs on Load and again after a refresh
    ''' rebuilds the controls.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Job Work Party Ledger View")
        SupplierID = 0
        DateEdit1.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit1.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit2.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit2.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit1.DateTime = CompSetModule.CSFromDate
        DateEdit2.DateTime = CompSetModule.CSToDate
        LoadSuppliers()
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Tab is replaced by Keys.None before it reaches the base class, so it does not move focus
    ''' between controls. Escape disposes the form, the same path as the toolbar and menu exit.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Closing by any route disposes the form and then calls MemoryManagement.FlushMemory, matching
    ''' the Escape and exit handlers.
    ''' </summary>
    Private Sub SubLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub SubLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Refresh disposes the designer components and every child control, then rebuilds them with
    ''' InitializeComponent and reruns LoadSettings. Grid rows, labels and the chosen party all
    ''' return to their start state.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control takes it out of Controls, so index 0 always names the next remaining
        ' one and the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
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
    ''' Fills ComboBoxEdit1 with every 'Contractor' party ordered by name. Each entry pairs the name
    ''' with its ledger id, which is later read back as LedList.ItemData.
    ''' </summary>
    Private Sub LoadSuppliers()
        ComboBoxEdit1.Properties.Items.Clear()

        Dim ConString As String
        ConString = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using MyConnection As New SqlConnection(ConString)
            MyConnection.Open()
            Dim MyCommand As New SqlCommand("SELECT name, ledgerid FROM partymast WHERE type='Contractor' ORDER BY name", MyConnection)
            ' CloseConnection makes closing the reader also close the connection; the Using block
            ' disposes the connection in any case.
            Dim MyDataReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyDataReader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit1.Properties.Items.Add(New LedList(CStr(MyDataReader("name")), CInt(MyDataReader("ledgerid"))))
                    End While
                    ' Selecting the first entry raises SelectedIndexChanged, so the first
                    ' contractor's ledger loads straight away. With no contractors the list stays
                    ' empty and nothing loads.
                    ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Entering the party list opens its drop-down and switches RadioGroup1 to single-party mode
    ''' (index 1).
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
        RadioGroup1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Builds the single-party view: the grid is cleared, row 0 becomes the opening balance as of
    ''' DateEdit1, and LoadData appends that party's transactions after it.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim MyListData As LedList = CType(ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex), LedList)
        SupplierID = MyListData.ItemData
        Dim Balance As Decimal = 0, BalType As String = ""
        ' Only the last pair yielded by PreLedBalance is kept. Its key is the amount and its value
        ' is the side.
        For Each kvp As KeyValuePair(Of Decimal, String) In CurBalance.PreLedBalance(SupplierID, DateEdit1.DateTime)
            Balance = kvp.Key
            BalType = kvp.Value
        Next
        With Me.DataGridView1
            .Rows.Clear()
            .Rows.Add()
            .Item("detailscol", 0).Value = "Opening Balance...."
            ' A "Dr" balance goes to the debit column and a "Cr" balance to the credit column; any
            ' other side text leaves both cells empty, which the summing code reads as zero. For
            ' example, Balance 500 with "Dr" puts 500 under debit in row 0.
            If BalType = "Dr" Then
                .Item("debitcol", 0).Value = Balance
            ElseIf BalType = "Cr" Then
                .Item("creditcol", 0).Value = Balance
            End If
        End With
        ' The six summary labels are reset to "0.00" before LoadData, because FindClosingBal
        ' leaves the closing labels untouched when debit and credit are equal.
        Label1.Text = "0.00"
        Label2.Text = "0.00"
        Label3.Text = "0.00"
        Label4.Text = "0.00"
        Label5.Text = "0.00"
        Label6.Text = "0.00"
        LoadData()
    End Sub
    ''' <summary>
    ''' Appends the selected party's Job Work, Payment and Debit Note entries dated from DateEdit1
    ''' to DateEdit2, in date order, after any rows already in the grid.
    ''' </summary>
    Private Sub LoadData()
        ' Starting at the current row count keeps the opening-balance row at index 0, so the first
        ' transaction lands in row 1.
        Dim RowNumber As Integer = Me.DataGridView1.RowCount
        Dim ConString As String
        ConString = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using MyConnection As New SqlConnection(ConString)
            MyConnection.Open()
            Dim MyCommand As New SqlCommand("SELECT TransData.LedgerName, TransData.Narration, TransData.Credit, TransData.Debit, TransData.vouchertype, TransData.Date FROM TransData INNER JOIN PartyMast ON TransData.LedgerID = PartyMast.LedgerID WHERE transdata.ledgerid=@LedgerID and (PartyMast.Type = 'Contractor') AND (TransData.vouchertype = 'Job Work' OR TransData.vouchertype = 'Payment' OR TransData.vouchertype='Debit Note') AND TransData.Date >= @FromDate AND TransData.Date <= @ToDate ORDER BY TransData.Date", MyConnection)
            MyCommand.Parameters.Add("@LedgerID", SqlDbType.Int).Value = SupplierID
            ' Only the date part of each picker is sent, so both bounds are midnight of the chosen
            ' days.
            MyCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = DateEdit1.DateTime.Date
            MyCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = DateEdit2.DateTime.Date
            Dim MyDataReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyDataReader
                If .HasRows Then
                    While .Read
                        With Me.DataGridView1
                            .Rows.Add()
                            .Item("datecol", RowNumber).Value = Format(MyDataReader("date"), CompSetModule.CSDateFormat)
                            .Item("detailscol", RowNumber).Value = MyDataReader("narration")
                            ' Amounts are stored as text formatted with CSGenDecNos; the summing
                            ' code converts them back with CDec.
                            .Item("debitcol", RowNumber).Value = Format(MyDataReader("debit"), CompSetModule.CSGenDecNos)
                            .Item("creditcol", RowNumber).Value = Format(MyDataReader("credit"), CompSetModule.CSGenDecNos)
                            RowNumber = RowNumber + 1
                        End With
                    End While
                End If
            End With
            ' Totals are recomputed from the whole grid, including the opening row.
            FindClosingBal()
            Me.DataGridView1.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' All-party mode uses the same date range and voucher types as LoadData, but with no ledger
    ''' filter and no opening-balance row. The party name is put in front of each narration. It
    ''' clears the grid and resets the labels itself, since no caller does that for it.
    ''' </summary>
    Private Sub LoadFirstData()
        Dim RowNumber As Integer = 0
        Me.DataGridView1.Rows.Clear()
        Label1.Text = "0.00"
        Label2.Text = "0.00"
        Label3.Text = "0.00"
        Label4.Text = "0.00"
        Label5.Text = "0.00"
        Label6.Text = "0.00"
        Dim ConString As String
        ConString = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using MyConnection As New SqlConnection(ConString)
            MyConnection.Open()
            Dim MyCommand As New SqlCommand("SELECT TransData.LedgerName, TransData.Narration, TransData.Credit, TransData.Debit, TransData.vouchertype, TransData.Date FROM TransData INNER JOIN PartyMast ON TransData.LedgerID = PartyMast.LedgerID WHERE (PartyMast.Type = 'Contractor') AND (TransData.vouchertype = 'Job Work' OR TransData.vouchertype = 'Payment' OR TransData.vouchertype='Debit Note') AND TransData.Date >= @FromDate AND TransData.Date <= @ToDate ORDER BY TransData.Date", MyConnection)
            MyCommand.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = DateEdit1.DateTime.Date
            MyCommand.Parameters.Add("@ToDate", SqlDbType.DateTime).Value = DateEdit2.DateTime.Date
            Dim MyDataReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyDataReader
                If .HasRows Then
                    While .Read
                        With Me.DataGridView1
                            .Rows.Add()
                            .Item("datecol", RowNumber).Value = Format(MyDataReader("date"), CompSetModule.CSDateFormat)
                            .Item("detailscol", RowNumber).Value = MyDataReader("ledgername") & " - " & MyDataReader("narration")
                            .Item("debitcol", RowNumber).Value = Format(MyDataReader("debit"), CompSetModule.CSGenDecNos)
                            .Item("creditcol", RowNumber).Value = Format(MyDataReader("credit"), CompSetModule.CSGenDecNos)
                            RowNumber = RowNumber + 1
                        End With
                    End While
                End If
            End With
            FindClosingBal()
            Me.DataGridView1.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Index 0 loads all contractors at once. Index 1 returns focus to the party list, whose own
    ''' focus handler keeps the mode at 1.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 0 Then
            LoadFirstData()
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            ComboBoxEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shows the running balance up to the entered row by summing debit and credit from row 0
    ''' through e.RowIndex. For example, with an opening debit of 500 and a payment row crediting
    ''' 200, entering that row gives Debit 500 and Credit 200, so Label1 shows 300 and the credit
    ''' pair is hidden.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        Dim Debit As Decimal = 0, Credit As Decimal = 0
        With Me.DataGridView1
            For I As Integer = 0 To e.RowIndex
                ' Empty cells hold Nothing, which CDec turns into 0, so a row with only one side
                ' filled adds nothing to the other total.
                Debit = Debit + CDec(.Item("debitcol", I).Value)
                Credit = Credit + CDec(.Item("creditcol", I).Value)
            Next
        End With
        If Debit > Credit Then
            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr(Debit - Credit), True)
            Label2.Visible = False
            LabelControl7.Visible = False
            Label1.Visible = True
            LabelControl6.Visible = True
        ElseIf Credit > Debit Then
            Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, CStr(Credit - Debit), True)
            Label1.Visible = False
            LabelControl6.Visible = False
            Label2.Visible = True
            LabelControl7.Visible = True
        Else
            Label2.Visible = True
            LabelControl7.Visible = True
            Label1.Visible = True
            LabelControl6.Visible = True
            Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, "0.00", True)
            LabelControl7.Visible = True
            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, "0.00", True)
            LabelControl6.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sums every grid row into Label3 (debit total) and Label4 (credit total), then shows the
    ''' difference as a closing balance on the larger side: Label5 for debit, Label6 for credit. For
    ''' example, 1200 debit and 900 credit puts 300 in Label5 and hides the credit pair.
    ''' </summary>
    Private Sub FindClosingBal()
        Dim Debit As Decimal = 0, Credit As Decimal = 0
        With Me.DataGridView1
            For I As Integer = 0 To .RowCount - 1
                Debit = Debit + CDec(.Item("debitcol", I).Value)
                Credit = Credit + CDec(.Item("creditcol", I).Value)
            Next
        End With
        Label3.Text = GeneralSetting.GetLabelAlign(Label3, Label3.Left, Label3.Width, CStr(Debit))
        Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, CStr(Credit))
        ' When the totals are equal, neither branch runs, so Label5 and Label6 keep their earlier
        ' text and visibility. After the loaders' reset, that text is "0.00".
        If Debit > Credit Then
            Label5.Text = GeneralSetting.GetLabelAlign(Label5, Label5.Left, Label5.Width, CStr(Debit - Credit))
            Label5.Visible = True
            LabelControl10.Visible = True
            Label6.Visible = False
            LabelControl11.Visible = False
        ElseIf Credit > Debit Then
            Label6.Text = GeneralSetting.GetLabelAlign(Label6, Label6.Left, Label6.Width, CStr(Credit - Debit))
            Label6.Visible = True
            LabelControl11.Visible = True
            Label5.Visible = False
            LabelControl10.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Excel export is allowed only when the user holds the "RExcel" right for this form.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Not GeneralSetting.HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub
    ''' <summary>
    ''' Writes the grid to a new, visible Excel workbook through late-bound COM. Layout: company
    ''' name in row 1, a title in row 3, the date range in row 4, column headers in row 6 and grid
    ''' rows from row 7, followed by the totals and closing balance taken from Label3 to Label6.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim r As Integer = 0
        Dim c As Integer = 0
        Dim oRange As Excel.Range

        Dim oExcel As Object
        oExcel = CreateObject("Excel.Application")
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        oExcel.Visible = True
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet()

        Dim mrow As Integer = 1

        ' Each heading row is one cell merged across as many columns as the grid has.
        With oSheet.Range("A" & mrow, "A" & mrow).Resize(, DGV.ColumnCount)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With

        mrow = mrow + 2

        With oSheet.Range("A" & mrow, "A" & mrow).Resize(, DGV.ColumnCount)
            .Font.Bold = True
            .Font.Size = 11
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            ' The title depends on the mode: all parties for index 0, otherwise the name shown in
            ' ComboBoxEdit1.
            If Me.RadioGroup1.SelectedIndex = 0 Then
                .Value = "ALL SUB-ORDER PARTY LEDGER DETAILS..."
            Else
                .Value = "SUB-ORDER PARTY NAME :" & Me.ComboBoxEdit1.Text & " LEDGER DETAILS..."
            End If
        End With

        mrow = mrow + 1

        With oSheet.Range("A" & mrow, "A" & mrow).Resize(, DGV.ColumnCount)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "LEDGER DETAILS FROM " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat) & "..."
        End With

        mrow = mrow + 2

        For c = 0 To DGV.ColumnCount - 1
            oSheet.Cells(mrow, c + 1).value = (DGV.Columns(c).HeaderText)
            oSheet.Cells(mrow, c + 1).font.bold = True
            oSheet.Cells(mrow, c + 1).Interior.ColorIndex = 36
        Next

        mrow = mrow + 1

        With DGV
            ' Loop through the rows
            For r = 0 To .RowCount - 1
                ' Loops through items
                For t = 0 To .ColumnCount - 1
                    ' Trim turns an empty cell (Nothing) into an empty string, so blanks export as
                    ' empty cells.
                    oSheet.Cells(r + mrow, t + 1).value = Trim(.Item(t, r).Value)
                Next
            Next
        End With

        ' After the loop, r equals the grid's row count. With 10 rows, data fills rows 7 to 16,
        ' and this range runs 14 rows from header row 6 to row 19, where the closing balance line
        ' lands.
        oRange = oSheet.Range("A" & (mrow - 1), "D" & (mrow - 1)).Resize(r + 4)
        oRange.Borders.Weight = Excel.XlBorderWeight.xlThick

        ' The extra increment leaves one blank row between the data and the TOTAL line; with 10
        ' rows, TOTAL goes to row 18.
        mrow = mrow + 1

        With oSheet.Cells(r + mrow, 2)
            .value = "TOTAL..."
            .HorizontalAlignment = -4152
            .Font.Bold = True
        End With

        ' An amount is written only when its label converts to a value above zero, so a zero total
        ' leaves its cell blank.
        If CDec(Label3.Text) > 0 Then
            With oSheet.Cells(r + mrow, 3)
                .value = Format(CDec(Label3.Text), CompSetModule.CSGenDecNos)
                .Font.bold = True
            End With
        End If

        If CDec(Label4.Text) > 0 Then
            With oSheet.Cells(r + mrow, 4)
                .value = Format(CDec(Label4.Text), CompSetModule.CSGenDecNos)
                .Font.bold = True
            End With
        End If

        mrow = mrow + 1

        With oSheet.Cells(r + mrow, 2)
            .value = "CLOSING BALANCE..."
            .HorizontalAlignment = -4152
            .Font.Bold = True
        End With

        If CDec(Label5.Text) > 0 Then
            With oSheet.Cells(r + mrow, 3)
                .value = Format(CDec(Label5.Text), CompSetModule.CSGenDecNos)
                .Font.bold = True
            End With
        End If

        If CDec(Label6.Text) > 0 Then
            With oSheet.Cells(r + mrow, 4)
                .value = Format(CDec(Label6.Text), CompSetModule.CSGenDecNos)
                .Font.bold = True
            End With
        End If

        ' Columns C and D get a two-decimal number format down to the closing balance row.
        oRange = oSheet.Range("C" & (mrow - 1), "D" & (mrow - 1)).Resize(r + 2)
        oRange.NumberFormat = "0.00"

        ' Auto-fit covers the first ColumnCount minus one columns, for example A to C for a
        ' four-column grid.
        oRange = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        oRange.EntireColumn.AutoFit()

        ' Handing the instance to the user keeps Excel open after the references below are
        ' released.
        oExcel.UserControl = True
        oExcel.WindowState = -4140

        oRange = Nothing
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
    End Sub
    ''' <summary>
    ''' Sends the temp file LBText.txt to the Windows print command in a hidden cmd window.
    ''' PrintLedgerBook writes that file, so a print preview must have run first.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim myProcess As New Process
        myProcess.StartInfo.FileName = "cmd.exe"
        myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProcess.Start()
    End Sub
    ''' <summary>
    ''' Saves the print text in TextBox1 to a file the user picks, proposing the form name plus
    ''' today's date as ddMMyyyy. Errors are shown in a message box, and Finally closes the writer
    ''' whether or not writing succeeded.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim file As StreamWriter = Nothing
        Dim FileName As String = ""
        Try
            With Me.SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FileName = .FileName
                    file = New IO.StreamWriter(.FileName)
                    file.Write(Me.TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            If file IsNot Nothing Then
                file.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Hides the print preview panel and returns focus to the party list.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.GroupControl2.Visible = False
        ComboBoxEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Printing is allowed only with the "RPrint" right.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Not GeneralSetting.HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub
    ''' <summary>
    ''' Lays the grid out as fixed-width text pages of 47 rows, each with a header, and puts the
    ''' result in TextBox1 (shown in GroupControl2) and in the temp file used by the print button.
    ''' Debit and Credit accumulate across pages, so each header's brought-forward line and each
    ''' footer's carried-down line show the totals so far.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim TotalPages As Integer = 0, PageBreak As Integer = 47
        Dim Debit As Decimal = 0, Credit As Decimal = 0
        Me.GroupControl2.Visible = True
        Dim ProcessText As String = ""
        ' The page count is the row count divided by 47, rounded up. For example, 95 rows gives 95
        ' \ 47 = 2 with remainder 1, so 3 pages, while 94 rows gives exactly 2. An empty grid
        ' still gets one page.
        If Me.DataGridView1.RowCount Mod PageBreak = 0 Then
            TotalPages = Me.DataGridView1.RowCount \ PageBreak
        Else
            TotalPages = (Me.DataGridView1.RowCount \ PageBreak) + 1
        End If
        If TotalPages = 0 Then
            TotalPages = 1
        End If
        Dim n As Integer = 0
        For I As Integer = 1 To TotalPages
            ' The header receives the totals accumulated on earlier pages, so page 2 starts from
            ' page 1's totals.
            ProcessText = ProcessText & DayBookHeader(I, Debit, Credit)
            ' n is the grid row index carried across pages: page 1 prints rows 0 to 46 and leaves
            ' n at 47 for page 2.
            For J As Integer = 1 To PageBreak
                With Me.DataGridView1
                    If Trim(.Item(0, n).Value) <> "" Then
                        ' Each column is passed with its number (12, 32, 19 or 17). Blank cells
                        ' call the one-argument form with the same number, so the next column
                        ' starts in the same place.
                        ProcessText = ProcessText & GeneralSetting.FT(2, Trim(.Item(0, n).Value), 12)
                    Else
                        ProcessText = ProcessText & GeneralSetting.FT(12)
                    End If
                    If Trim(.Item(1, n).Value) <> "" Then
                        ProcessText = ProcessText & GeneralSetting.FT(1, Trim(.Item(1, n).Value), 32)
                    Else
                        ProcessText = ProcessText & GeneralSetting.FT(32)
                    End If
                    If Trim(.Item(2, n).Value) <> "" Then
                        ProcessText = ProcessText & GeneralSetting.FT(3, Format(.Item(2, n).Value, CompSetModule.CSGenDecNos), 19)
                        Debit = Debit + CDec(.Item(2, n).Value)
                    Else
                        ProcessText = ProcessText & GeneralSetting.FT(19)
                    End If
                    If Trim(.Item(3, n).Value) <> "" Then
                        ProcessText = ProcessText & GeneralSetting.FT(3, Format(.Item(3, n).Value, CompSetModule.CSGenDecNos), 17)
                        Credit = Credit + CDec(.Item(3, n).Value)
                    Else
                        ProcessText = ProcessText & GeneralSetting.FT(17)
                    End If
                    ProcessText = ProcessText & vbCrLf
                    ' Stops at the last grid row, so the final page can be short, and n is not
                    ' advanced past it. With 95 rows, the third page prints only row 94.
                    If n = (.RowCount - 1) Then
                        Exit For
                    End If
                    n = n + 1
                End With
            Next

            ' Only the last page gets the grand total and closing balance; earlier pages get a
            ' carried-down line.
            If I = TotalPages Then
                ProcessText = ProcessText & DayBookFooter(True, Debit, Credit)
            Else
                ProcessText = ProcessText & DayBookFooter(False, Debit, Credit)
            End If

        Next
        Me.TextBox1.Text = ProcessText

        ' The temp file gets the same text as TextBox1 and is overwritten on each run.
        Dim file As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        file.WriteLine(Me.TextBox1.Text)
        file.Close()

    End Sub
    ''' <summary>
    ''' Builds one page header: company name and address, then the ledger name (with its place name
    ''' when GetLedgerPlaceName returns text), then the date range with the page number, then the
    ''' column headings between 80-character dashed lines.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Temp As String = ""
        ' The company name is wrapped in control characters that are sent to the printer along
        ' with the text.
        Dim CompNam As String = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        Temp = Temp & vbCrLf
        Temp = Temp & GeneralSetting.FT(2, CompNam, 80) & vbCrLf
        Temp = Temp & GeneralSetting.FT(2, CurBalance.GetCompanyAddress, 80) & vbCrLf
        Temp = Temp & vbCrLf
        If GeneralSetting.GetLedgerPlaceName(Me.SupplierID) = "" Then
            Temp = Temp & Chr(27) & "E" & "Ledger Name : " & Me.ComboBoxEdit1.Text & Chr(27) & "F" & vbCrLf
        Else
            Temp = Temp & Chr(27) & "E" & "Ledger Name : " & Me.ComboBoxEdit1.Text & " - " & GeneralSetting.GetLedgerPlaceName(Me.SupplierID) & Chr(27) & "F" & vbCrLf
        End If
        Dim Str1 As String = "LEDGER DETAILS" & " FROM " & Format(Me.DateEdit1.DateTime, CompSetModule.CSDateFormat) & " TO " & Format(Me.DateEdit2.DateTime, CompSetModule.CSDateFormat)
        Dim Str2 As String = ("Page No : " & PgNumber)
        ' Padding puts the page number at the right edge of the 80-character line. For example, a
        ' 44-character Str1 and "Page No : 3" (11 characters) leave 25 spaces. The Chr(27) pairs
        ' around the line are printer control sequences.
        Temp = Temp & Chr(27) & "E" & Str1 & CurBalance.Replicate(" ", 80 - (Str1.Length + Str2.Length)) & Str2 & Chr(27) & "F" & vbCrLf
        Temp = Temp & CurBalance.Replicate("-", 80) & vbCrLf

        Temp = Temp & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 17) & "DETAILS" & CurBalance.Replicate(" ", 26) & "DEBIT" & CurBalance.Replicate(" ", 11) & "CREDIT" & vbCrLf
        Temp = Temp & CurBalance.Replicate("-", 80) & vbCrLf

        ' Pages after the first repeat the running totals as a brought-forward line.
        If PgNumber <> 1 Then
            Temp = Temp & CurBalance.Replicate(" ", 32) & "Brought Forward..." & GeneralSetting.FT(3, Format(DrTot, CompSetModule.CSGenDecNos), 17) & GeneralSetting.FT(3, Format(CrTot, CompSetModule.CSGenDecNos), 17) & vbCrLf
        End If

        Return Temp
    End Function
    ''' <summary>
    ''' Ends a page. Pages before the last show the running totals as carried down, between dashed
    ''' lines; the last page shows the grand totals and the closing balance, between lines of "=".
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Temp As String = ""
        If IsLastPage = False Then
            Temp = Temp & CurBalance.Replicate("-", 80) & vbCrLf
            Temp = Temp & CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, Format(DrTot, CompSetModule.CSGenDecNos), 17) & GeneralSetting.FT(3, Format(CrTot, CompSetModule.CSGenDecNos), 17) & vbCrLf
            Temp = Temp & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            Temp = Temp & CurBalance.Replicate("=", 80) & vbCrLf
            Temp = Temp & CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, Format(DrTot, CompSetModule.CSGenDecNos), 17) & GeneralSetting.FT(3, Format(CrTot, CompSetModule.CSGenDecNos), 17) & vbCrLf
            ' The closing balance goes under the debit column when debit is larger; otherwise 17
            ' spaces skip the debit column and it goes under credit. Equal totals print 0 under
            ' credit, for example 1200 and 1200.
            If DrTot > CrTot Then
                Temp = Temp & CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, Format(DrTot - CrTot, CompSetModule.CSGenDecNos), 17) & vbCrLf
            ElseIf CrTot > DrTot Then
                Temp = Temp & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, Format(CrTot - DrTot, CompSetModule.CSGenDecNos), 17) & vbCrLf
            Else
                Temp = Temp & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, Format(CrTot - DrTot, CompSetModule.CSGenDecNos), 17) & vbCrLf
            End If
            Temp = Temp & CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return Temp
    End Function
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Each menu item clicks the matching toolbar button, so the rights checks and behaviour live
    ''' in one handler each.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.ToolStripButton4.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub
End Class
