''' <summary>
''' Lists unpaid credit purchase bills for the current company in a grid, either for every supplier
''' or for the one picked in the supplier combo, and ends the list with a yellow total row.
''' LoadSettings runs on load and after a rebuild: it fills the supplier list and then loads all
''' bills. Picking a supplier loads only that supplier's bills, and choosing the first radio option
''' reloads all of them. SupplierID is set by the combo and read by the single-supplier query and
''' the print header. The filled grid feeds both the Excel export and an 80-column text ledger. That
''' ledger is written to a temp file, which a separate button sends to the print command, so the
''' ledger must be prepared before that button is used.
''' </summary>
Public Class PurLedger

    ''' <summary>
    ''' Holds the partyid of the supplier picked in the combo. It stays zero until a selection is
    ''' made and is reset to zero on every LoadSettings.
    ''' </summary>
    Private SupplierID As Integer = 0

    Private Sub LoadSettings()
        Me.Text = FText("Purchase Payable")

        ' If selecting the first supplier raises the selection handler, that supplier's bills load
        ' first. LoadAllData runs last, so the form opens on the all-supplier view.
        SupplierID = 0
        LoadSuppliers()

        RadioGroup1.Focus()

        LoadAllData()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is passed on as no key, so the form's own dialog-key handling does not move focus
        ' for it.
        If keyData = Keys.Tab Then keyData = Keys.None
        ' Escape tears the form down the same way as the close, exit and toolbar close paths. The
        ' base call below still receives the key.
        If keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Closing by any route ends in the same teardown as Escape and the exit commands.
    ''' </summary>
    Private Sub PurLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub PurLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Refresh rebuilds the whole form. It disposes the components and every control and
        ' re-runs the designer setup. Reassigning the WithEvents fields reattaches the handlers
        ' before LoadSettings reloads the data.
        components.Dispose()
        ' Disposing a control removes it from Controls, so the count falls each pass and index 0
        ' is always the next control. Walking indices upward would skip every other control.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()

        LoadSettings()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Fills the combo with LedList items that pair each supplier's name with its partyid, sorted
    ''' by name and limited to the current company. With no rows the combo stays empty and no
    ''' selection is made.
    ''' </summary>
    Private Sub LoadSuppliers()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim conString As String
        conString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlClient.SqlConnection(conString)
            Con.Open()
            Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand( _
            "SELECT name, partyid FROM partymast WHERE compid=@compid and type='Supplier' ORDER BY name", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader. The Using block also
            ' disposes the connection when the method ends.
            Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Dr
                If .HasRows Then
                    Do While .Read = True
                        ComboBoxEdit1.Properties.Items.Add(New LedList(CStr(Dr("name")), CInt(Dr("partyid"))))
                    Loop
                    ' Selecting the first item can raise SelectedIndexChanged, which sets
                    ' SupplierID and loads that supplier's bills.
                    ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Entering the combo opens its list and moves the radio group to the single-supplier option.
    ''' That option's handler focuses the combo again. The index is already 1 by then, so the chain
    ''' does not repeat.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
        RadioGroup1.SelectedIndex = 1
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Clearing the items leaves no selection (index below zero), and there is then no supplier
        ' to load.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' The item comes back as an Object and is treated as LedList. ItemData is the partyid
        ' stored by LoadSuppliers.
        Dim lst As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        SupplierID = lst.ItemData
        LoadSingleData()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every unpaid credit bill of the company. The SQL computes the balance
    ''' as bill amount minus part amount, and the rows are ordered by purchase date. When
    ''' earlier-year entries are hidden, the query is limited to the current accounting year.
    ''' </summary>
    Private Sub LoadAllData()
        Dim rcount = 0
        DataGridView1.Rows.Clear()
        Dim conString As String
        conString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlClient.SqlConnection(conString)
            Con.Open()

            Dim Strsql As String = ""
            If CSShowPreYearEntries = False Then
                Strsql = "SELECT purchasedate, purbillno, suppliername, BillAmount, PartAmt, BillAmount - PartAmt " & _
                "AS BalAmt, transrefno, purbillid FROM purbillmain WHERE creditcash='Credit Bill' and ispaid='False' and (CompID =@compid) AND (Year =@year) ORDER BY purchasedate"
            Else
                Strsql = "SELECT purchasedate, purbillno, suppliername, BillAmount, PartAmt, BillAmount - PartAmt " & _
                "AS BalAmt, transrefno, purbillid FROM purbillmain WHERE creditcash='Credit Bill' and ispaid='False' and (CompID =@compid) ORDER BY purchasedate"
            End If
            Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Strsql, Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' The year parameter exists only in the year-filtered query. If CurAcYear is Nothing,
            ' an empty string is sent instead, so the parameter still carries a value.
            If CSShowPreYearEntries = False Then Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Dr
                If .HasRows Then
                    Do While .Read = True
                        With DataGridView1
                            .Rows.Add()
                            ' rcount starts at zero after the Clear above, so it tracks the index
                            ' of the row just added.
                            .Item("datecol", rcount).Value = Format(Dr("purchasedate"), CSDateFormat)
                            .Item("billnocol", rcount).Value = Dr("purbillno")
                            .Item("namecol", rcount).Value = Dr("suppliername")
                            .Item("billamountcol", rcount).Value = Format(Dr("billamount"), CSGenDecNos)
                            .Item("recdamtcol", rcount).Value = Format(Dr("partamt"), CSGenDecNos)
                            .Item("balamtcol", rcount).Value = Format(Dr("balamt"), CSGenDecNos)

                            ' Age is the absolute day gap between today and the purchase date, and
                            ' only one of the three age columns is filled for each row. A
                            ' 45-day-old bill fails the 30 test, passes the 60 test, and puts 45
                            ' in _60DaysCol. Anything older than 60 days, even 200, goes to
                            ' _90DaysCol.
                            If Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate")))) <= 30 Then
                                .Item("_30DaysCol", rcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate"))))
                            ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate")))) <= 60 Then
                                .Item("_60DaysCol", rcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate"))))
                            Else
                                .Item("_90DaysCol", rcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate"))))
                            End If

                            ' The bill id is kept in the row so the grid's KeyDown handler can
                            ' open the bill. The total row leaves this cell empty.
                            .Item("salesbillidcol", rcount).Value = Dr("purbillid")

                            rcount = rcount + 1
                        End With
                    Loop
                    ' The total row is added only when rows were read. An empty result leaves an
                    ' empty grid with no total.
                    MakeTotal()
                End If
            End With
            DataGridView1.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Same as LoadAllData, except the query is also filtered on the SupplierID field set by the
    ''' combo. The ageing rules and the total row work the same way.
    ''' </summary>
    Private Sub LoadSingleData()
        Dim rcount = 0
        DataGridView1.Rows.Clear()
        Dim conString As String
        conString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlClient.SqlConnection(conString)
            Con.Open()

            Dim Strsql As String = ""
            If CSShowPreYearEntries = False Then
                Strsql = "SELECT purchasedate, purbillno, suppliername, BillAmount, PartAmt, BillAmount - PartAmt " & _
                "AS BalAmt, transrefno, purbillid FROM purbillmain WHERE creditcash='Credit Bill' and supplierid=" & _
                "@supplierid and ispaid='False' and (CompID =@compid) AND (Year =@year) ORDER BY purchasedate"
            Else
                Strsql = "SELECT purchasedate, purbillno, suppliername, BillAmount, PartAmt, BillAmount - PartAmt " & _
                "AS BalAmt, transrefno, purbillid FROM purbillmain WHERE creditcash='Credit Bill' and supplierid=" & _
                "@supplierid and ispaid='False' and (CompID =@compid) ORDER BY purchasedate"
            End If
            Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Strsql, Con)
            ' SupplierID must already hold the picked supplier's partyid. At zero the query
            ' matches only bills stored with supplierid 0.
            Cmd.Parameters.AddWithValue("@supplierid", SupplierID)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            If CSShowPreYearEntries = False Then Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Dr
                If .HasRows Then
                    Do While .Read = True
                        With DataGridView1
                            .Rows.Add()
                            .Item("datecol", rcount).Value = Format(Dr("purchasedate"), CSDateFormat)
                            .Item("billnocol", rcount).Value = Dr("purbillno")
                            .Item("namecol", rcount).Value = Dr("suppliername")
                            .Item("billamountcol", rcount).Value = Format(Dr("billamount"), CSGenDecNos)
                            .Item("recdamtcol", rcount).Value = Format(Dr("partamt"), CSGenDecNos)
                            .Item("balamtcol", rcount).Value = Format(Dr("balamt"), CSGenDecNos)

                            If Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate")))) <= 30 Then
                                .Item("_30DaysCol", rcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate"))))
                            ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate")))) <= 60 Then
                                .Item("_60DaysCol", rcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate"))))
                            Else
                                .Item("_90DaysCol", rcount).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Dr("purchasedate"))))
                            End If

                            .Item("salesbillidcol", rcount).Value = Dr("purbillid")

                            rcount = rcount + 1
                        End With
                    Loop
                    MakeTotal()
                End If
            End With
            DataGridView1.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Sums the formatted bill, part-paid and balance strings of every row now in the grid, then
    ''' appends a total row. It must run only once per load: a second call would also add the
    ''' earlier total row into the sums. For example, rows of 100.00 and 250.50 give a bill total of
    ''' 350.50.
    ''' </summary>
    Private Sub MakeTotal()
        Dim OBTot As Decimal = 0, DrTot As Decimal = 0, CrTot As Decimal = 0, BalTot As Decimal
        Dim i As Integer = 0
        With DataGridView1
            For i = 0 To DataGridView1.RowCount - 1
                OBTot += CDec(.Item("billamountcol", i).Value)
                DrTot += CDec(.Item("recdamtcol", i).Value)
                BalTot += CDec(.Item("balamtcol", i).Value)
            Next

            ' The total row is appended last. PrintLedgerBook relies on this and treats the final
            ' grid row as the total, not as a bill.
            .Rows.Add()
            i = DataGridView1.RowCount - 1
            .Item("namecol", i).Value = "TOTAL AMOUNT..."
            .Item("billamountcol", i).Value = Format(OBTot, CSGenDecNos)
            .Item("billamountcol", i).Style.BackColor = Color.Yellow
            .Item("recdamtcol", i).Value = Format(DrTot, CSGenDecNos)
            .Item("recdamtcol", i).Style.BackColor = Color.Yellow
            .Item("balamtcol", i).Value = Format(BalTot, CSGenDecNos)
            .Item("balamtcol", i).Style.BackColor = Color.Yellow
        End With
    End Sub

    ''' <summary>
    ''' Index 0 reloads every supplier's bills. Index 1 only moves focus to the combo, and the grid
    ''' keeps its contents until a supplier is picked.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If (RadioGroup1.SelectedIndex = 0) Then
            LoadAllData()
        ElseIf (RadioGroup1.SelectedIndex = 1) Then
            ComboBoxEdit1.Focus()
        End If
    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The check uses the form name plus a right key, and it stops the export before Excel is
        ' started.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens a visible new Excel workbook and writes the grid into it. The company name goes in row
    ''' 1, a title in row 3, headers in row 5 and data from row 6. Every grid column except the last
    ''' is copied.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        ' Load Excel, Instantiate Excel
        Dim i As Integer = 0, j As Integer = 0
        Dim objXL As Microsoft.Office.Interop.Excel.Application
        Dim objwb As Microsoft.Office.Interop.Excel.Workbook
        Dim objsheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim objRange As Microsoft.Office.Interop.Excel.Range

        objXL = New Microsoft.Office.Interop.Excel.Application()
        objXL.Visible = True
        objwb = objXL.Workbooks.Add
        objsheet = objwb.ActiveSheet

        Dim rcnt As Integer = 1
        ' A one-cell range widened to ColumnCount - 1 columns. With 10 grid columns this is A1:I1,
        ' merged so the name spans the table.
        objRange = objsheet.Range("A" & rcnt & "", "A" & rcnt & "").Resize(, DGV.ColumnCount - 1)
        objRange.Font.Bold = True
        objRange.Font.Size = 16
        objRange.HorizontalAlignment = -4108    ' = Center
        objRange.VerticalAlignment = -4108
        objRange.Merge()
        objRange.Value = MyCompanyName
        rcnt = rcnt + 2
        objRange = objsheet.Range("A" & rcnt & "", "A" & rcnt & "").Resize(, DGV.ColumnCount - 1)
        objRange.Font.Bold = True
        objRange.Font.Size = 12
        objRange.VerticalAlignment = -4108
        objRange.Merge()
        ' The title follows the radio choice, and the supplier title uses the combo's current
        ' text.
        If (RadioGroup1.SelectedIndex = 0) Then
            objRange.Value = "ALL SUPPLIER PAYABLE DETAILS..."
        Else
            objRange.Value = "PARTY NAME :" & ComboBoxEdit1.Text & " SUPPLIER PAYABLE DETAILS..."
        End If
        rcnt = rcnt + 2

        For i = 0 To DGV.ColumnCount - 2
            objsheet.Cells(rcnt, i + 1).value = DGV.Columns(i).HeaderText
            objsheet.Cells(rcnt, i + 1).font.bold = True
            objsheet.Cells(rcnt, i + 1).Interior.ColorIndex = 36
        Next
        rcnt = rcnt + 1

        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Trim turns each cell value into text, and an empty cell becomes an empty
                    ' string. The number format below is applied afterwards.
                    objsheet.Cells(i + rcnt, j + 1).value = Trim(.Item(j, i).Value)
                Next j
            Next i
        End With
        ' When the For loop ends, i equals RowCount. With 20 grid rows, the bordered block covers
        ' the header row plus 20 data rows in columns A to I, whatever the grid's column count.
        objRange = objsheet.Range("A" & rcnt - 1 & "", "I" & rcnt - 1 & "").Resize(i + 1)
        objRange.Borders.Weight = 2
        ' Columns D to F get a two-decimal format from the header row down, and the block runs one
        ' row past the last data row.
        objRange = objsheet.Range("D" & rcnt - 1 & "", "F" & rcnt - 1 & "").Resize(i + 2)
        objRange.NumberFormat = "0.00"

        objRange = objsheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        objRange.EntireColumn.AutoFit()
        ' Control of the workbook passes to the user, so Excel stays open after the references
        ' below are dropped.
        objXL.UserControl = True
        objXL.WindowState = -4140

        objRange = Nothing
        objsheet = Nothing
        objwb = Nothing
        objXL = Nothing
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    ''' <summary>
    ''' Lays out the grid's bill rows as fixed-width text pages of up to 47 lines. Each page has a
    ''' header and a footer, and running debit and credit totals carry from page to page. The result
    ''' is shown in the preview panel and saved to a temp file for printing. RowCount - 1 leaves out
    ''' the total row.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim pagectr As Integer = 0
        GroupControl2.Visible = True
        Dim totpgs As Integer = 0, pgleng As String = ""

        Dim TotDr As Decimal = 0.0, TotCr As Decimal = 0.0
        Dim LinesPerPage As Integer = 47
        ' Page count example: 48 grid rows give 47 bills, and 47 Mod 47 is 0, so one page. 49 rows
        ' give 48 bills, so 48 \ 47 + 1 makes two pages.
        If (DataGridView1.RowCount - 1) Mod LinesPerPage = 0 Then
            totpgs = (DataGridView1.RowCount - 1) / LinesPerPage
        Else
            totpgs = ((DataGridView1.RowCount - 1) \ LinesPerPage) + 1
        End If

        ' A grid holding no bill rows still prints one page, with just a header and a closing
        ' footer.
        If totpgs = 0 Then totpgs = 1

        Dim j As Integer = 0
        For pagectr = 1 To totpgs
            ' TotDr and TotCr hold the totals of all earlier pages at this point, so page 2's
            ' brought-forward figure equals page 1's carried-down one.
            pgleng = pgleng & DayBookHeader(pagectr, TotDr, TotCr)
            With DataGridView1
                ' j carries on across pages, so each page starts at the next unprinted row. The
                ' loop leaves early at the last bill row, so the final page can be short. The four
                ' fields are padded to 12, 32, 19 and 17 characters, which fills the 80-column
                ' line.
                For i = 1 To Math.Min(LinesPerPage, .RowCount - 1)
                    ' Grid columns 0 and 1 fill the date and details fields. Column 4 fills the
                    ' debit field and column 3 the credit field, and each adds into its running
                    ' total when not blank.
                    If Trim(.Item(0, j).Value) <> "" Then
                        pgleng = pgleng & FT(2, Trim(.Item(0, j).Value), 12)
                    Else
                        pgleng = pgleng & FT(12)
                    End If

                    If Trim(.Item(1, j).Value) <> "" Then
                        pgleng = pgleng & FT(1, Trim(.Item(1, j).Value), 32)
                    Else
                        pgleng = pgleng & FT(32)
                    End If
                    If Trim(.Item(4, j).Value) <> "" Then
                        pgleng = pgleng & FT(3, Format(.Item(4, j).Value, CSGenDecNos), 19)
                        TotDr = TotDr + CDec(.Item(4, j).Value)
                    Else
                        pgleng = pgleng & FT(19)
                    End If
                    If Trim(.Item(3, j).Value) <> "" Then
                        pgleng = pgleng & FT(3, Format(.Item(3, j).Value, CSGenDecNos), 17)
                        TotCr = TotCr + CDec(.Item(3, j).Value)
                    Else
                        pgleng = pgleng & FT(17)
                    End If
                    pgleng = pgleng & vbCrLf
                    If (j = .RowCount - 2) Then
                        Exit For
                    Else
                        j = j + 1
                    End If
                Next
            End With
            ' Only the last page gets the grand total and closing balance. The other pages end
            ' with the running totals carried down.
            If pagectr = totpgs Then
                pgleng = pgleng & DayBookFooter(True, TotDr, TotCr)
            Else
                pgleng = pgleng & DayBookFooter(False, TotDr, TotCr)
            End If
        Next
        TextBox1.Text = pgleng
        ' Writes to a fixed name in the temp folder and replaces any earlier file. SimpleButton1
        ' prints this file, so it reflects the most recent preparation.
        Dim sw As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        sw.WriteLine(TextBox1.Text)
        sw.Close()
    End Sub

    ''' <summary>
    ''' Builds one page header: the company name and address, the ledger name, a right-aligned page
    ''' number, and the column headings. Printer control characters surround the name and the ledger
    ''' lines.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim HeadStr As String = ""
        Dim Tmp = Chr(14) & UCase(MyCompanyName) & Chr(18)

        HeadStr = HeadStr & vbCrLf
        HeadStr = HeadStr & FT(2, Tmp, 80) & vbCrLf
        HeadStr = HeadStr & FT(2, GetCompanyAddress, 80) & vbCrLf

        HeadStr = HeadStr & vbCrLf
        If (RadioGroup1.SelectedIndex = 0) Then
            HeadStr = HeadStr & Chr(27) & "E" & "Ledger Name : ALL SUPPLIERS" & Chr(27) & "F" & vbCrLf
        ElseIf (GetLedgerPlaceName(SupplierID) = "") Then
            HeadStr = HeadStr & Chr(27) & "E" & "Ledger Name : " & Me.ComboBoxEdit1.Text & Chr(27) & "F" & vbCrLf
        Else
            HeadStr = HeadStr & Chr(27) & "E" & "Ledger Name : " & Me.ComboBoxEdit1.Text & " - " & _
                        GetLedgerPlaceName(SupplierID) & Chr(27) & "F" & vbCrLf
        End If

        Tmp = "Page No : " & PgNumber

        ' The page label is padded on the left to end at column 80. "Page No : 3" is 11
        ' characters, so 69 spaces come first.
        HeadStr = HeadStr & Chr(27) & "E" & Replicate(" ", 80 - Tmp.Length) & Tmp & Chr(27) & "F" & vbCrLf
        HeadStr = HeadStr & Replicate("-", 80) & vbCrLf
        ' The heading widths add up to 80: 4+4+17+7+26+5+11+6.
        HeadStr = HeadStr & Replicate(" ", 4) & "DATE" & Replicate(" ", 17) & "DETAILS" & _
               Replicate(" ", 26) & "DEBIT" & Replicate(" ", 11) & "CREDIT" & vbCrLf
        HeadStr = HeadStr & Replicate("-", 80) & vbCrLf

        ' Page 1 starts from zero, so only later pages repeat the running totals as brought
        ' forward.
        If PgNumber <> 1 Then
            HeadStr = HeadStr & Replicate(" ", 32) & "Brought Forward..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
        End If

        Return HeadStr
    End Function

    ''' <summary>
    ''' Builds the footer from the running totals. The labels end at column 46, so the two 17-wide
    ''' amounts end at columns 63 and 80, matching the debit and credit fields of the bill rows.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim FootStr As String = ""
        If IsLastPage = False Then
            FootStr = FootStr & Replicate("-", 80) & vbCrLf
            FootStr = FootStr & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
            FootStr = FootStr & Replicate("-", 80) & vbCrLf
        Else
            FootStr = FootStr & Replicate("=", 80) & vbCrLf
            FootStr = FootStr & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf

            ' The closing balance goes under the larger side. For debit 500 and credit 800, 300
            ' appears in the credit field. When the two are equal, 0 is shown in the credit field.
            If DrTot > CrTot Then
                FootStr = FootStr & Replicate(" ", 28) & "Closing Balance..." & FT(3, Format(DrTot - CrTot, CSGenDecNos), 17) & vbCrLf
            ElseIf CrTot > DrTot Then
                FootStr = FootStr & Replicate(" ", 28) & "Closing Balance..." & Replicate(" ", 17) & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
            Else
                FootStr = FootStr & Replicate(" ", 28) & "Closing Balance..." & Replicate(" ", 17) & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
            End If
            FootStr = FootStr & Replicate("=", 80) & vbCrLf
        End If
        Return FootStr
    End Function

    ''' <summary>
    ''' Sends the temp ledger file to the Windows print command through a hidden cmd window, without
    ''' waiting for it to finish. The ledger must be prepared first, or an older file or none is
    ''' printed.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim pro As New Process
        pro.StartInfo.FileName = "cmd.exe"
        pro.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        pro.StartInfo.UseShellExecute = False
        pro.StartInfo.ErrorDialog = False
        pro.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        pro.Start()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Hides the print preview panel and returns the user to supplier selection.
        GroupControl2.Visible = False
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Saves the preview text to a file the user picks. The default name is the form name
        ' followed by today's date as ddMMyyyy.
        Dim sw As System.IO.StreamWriter = Nothing
        Dim strFileName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today(), "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strFileName = .FileName
                    sw = New IO.StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            ' Any error while writing is reported, and the Finally block closes the writer whether
            ' the write worked or not.
            MessageBox.Show(ex.Message)
        Finally
            If Not (sw Is Nothing) Then sw.Close()
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' The menu commands forward to the toolbar buttons, so each rights check is written only
        ' once.
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.ToolStripButton4.PerformClick()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter or Tab on a bill row opens that bill in the purchase bill window.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With DataGridView1
                ' The total row's id cell is empty and converts to 0, so nothing opens there and
                ' the key is left unhandled.
                If CInt(.Item("salesbillidcol", .CurrentRow.Index).Value) > 0 Then
                    e.Handled = True
                    Dim bill_win As New PurchaseBillCash
                    bill_win.LoadFromDaybook(CInt(.Item("salesbillidcol", .CurrentRow.Index).Value), "Purchase", 1)
                    bill_win.Show()
                End If
            End With
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
