' Lists, prints and exports the sub-bills in a date range, and reads or resets the selection state
' of SubinDcMain rows. LoadGroupData fills DataGridView3 with the bills for the chosen dates, year
' and company, then appends a total row. PrintLedgerBook and ExportExcel both read that grid, so
' it must be loaded first. PrintLedgerBook builds 80-column paged text into TextBox1, which is
' shown on one call and printed on the next. GetQty totals an item's quantity from selected,
' unbilled SubinDCSub lines, and ReleaseDC clears the selection flag.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.IO
Imports System.Configuration

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sums the quantity of one item over SubinDCSub lines whose main record is selected and not
    ''' billed, for the current contractor, year and company. Returns 0 when no line matches.
    ''' </summary>
    Private Function GetQty(ByVal ItemID As Integer) As Decimal
        Dim MyStr As String
        Dim UnitNos As Integer = 0
        Dim DecimalSpace As Byte = 0
        Dim RetStr As Decimal = 0
        Dim TotalQty As Decimal = 0
        Dim InnerQty As Decimal = 0
        Dim UnitType As String = ""
        MyStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using con1 As SqlConnection = New SqlConnection(MyStr)
            con1.Open()

            ' Item, contractor and company ids are concatenated into the SQL text, and only the
            ' year is passed as a parameter.
            Dim sqlstr As String = "SELECT subindcsub.mainunit, subindcsub.unitnos, subindcsub.innerunit, subindcsub.decimal, Subindcsub.unittype, Subindcsub.qty, Subindcsub.qtyunit FROM SubinDCSub INNER JOIN SubinDcMain ON Subindcsub.subdcid = subindcmain.subdcid WHERE subindcsub.itemid=" & ItemID & " and subindcmain.isselected='True' and subindcmain.isbilled='False' and subindcsub.contractorid=" & ContractorID & " and subindcsub.year=@Year and subindcsub.compid=" & MyCompanyID & ""
            Dim cmd1 As SqlCommand = New SqlCommand(sqlstr, con1)
            cmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr As SqlDataReader = cmd1.ExecuteReader
            If dr.HasRows = True Then
                While dr.Read
                    ' UnitNos, DecimalSpace and UnitType are overwritten on every row, so the
                    ' carry step after the loop uses the values from the last row read.
                    UnitNos = dr("unitnos")
                    DecimalSpace = dr("decimal")
                    UnitType = dr("unittype")
                    ' For "Multiple" items, a main-unit quantity holds whole main units before the
                    ' point and inner units after it. Those two parts are summed separately.
                    If dr("unittype") = "Multiple" Then
                        If dr("qtyunit") = dr("mainunit") Then
                            TotalQty = TotalQty + Int(dr("qty"))
                            ' DecExtract's result for the fractional part is added as inner units.
                            InnerQty = InnerQty + DecExtract(dr("qty"), dr("decimal"))
                        ElseIf dr("qtyunit") = dr("innerunit") Then
                            ' A quantity recorded in the inner unit adds its whole part to the
                            ' inner count. A line whose unit matches neither the main nor the
                            ' inner unit adds nothing.
                            InnerQty = InnerQty + Int(dr("qty"))
                        End If
                    Else
                        ' Single-unit items add the full quantity, fraction included.
                        TotalQty = TotalQty + dr("qty")
                    End If
                End While
                If UnitType = "Multiple" Then
                    ' Carries whole main units out of the inner count. With UnitNos 12, TotalQty 3
                    ' and InnerQty 30, this gives 3 + Truncate(2.5) = 5 main units, and Mod leaves
                    ' 6 inner units.
                    TotalQty = TotalQty + Math.Truncate(InnerQty / UnitNos)
                    InnerQty = InnerQty Mod UnitNos
                    ' Mod keeps the sign of the dividend, so a negative inner count borrows one
                    ' main unit. An inner count of -5 with 12 per unit becomes one less main unit
                    ' and 7 inner units.
                    If InnerQty < 0 Then TotalQty = TotalQty - 1 : InnerQty = InnerQty + UnitNos
                    ' Rebuilds the result as main.inner, with the inner count zero-padded to the
                    ' decimal places. Five main units and 6 inner units with 2 places give 5.06.
                    RetStr = FormatNumber(CDec(Int(TotalQty) & "." & Int(InnerQty).ToString().PadLeft(DecimalSpace, "0"c)), DecimalSpace)
                Else
                    ' Single-unit results drop any fraction, so 7.8 returns 7.
                    RetStr = FormatNumber(Int(TotalQty), 0)
                End If
            End If
        End Using
        Return RetStr
    End Function
    ''' <summary>
    ''' Sets isselected to 'False' on every SubinDcmain row, since the UPDATE has no filter. The
    ''' update runs inside a transaction.
    ''' </summary>
    Private Function ReleaseDC()
        ' Any failure jumps to ErrLoop, which rolls back the transaction if one was started,
        ' disposes the connection and shows the error number and text.
        On Error GoTo ErrLoop
        Dim MyTro As SqlTransaction
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        Dim MyStr As String
        Dim ItemID As Integer = 0
        Dim UnitType As String = ""
        MyStr = ConfigurationManager.AppSettings("MyConnectionString")
        con = New SqlConnection(MyStr)
        con.Open()
        cmd = New SqlCommand
        cmd.Connection = con
        MyTro = con.BeginTransaction
        cmd.Transaction = MyTro
        cmd.CommandText = "UPDATE SubinDcmain SET isselected='False'"
        cmd.ExecuteNonQuery()

        ' The successful path commits, closes the connection and returns before execution reaches
        ' the error handler below.
        MyTro.Commit() : MyTro = Nothing : cmd = Nothing : con.Close() : con.Dispose() : Return Nothing
