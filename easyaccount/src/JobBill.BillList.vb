' Works out how much of an item is still waiting to be billed, frees job-out delivery challans
' (DCs) for selection, and runs the job-work bill list with its text report, Excel export and
' saved text file. LoadGroupData fills DataGridView3 with the bills in the chosen date range and
' adds a totals row last. PrintLedgerBook, ExportExcel and the saved file all build on that grid,
' so the list must be loaded first. PrintLedgerBook writes its report into TextBox1, and the Print
' and Save buttons reuse that text. The first Print press only opens the preview, and a second
' press sends the text to the printer.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up the quantity of ItemID on DC rows for the current customer, year and company whose
    ''' main record is selected but not yet billed. It returns 0 when no row matches.
    ''' </summary>
    Private Function GetQty(ByVal ItemID As Integer) As Decimal
        Dim BillQty As Decimal
        Dim MQty As Decimal = 0, IQty As Decimal = 0
        BillQty = 0 : MQty = 0 : IQty = 0
        Dim PrmtrNos As Integer = 0
        Dim StockDecimal As Byte = 0
        Dim UnitType As String = ""
        Dim Connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(Connstring)
            con.Open()
            Dim selectstring As String = "SELECT joboutdcsub.mainunit, joboutdcsub.unitnos, joboutdcsub.innerunit, joboutdcsub.decimal, joboutdcsub.unittype, joboutdcsub.qty, joboutdcsub.qtyunit FROM joboutDCSub INNER JOIN joboutDcMain ON joboutdcsub.jobdcid = joboutdcmain.Jobdcid WHERE joboutdcsub.itemid=@ItemID and joboutdcmain.isselected='True' and joboutdcmain.isbilled='False' and joboutdcsub.CustomerID=@CustomerID and joboutdcsub.year=@Year and joboutdcsub.compid=@CompID"
            Dim selectcmd As SqlCommand = New SqlCommand(selectstring, con)
            selectcmd.Parameters.AddWithValue("@ItemID", ItemID)
            selectcmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            selectcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            selectcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader As SqlDataReader = selectcmd.ExecuteReader()
            If reader.HasRows = True Then
                While reader.Read
                    ' Unit count, decimal places and unit type are overwritten on every row, so
                    ' the final packing uses the values of the last row read.
                    PrmtrNos = reader("unitnos")
                    StockDecimal = reader("decimal")
                    UnitType = reader("unittype")
                    If reader("unittype") = "Multiple" Then
                        ' For "Multiple" units the stored qty holds the main count before the
                        ' point and the inner count after it. A row entered in inner units adds
                        ' its whole part to the inner count only.
                        If reader("qtyunit") = reader("mainunit") Then
                            MQty = MQty + Int(reader("qty"))
                            ' DecExtract is given the qty and its decimal places, and its result
                            ' is added to the inner count.
                            IQty = IQty + DecExtract(reader("qty"), reader("decimal"))
                        ElseIf reader("qtyunit") = reader("innerunit") Then
                            IQty = IQty + Int(reader("qty"))
                        End If
                    Else
                        ' Single-unit rows are summed as they stand. Any fraction is dropped only
                        ' once, at the end.
                        MQty = MQty + reader("qty")
                    End If
                End While
                If UnitType = "Multiple" Then
                    ' Moves whole packs from the inner count into the main count. With PrmtrNos
                    ' 12, MQty 3 and IQty 17, this gives 3 + Truncate(17/12) = 4 main, and 17 Mod
                    ' 12 = 5 inner.
                    MQty = MQty + Math.Truncate(IQty / PrmtrNos)
                    IQty = IQty Mod PrmtrNos
                    ' Mod keeps the sign of IQty, so a negative inner count borrows one main unit.
                    ' IQty −5 with 12 per pack leaves MQty one lower and IQty 7.
                    If IQty < 0 Then
                        MQty = MQty - 1
                        IQty = IQty + PrmtrNos
                    End If
                    ' The result is not a true decimal fraction. The digits after the point hold
                    ' the inner-unit count padded to StockDecimal digits, so 4 main and 7 inner give
                    ' 4.07 at two places.
                    BillQty = FormatNumber(CDec(Int(MQty) & "." & Int(IQty).ToString().PadLeft(StockDecimal, "0"c)), StockDecimal)
                Else
                    ' Int drops the fraction of the summed single-unit quantity, so a total of
                    ' 3.75 is returned as 3.
                    BillQty = FormatNumber(Int(MQty), 0)
                End If
            End If
        End Using
        Return BillQty
    End Function

    ''' <summary>
    ''' Sets isselected to 'False' on every joboutDcmain row inside one transaction, which releases
    ''' every DC picked for billing. It returns Nothing on success and on error.
    ''' </summary>
    Private Function ReleaseDC()
        On Error GoTo PROC_ERR
        Dim Trans As SqlTransaction
        Dim PrmtrNos As Integer = 0
        Dim StockDecimal As String = ""
        Dim Connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(Connstring)
        Dim selectcmd As SqlCommand
        con.Open()
        selectcmd = New SqlCommand
        selectcmd.Connection = con
        Trans = con.BeginTransaction
        selectcmd.Transaction = Trans
        selectcmd.CommandText = "UPDATE joboutDcmain SET isselected='False'"
        selectcmd.ExecuteNonQuery()
        Trans.Commit()
        ' Trans is cleared after the commit, so an error during the close below does not try to
        ' roll back a committed transaction.
        Trans = Nothing
        selectcmd = Nothing
        con.Close()
        con.Dispose()
        Return Nothing
