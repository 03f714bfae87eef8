' Builds fixed-width text for customer pending-bill output and writes it to LBText.txt in the
' user's temp folder, replacing TextBox2's text as well. The toolbar click handler checks the
' print right and then takes one of two paths. The letter path composes one page per customer
' ledger from CheckedListBoxControl1, querying that ledger's unpaid credit bills and its current
' balance. The grid path hands off to PrintLedgerBook, which splits the rows of DGVPendBills into
' pages using DayBookHeader and DayBookFooter, bringing running totals forward and carrying them
' down across pages before sending the file to the Windows print command. Both paths use the same
' temp file name, so each run overwrites the last.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Letter output is only placed in TextBox2 and the temp file; unlike the grid path, this
    ''' handler starts no print command for it.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' This runs before the mode is tested, so the grid is hidden even when PrintLedgerBook
        ' goes on to read its rows.
        DGVPendBills.Visible = False
        GroupControl3.Visible = True
        With GroupControl3
            .Location = New Point(0, 0)
        End With
        Dim StData As String = ""
        ' Index 0 of RadioGroup4 selects letter output; any other index falls to the grid branch
        ' at the end.
        If RadioGroup4.SelectedIndex = 0 Then
            ' Index 0 builds a letter for every item in the list, checked or not; index 1 below
            ' keeps only checked items; any other index leaves StData empty, and that empty text
            ' is still written out.
            If RadioGroup3.SelectedIndex = 0 Then
                For Cnt As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    ' Each letter opens with DosHeader's text, then the address block that
                    ' GetCustomerAddressPrint returns for the item's Description and Value, then
                    ' TextEdit1 to TextEdit4 as the opening paragraph.
                    StData &= DosHeader()
                    StData &= Replicate(" ", 5) & "To M/s." & vbCrLf
                    StData &= Replicate(" ", 10) & GetCustomerAddressPrint(CheckedListBoxControl1.Items(Cnt).Description, CheckedListBoxControl1.Items(Cnt).Value) & vbCrLf & vbCrLf
                    StData &= Replicate(" ", 5) & "Dear Sir/Madam," & vbCrLf
                    StData &= Replicate(" ", 10) & TextEdit1.Text & vbCrLf
                    StData &= Replicate(" ", 5) & TextEdit2.Text & vbCrLf
                    StData &= Replicate(" ", 5) & TextEdit3.Text & vbCrLf
                    StData &= Replicate(" ", 5) & TextEdit4.Text & vbCrLf & vbCrLf
                    StData &= Replicate(" ", 5) & "PENDING BILLS DETAILS" & vbCrLf
                    StData &= Replicate(" ", 5) & Replicate("-", 75) & vbCrLf
                    StData &= Replicate(" ", 5) & "BILL NO BILL DATE         BILL AMT       RECD AMT        BAL AMT   DUE DAYS" & vbCrLf
                    StData &= Replicate(" ", 5) & Replicate("-", 75) & vbCrLf

                    Dim myConnectionString As String
                    ' The connection string is read from the MyConnectionString appSettings key,
                    ' and a new connection is opened for each customer in the loop.
                    myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

                    Dim MyConnection As New SqlConnection(myConnectionString)
                    Try
                        MyConnection.Open()

                        ' Selects the unpaid credit bills of the current company (MyCompanyID) and
                        ' this ledger, leaving out rows flagged isotherbill, ordered by date and
                        ' then ref no so the oldest bills print first.
                        Dim Comm1 As New SqlCommand("SELECT SalesBillRefNo, SalesDate, BillAmount, BillReturnAmt, SalesBillID, IsPartAmt, PartAmt " & _
                            "FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and CompID = @CompID  AND IsPaymentRecd = 'False' AND LedgerID = @LedgerID ORDER BY Salesdate, salesbillrefno", MyConnection)
                        Comm1.Parameters.AddWithValue("@CompID", MyCompanyID)
                        ' The list item's Value becomes the ledger id through CInt, so it must be
                        ' convertible to an integer or this line throws.
                        Comm1.Parameters.AddWithValue("@LedgerID", CInt(CheckedListBoxControl1.Items(Cnt).Value))

                        ' With CloseConnection, closing the reader would also close the
                        ' connection; here the Finally block's Dispose is what ends it.
                        Dim Comm1DR As SqlDataReader = Comm1.ExecuteReader(CommandBehavior.CloseConnection)
                        With Comm1DR
                            ' With no rows, neither bill lines nor the closing rule appear, and
                            ' the table heading is followed directly by the balance line.
                            If .HasRows Then
                                While .Read
                                    StData &= Replicate(" ", 5)
                                    If Trim(Comm1DR.Item("salesbillrefno")) <> "" Then
                                        StData &= FT(1, Trim(Comm1DR.Item("salesbillrefno")), 8)
                                    Else
                                        StData &= FT(8)
                                    End If
                                    If Trim(Comm1DR.Item("salesdate")) <> "" Then
                                        StData &= FT(1, Format(Comm1DR.Item("salesdate"), CSDateFormat), 11)
                                    Else
                                        StData &= FT(11)
                                    End If
                                    If Trim(Comm1DR.Item("billamount")) <> "" Then
                                        StData &= FT(3, Format(Comm1DR.Item("billamount"), CSGenDecNos), 15)
                                    Else
                                        StData &= FT(15)
                                    End If
                                    If Trim(Comm1DR.Item("partamt")) <> "" Then
                                        StData &= FT(3, Format(Comm1DR.Item("partamt"), CSGenDecNos), 15)
                                    Else
                                        StData &= FT(15)
                                    End If
                                    ' The balance is bill amount minus part amount and is printed
                                    ' only when positive; for example 1000 - 400 prints 600, while
                                    ' a fully paid 1000 - 1000 leaves the column blank.
                                    If CDec(Comm1DR.Item("billamount") - Comm1DR.Item("partamt")) > 0 Then
                                        StData &= FT(3, Format((Comm1DR.Item("billamount") - Comm1DR.Item("partamt")), CSGenDecNos), 15)
                                    Else
                                        StData &= FT(15)
                                    End If
                                    ' Due days is the absolute day difference between today and
                                    ' the bill date; a bill dated 30 days ago prints "30 Days", a
                                    ' bill dated today leaves the column blank, and because of
                                    ' Math.Abs a future date also counts up.
                                    If Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Comm1DR.Item("salesdate")))) > 0 Then
                                        StData &= FT(3, Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Comm1DR.Item("salesdate")))) & " Days", 11)
                                    Else
                                        StData &= FT(11)
                                    End If
                                    StData &= vbCrLf
                                End While
                                ' The closing rule and blank line are added only when the ledger
                                ' had bill rows.
                                StData &= Replicate(" ", 5) & Replicate("-", 75) & vbCrLf & vbCrLf
                            End If
                        End With
                    Finally
                        ' The connection is disposed even when the query or the reading throws;
                        ' the exception still leaves the handler and abandons the remaining
                        ' letters.
                        If MyConnection IsNot Nothing Then
                            MyConnection.Dispose()
                        End If
                    End Try

                    ' CurLedBalance takes the ledger Value with CSToDate and CurAcYear; each
                    ' dictionary entry prints as its amount followed by its text, and an empty
                    ' dictionary prints no balance line.
                    Dim cd As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CheckedListBoxControl1.Items(Cnt).Value, CSToDate, CurAcYear)
                    For Each cv As KeyValuePair(Of Decimal, String) In cd
                        ' Control codes 14 and 18 bracket the balance, the same pair DayBookHeader
                        ' places around the company name.
                        StData &= Replicate(" ", 5) & Chr(14) & "CURRENT BALANCE : " & Format(cv.Key, CSGenDecNos) & " " & cv.Value & Chr(18) & vbCrLf & vbCrLf
                    Next

                    StData &= Replicate(" ", 5) & TextEdit5.Text & vbCrLf
                    StData &= Replicate(" ", 5) & TextEdit6.Text & vbCrLf
                    StData &= Replicate(" ", 5) & TextEdit7.Text & vbCrLf & vbCrLf
                    StData &= Replicate(" ", 5) & "For " & MyCompanyName & vbCrLf
                    StData &= vbCrLf
                    ' Chr(12) is the ASCII form feed, so each letter ends with a page eject and
                    ' the next customer starts on a new sheet.
                    StData &= Chr(12)
                Next
            ElseIf RadioGroup3.SelectedIndex = 1 Then
                For Cnt As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    ' Apart from this checked-state test and the sign-off line, this block repeats
                    ' the all-customers letter above step for step.
                    If CheckedListBoxControl1.Items.Item(Cnt).CheckState = CheckState.Checked Then
                        StData &= DosHeader()
                        StData &= Replicate(" ", 5) & "To M/s." & vbCrLf
                        StData &= Replicate(" ", 10) & GetCustomerAddressPrint(CheckedListBoxControl1.Items(Cnt).Description, CheckedListBoxControl1.Items(Cnt).Value) & vbCrLf & vbCrLf
                        StData &= Replicate(" ", 5) & "Dear Sir/Madam," & vbCrLf
                        StData &= Replicate(" ", 10) & TextEdit1.Text & vbCrLf
                        StData &= Replicate(" ", 5) & TextEdit2.Text & vbCrLf
                        StData &= Replicate(" ", 5) & TextEdit3.Text & vbCrLf
                        StData &= Replicate(" ", 5) & TextEdit4.Text & vbCrLf & vbCrLf
                        StData &= Replicate(" ", 5) & "PENDING BILLS DETAILS" & vbCrLf
                        StData &= Replicate(" ", 5) & Replicate("-", 75) & vbCrLf
                        StData &= Replicate(" ", 5) & "BILL NO BILL DATE         BILL AMT       RECD AMT        BAL AMT   DUE DAYS" & vbCrLf
                        StData &= Replicate(" ", 5) & Replicate("-", 75) & vbCrLf

                        Dim myConnectionString As String
                        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

                        Dim MyConnection As New SqlConnection(myConnectionString)
                        Try
                            MyConnection.Open()

                            Dim Comm1 As New SqlCommand("SELECT SalesBillRefNo, SalesDate, BillAmount, BillReturnAmt, SalesBillID, IsPartAmt, PartAmt " & _
                                "FROM SalesBillMain WHERE creditcash='Credit Bill' and isotherbill='False' and CompID = @CompID  AND IsPaymentRecd = 'False' AND LedgerID = @LedgerID ORDER BY Salesdate, salesbillrefno", MyConnection)
                            Comm1.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Comm1.Parameters.AddWithValue("@LedgerID", CInt(CheckedListBoxControl1.Items(Cnt).Value))

                            Dim Comm1DR As SqlDataReader = Comm1.ExecuteReader(CommandBehavior.CloseConnection)
                            With Comm1DR
                                If .HasRows Then
                                    While .Read
                                        StData &= Replicate(" ", 5)
                                        If Trim(Comm1DR.Item("salesbillrefno")) <> "" Then
                                            StData &= FT(1, Trim(Comm1DR.Item("salesbillrefno")), 8)
                                        Else
                                            StData &= FT(8)
                                        End If
                                        If Trim(Comm1DR.Item("salesdate")) <> "" Then
                                            StData &= FT(1, Format(Comm1DR.Item("salesdate"), CSDateFormat), 11)
                                        Else
                                            StData &= FT(11)
                                        End If
                                        If Trim(Comm1DR.Item("billamount")) <> "" Then
                                            StData &= FT(3, Format(Comm1DR.Item("billamount"), CSGenDecNos), 15)
                                        Else
                                            StData &= FT(15)
                                        End If
                                        If Trim(Comm1DR.Item("partamt")) <> "" Then
                                            StData &= FT(3, Format(Comm1DR.Item("partamt"), CSGenDecNos), 15)
                                        Else
                                            StData &= FT(15)
                                        End If
                                        If CDec(Comm1DR.Item("billamount") - Comm1DR.Item("partamt")) > 0 Then
                                            StData &= FT(3, Format((Comm1DR.Item("billamount") - Comm1DR.Item("partamt")), CSGenDecNos), 15)
                                        Else
                                            StData &= FT(15)
                                        End If
                                        If Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Comm1DR.Item("salesdate")))) > 0 Then
                                            StData &= FT(3, Math.Abs(DateDiff(DateInterval.Day, Today, CDate(Comm1DR.Item("salesdate")))) & " Days", 11)
                                        Else
                                            StData &= FT(11)
                                        End If
                                        StData &= vbCrLf
                                    End While
                                    StData &= Replicate(" ", 5) & Replicate("-", 75) & vbCrLf & vbCrLf
                                End If
                            End With
                        Finally
                            If MyConnection IsNot Nothing Then
                                MyConnection.Dispose()
                            End If
                        End Try

                        Dim cd As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CheckedListBoxControl1.Items(Cnt).Value, CSToDate, CurAcYear)
                        For Each cv As KeyValuePair(Of Decimal, String) In cd
                            StData &= Replicate(" ", 5) & Chr(14) & "CURRENT BALANCE : " & Format(cv.Key, CSGenDecNos) & " " & cv.Value & Chr(18) & vbCrLf & vbCrLf
                        Next

                        StData &= Replicate(" ", 5) & TextEdit5.Text & vbCrLf
                        StData &= Replicate(" ", 5) & TextEdit6.Text & vbCrLf
                        StData &= Replicate(" ", 5) & TextEdit7.Text & vbCrLf & vbCrLf
                        ' Unlike the all-customers branch, the sign-off here goes through FT(3,
                        ' ..., 80) instead of a five-space indent.
                        StData &= FT(3, "For " & MyCompanyName, 80) & vbCrLf
                        StData &= vbCrLf
                        StData &= Chr(12)
                    End If
                Next
            End If
            ' The StreamWriter(path) constructor overwrites any earlier LBText.txt, and WriteLine
            ' adds one trailing line break after the text.
            TextBox2.Text = StData
            Dim FileStr As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            FileStr.WriteLine(TextBox2.Text)
            FileStr.Close()
        Else
            With DGVPendBills
                ' Only index 1 of RadioGroup1 produces output; index 4 and every other index do
                ' nothing.
                If RadioGroup1.SelectedIndex = 1 Then       'Print
                    PrintLedgerBook()
                ElseIf RadioGroup1.SelectedIndex = 4 Then       'Export
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Walks the grid rows in order, writing up to 47 lines per page with a header and footer
    ''' around each page, and accumulates bill, received and balance totals that carry from page to
    ''' page until a total row resets them.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim Counter1 As Integer
        Dim PgCnt As Integer

        Dim MyStrData As String = ""
        Dim LineCnt As Integer = 47      'This is the LineCount in The Report
        Dim Total1 As Decimal = 0
        Dim Total2 As Decimal = 0
        Dim Total3 As Decimal = 0

        Dim TotPgCnt As Integer = 0

        ' RowCount - 1 leaves out the grid's last row, which is never printed; for example
        ' RowCount 95 gives 94 rows and exactly 2 pages, while RowCount 100 gives 99 rows, 99 \ 47
        ' = 2 and so 3 pages. RowCount 1 gives 0 pages, and an empty text is printed.
        If (DGVPendBills.RowCount - 1) Mod LineCnt = 0 Then      'To Get the Total Pages to be Printed
            TotPgCnt = (DGVPendBills.RowCount - 1) / LineCnt
        Else
            TotPgCnt = ((DGVPendBills.RowCount - 1) \ LineCnt) + 1
        End If

        ' Counter1 is not reset per page, so each page picks up at the row after the last one the
        ' previous page used.
        Counter1 = 0        'RowCount

        For PgCnt = 1 To TotPgCnt
            ' Passing the running totals makes every page after the first open with them as
            ' Brought Forward.
            MyStrData &= DayBookHeader(PgCnt, Total1, Total2, Total3)
            With DGVPendBills
                ' 0 To LineCnt - 1 runs 47 times, so a page can hold up to 47 lines, counting any
                ' total rows met on it.
                For Cntr As Integer = 0 To LineCnt - 1
                    ' A total row emits a Carried down footer with the totals gathered since the
                    ' last total row, zeroes them and repeats the header with the same page
                    ' number; on a page other than the first, that header's Brought Forward
                    ' therefore shows zeros. The total row still uses one of the page's 47 line
                    ' slots.
                    If Trim(.Item(0, Counter1).Value) = "" Then             'If the First Field is Blank (This indicates the Total Line)
                        MyStrData &= DayBookFooter(False, Total1, Total2, Total3)
                        Total1 = 0
                        Total2 = 0
                        Total3 = 0
                        MyStrData &= DayBookHeader(PgCnt, Total1, Total2, Total3)
                        MyStrData &= vbCrLf
                    Else
                        If Trim(.Item(0, Counter1).Value) <> "" Then        'Bill No
                            MyStrData &= FT(1, Trim(.Item(0, Counter1).Value), 5)
                        Else
                            MyStrData &= FT(5)
                        End If
                        If Trim(.Item(1, Counter1).Value) <> "" Then            'Bill Date
                            MyStrData &= FT(1, Trim(.Item(1, Counter1).Value), 11)
                        Else
                            MyStrData &= FT(11)
                        End If
                        If Trim(.Item(2, Counter1).Value) <> "" Then            'CustomerName
                            MyStrData &= FT(1, Trim(.Item(2, Counter1).Value), 25)
                        Else
                            MyStrData &= FT(25)
                        End If
                        ' Each amount column adds to its total only when non-blank: Total1
                        ' collects bill amounts, Total2 receipts and Total3 balances, each read
                        ' through CDec.
                        If Trim(.Item(3, Counter1).Value) <> "" Then            'Bill Amount
                            MyStrData &= FT(3, Format(.Item(3, Counter1).Value, CSGenDecNos), 13)
                            Total1 += CDec(.Item(3, Counter1).Value)
                        Else
                            MyStrData &= FT(13)
                        End If
                        If Trim(.Item(4, Counter1).Value) <> "" Then            'Receipt Amount
                            MyStrData &= FT(3, Format(.Item(4, Counter1).Value, CSGenDecNos), 13)
                            Total2 += CDec(.Item(4, Counter1).Value)
                        Else
                            MyStrData &= FT(13)
                        End If
                        If Trim(.Item(5, Counter1).Value) <> "" Then            'Balance Amount
                            MyStrData &= FT(3, Format(.Item(5, Counter1).Value, CSGenDecNos), 13)
                            Total3 += CDec(.Item(5, Counter1).Value)
                        Else
                            MyStrData &= FT(13)
                        End If
                        If Trim(.Item(6, Counter1).Value) <> "" Then            'Day(s)
                            MyStrData &= FT(2, .Item(6, Counter1).Value, 10)
                        Else
                            MyStrData &= FT(10)
                        End If
                        ' Column 7 is skipped; the ledger code in column 8 is the last field on
                        ' the line.
                        If Trim(.Item(8, Counter1).Value) <> "" Then            'Ledger Code
                            MyStrData &= FT(1, Trim(.Item(8, Counter1).Value), 15)
                        Else
                            MyStrData &= FT(15)
                        End If
                        MyStrData &= vbCrLf
                    End If
                    ' RowCount - 2 is the index of the last row counted for pages, so the loop
                    ' stops there; with RowCount 100, page 3 prints rows 94 to 98 and then exits
                    ' after five lines.
                    If Counter1 = .RowCount - 2 Then
                        Exit For
                    Else
                        Counter1 += 1
                    End If
                Next
            End With
            ' Only the final page closes with the "=" ruled Total footer; the others close with
            ' Carried down.
            If PgCnt = TotPgCnt Then
                MyStrData &= DayBookFooter(True, Total1, Total2, Total3)
            Else
                MyStrData &= DayBookFooter(False, Total1, Total2, Total3)
            End If
        Next

        TextBox2.Text = MyStrData

        Dim FileStr As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))        'Directory "PATH" must exists!!
        FileStr.WriteLine(TextBox2.Text)
        FileStr.Close()

        Dim myProcess As New Process
        myProcess.StartInfo.FileName = "cmd.exe"        'DOS Print
        ' /c runs the Windows print command on the quoted temp path and then ends the shell; the
        ' quotes keep a temp path containing spaces as a single argument.
        myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        ' Start does not wait for the command, so the method returns at once, and neither the exit
        ' code nor any print failure is checked.
        myProcess.Start()
    End Sub

    ''' <summary>
    ''' Builds the page heading: company name and address, a title line carrying the page number,
    ''' and the column heading between two 93-character rules; pages after the first add a Brought
    ''' Forward line with the passed totals.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal Total1 As Decimal, ByVal Total2 As Decimal, ByVal Total3 As Decimal) As String
        Dim StData As String = ""
        ' The upper-case company name is wrapped in control codes 14 and 18 before FT places it.
        Dim TempStr As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        StData &= vbCrLf
        StData &= FT(2, TempStr, 93) & vbCrLf
        StData &= FT(2, CurBalance.GetCompanyAddress, 93) & vbCrLf
        StData &= vbCrLf

        Dim ToText As String = "CUSTOMER PENDING BILLS Details..."
        Dim PgNum As String = "Page No : " & PgNumber

        ' The title is 33 characters and "Page No : 1" is 11, so 36 spaces pad the line to 80
        ' characters (35 from page 10 on); ESC E and ESC F, the ESC/P emphasized on and off pair,
        ' bracket it.
        StData &= Chr(27) & "E" & ToText & Replicate(" ", 80 - (ToText.Length + PgNum.Length)) & PgNum & Chr(27) & "F" & vbCrLf
        StData &= Replicate("-", 93) & vbCrLf
        StData &= "BILL    DATE      CUSTOMER NAME               BILL AMT     RECD AMT      BAL AMT DUE DAYS  LINE" & vbCrLf
        StData &= Replicate("-", 93) & vbCrLf
        ' The 22 spaces plus the 19-character label put the totals after 41 characters, matching
        ' the Carried down line in DayBookFooter.
        If PgNumber <> 1 Then
            StData &= Replicate(" ", 22) & "Brought Forward... " & FT(3, Format(Total1, CSGenDecNos), 13) & FT(3, Format(Total2, CSGenDecNos), 13) & FT(3, Format(Total3, CSGenDecNos), 13) & vbCrLf
        End If
        Return StData
    End Function

    ''' <summary>
    ''' Returns the page-closing block: a Carried down line between "-" rules when IsLastPage is
    ''' False, or a Total line between "=" rules for the last page, each followed by the three
    ''' passed totals.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal Total1 As Decimal, ByVal Total2 As Decimal, ByVal Total3 As Decimal) As String
        Dim StData As String = ""
        If IsLastPage = False Then
            StData &= Replicate("-", 93) & vbCrLf
            ' 24 spaces plus the 17-character label place the totals after 41 characters, the same
            ' offset as the header's Brought Forward line, so carried and brought amounts line up.
            StData &= Replicate(" ", 24) & "Carried down...  " & FT(3, Format(Total1, CSGenDecNos), 13) & FT(3, Format(Total2, CSGenDecNos), 13) & FT(3, Format(Total3, CSGenDecNos), 13) & vbCrLf
            StData &= Replicate("-", 93) & vbCrLf
        Else
            StData &= Replicate("=", 93) & vbCrLf
            ' The Total line prints whatever totals were passed in, which are the amounts gathered
            ' since the last total row rather than a sum over the whole grid.
            StData &= Replicate(" ", 33) & "Total... " & FT(3, Format(Total1, CSGenDecNos), 13) & FT(3, Format(Total2, CSGenDecNos), 13) & FT(3, Format(Total3, CSGenDecNos), 13) & vbCrLf
            StData &= Replicate("=", 93) & vbCrLf
        End If
        Return StData
    End Function

End Class