ErrLoop:
        If MyTro IsNot Nothing Then MyTro.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Function

    ''' <summary>
    ''' Opens LedgerMast modally only if the user holds its view right.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit11 with the distinct voucher names of the given type and selects the first
    ''' one.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim MyStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As SqlConnection = New SqlConnection(MyStr)
            Con.Open()
            Dim CmdStr As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            Dim Cmd As SqlCommand = New SqlCommand(CmdStr, Con)
            Cmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim Rdr As SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With Rdr
                If .HasRows = True Then
                    While .Read
                        ComboBoxEdit11.Properties.Items.Add(.Item("Vouchername"))
                    End While
                    ' The combo is enabled only when there is a real choice. When nothing matches,
                    ' the list stays empty and its enabled state is left as it was.
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                    Else
                        ComboBoxEdit11.Enabled = False
                    End If
                    ComboBoxEdit11.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus on to ComboBoxEdit8.
    ''' </summary>
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView3 with the bills dated between DateEdit3 and DateEdit4, both dates
    ''' inclusive, newest first.
    ''' </summary>
    Private Sub LoadGroupData()
        Dim RowNo As Integer
        Dim TotalAmount, TotalBillAmount As Decimal

        ' Clearing first keeps RowNo equal to the index of each newly added row.
        DataGridView3.Rows.Clear()

        TotalAmount = 0 : TotalBillAmount = 0 : RowNo = 0

        Dim rs As SqlDataReader
        Dim cmd As SqlCommand
        Dim cmdstr As String
        Dim MyStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As SqlConnection = New SqlConnection(MyStr)
            con.Open()
            ' Dates are written into the SQL as MM/dd/yyyy literals. Only the year is passed as a
            ' parameter.
            cmdstr = "SELECT subbilldate, subbillno, contractorName, SubTotal, BillAmount, subBillID FROM subBillMain WHERE subbilldate>='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "' and subbilldate<='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and year=@Year and compid=" & MyCompanyID & " ORDER BY subbilldate DESC"

            cmd = New SqlCommand(cmdstr, con)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            rs = cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            With rs
                If .HasRows = True Then
                    While .Read

                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", RowNo).Value = Format(rs("subbilldate"), CSDateFormat)
                            .Item("BillNoCol", RowNo).Value = rs("subbillno")
                            .Item("BillNameCol", RowNo).Value = rs("contractorname")
                            .Item("subtotalcol", RowNo).Value = Format(rs("subtotal"), CSGenDecNos)
                            ' Totals are summed from the raw database values, before they are
                            ' formatted for display.
                            TotalAmount = TotalAmount + CDec(rs("subtotal"))
                            .Item("billamountcol", RowNo).Value = Format(rs("billamount"), CSGenDecNos)
                            TotalBillAmount = TotalBillAmount + CDec(rs("billamount"))
                            .Item("billidcol", RowNo).Value = rs("subbillid")
                            RowNo = RowNo + 1
                        End With
                    End While
                End If

                ' A total row is always appended, even when no bill matches. PrintLedgerBook and
                ' the existing comments treat the grid's last row as this total.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", RowNo).Value = "Total..."
                    .Item("subtotalcol", RowNo).Style.BackColor = Color.Yellow
                    .Item("billamountcol", RowNo).Style.BackColor = Color.Yellow
                    .Item("billnamecol", RowNo).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", RowNo).Value = Format(TotalAmount, CSGenDecNos)
                    .Item("billamountcol", RowNo).Value = Format(TotalBillAmount, CSGenDecNos)
                End With
            End With

            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Toggles the full-form GroupControl7 panel. Showing it places it at the form's origin and
    ''' reloads the grid, and hiding it returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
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

    ''' <summary>
    ''' Reloads the grid and hides the GroupControl6 text preview, so the next print starts from the
    ''' preview step again.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Lays out the grid as printable text, 47 data rows per page. Each page gets a header and a
    ''' footer that carries the running totals forward.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim RowPerPage As Integer
        Dim DrTot, CrTot As Decimal
        DrTot = 0 : CrTot = 0
        Dim PageNo As Integer = 0
        Dim FormatStr As String = ""
        RowPerPage = 47
        ' The last grid row is the total row, so only RowCount - 1 rows are paged. Whole pages
        ' are counted with \ and one added; 50 data rows give 50 \ 47 + 1 = 2 pages.
        If (DataGridView3.RowCount - 1) Mod RowPerPage = 0 Then
            PageNo = (DataGridView3.RowCount - 1) \ RowPerPage
        Else
            PageNo = ((DataGridView3.RowCount - 1) \ RowPerPage) + 1
        End If
        Dim RowNo As Integer = 0
        ' With no data rows, one page is still produced, holding only the header and the Total
        ' footer.
        If PageNo = 0 Then PageNo = 1

        For i As Integer = 1 To PageNo
            ' The header receives the totals summed so far, so pages after the first open with the
            ' amount the previous page carried down.
            FormatStr = FormatStr & DayBookHeader(i, DrTot, CrTot)
            With DataGridView3
                ' Each page holds up to RowPerPage lines and stops early at the grid's last
                ' row.
                For j As Integer = 0 To RowPerPage - 1
                    ' The last grid row is the total row, already summed in the running totals.
                    If RowNo >= .RowCount - 1 Then Exit For
                    ' Field widths of 11, 10, 29, 15 and 15 characters add up to the 80-column
                    ' page, and a blank cell is filled with spaces of the same width.
                    If Trim(.Item(0, RowNo).Value) <> "" Then FormatStr = FormatStr & FT(1, Trim(.Item(0, RowNo).Value), 11) Else FormatStr = FormatStr & FT(11)
                    If Trim(.Item(1, RowNo).Value) <> "" Then FormatStr = FormatStr & FT(2, Trim(.Item(1, RowNo).Value), 10) Else FormatStr = FormatStr & FT(10)

                    If Trim(.Item(2, RowNo).Value) <> "" Then FormatStr = FormatStr & FT(1, Trim(.Item(2, RowNo).Value), 29) Else FormatStr = FormatStr & FT(29)
                    ' The running totals are rebuilt from the formatted grid text, converted back
                    ' with CDec.
                    If Trim(.Item(3, RowNo).Value) <> "" Then FormatStr = FormatStr & FT(3, Format(.Item(3, RowNo).Value, CSGenDecNos), 15) : DrTot = DrTot + CDec(.Item(3, RowNo).Value) Else FormatStr = FormatStr & FT(15)
                    If Trim(.Item(4, RowNo).Value) <> "" Then FormatStr = FormatStr & FT(3, Format(.Item(4, RowNo).Value, CSGenDecNos), 15) : CrTot = CrTot + CDec(.Item(4, RowNo).Value) Else FormatStr = FormatStr & FT(15)
                    FormatStr = FormatStr & vbCrLf
                    If RowNo = .RowCount - 1 Then Exit For
                    RowNo = RowNo + 1
                Next
            End With
            ' Only the final page gets the Total footer. Every earlier page gets the carried-down
            ' footer.
            If i = PageNo Then
                FormatStr = FormatStr & DayBookFooter(True, DrTot, CrTot)
            Else
                FormatStr = FormatStr & DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = FormatStr

        ' The first call only shows the preview panel. Calling again while the preview is visible
        ' sends the text to the printer.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            ' The text is written to LBText.txt in the temp folder, overwriting any earlier copy,
            ' and printed through a hidden "cmd /c print" process.
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim objWriter As New System.IO.StreamWriter(PrintFile)
            objWriter.WriteLine(TextBox1.Text)
            objWriter.Close()
            Dim proc As New Process
            proc.StartInfo.FileName = "cmd.exe"
            proc.StartInfo.Arguments = "/c print """ & PrintFile & """"
            proc.StartInfo.UseShellExecute = False
            proc.StartInfo.ErrorDialog = False
            proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            proc.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds one page header: the company name and address, the date-range heading with the page
    ''' number, and the column titles.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim FormatStr As String = ""
        ' Control characters are placed around the company name within the printed text.
        Dim CName As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        FormatStr = FormatStr & vbCrLf
        FormatStr = FormatStr & FT(2, CName, 80) & vbCrLf
        FormatStr = FormatStr & FT(2, GetCompanyAddress(), 80) & vbCrLf
        FormatStr = FormatStr & vbCrLf
        Dim HeadingStr As String = "JOB WORK BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        Dim PageNoStr As String = "Page No : " & PgNumber
        ' Pads between the heading and the page number to fill 80 columns. A 50-character heading
        ' with "Page No : 3" (11 characters) gets 19 spaces.
        FormatStr = FormatStr & Chr(27) & "E" & HeadingStr & Replicate(" ", 80 - (HeadingStr.Length + PageNoStr.Length)) & PageNoStr & Chr(27) & "F" & vbCrLf
        FormatStr = FormatStr & Replicate("-", 80) & vbCrLf
        FormatStr = FormatStr & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        FormatStr = FormatStr & Replicate("-", 80) & vbCrLf
        ' The first page has no brought-forward line.
        If PgNumber <> 1 Then
            FormatStr = FormatStr & Replicate(" ", 32) & "Brought Forward..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
        End If
        Return FormatStr
    End Function

    ''' <summary>
    ''' Builds the page footer: dashed rules and "Carried down..." for intermediate pages, or double
    ''' rules and "Total..." for the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim FormatStr As String = ""
        If IsLastPage = False Then
            FormatStr = FormatStr & Replicate("-", 80) & vbCrLf
            FormatStr = FormatStr & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            FormatStr = FormatStr & Replicate("-", 80) & vbCrLf
        Else
            FormatStr = FormatStr & Replicate("=", 80) & vbCrLf
            FormatStr = FormatStr & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            FormatStr = FormatStr & Replicate("=", 80) & vbCrLf
        End If
        Return FormatStr
    End Function

    ''' <summary>
    ''' Exports only when the user holds the Excel right for this form.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If
        ExportExcel()
    End Sub
    ''' <summary>
    ''' Copies DataGridView3, including its total row, into a new visible Excel workbook, under a
    ''' merged company title and a date-range heading.
    ''' </summary>
    Private Sub ExportExcel()
        Dim RowCount As Integer = 0
        Dim ColCount As Integer = 0
        Dim Range As Microsoft.Office.Interop.Excel.Range
        Dim MyRange As Microsoft.Office.Interop.Excel.Range
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlApp.Visible = True
        xlBook = xlApp.Workbooks.Add
        xlSheet = CType(xlBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        Dim Row As Integer = 1
        With xlSheet
            ' Title rows are merged across ColumnCount - 1 columns, matching the columns exported
            ' below. The grid's last column is never copied.
            MyRange = .Range("A" & Row, "A" & Row).Resize(, DataGridView3.ColumnCount - 1)
            MyRange.Font.Bold = True
            MyRange.Font.Size = 16
            MyRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            MyRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            MyRange.Merge()
            MyRange.Value = MyCompanyName
            MyRange = Nothing
            Row = Row + 2
            MyRange = .Range("A" & Row, "A" & Row).Resize(, DataGridView3.ColumnCount - 1)
            MyRange.Font.Bold = True
            MyRange.Font.Size = 12
            MyRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            MyRange.Merge()
            MyRange.Value = "JOB WORK BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
            MyRange = Nothing
            Row = Row + 2
            MyRange = .Range("A" & Row, "A" & Row).Resize(, DataGridView3.ColumnCount - 1)
            MyRange.Font.Bold = True
            ' Row 5 holds the column headers, shaded with palette colour index 36.
            MyRange.Interior.ColorIndex = 36
            MyRange = Nothing
            For ColCount = 0 To DataGridView3.ColumnCount - 2
                .Cells(Row, ColCount + 1).value = DataGridView3.Columns(ColCount).HeaderText
            Next
            Row = Row + 1
            With DataGridView3
                ' Data starts one row below the headers, so grid row 0 lands on sheet row 6.
                For RowCount = 0 To .RowCount - 1
                    For ColCount = 0 To .ColumnCount - 2
                        xlSheet.Cells(RowCount + Row, ColCount + 1).value = Trim(.Item(ColCount, RowCount).Value)
                    Next
                Next
            End With
            ' After the loop RowCount holds the grid's row count, so the bordered block starts at
            ' the header row and ends with the data.
            Range = .Range("A" & (Row - 1), "E" & Row - 1).Resize(RowCount + 1)
            Range.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlMedium
            ' Applies two decimals to columns D and E of the data rows. With 10 grid rows, that
            ' covers D6 to E15.
            Range = .Range("D" & Row, "E" & Row + RowCount - 1)
            Range.NumberFormat = "0.00"
            ' Auto-fits every column that holds exported data.
            Range = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            Range.EntireColumn.AutoFit()
        End With
        ' Hands the workbook to the user and drops the local references, leaving Excel open.
        xlApp.UserControl = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        Range = Nothing : MyRange = Nothing
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing
    End Sub

    ''' <summary>
    ''' Prints only when the user holds the print right for this form.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    ''' <summary>
    ''' Closes the text preview panel.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton3.Click
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the preview text to a .txt file of the user's choice. Any exception is shown in a
    ''' message box.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click
        Dim objWriter As System.IO.StreamWriter = Nothing
        Dim MyStr As String = ""
        Try
            With SaveFileDialog1
                ' The suggested file name is the form name followed by today's date as ddMMyyyy.
                .FileName = Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If (.ShowDialog() = DialogResult.OK) Then
                    MyStr = .FileName

                    objWriter = New System.IO.StreamWriter(.FileName)
                    objWriter.Write(TextBox1.Text)

                End If
            End With
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        Finally
            ' The writer is closed even when writing fails, and is skipped when the dialog was
            ' cancelled.
            If Not objWriter Is Nothing Then
                objWriter.Close()
            End If
        End Try

    End Sub

End Class