' Error path: rolls back only when a transaction was started and not yet committed, disposes the
' connection, and reports the error number and text instead of throwing.
PROC_ERR:
        If Not Trans Is Nothing Then
            Trans.Rollback()
        End If
        If Not con Is Nothing Then
            con.Dispose()
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Function

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The view right is checked against the ledger form's own name, not this form's.
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit11 with the distinct voucher names of type VType. GROUP BY stops a name
    ''' from repeating when VTypeStru holds several rows for it.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        Dim selectreader As SqlDataReader
        ComboBoxEdit11.Properties.Items.Clear()
        Dim Connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(Connstring)
            con.Open()
            Dim selectstring As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            Dim selectcmd As SqlCommand = New SqlCommand(selectstring, con)
            selectcmd.Parameters.AddWithValue("@VType", If(VType, ""))
            selectreader = selectcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With selectreader
                If .HasRows = True Then
                    Do While .Read()
                        ComboBoxEdit11.Properties.Items.Add(.Item("Vouchername"))
                    Loop
                    ' With one name, the box is locked and that name is picked automatically. With
                    ' several, the user must choose. When no rows come back, the box stays empty
                    ' and its enabled state is not touched.
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                    Else
                        ComboBoxEdit11.Enabled = False
                        ComboBoxEdit11.SelectedIndex = 0
                    End If
                End If
            End With
        End Using
    End Sub
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        ' Enter and Tab both move the cursor on to ComboBoxEdit8.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView3 from JobBillMain with the bills dated between DateEdit3 and
    ''' DateEdit4, both dates included, for the current year and company, newest first. It sums sub
    ''' total and bill amount as it goes.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim SubTotal, BillAmount As Decimal
        SubTotal = 0 : BillAmount = 0
        Dim Connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' i is the grid row being filled. After the loop it points one past the last bill, which
        ' is where the totals row goes.
        Dim i As Integer = 0
        Using con As New SqlConnection(Connstring)
            con.Open()
            Dim selectstring As String = "SELECT jobbillrefdate, jobbillrefno, CustomerName, SubTotal, BillAmount, JobBillID FROM JobBillMain WHERE jobbillrefdate>=@FromDate and jobbillrefdate<=@ToDate and year=@Year and compid=@CompID ORDER BY jobbillrefdate DESC"
            Dim selectcmd As SqlCommand = New SqlCommand(selectstring, con)
            selectcmd.Parameters.AddWithValue("@FromDate", DateEdit3.DateTime.Date)
            selectcmd.Parameters.AddWithValue("@ToDate", DateEdit4.DateTime.Date)
            selectcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            selectcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim selectreader As SqlDataReader = selectcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With selectreader
                If selectreader.HasRows = True Then
                    While selectreader.Read
                        DataGridView3.Rows.Add()
                        DataGridView3.Item("datecol", i).Value = Format(selectreader("jobbillrefdate"), CSDateFormat)
                        DataGridView3.Item("BillNoCol", i).Value = selectreader("jobbillrefno")
                        DataGridView3.Item("BillNameCol", i).Value = selectreader("CustomerName")
                        DataGridView3.Item("subtotalcol", i).Value = Format(selectreader("subtotal"), CSGenDecNos)
                        SubTotal = SubTotal + CDec(selectreader("subtotal"))
                        DataGridView3.Item("billamountcol", i).Value = Format(selectreader("billamount"), CSGenDecNos)
                        BillAmount = BillAmount + CDec(selectreader("billamount"))
                        DataGridView3.Item("billidcol", i).Value = selectreader("JobBillID")
                        i = i + 1
                    End While
                End If
            End With
        End Using
        With DataGridView3
            ' The totals row is added even when no bill matched. It then sits at index 0 with zero
            ' totals. PrintLedgerBook relies on this row always being last.
            .Rows.Add()
            .Item("BillNameCol", i).Value = "Total..." : .Item("subtotalcol", i).Style.BackColor = Color.Yellow
            .Item("billamountcol", i).Style.BackColor = Color.Yellow
            .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("subtotalcol", i).Value = Format(SubTotal, CSGenDecNos)
            .Item("billamountcol", i).Value = Format(BillAmount, CSGenDecNos)
        End With
        DataGridView3.Focus()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Toggles the bill list panel. Opening it fills the whole form and reloads the data.
        ' Closing it sends focus back to DateEdit1.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 603)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If

    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Refreshes the list and closes the print preview, so a preview of old data is not left
        ' showing.
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub
    Private Sub PrintLedgerBook()
        ' Despite its name, this is the number of bill rows per page, 47. The inner loop runs Y
        ' from 0 to 46.
        Dim ColumnCount As Integer = 48 - 1
        Dim FinalPage As Integer = 0
        Dim RowCount As Integer = 0
        Dim TotDrAmt As Decimal = 0
        Dim TotCrAmt As Decimal = 0
        Dim strTextString As String = "" ' This holds all the text to print
        Dim PageNumber As Integer
        Dim Y As Integer
        '**
        ' If the number of rows to print is not a multiple of
        ' the number of rows per page, add 1 to the page count
        ' to be sure to get all the rows
        If (DataGridView3.RowCount - 1) Mod ColumnCount = 0 Then
            ' The totals row is left out of the count. For 100 bills (grid RowCount 101), 100 Mod
            ' 47 is 6, so FinalPage is 100 \ 47 + 1 = 3.
            FinalPage = (DataGridView3.RowCount - 1) \ ColumnCount
        Else
            FinalPage = ((DataGridView3.RowCount - 1) \ ColumnCount) + 1
        End If
        RowCount = 0
        If FinalPage = 0 Then
            ' With no bills, one page is still printed, so the header and a zero Total footer
            ' appear.
            FinalPage = 1
        End If
        ' RowCount carries on across pages, and TotDrAmt and TotCrAmt keep running. Each header
        ' therefore brings forward the totals of all earlier pages.
        For PageNumber = 1 To FinalPage
            'headers
            strTextString = strTextString & DayBookHeader(PageNumber, TotDrAmt, TotCrAmt)
            For Y = 0 To ColumnCount - 1
                ' The last grid row is the totals row, already summed in the running totals.
                If RowCount >= DataGridView3.RowCount - 1 Then
                    Exit For
                End If
                If Not Trim(DataGridView3.Item(0, RowCount).Value) = "" Then
                    ' The field widths 11, 10, 29, 15 and 15 add up to 80, the width of the
                    ' header's rules. The blank branches pass the same widths, so the columns line
                    ' up.
                    strTextString = strTextString & FT(1, Trim(DataGridView3.Item(0, RowCount).Value), 11)
                Else
                    strTextString = strTextString & FT(11)
                End If
                If Not Trim(DataGridView3.Item(1, RowCount).Value) = "" Then
                    strTextString = strTextString & FT(2, Trim(DataGridView3.Item(1, RowCount).Value), 10)
                Else
                    strTextString = strTextString & FT(10)
                End If
                If Not Trim(DataGridView3.Item(2, RowCount).Value) = "" Then
                    strTextString = strTextString & FT(1, Trim(DataGridView3.Item(2, RowCount).Value), 29)
                Else
                    strTextString = strTextString & FT(29)
                End If
                If Not Trim(DataGridView3.Item(3, RowCount).Value) = "" Then
                    strTextString = strTextString & FT(3, Format(DataGridView3.Item(3, RowCount).Value, CSGenDecNos), 15)
                    ' Sub totals and bill amounts are added up here row by row, not taken from the
                    ' grid's totals row.
                    TotDrAmt = TotDrAmt + CDec(DataGridView3.Item(3, RowCount).Value)
                Else
                    strTextString = strTextString & FT(15)
                End If
                If Not Trim(DataGridView3.Item(4, RowCount).Value) = "" Then
                    strTextString = strTextString & FT(3, Format(DataGridView3.Item(4, RowCount).Value, CSGenDecNos), 15)
                    TotCrAmt = TotCrAmt + CDec(DataGridView3.Item(4, RowCount).Value)
                Else
                    strTextString = strTextString & FT(15)
                End If
                strTextString = strTextString & vbCrLf
                If RowCount = DataGridView3.RowCount - 1 Then
                    Exit For
                End If
                RowCount = RowCount + 1
            Next ' column loop

            ' Footers
            If PageNumber = FinalPage Then
                ' Only the final page gets the Total footer. Every other page gets a Carried down
                ' footer.
                strTextString = strTextString & DayBookFooter(True, TotDrAmt, TotCrAmt)
            Else
                strTextString = strTextString & DayBookFooter(False, TotDrAmt, TotCrAmt)
            End If
        Next 'Page loop
        TextBox1.Text = strTextString
        ' The first press only shows the preview. Pressing Print again while the preview is open
        ' writes the text to LBText.txt in the temp folder and hands it to the Windows print command.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            ' The file is written again on each print, so the printer gets the current preview
            ' text.
            Dim wrtr As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            wrtr.WriteLine(TextBox1.Text)
            wrtr.Close()
            Dim oProcess As New Process()
            oProcess.StartInfo.FileName = "cmd.exe"
            ' Quoting the path lets the print command work when the temp folder has spaces in it.
            oProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            oProcess.StartInfo.UseShellExecute = False
            oProcess.StartInfo.ErrorDialog = False
            oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            oProcess.Start()
        End If
    End Sub
    ''' <summary>
    ''' Builds the page heading: company name, address, report title with the date range, page
    ''' number, and column titles. The title and page number are aligned to 80 characters.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim sReportHead, CompAddress, CompName As String
        Dim HeaderString As String = ""
        CompName = Chr(14) & UCase(MyCompanyName) & Chr(18)
        HeaderString = HeaderString & vbCrLf
        HeaderString = HeaderString & FT(2, CompName, 80) & vbCrLf
        HeaderString = HeaderString & FT(2, GetCompanyAddress(), 80) & vbCrLf
        HeaderString = HeaderString & vbCrLf
        sReportHead = "JOB WORK BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        CompAddress = "Page No : " & PgNumber
        ' The padding fills 80 characters minus the title and page label, pushing the page number
        ' to the right edge. A 62-character title and "Page No : 2" (11) get 7 spaces. The escape
        ' sequences sit outside that count, so they do not shift the alignment.
        HeaderString = HeaderString & Chr(27) & "E" & sReportHead & Replicate(" ", 80 - (sReportHead.Length + CompAddress.Length)) & CompAddress & Chr(27) & "F" & vbCrLf
        HeaderString = HeaderString & Replicate("-", 80) & vbCrLf
        HeaderString = HeaderString & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        HeaderString = HeaderString & Replicate("-", 80) & vbCrLf
        ' Page 1 has nothing to bring forward. Later pages show the totals passed in from the
        ' pages before.
        If Not PgNumber = 1 Then
            HeaderString = HeaderString & Replicate(" ", 32) & "Brought Forward..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
        End If
        Return HeaderString
    End Function
    ''' <summary>
    ''' The last page gets double rules and the grand total. Other pages get single rules and the
    ''' running total carried down to the next page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim FooterString As String = ""
        If Not IsLastPage = True Then
            FooterString = FooterString & Replicate("-", 80) & vbCrLf
            FooterString = FooterString & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            FooterString = FooterString & Replicate("-", 80) & vbCrLf
        Else
            FooterString = FooterString & Replicate("=", 80) & vbCrLf
            FooterString = FooterString & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            FooterString = FooterString & Replicate("=", 80) & vbCrLf
        End If
        Return FooterString
    End Function

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = True Then
            ExportExcel()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens a new visible Excel workbook. It writes the company name in row 1, the report title in
    ''' row 3, column headers in row 5 and grid rows from row 6, including the totals row. It leaves
    ''' out the last grid column.
    ''' </summary>
    Private Sub ExportExcel()
        Dim ObjExcel As Microsoft.Office.Interop.Excel.Application
        Dim ObjBook As Microsoft.Office.Interop.Excel.Workbook
        Dim ObjSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim r As Integer = 0
        Dim c As Integer = 0
        Dim R1, R2 As Integer
        R1 = 0 : R2 = 0
        ObjExcel = CreateObject("Excel.Application")
        ObjExcel.Visible = True
        ObjBook = ObjExcel.Workbooks.Add
        ObjSheet = ObjBook.ActiveSheet
        Dim ExRange As Microsoft.Office.Interop.Excel.Range
        R1 = 1
        With ObjSheet
            ExRange = .Range("A" & R1, "A" & R1)
            ' The merge spans ColumnCount − 1 columns, the same columns that get exported.
            ExRange = ExRange.Resize(, DataGridView3.ColumnCount - 1)
            ExRange.Font.Bold = True
            ExRange.Font.Size = 16
            ' −4108 is Excel's centre alignment constant.
            ExRange.HorizontalAlignment = -4108
            ExRange.VerticalAlignment = -4108
            ExRange.Merge()
            ExRange.Value = MyCompanyName
            R1 = R1 + 2
            ExRange = .Range("A" & R1, "A" & R1)
            ExRange = ExRange.Resize(, DataGridView3.ColumnCount - 1)
            ExRange.Font.Bold = True
            ExRange.Font.Size = 12
            ExRange.VerticalAlignment = -4108
            ExRange.Merge()
            ExRange.Value = "JOB WORK BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."

            R1 = R1 + 2
            ExRange = .Range("A" & R1, "A" & R1)
            ExRange = ExRange.Resize(, DataGridView3.ColumnCount - 1)
            ExRange.Font.Bold = True
            ExRange.Interior.ColorIndex = 36

            For C = 0 To DataGridView3.ColumnCount - 2
                .Cells(R1, C + 1).value = DataGridView3.Columns(C).HeaderText
            Next
            R1 = R1 + 1

            With DataGridView3
                ' VB names are not case sensitive, so R and C here are the r and c declared above.
                ' After the loop R equals the grid's RowCount.
                For R = 0 To .RowCount - 1
                    For C = 0 To .ColumnCount - 2
                        ObjSheet.Cells(R + R1, C + 1).value = Trim(.Item(C, R).Value)
                    Next
                Next
            End With

            ' Borders span columns A to E, from the header row across R data rows. With 10 grid
            ' rows, that is rows 5 to 15.
            ExRange = .Range("A" & R1 - 1, "E" & R1 - 1)
            ExRange = ExRange.Resize(R + 1)
            ExRange.Borders.Weight = 2
            ' Columns D and E take the two money columns, formatted to two decimal places.
            ExRange = .Range("D" & R1, "E" & R1 + R - 1)
            ExRange.NumberFormat = "0.00"
            ExRange = .Range("A1", "A1")
            ExRange = ExRange.Resize(, DataGridView3.ColumnCount - 1)
            ExRange.EntireColumn.AutoFit()
            ' UserControl hands the workbook to the user, so Excel stays open after the references
            ' below are released. −4140 is Excel's minimized window state.
            ObjExcel.UserControl = True
            ObjExcel.WindowState = -4140
        End With
        ExRange = Nothing : ObjSheet = Nothing : ObjBook = Nothing : ObjExcel = Nothing
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' PrintLedgerBook either opens the preview or, when the preview is already open, prints,
        ' so this right covers both steps.
        If HaveRight(Me.Name, "RPrint") = True Then
            PrintLedgerBook()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the current preview text to a file the user chooses. The default name is the form name
    ''' followed by today's date as ddMMyyyy. Cancelling writes nothing.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim MyFileName As String
        Dim wrtr As System.IO.StreamWriter = Nothing
        MyFileName = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    MyFileName = .FileName
                    wrtr = New System.IO.StreamWriter(.FileName)
                    wrtr.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally closes the writer even when writing fails. wrtr stays Nothing when the
            ' dialog is cancelled.
            If Not wrtr Is Nothing Then
                wrtr.Close()
            End If
        End Try
    End Sub
End Class
