' Builds the tax lines of a sales return and the list of saved returns for this form.
' FindTaxLedger adds up the tax for the current item row's duty type and rate across
' DataGridView1. It then either updates the matching rows of DataGridView2 or inserts a new tax
' row taken from LedgerMast. LoadGroupData fills DataGridView3 with returns dated from DateEdit4
' to DateEdit5, plus a closing total row; PrintLedgerBook and ExportExcel both read that grid.
' Each query opens its own connection from the MyConnectionString app setting and closes it when
' its Using block ends.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

#Region "Find Tax Ledger"
    ''' <summary>
    ''' Keeps one tax row in DataGridView2 for each duty type and rate pair in use. It recomputes
    ''' the amount of any rows that already exist; if none exists, it inserts a row for the first
    ''' matching ledger. It always returns Nothing.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim DutyType As String
        Dim VatPer As Decimal
        Dim i As Integer
        Dim IsLedgerFound As Boolean = True
        Dim TotTaxAmt As Decimal = 0
        i = 0
        ' Both values come from DataGridView1's current row, so a current row must be set before
        ' this is called.
        DutyType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        VatPer = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        ' A zero or negative rate needs no tax line, so the method leaves before DataLoad is
        ' touched.
        If VatPer <= 0 Then Exit Function
        With DataGridView1
            For i = 0 To .RowCount - 1
                If .Item("dutytypecol", i).Value = DutyType AndAlso .Item("vatpercol", i).Value = VatPer Then
                    ' Each row with the same type and rate adds amount / 100 * rate; for example,
                    ' amounts 200 and 300 at 5% give 10 + 15 = 25.
                    TotTaxAmt += (.Item("amountcol", i).Value / 100) * .Item("vatpercol", i).Value
                End If
            Next
        End With
        ' DataLoad stays True while DataGridView2 is changed below and is reset to False only at
        ' the end.
        DataLoad = True
        With DataGridView2
            For i = 0 To .RowCount - 1
                ' Every existing row with the same tax type and percent is refreshed, not just the
                ' first one.
                If .Item("taxtypecol", i).Value = DutyType AndAlso .Item("taxpercol", i).Value = VatPer Then
                    'IF LEDGER ALREADY AVAILABLE
                    Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using ccon0 As New SqlConnection(constr)
                        ccon0.Open()
                        Dim cmd0 As SqlCommand
                        Dim dr0 As SqlDataReader
                        ' The row is read only if the ledger exists in the current year and
                        ' company under the same ID and name as the grid shows.
                        Dim rowstr0 As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year" & _
                                                " and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        cmd0 = New SqlCommand(rowstr0, ccon0)
                        ' A missing CurAcYear is sent as an empty string rather than as Nothing.
                        cmd0.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd0.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol1", i).Value)
                        cmd0.Parameters.AddWithValue("@LedgerName", Convert.ToString(.Item("Detailscol", i).Value))
                        cmd0.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        dr0 = cmd0.ExecuteReader
                        If dr0.HasRows Then
                            dr0.Read()
                            ' Only ledgers flagged as duty or tax have their amount rewritten;
                            ' other matching rows keep their amount.
                            If dr0.Item("isdutytax") = True Then
                                If dr0.Item("calcmethod") = "Till Previous Row" Then
                                    ' The rate is applied to whatever GetPreRowAmtTotal returns
                                    ' for this row, so 1000 at 5% gives 50.
                                    .Item("amountcol1", i).Value = (GetPreRowAmtTotal(i) / 100) * DataGridView2.Item("taxpercol", i).Value
                                Else
                                    ' Any other calculation method takes the total worked out from
                                    ' DataGridView1 above.
                                    .Item("amountcol1", i).Value = Format(TotTaxAmt, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' A False value here means a matching row already exists, which stops the
                    ' insert below.
                    IsLedgerFound = False
                End If
            Next
        End With
        ' Reached with True only when no row of DataGridView2 matched the type and rate.
        If IsLedgerFound = True Then
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using con1 As New SqlConnection(constr)
                con1.Open()
                ' Looks for an active sales-tax ledger under Duties & Taxes with the same type and
                ' rate; only the first one by name is used.
                Dim rowstr As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @DutyType AND LedgerMast.DTTax = @VatPer ORDER BY LedgerMast.LedgerName"
                Dim cmd As New SqlCommand(rowstr, con1)
                cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                cmd.Parameters.AddWithValue("@DutyType", If(DutyType, ""))
                cmd.Parameters.AddWithValue("@VatPer", VatPer)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.HasRows Then
                    dr.Read()
                    With DataGridView2
                        ' Inserts a single row at index 0, so the new tax line sits at the top of
                        ' the grid.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = dr("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TotTaxAmt, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = dr("ledgerid")
                        .Item("taxpercol", 0).Value = VatPer
                        .Item("taxtypecol", 0).Value = DutyType
                        .CurrentCell = Nothing
                    End With
                Else
                    ' Without a suitable ledger, no row is added, and the user is told which type
                    ' and rate need a ledger.
                    MsgBox("Duty Tax Ledger for " & DutyType & " " & Format(VatPer, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & DutyType & " " & Format(VatPer, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If
        DataGridView2.CurrentCell = Nothing
        DataLoad = False
        Return Nothing
    End Function
#End Region

    'LOAD LEDGERS TO COMBO BOX IN PARTY DETAILS
    Private Function LoadLedgers()
        ' Lists the Sales Return ledgers for the current company and year that VTypeStru allows
        ' for the voucher type shown in ComboBoxEdit11.
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con1 As New SqlConnection(constr)
            con1.Open()
            Dim rowstr As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.SubGroup IN ('Sales Return')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (VTypeStru.IsSubGroup = 'True') AND (VTypeStru.VoucherName = @VoucherName) AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlCommand(rowstr, con1)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@VoucherName", If(ComboBoxEdit11.Text, ""))
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            ' The list is cleared first, so calling this again replaces the entries instead of
            ' adding duplicates.
            ComboBoxEdit8.Properties.Items.Clear()
            If dr.HasRows Then
                While dr.Read
                    With ComboBoxEdit8
                        ' Each entry carries the ledger's name and its ID, and the selection
                        ' handler reads the ID back through ItemData.
                        .Properties.Items.Add(New LedList(dr("ledgername"), dr("ledgerid")))
                    End With
                End While
            End If
        End Using
        Return Nothing
    End Function

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' SelectedIndex is negative when nothing is chosen, and then the stored ledger ID is left
        ' as it was.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim li As LedList = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
        SalesREturnLedgerID = li.ItemData
    End Sub

    ''' <summary>
    ''' Toggles the return-list panel. Showing it places the panel at the form's top-left corner,
    ''' sizes it to 915 by 586, and reloads the list.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 586)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            ' Hiding the panel sends focus back to the date field.
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Refills DataGridView3 from salesreturnMain for the chosen dates, year and company, newest
    ''' first. It then appends a total row.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim TotalSubTotal As Decimal = 0, TotalAmount As Decimal = 0
        ' r is the grid index of the row being filled, which is also where the total row goes
        ' after the loop.
        Dim r As Integer = 0

        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con1 As New SqlConnection(constr)
            con1.Open()
            Dim rowstr As String = "SELECT returndate, salesreturnRefNo, customerName, SubTotal, BillAmount, salesreturnID" & _
                                    " FROM salesreturnMain WHERE returndate>=@FromDate and returndate<=@ToDate and year=@Year and compid=@CompID ORDER BY returndate DESC"
            Dim cmd As New SqlCommand(rowstr, con1)
            ' The dates are sent as month/day/year text rather than as date values.
            cmd.Parameters.AddWithValue("@FromDate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ToDate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' also disposes it.
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows Then
                    While dr.Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", r).Value = Format(dr("returndate"), CSDateFormat)
                            .Item("BillNoCol", r).Value = dr("salesreturnrefno")
                            .Item("BillNameCol", r).Value = dr("customername")
                            .Item("subtotalcol", r).Value = Format(dr("subtotal"), CSGenDecNos)
                            ' Sub totals and bill amounts are added up while the rows are written,
                            ' so the total row needs no second pass.
                            TotalSubTotal += CDec(dr("subtotal"))
                            .Item("billamountcol", r).Value = Format(dr("billamount"), CSGenDecNos)
                            TotalAmount += CDec(dr("billamount"))
                            .Item("billidcol", r).Value = dr("salesreturnid")
                            r += 1
                        End With
                    End While
                End If
            End With
            ' The total row is added even when no returns were found, so the grid always holds at
            ' least one row. Printing and export count on that last row being the total.
            With DataGridView3
                .Rows.Add()
                .Item("BillNameCol", r).Value = "Total..."
                .Item("subtotalcol", r).Style.BackColor = Color.Yellow
                .Item("billamountcol", r).Style.BackColor = Color.Yellow
                .Item("billnamecol", r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", r).Value = Format(TotalSubTotal, CSGenDecNos)
                .Item("billamountcol", r).Value = Format(TotalAmount, CSGenDecNos)
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim w As IO.StreamWriter = Nothing
        Dim f As String = ""
        Try
            With SaveFileDialog1
                ' The suggested file name is the form's name followed by today's date as ddMMyyyy.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    f = .FileName
                    w = New IO.StreamWriter(.FileName)
                    w.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' w is still Nothing when the dialog is cancelled or the writer could not be created,
            ' so it is closed only if it was opened.
            If Not w Is Nothing Then w.Close()
        End Try
    End Sub

#Region "Print Ledger Book"
    ''' <summary>
    ''' Lays out DataGridView3 as 80-column text pages with a header and footer on each page, and
    ''' puts the result in TextBox1.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim DrTot, CrTot As Decimal
        DrTot = 0
        CrTot = 0
        Dim totPg As Integer = 0
        Dim PrintText As String = ""

        ' Pages hold 47 rows. The page count uses RowCount - 1 so the total row is left out: 95
        ' grid rows give 94, which is exactly 2 pages, while 96 rows give 95 and need 3.
        Dim RowPerPg As Integer = 47
        If (DataGridView3.RowCount - 1) Mod RowPerPg = 0 Then
            totPg = (DataGridView3.RowCount - 1) \ RowPerPg
        Else
            totPg = ((DataGridView3.RowCount - 1) \ RowPerPg) + 1
        End If
        Dim currow As Integer = 0
        ' With only the total row present, the count comes out 0, so one page is still printed.
        If totPg = 0 Then totPg = 1
        Dim curpage As Integer
        For curpage = 1 To totPg
            PrintText += DayBookHeader(curpage)
            Dim cnt As Integer
            With DataGridView3
                For cnt = 0 To RowPerPg - 1
                    ' The five columns get widths 11, 10, 28, 15 and 15, which makes 79 characters
                    ' under the 80-column header. An empty cell prints as blank padding of the
                    ' same width.
                    If Trim(.Item(0, currow).Value) <> "" Then
                        PrintText += GeneralSetting.FT(1, Trim(.Item(0, currow).Value), 11)
                    Else
                        PrintText += GeneralSetting.FT(11)
                    End If
                    If Trim(.Item(1, currow).Value) <> "" Then
                        PrintText += GeneralSetting.FT(2, Trim(.Item(1, currow).Value), 10)
                    Else
                        PrintText += GeneralSetting.FT(10)
                    End If
                    If Trim(.Item(2, currow).Value) <> "" Then
                        PrintText += GeneralSetting.FT(1, Trim(.Item(2, currow).Value), 28)
                    Else
                        PrintText += GeneralSetting.FT(28)
                    End If
                    If Trim(.Item(3, currow).Value) <> "" Then
                        PrintText += GeneralSetting.FT(3, Format(.Item(3, currow).Value, CSGenDecNos), 15)
                        ' The last grid row, the total row, is printed but not added in, so the
                        ' sums are not counted twice.
                        If currow < .RowCount - 1 Then DrTot += CDec(.Item(3, currow).Value)
                    Else
                        PrintText += GeneralSetting.FT(15)
                    End If
                    If Trim(.Item(4, currow).Value) <> "" Then
                        PrintText += GeneralSetting.FT(3, Format(.Item(4, currow).Value, CSGenDecNos), 15)
                        If currow < .RowCount - 1 Then CrTot += CDec(.Item(4, currow).Value)
                    Else
                        PrintText += GeneralSetting.FT(15)
                    End If
                    PrintText += vbCrLf
                    ' The loop ends at the last grid row even in the middle of a page. currow is
                    ' not reset, so the next page goes on from where this one stopped.
                    If currow = .RowCount - 1 Then
                        Exit For
                    End If
                    currow += 1
                Next
            End With
            ' Each footer gets the running sums so far; every page but the last shows them as
            ' carried down.
            If curpage = totPg Then
                PrintText += DayBookFooter(True, DrTot, CrTot)
            Else
                PrintText += DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = PrintText
        ' The first call only shows the preview panel. Calling again while it is visible writes
        ' the text to LBText.txt in the temp folder, overwriting any earlier file, and hands it to the Windows
        ' print command through a hidden cmd.exe window.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim sw As New System.IO.StreamWriter(PrintFile)
            sw.WriteLine(TextBox1.Text)
            sw.Close()

            Dim process As New System.Diagnostics.Process
            process.StartInfo.FileName = "cmd.exe"
            ' /c runs print on the quoted file and then closes cmd; the quotes keep a temp path
            ' with spaces in it as one argument.
            process.StartInfo.Arguments = "/c print """ & PrintFile & """"
            process.StartInfo.UseShellExecute = False
            process.StartInfo.ErrorDialog = False
            process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            process.Start()
            ' Disposing the Process object only frees the handle; it does not wait for printing to
            ' finish.
            process.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Builds the page header: the company name and address centred in 80 columns, the date range
    ''' with the page number, and the column titles between dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim TempHead As String = ""
        ' Control characters are placed around the upper-cased company name for the printer before
        ' it is centred.
        Dim Cmadd As String = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        TempHead += vbCrLf
        TempHead += GeneralSetting.FT(2, Cmadd, 80) & vbCrLf
        TempHead += GeneralSetting.FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        TempHead += vbCrLf
        Dim LeftStr As String = "SALES RETURN Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        Dim RightStr As String = "Page No : " & PgNumber
        ' The padding between the two parts is 80 minus both lengths; a 50-character title and
        ' "Page No : 3" (11 characters) leave 19 spaces.
        TempHead += Chr(27) & "E" & LeftStr & CurBalance.Replicate(" ", 80 - (LeftStr.Length + RightStr.Length)) & RightStr & Chr(27) & "F" & vbCrLf
        TempHead += CurBalance.Replicate("-", 80) & vbCrLf
        TempHead += CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 4) & "BILL NO" & CurBalance.Replicate(" ", 12) & "DETAILS" & CurBalance.Replicate(" ", 16) & "SUB TOTAL" & CurBalance.Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        TempHead += CurBalance.Replicate("-", 80) & vbCrLf
        Return TempHead
    End Function

    ''' <summary>
    ''' DrTot and CrTot are the sub-total and bill-amount sums up to the current row.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim TempFoot As String = ""
        If IsLastPage = False Then
            TempFoot += CurBalance.Replicate("-", 80) & vbCrLf
            ' 31 spaces plus the 15-character label end at column 46, the same place as 38 spaces
            ' plus "Total..." in the last-page footer, so both label styles line up with the
            ' amount fields.
            TempFoot += CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            TempFoot += CurBalance.Replicate("-", 80) & vbCrLf
        Else
            TempFoot += CurBalance.Replicate("=", 80) & vbCrLf
            TempFoot += CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            TempFoot += CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return TempFoot
    End Function
#End Region

    ''' <summary>
    ''' Copies DataGridView3 into a new visible Excel workbook. Row 1 holds the company name, row 3
    ''' the date-range title, row 5 the column headers, and the grid rows start at row 6.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim RejRange As Microsoft.Office.Interop.Excel.Range
        Dim m_objXLSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim m_objXLBook As Microsoft.Office.Interop.Excel.Workbook
        Dim m_objXL As Microsoft.Office.Interop.Excel.Application

        m_objXL = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        m_objXL.Visible = True
        m_objXLBook = m_objXL.Workbooks.Add()
        m_objXLSheet = m_objXLBook.ActiveSheet
        With m_objXLSheet
            Dim comadd As Integer = 1
            ' Resize to ColumnCount - 1 columns leaves out the grid's last column, matching the
            ' header and cell loops, which stop at ColumnCount - 2.
            Dim MyHeading2 As Microsoft.Office.Interop.Excel.Range = m_objXLSheet.Range("A" & comadd, "A" & comadd).Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            With MyHeading2.Font
                .Bold = True
                .Size = 16
            End With
            MyHeading2.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            MyHeading2.VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            MyHeading2.Merge()
            MyHeading2.Value = GeneralSetting.MyCompanyName
            MyHeading2 = Nothing

            comadd += 2
            Dim MyHeading As Microsoft.Office.Interop.Excel.Range = m_objXLSheet.Range("A" & comadd, "A" & comadd).Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            With MyHeading.Font
                .Bold = True
                .Size = 12
            End With
            MyHeading.VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            MyHeading.Merge()
            MyHeading.Value = "SALES RETURN Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
            MyHeading = Nothing
            comadd += 2
            Dim rh As Microsoft.Office.Interop.Excel.Range = m_objXLSheet.Range("A" & comadd, "A" & comadd).Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            rh.Font.Bold = True
            rh.Interior.ColorIndex = 36
            rh = Nothing

            For i = 0 To (DataGridView3.ColumnCount - 2)
                ' Headers go into row 5, which the previous step made bold and shaded.
                m_objXLSheet.Cells(comadd, i + 1).value = DataGridView3.Columns(i).HeaderText
            Next
            comadd = comadd + 1
            With DataGridView3
                For i = 0 To (.RowCount - 1)
                    For j = 0 To (.ColumnCount - 2)
                        ' Every grid row is copied, the total row included, as trimmed text.
                        m_objXLSheet.Cells(i + comadd, j + 1).value = Trim(.Item(j, i).Value)
                    Next
                Next
            End With
            ' After the loop, i equals RowCount, so Resize(i + 1) covers the header row and all
            ' grid rows. With 10 grid rows, that is rows 5 to 15 across columns A to E.
            RejRange = m_objXLSheet.Range("A" & comadd - 1, "E" & comadd - 1).Resize(i + 1)
            RejRange.Borders.Weight = 2
            ' Columns D and E, sub total and bill amount, get two decimals from the first data row
            ' down to the total row.
            RejRange = m_objXLSheet.Range("D" & comadd, "E" & comadd + i - 1)
            RejRange.NumberFormat = "0.00"
            RejRange = m_objXLSheet.Range("A1", "A1").Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            RejRange.EntireColumn.AutoFit()
            ' Excel is handed over to the user and left running but minimised, and the references
            ' are dropped without closing the workbook.
            m_objXL.UserControl = True
            m_objXL.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
            RejRange = Nothing
            m_objXLSheet = Nothing
            m_objXLBook = Nothing
            m_objXL = Nothing
        End With
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Refreshing hides the print preview, whose text would no longer match the reloaded list.
        GroupControl8.Visible = False
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

End Class
