' Shows unpaid credit sales bills as a receivables ledger, for one chosen customer or for all
' customers of the current company. Loading fills the customer list and then the all-customer
' grid. Choosing a customer or switching the radio group reloads the grid; each bill row gets its
' returns and part receipts from two per-bill queries, and an appended total row sums the amount
' columns. The module-level CustomerID carries the selected customer between the combo box, the
' single-customer query and the printed heading. The grid then feeds an Excel export and a paged
' text report written to a temp file, which the print and save buttons use, so printing needs the
' report built first.
Imports System.Configuration
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Public Class SalesLedger
    ''' <summary>
    ''' Party id of the customer picked in ComboBoxEdit1. It is set only by the combo's
    ''' SelectedIndexChanged handler and reset to 0 by LoadSettings, so the single-customer query
    ''' and the printed heading use whichever customer was last selected.
    ''' </summary>
    Private CustomerID As Integer = 0
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Sales Receivables")
        CustomerID = 0
        ' LoadCustomers sets the combo to its first item, which fires SelectedIndexChanged and
        ' fills the grid for that customer. LoadAllCustomer runs afterwards and replaces those
        ' rows, so the form opens on the all-customer list.
        LoadCustomers()
        LoadAllCustomer()
        RadioGroup1.Focus()
    End Sub

#Region "    KeyDown Processing  "

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is turned into Keys.None before the base call, so the form's own Tab navigation is
        ' suppressed. Escape disposes the form and flushes memory.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#End Region
    ''' <summary>
    ''' Closing by any route disposes the form and flushes memory, the same as Escape, the close
    ''' toolbar button and the Exit menu item.
    ''' </summary>
    Private Sub SalesLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub SalesLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Refresh rebuilds the form from scratch: components and every child control are disposed,
        ' the designer code recreates them, and LoadSettings reloads the data.
        components.Dispose()
        ' Disposing a child removes it from Me.Controls, so index 0 always names the next
        ' remaining control and the loop ends when the collection is empty.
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


    Private Sub LoadCustomers()
        ComboBoxEdit1.Properties.Items.Clear()

        Dim connection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connection)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            ' Only parties of type Customer for the current company are listed, sorted by name;
            ' each item keeps the name for display and the partyid as its ItemData.
            Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT name, partyid FROM partymast WHERE compid=@compid and type='Customer' ORDER BY name", MyConnection)
            MyCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                ' With no customers the combo stays empty and no index is set, so CustomerID keeps
                ' its value of 0.
                If .HasRows Then
                    While .Read
                        ComboBoxEdit1.Properties.Items.Add(New LedList(CStr(MyReader("name")), CInt(MyReader("partyid"))))
                    End While
                    ' Setting the index raises SelectedIndexChanged, which loads that customer's
                    ' bills into the grid.
                    ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Focusing the combo opens its list and switches the radio group to the single-customer
    ''' option; if the option actually changes, the radio handler reloads the grid for the current
    ''' CustomerID.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
        RadioGroup1.SelectedIndex = 1
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' An index of -1 (an empty list or no selection) is ignored, so the cast below never reads
        ' a missing item.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim MyLItem As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        CustomerID = MyLItem.ItemData
        LoadSingleCustomer()
    End Sub

    ''' <summary>
    ''' Fills the grid with one customer's credit bills that are not yet marked paid, each with its
    ''' received amount, balance and age, then appends the total row.
    ''' </summary>
    Private Sub LoadSingleCustomer()
        Dim connection As String
        Dim i As Integer = 0
        DataGridView1.Rows.Clear()
        connection = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connection)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mycommand As SqlClient.SqlCommand
            Dim mysql As String = ""
            ' Unless earlier-year entries are to be shown, the query is limited to the current
            ' accounting year. The @year parameter is added below under the same test, so both
            ' tests must change together.
            If Not CompSetModule.CSShowPreYearEntries Then
                mysql = "SELECT SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and customerid=@customerid" & _
                " and ispaymentrecd='False' and (CompID =@compid) AND (Year =@year) ORDER BY SalesDate"
            Else
                mysql = "SELECT SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and customerid=@customerid" & _
                " and ispaymentrecd='False' and (CompID =@compid) ORDER BY SalesDate"
            End If
            mycommand = New SqlClient.SqlCommand(mysql, MyConnection)
            mycommand.Parameters.AddWithValue("@customerid", CustomerID)
            mycommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            If Not CompSetModule.CSShowPreYearEntries Then
                ' The year is passed as text by concatenating it with an empty string.
                mycommand.Parameters.AddWithValue("@year", CompSetModule.CurAcYear & "")
            End If
            MyReader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                ' With no matching bills the grid stays empty and MakeTotal is not called, so no
                ' total row appears.
                If .HasRows Then
                    While .Read
                        With DataGridView1
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(MyReader.Item("salesdate"), CSDateFormat)
                            .Item("billnocol", i).Value = MyReader.Item("salesbillrefno")
                            .Item("namecol", i).Value = MyReader.Item("customername")
                            .Item("billamountcol", i).Value = Format(MyReader!billamount, CSGenDecNos)
                            ' The received amount is sales returns plus part receipts for the
                            ' bill, each fetched by its own query and connection for every row. A
                            ' bill of 1000 with a return of 100 and receipts of 300 shows 400 here
                            ' and a balance of 600.
                            .Item("recdamtcol", i).Value = Format(GetSalesReturnAmount(MyReader.Item("salesbillid")) + GetReceivedPartAmt(MyReader.Item("salesbillid")), CSGenDecNos)
                            ' The balance is recomputed from the two formatted strings just
                            ' written, so CDec must be able to parse whatever the CSGenDecNos
                            ' format produced.
                            .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("recdamtcol", i).Value), CSGenDecNos)

                            ' The absolute number of days between today and the bill date goes
                            ' into exactly one bucket: 0-30 into the 30-day column, 31-60 into the
                            ' 60-day column, and anything older into the 90-day column. A bill 45
                            ' days old shows 45 in the 60-day column and leaves the other two
                            ' empty.
                            If Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) <= 30 Then
                                .Item("_30DaysCol", i).Value = Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) <= 60 Then
                                .Item("_60DaysCol", i).Value = Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            Else
                                .Item("_90DaysCol", i).Value = Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            End If
                            ' The hidden bill id lets the grid's KeyDown handler open this bill.
                            .Item("salesbillidcol", i).Value = MyReader.Item("salesbillid")
                            i = i + 1
                        End With
                    End While
                    ' MakeTotal sums every row present, so it runs once, after all bill rows are
                    ' added.
                    MakeTotal()
                End If
            End With
            DataGridView1.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Same as LoadSingleCustomer without the customer filter, so the grid lists open credit bills
    ''' of every customer in the company. Changes to the row layout or aging must be made in both
    ''' methods.
    ''' </summary>
    Private Sub LoadAllCustomer()
        Dim connection As String
        Dim i As Integer = 0
        DataGridView1.Rows.Clear()
        connection = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connection)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mycommand As SqlClient.SqlCommand
            Dim mysql As String = ""
            If Not CompSetModule.CSShowPreYearEntries Then
                ' The @year parameter is added only when this branch is taken, matching the test
                ' below.
                mysql = "SELECT SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and ispaymentrecd='False' and (CompID =@compid) AND (Year =@year) ORDER BY SalesDate"
            Else
                mysql = "SELECT SalesDate, SalesBillRefNo, CustomerName, BillAmount, transrefno, salesbillid FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and ispaymentrecd='False' and (CompID =@compid) ORDER BY SalesDate"
            End If
            mycommand = New SqlClient.SqlCommand(mysql, MyConnection)
            mycommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            If Not CompSetModule.CSShowPreYearEntries Then
                mycommand.Parameters.AddWithValue("@year", CompSetModule.CurAcYear & "")
            End If
            MyReader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                If .HasRows Then
                    While .Read
                        With DataGridView1
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(MyReader.Item("salesdate"), CSDateFormat)
                            .Item("billnocol", i).Value = MyReader.Item("salesbillrefno")
                            .Item("namecol", i).Value = MyReader.Item("customername")
                            .Item("billamountcol", i).Value = Format(MyReader!billamount, CSGenDecNos)
                            .Item("recdamtcol", i).Value = Format(GetSalesReturnAmount(MyReader.Item("salesbillid")) + GetReceivedPartAmt(MyReader.Item("salesbillid")), CSGenDecNos)
                            .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("recdamtcol", i).Value), CSGenDecNos)

                            If Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) <= 30 Then
                                .Item("_30DaysCol", i).Value = Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            ElseIf Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) <= 60 Then
                                .Item("_60DaysCol", i).Value = Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            Else
                                .Item("_90DaysCol", i).Value = Math.Abs(DateDiff(DateInterval.Day, Today, MyReader.Item("salesdate"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                            End If
                            .Item("salesbillidcol", i).Value = MyReader.Item("salesbillid")
                            i = i + 1
                        End With
                    End While

                    MakeTotal()
                End If
            End With
            DataGridView1.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Sums CustReceiptSub amounts recorded against this bill with vtype 'Sales'. SUM returns one
    ''' row holding NULL when nothing matches, and that NULL becomes 0; Value also stays 0 if no row
    ''' comes back.
    ''' </summary>
    Private Function GetReceivedPartAmt(ByVal ExSalesBillID As Integer) As Decimal
        Dim Value As Decimal
        Dim connection As String
        connection = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connection)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mycommand As SqlClient.SqlCommand
            Dim mysql As String

            mysql = "SELECT sum(recdamt) as RAmt FROM CustReceiptSub WHERE salesbillid=@salesbillid and vtype='Sales'"
            mycommand = New SqlClient.SqlCommand(mysql, MyConnection)
            mycommand.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
            MyReader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(MyReader!ramt) Then
                        Value = MyReader!ramt
                    Else
                        Value = 0
                    End If
                End If
            End With
        End Using

        Return Value
    End Function

    ''' <summary>
    ''' Sums returnamount from salesreturnbills for the bill. A bill with no returns gives a NULL
    ''' sum, which becomes 0.
    ''' </summary>
    Private Function GetSalesReturnAmount(ByVal ExSalesBillID As Integer) As Decimal
        Dim Value As Decimal
        Dim connection As String
        connection = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connection)
            MyConnection.Open()
            Dim MyReader As SqlClient.SqlDataReader
            Dim mycommand As SqlClient.SqlCommand
            Dim mysql As String

            mysql = "SELECT sum(returnamount) as RAmt FROM salesreturnbills where salesbillid=@salesbillid"
            mycommand = New SqlClient.SqlCommand(mysql, MyConnection)
            mycommand.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
            MyReader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(MyReader!ramt) Then
                        Value = MyReader!ramt
                    Else
                        Value = 0
                    End If
                End If
            End With
        End Using

        Return Value
    End Function

    ''' <summary>
    ''' Adds up the bill, received and balance columns over all rows present and appends one total
    ''' row with those cells in yellow. Run on a grid that already has a total row, it would count
    ''' that row too, which is why both loaders clear the grid first.
    ''' </summary>
    Private Sub MakeTotal()
        Dim i As Integer
        Dim drtot As Decimal = 0
        Dim crtot As Decimal = 0
        Dim baltot As Decimal = 0
        With DataGridView1
            For i = 0 To .RowCount - 1
                drtot = drtot + CDec(.Item("billamountcol", i).Value)
                crtot = crtot + CDec(.Item("recdamtcol", i).Value)
                baltot = baltot + CDec(.Item("balamtcol", i).Value)
            Next i
            ' The total row has no date or bill id. Printing stops one row before it, and the
            ' KeyDown handler reads its empty bill id as 0.
            .Rows.Add()
            i = DataGridView1.RowCount - 1
            .Item("namecol", i).Value = "TOTAL AMOUNT..."
            .Item("billamountcol", i).Value = Format(drtot, CSGenDecNos)
            .Item("billamountcol", i).Style.BackColor = Color.Yellow
            .Item("recdamtcol", i).Value = Format(crtot, CSGenDecNos)
            .Item("recdamtcol", i).Style.BackColor = Color.Yellow
            .Item("balamtcol", i).Value = Format(baltot, CSGenDecNos)
            .Item("balamtcol", i).Style.BackColor = Color.Yellow
        End With

    End Sub

    ''' <summary>
    ''' Index 0 shows all customers and index 1 shows the customer in CustomerID; any other value
    ''' leaves the grid as it is.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 0 Then
            LoadAllCustomer()
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            LoadSingleCustomer()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The export needs the RExcel right for this form's name; without it a message is shown
        ' and nothing is exported.
        If Not GeneralSetting.HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens a visible new Excel workbook and writes a title, a subtitle, a header row and every
    ''' grid row, including the total row, but leaves out the last grid column. The company name
    ''' goes on sheet row 1, the subtitle on row 3, the headers on row 5 and the data from row 6.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim l, c, j As Integer
        Dim Xlexp1 As Excel.Range
        Dim XLApp As Excel.Application = CType(CreateObject("Excel.Application"), Excel.Application)
        XLApp.Visible = True
        Dim oBook As Excel.Workbook
        oBook = XLApp.Workbooks.Add
        Dim mysheet As Excel.Worksheet
        mysheet = CType(oBook.ActiveSheet, Excel.Worksheet)
        With mysheet
            l = 1
            ' The title range is widened to one less than the grid's column count and merged,
            ' matching the exported columns.
            Dim oRng = .Range("A" & CStr(l), "A" & CStr(l)).Resize(, DGV.ColumnCount - 1)
            oRng.Font.Bold = True
            oRng.Font.Size = 16
            oRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            oRng.VerticalAlignment = Excel.XlHAlign.xlHAlignCenter
            oRng.Merge()
            oRng.value = GeneralSetting.MyCompanyName

            l = l + 2
            Dim oRng2 = .Range("A" & CStr(l), "A" & CStr(l)).Resize(, DGV.ColumnCount - 1)
            oRng2.Font.Bold = True
            oRng2.Font.Size = 12
            oRng2.VerticalAlignment = Excel.XlHAlign.xlHAlignCenter
            oRng2.Merge()
            ' The subtitle follows the radio group: all customers, or the customer name currently
            ' shown in the combo.
            If RadioGroup1.SelectedIndex = 0 Then
                oRng2.value = "ALL CUSTOMER RECEIABLE DETAILS..."
            Else
                oRng2.value = "PARTY NAME :" & ComboBoxEdit1.Text & " CUSTOMER RECEIABLE DETAILS..."
            End If

            l = l + 2
            ' Columns 0 to ColumnCount-2 are written, so the last grid column is not exported.
            For c = 0 To DGV.ColumnCount - 2
                .Cells(l, c + 1).value = DGV.Columns(c).HeaderText
                .Cells(l, c + 1).font.bold = True
                .Cells(l, c + 1).Interior.ColorIndex = 36
            Next
            l = l + 1
            With DGV
                For c = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 2
                        ' Values are written as trimmed text; grid row c lands on sheet row c + 6.
                        mysheet.Cells(c + l, j + 1).value = Trim(CStr(.Item(j, c).Value))
                    Next
                Next
            End With

            Xlexp1 = .Range("A" & CStr(l - 1), "I" & CStr(l - 1)).Resize(c + 1)
            Xlexp1.Borders.Weight = Excel.XlBorderWeight.xlMedium

            Xlexp1 = .Range("D" & CStr(l - 1), "I" & CStr(l - 1)).Resize(c + 2)
            ' Columns D to I, from the header row down, get a two-decimal number format.
            Xlexp1.NumberFormat = "0.00"

            Xlexp1 = .Range("A1", "A1").Resize( , DGV.ColumnCount - 1)
            Xlexp1.EntireColumn.AutoFit()
            Xlexp1 = Nothing
        End With
        ' UserControl hands Excel to the user, so it stays open after the references here are
        ' released.
        XLApp.UserControl = True
        XLApp.WindowState = Excel.XlWindowState.xlMaximized
        XLApp = Nothing
    End Sub

    ''' <summary>
    ''' Builds the paged text report in the preview box and writes it to LBText.txt in the temp folder for printing.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim TotDebit As Decimal = 0
        Dim TotCredit As Decimal = 0
        Dim NoOfPages As Integer = 0
        Dim LineSpace, i, PgNumber As Integer
        Dim SKMStr As System.IO.StreamWriter
        Dim PrnStr As String

        GroupControl2.Visible = True

        PrnStr = ""
        ' Each page holds at most 47 bill lines.
        LineSpace = 47

        ' The page count uses RowCount - 1 because the last grid row is the total row. For
        ' example, 100 bills give 101 rows and 100 Mod 47 = 6, so 100 \ 47 + 1 = 3 pages; 94 bills
        ' divide evenly into 2.
        If (DataGridView1.RowCount - 1) Mod LineSpace = 0 Then
            NoOfPages = (DataGridView1.RowCount - 1) / LineSpace
        Else
            NoOfPages = (DataGridView1.RowCount - 1) \ LineSpace + 1
        End If

        ' An empty grid still produces one page with a header and a footer.
        If NoOfPages = 0 Then NoOfPages = 1
        ' PgNumber is the grid row index, not a page number. It carries over between pages, so
        ' each page continues where the previous one stopped.
        PgNumber = 0
        For PgCount As Integer = 1 To NoOfPages
            ' The totals passed in cover all earlier pages and appear as Brought Forward from page
            ' 2 on.
            PrnStr = PrnStr & DayBookHeader(PgCount, TotDebit, TotCredit)
            With DataGridView1
                ' Each page takes up to LineSpace rows, or fewer when the grid has fewer bill
                ' rows.
                For tr As Integer = 1 To Math.Min(LineSpace, .RowCount - 1)
                    If Trim(.Item(0, PgNumber).Value) <> "" Then
                        PrnStr = PrnStr & FT(2, Trim(.Item(0, PgNumber).Value), 12)
                    Else
                        PrnStr = PrnStr & FT(12)
                    End If

                    If Trim(.Item(1, PgNumber).Value) <> "" Then
                        PrnStr = PrnStr & FT(1, Trim(.Item(1, PgNumber).Value), 32)
                    Else
                        PrnStr = PrnStr & FT(32)
                    End If

                    ' Debit and credit totals accumulate from the bill amount and received amount
                    ' columns as each row is printed; the balance and aging columns are not
                    ' printed.
                    If Trim(.Item("billamountcol", PgNumber).Value) <> "" Then
                        PrnStr = PrnStr & FT(3, Format(.Item("billamountcol", PgNumber).Value, CSGenDecNos), 19)
                        TotDebit = TotDebit + CDec(.Item("billamountcol", PgNumber).Value)
                    Else
                        PrnStr = PrnStr & FT(19)
                    End If

                    If Trim(.Item("recdamtcol", PgNumber).Value) <> "" Then
                        PrnStr = PrnStr & FT(3, Format(.Item("recdamtcol", PgNumber).Value, CSGenDecNos), 17)
                        TotCredit = TotCredit + CDec(.Item("recdamtcol", PgNumber).Value)
                    Else
                        PrnStr = PrnStr & FT(17)
                    End If

                    PrnStr = PrnStr & vbCrLf

                    ' The row index stops at the last bill row, so the last page may hold fewer
                    ' than LineSpace lines.
                    If PgNumber = .RowCount - 2 Then
                        Exit For
                    Else
                        PgNumber = PgNumber + 1
                    End If
                Next
            End With
            ' Only the last page gets the grand total and closing balance; every other page gets
            ' Carried down with the running totals.
            If PgCount = NoOfPages Then
                PrnStr = PrnStr & DayBookFooter(True, TotDebit, TotCredit)
            Else
                PrnStr = PrnStr & DayBookFooter(False, TotDebit, TotCredit)
            End If

        Next

        TextBox1.Text = PrnStr
        ' The text also goes to LBText.txt in the temp folder, which the print button sends to the
        ' printer. The report must therefore be built before printing, and each build overwrites
        ' the file.
        SKMStr = New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        SKMStr.WriteLine(TextBox1.Text)
        SKMStr.Close()
    End Sub

    ''' <summary>
    ''' Builds one 80-column page heading: company name and address, the ledger title, a
    ''' right-aligned page number, column captions, and from page 2 on a Brought Forward line with
    ''' the totals of earlier pages. Printer control characters wrap the company name and the title
    ''' lines.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PrnHdr As String
        Dim StrHdr As String

        PrnHdr = ""
        StrHdr = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        PrnHdr = PrnHdr & vbCrLf
        PrnHdr = PrnHdr & FT(2, StrHdr, 80) & vbCrLf
        PrnHdr = PrnHdr & FT(2, CurBalance.GetCompanyAddress, 80) & vbCrLf      'Address
        PrnHdr = PrnHdr & vbCrLf

        Dim PageStr As String

        If RadioGroup1.SelectedIndex = 0 Then
            PrnHdr = PrnHdr & Chr(27) & "E" & "ALL CUSTOMER LEDGER DETAILS..." & Chr(27) & "F" & vbCrLf
        Else
            ' When the customer has a place name it is added after the name; an empty place name
            ' leaves it out.
            If GeneralSetting.GetLedgerPlaceName(CustomerID) = "" Then
                PrnHdr = PrnHdr & Chr(27) & "E" & "CUSTOMER NAME :" & ComboBoxEdit1.Text & " LEDGER DETAILS..." & Chr(27) & "F" & vbCrLf
            Else
                PrnHdr = PrnHdr & Chr(27) & "E" & "CUSTOMER NAME :" & ComboBoxEdit1.Text & " - " & GeneralSetting.GetLedgerPlaceName(CustomerID) & " LEDGER DETAILS..." & Chr(27) & "F" & vbCrLf
            End If
        End If
        ' Padding to 80 minus the length of this text right-aligns it: "Page No : 2" has 11
        ' characters and gets 69 spaces.
        PageStr = "Page No : " & PgNumber

        PrnHdr = PrnHdr & Chr(27) & "E" & CurBalance.Replicate(" ", 80 - (PageStr.Length)) & PageStr & Chr(27) & "F" & vbCrLf

        PrnHdr = PrnHdr & CurBalance.Replicate("-", 80) & vbCrLf

        PrnHdr = PrnHdr & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 17) & "DETAILS" & CurBalance.Replicate(" ", 26) & "DEBIT" & CurBalance.Replicate(" ", 11) & "CREDIT" & vbCrLf
        PrnHdr = PrnHdr & CurBalance.Replicate("-", 80) & vbCrLf

        If PgNumber <> 1 Then
            PrnHdr = PrnHdr & CurBalance.Replicate(" ", 32) & "Brought Forward..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
        End If

        DayBookHeader = PrnHdr
    End Function

    ''' <summary>
    ''' Ends a page. Intermediate pages show the running totals as Carried down between dashed
    ''' lines; the last page shows the grand totals and closing balance between double lines.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PrnHdr As String

        PrnHdr = ""
        If Not IsLastPage Then
            PrnHdr = PrnHdr & CurBalance.Replicate("-", 80) & vbCrLf
            PrnHdr = PrnHdr & CurBalance.Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
            PrnHdr = PrnHdr & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            PrnHdr = PrnHdr & CurBalance.Replicate("=", 80) & vbCrLf
            PrnHdr = PrnHdr & CurBalance.Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
            ' The closing balance goes under the larger side: debit 5000 and credit 3000 print
            ' 2000 in the debit column, while a larger credit is preceded by 17 spaces so the
            ' difference lands in the credit column.
            If DrTot > CrTot Then
                PrnHdr = PrnHdr & CurBalance.Replicate(" ", 28) & "Closing Balance..." & FT(3, Format(DrTot - CrTot, CSGenDecNos), 17) & vbCrLf
            ElseIf CrTot > DrTot Then
                PrnHdr = PrnHdr & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
            Else
                PrnHdr = PrnHdr & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
            End If
            PrnHdr = PrnHdr & CurBalance.Replicate("=", 80) & vbCrLf
        End If

        DayBookFooter = PrnHdr
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        'For LexMark 2404
        Dim proc As New System.Diagnostics.Process()

        ' cmd /c print sends LBText.txt from the temp folder, the file written by PrintLedgerBook,
        ' to the printer with no visible window.
        proc.StartInfo.FileName = "cmd.exe"
        proc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"


        proc.StartInfo.UseShellExecute = False
        proc.StartInfo.ErrorDialog = False
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

        ' The process is started without waiting for it or checking its result.
        proc.Start()
    End Sub

    ''' <summary>
    ''' Saves the preview text to a file the user chooses, suggesting the form name plus today's
    ''' date as ddMMyyyy. A cancelled dialog writes nothing, an error is shown in a message box, and
    ''' the Finally block closes the writer whether or not writing succeeded.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim swFile As System.IO.StreamWriter = Nothing
        Dim strpath As String
        strpath = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = DialogResult.OK Then
                    strpath = .FileName
                    swFile = New System.IO.StreamWriter(.FileName)
                    swFile.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If swFile IsNot Nothing Then
                swFile.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Close only hides the preview; the text and the LBText.txt file stay.
        GroupControl2.Visible = False
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Printing needs the RPrint right for this form.
        If Not GeneralSetting.HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        PrintLedgerBook()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Menu items click the matching toolbar buttons, so they go through the same rights
        ' checks.
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab on a bill row opens that sales bill. The total row, or any row without a bill
    ''' id, reads as 0 and is ignored. Setting e.Handled stops the grid's own handling of the key.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Dim SB As SaleBill
        If (e.KeyCode = Windows.Forms.Keys.Return) Or (e.KeyCode = Windows.Forms.Keys.Tab) Then
            With DataGridView1
                If .CurrentRow IsNot Nothing AndAlso CInt(.Item("salesbillidcol", .CurrentRow.Index).Value) > 0 Then
                    e.Handled = True
                    SB = New SaleBill
                    SB.LoadFromDaybook(CInt(.Item("salesbillidcol", .CurrentRow.Index).Value), "Sales", 1)
                    SB.Show()
                End If
            End With
        End If
    End Sub
End Class
