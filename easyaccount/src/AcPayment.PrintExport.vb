' Lists, prints and exports payment vouchers for the payment form. LoadGroupData fills
' DataGridView3 with the period's payment entries from transdata. PrintLedgerBook turns that grid
' into an 80-column text report shown in TextBox1 and prints it, and ExportExcel copies the same
' grid into a new Excel workbook. The print and Excel toolbar buttons first check the user's
' rights with HaveRight. Pressing Enter or Tab on a listed row loads that voucher through
' ExDataLoad.
Imports System.IO
Imports Microsoft.Office.Interop
Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub

    ''' <summary>
    ''' Toggles the payment list panel. Opening it pins the panel to the form's top-left corner at a
    ''' fixed size and reloads the list, so the list always reflects the current DateEdit2–DateEdit3
    ''' range when shown.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Not GroupControl7.Visible Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData("Payment")
        Else
            GroupControl7.Visible = False
        End If
    End Sub

#Region " Select Days Book "
    ''' <summary>
    ''' Rebuilds DataGridView3 from scratch for one voucher type. Each transaction takes two grid
    ''' rows: a detail row, then a row holding only its narration under BillNameCol. A single yellow
    ''' totals row follows them, and it is added even when nothing matches. For example, three
    ''' matching entries fill rows 0 to 5, and the totals go in row 6.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        DataGridView3.Rows.Clear()
        Dim SqlC, SqlQ As String
        Dim i As Integer
        Dim dr As SqlClient.SqlDataReader
        Dim Amt, ReceiptAmt As Decimal
        ' i is the index of the next grid row to fill. It must advance once for every Rows.Add so
        ' that the Item(column, i) writes land on the row just added.
        Amt = 0 : ReceiptAmt = 0 : i = 0
        SqlC = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlClient.SqlConnection(SqlC)
            con.Open()
            Dim cmd As SqlClient.SqlCommand
            ' The filter uses the date range, the voucher type, the current accounting year and
            ' the company. DESC applies only to entryrefno, so dates run ascending and entries
            ' within one day run newest first.
            SqlQ = "SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno" _
                        & " FROM transdata WHERE date>=@fromdate" _
                        & " and date<=@todate and vouchertype = @vtype and year=@year" _
                        & " and compid=@compid ORDER BY date, entryrefno DESC"
            cmd = New SqlClient.SqlCommand(SqlQ, con)
            cmd.Parameters.AddWithValue("@fromdate", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@todate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@vtype", Vtype)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' With CloseConnection, closing the reader also closes con; the Using block disposes
            ' con either way.
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    While .Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(dr("date"), CSDateFormat)
                            .Item("BillNoCol", i).Value = dr("entryrefno")
                            .Item("BillNameCol", i).Value = dr("ledgername")
                            .Item("refnocol", i).Value = dr("refno")
                            .Item("subtotalcol", i).Value = Format(dr("debit"), CSGenDecNos)
                            ' Amt totals the debit column and ReceiptAmt totals the credit column
                            ' over every row read. Both feed the totals row below.
                            Amt = Amt + CDec(dr("debit"))
                            .Item("billamountcol", i).Value = Format(dr("credit"), CSGenDecNos)
                            ReceiptAmt = ReceiptAmt + CDec(dr("credit"))
                            .Item("billidcol", i).Value = dr("transid")
                            i = i + 1
                            .Rows.Add()
                            .Item("BillNameCol", i).Value = dr("narration")
                            i = i + 1
                        End With
                    End While
                End If
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", i).Value = "Total..."
                    .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                    .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", i).Value = Format(Amt, CSGenDecNos)
                    .Item("billamountcol", i).Value = Format(ReceiptAmt, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub
#End Region

#Region "PRINTING AND EXCEL"

    ''' <summary>
    ''' Builds the printable report in two stages. The first call only fills TextBox1 and shows the
    ''' preview panel GroupControl4. A call made while the preview is already visible writes the
    ''' text to a temp file and sends it to the printer. Debit and credit totals run across pages,
    ''' so each page footer shows the cumulative amount so far.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim EachPgCount, RowCount As Integer
        Dim DetStr As String
        Dim CrTot, DrTot As Decimal
        CrTot = 0 : DrTot = 0
        Dim PageCount As Integer = 0
        DetStr = ""
        EachPgCount = 47

        ' Page count is the ceiling of (RowCount - 1) / 47. For example, 95 grid rows give 94 / 47
        ' = exactly 2 pages, while 100 rows give 99 \ 47 + 1 = 3 pages.
        If (DataGridView3.RowCount - 1) Mod EachPgCount = 0 Then
            PageCount = CInt((DataGridView3.RowCount - 1) / EachPgCount)
        Else
            PageCount = (DataGridView3.RowCount - 1) \ EachPgCount + 1
        End If

        RowCount = 0
        With DataGridView3
            For k As Integer = 1 To PageCount
                DetStr = DetStr & DayBookHeader(k)
                ' Each printed line takes grid columns 0 to 4 by position, at widths 11 + 10 + 29
                ' + 15 + 15 = 80. Empty cells are still padded to full width so later columns stay
                ' aligned.
                For i As Integer = 0 To EachPgCount - 1
                    If Trim(.Item(0, RowCount).Value) <> "" Then
                        DetStr = DetStr & FT(1, Trim(.Item(0, RowCount).Value), 11)
                    Else
                        DetStr = DetStr & FT(11)
                    End If
                    If Trim(.Item(1, RowCount).Value) <> "" Then
                        DetStr = DetStr & FT(2, Trim(.Item(1, RowCount).Value), 10)
                    Else
                        DetStr = DetStr & FT(10)
                    End If
                    If Trim(.Item(2, RowCount).Value) <> "" Then
                        DetStr = DetStr & FT(1, Trim(.Item(2, RowCount).Value), 29)
                    Else
                        DetStr = DetStr & FT(29)
                    End If
                    If Trim(.Item(3, RowCount).Value) <> "" Then
                        DetStr = DetStr & FT(3, Format((.Item(3, RowCount).Value), CSGenDecNos), 15)
                        ' Only columns 3 and 4 add to the running totals. Blank cells, such as
                        ' those on narration rows, are skipped, so CDec never sees an empty value.
                        DrTot = DrTot + CDec(.Item(3, RowCount).Value)
                    Else : DetStr = DetStr & FT(15)
                    End If
                    If Trim(.Item(4, RowCount).Value) <> "" Then
                        DetStr = DetStr & FT(3, Format((.Item(4, RowCount).Value), CSGenDecNos), 15)
                        CrTot = CrTot + CDec((.Item(4, RowCount).Value))
                    Else
                        DetStr = DetStr & FT(15)
                    End If
                    DetStr = DetStr & vbCrLf
                    ' Row index .RowCount - 2 ends the listing. Breaking here stops the last page
                    ' early instead of reading past that row, and RowCount is not advanced beyond
                    ' it.
                    If RowCount = .RowCount - 2 Then Exit For
                    RowCount = RowCount + 1
                Next
                If k = PageCount Then
                    DetStr = DetStr & DayBookFooter(True, DrTot, CrTot)
                Else
                    DetStr = DetStr & DayBookFooter(False, DrTot, CrTot)
                End If
            Next
        End With
        Me.TextBox1.Text = DetStr
        If Not GroupControl4.Visible Then
            GroupControl4.Visible = True
        Else
            ' The report goes to a fixed file name in the temp folder and is overwritten on each
            ' print. It is then handed to the command shell's print command in a hidden window
            ' without waiting for it to finish.
            Dim LBFile As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
            Dim SW As StreamWriter = New StreamWriter(LBFile)
            SW.WriteLine(Me.TextBox1.Text)
            SW.Close()
            Dim processSample As New Process()
            processSample.StartInfo.FileName = "cmd.exe"
            processSample.StartInfo.Arguments = "/c print """ & LBFile & """"
            processSample.StartInfo.UseShellExecute = False
            processSample.StartInfo.ErrorDialog = False
            processSample.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            processSample.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds one page heading: the company name and address, a title line with the date range and
    ''' the page number, then the column captions between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Str, Str1, Str2 As String
        Str = ""
        'head
        Str1 = Chr(14) & UCase(MyCompanyName) & Chr(18)
        Str = Str & vbCrLf
        Str = Str & FT(2, Str1, 80) & vbCrLf
        Str = Str & FT(2, GetCompanyAddress, 80) & vbCrLf
        Str = Str & vbCrLf
        Str1 = "PAYMENT Entry Details From " & Format(Me.DateEdit2.DateTime, CSDateFormat) & " To " & Format(Me.DateEdit3.DateTime, CSDateFormat) & "..."
        Str2 = "Page No : " & PgNumber
        ' The title sits at the left and "Page No : n" ends at column 80, because the padding is
        ' 80 minus both lengths. ESC E and ESC F switch the printer's emphasized mode on and off
        ' around this line.
        Str = Str & Chr(27) & "E" & Str1 & Replicate(" ", 80 - (Str1.Length + Str2.Length)) & Str2 & Chr(27) & "F" & vbCrLf
        Str = Str & Replicate("-", 80) & vbCrLf
        Str = Str & Replicate(" ", 4) _
                    & "DATE" & Replicate(" ", 4) _
                    & "DB NOTE NO" & Replicate(" ", 12) _
                    & "DETAILS" & Replicate(" ", 18) _
                    & "DEBIT" & Replicate(" ", 9) _
                    & "CREDIT" & vbCrLf
        Str = Str & Replicate("-", 80) & vbCrLf
        Return Str
    End Function

    ''' <summary>
    ''' Intermediate pages end with a "Carried down..." line and the last page ends with a
    ''' "Total..." line. Both labels end at column 46 (31 + 15 and 38 + 8), so the amounts in the
    ''' two footers line up.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Str As String
        Str = ""
        If Not IsLastPage Then
            Str = Str & Replicate("-", 80) & vbCrLf
            Str = Str & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Str = Str & Replicate("-", 80) & vbCrLf
        Else
            Str = Str & Replicate("=", 80) & vbCrLf
            Str = Str & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Str = Str & Replicate("=", 80) & vbCrLf
        End If
        Return Str
    End Function

    ''' <summary>
    ''' Exports the grid to a new visible Excel workbook. Row 1 holds the company name, row 3 the
    ''' report title, row 5 the column headers and row 6 onward the grid rows. The last grid column
    ''' is left out of every step.
    ''' </summary>
    Private Sub ExportExcel()
        Dim XlObj As Excel.Application
        Dim XlObjWorkBook As Excel.Workbook
        Dim XlObjSheet As Excel.Worksheet
        Dim XlObjRange As Excel.Range
        Dim i, j, Col As Integer
        i = 0 : j = 0
        XlObj = CreateObject("Excel.Application")
        XlObj.Visible = True
        XlObjWorkBook = XlObj.Workbooks.Add
        XlObjSheet = XlObjWorkBook.ActiveSheet

        Col = 1
        ' Resize widens the single cell to ColumnCount - 1 columns, so the merged title spans
        ' exactly the exported columns.
        XlObjRange = XlObjSheet.Range(("A" & Col), ("A" & Col)).Resize(, DataGridView3.ColumnCount - 1)
        With XlObjRange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()

            .Value = MyCompanyName
        End With
        XlObjRange = Nothing

        Col = Col + 2
        XlObjRange = XlObjSheet.Range(("A" & Col), ("A" & Col)).Resize(, DataGridView3.ColumnCount - 1)

        With XlObjRange
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()

            .Value = "PAYMENT Entry Details From " & Format(Me.DateEdit2.DateTime, CSDateFormat) & " To " & Format(Me.DateEdit3.DateTime, CSDateFormat) & "..."
        End With
        XlObjRange = Nothing

        Col = Col + 2
        ' Only the header row's styling is set here. Its captions are written cell by cell in the
        ' loop that follows.
        XlObjRange = XlObjSheet.Range(("A" & Col), ("A" & Col)).Resize(, DataGridView3.ColumnCount - 1)
        With XlObjRange
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        XlObjRange = Nothing

        For i = 0 To DataGridView3.ColumnCount - 2
            XlObjSheet.Cells(Col, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next i

        Col = Col + 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Values are trimmed text, so amounts reach Excel as the grid's formatted
                    ' strings.
                    XlObjSheet.Cells(i + Col, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With
        ' After the row loop, i equals RowCount. The border box therefore starts at the header row
        ' and spans RowCount + 1 rows across columns A to F.
        XlObjRange = XlObjSheet.Range(("A" & Col - 1), ("F" & Col - 1)).Resize(i + 1)
        XlObjRange.Borders.Weight = 2
        ' The 0.00 format covers columns D and E from the first data row through row Col + i - 1.
        ' With 10 grid rows, for example, that is rows 6 to 15.
        XlObjRange = XlObjSheet.Range(("D" & Col), ("E" & (Col + i - 1)))
        XlObjRange.NumberFormat = "0.00"
        XlObjRange = XlObjSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        XlObjRange.EntireColumn.AutoFit()
        ' Setting UserControl to True leaves Excel running for the user after these references are
        ' released.
        XlObj.UserControl = True
        XlObj.WindowState = Excel.XlWindowState.xlMinimized
        XlObjRange = Nothing
        XlObjSheet = Nothing
        XlObjWorkBook = Nothing
        XlObj = Nothing
    End Sub
#End Region

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Payment")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The print command first checks the user's "RPrint" right for this form and stops with a
        ' message if it is missing.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves the current preview text in TextBox1, not the grid, to a chosen text file. The default
    ''' file name is the form name followed by today's date. The Finally block closes the writer
    ''' even if the write fails.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim PurSW As StreamWriter = Nothing
        Dim ItemFileName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    ItemFileName = .FileName
                    PurSW = New StreamWriter(.FileName)
                    PurSW.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If PurSW IsNot Nothing Then
                PurSW.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab opens the voucher whose number is in the current row's billnocol, then hides
    ''' the list. Handled suppresses the grid's usual move to the next cell.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(CInt(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value))
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Shows the weekday name of the chosen voucher date next to it.
        Label7.Text = CType(DateEdit1.DateTime.DayOfWeek, DayOfWeek).ToString
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab in TextEdit5 moves focus back to the voucher date.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
    End Sub
End Class
