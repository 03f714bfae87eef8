' Lists receipt vouchers for a chosen date range and offers actions on that list: reopen an entry,
' print it as fixed-width text, save that text, or export the grid to Excel. LoadGroupData fills
' DataGridView3 with two rows per transaction and a totals row at the end. PrintLedgerBook and
' ExportExcel both read the grid as LoadGroupData left it, so the list must be loaded first.
' Printing builds the text in TextBox1 from DayBookHeader, the grid rows and DayBookFooter. The
' first print request only shows the GroupControl6 preview, and a later request made while the
' preview is visible sends the text to the printer.
Imports System.Math
Imports System.IO
Partial Public Class AcReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the list panel. Each time it is shown it is pinned to the top-left corner at a fixed
    ''' size and reloaded, so opening it always reflects the current date range.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Not GroupControl7.Visible Then
            GroupControl7.Visible = True
            GroupControl7.Location = New System.Drawing.Point(0, 0)
            GroupControl7.Size = New System.Drawing.Size(784, 483)
            LoadGroupData("Receipt")
        Else
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Hides the print preview without printing. TextBox1 keeps its text, so the save button still
    ''' writes the last built report.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl6.Visible = False
    End Sub


    ''' <summary>
    ''' Reloads the grid and closes the preview. TextBox1 is not rebuilt here; the next print call
    ''' rebuilds it from the new grid contents.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData("Receipt")
        GroupControl6.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Receipt")
    End Sub


    ''' <summary>
    ''' Rights are looked up by this form's name and a right key. Without the right, the user sees a
    ''' message and nothing is built.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        PrintLedgerBook()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If GeneralSetting.HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        ExportExcel()
    End Sub
    ''' <summary>
    ''' Writes whatever TextBox1 holds, normally the report built by PrintLedgerBook. The default
    ''' file name is the form name followed by today as day, month and four-digit year. On Cancel,
    ''' sw stays Nothing and no file is touched. The Finally block closes the writer even if Write
    ''' throws.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As System.IO.StreamWriter = Nothing
        Dim strFilePath As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    strFilePath = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Closes the list and returns the user to the entry date.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Enter or Tab loads the entry whose reference is in the current row. Handled stops the grid
    ''' from also moving to the next cell. On narration and total rows that cell was never set, so
    ''' ExDataLoad receives an empty value.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Clears the grid so that the running index i always equals the row about to be filled. Each
    ''' record adds a detail row and then a narration row, which advances i by two. The debit and
    ''' credit totals are summed from the raw values, not from the formatted text. Example: records
    ''' with debit 100 and credit 0, then debit 0 and credit 250, fill rows 0 to 3. The totals row
    ''' is then row 4, showing 100 and 250 in the CSGenDecNos format.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        Dim SqlStr As String
        Dim Drd As SqlClient.SqlDataReader
        Dim sqlcom As SqlClient.SqlCommand
        Dim i As Integer
        Dim DebitTot As Decimal = 0
        Dim CreditTot As Decimal = 0
        i = 0
        DataGridView3.Rows.Clear()
        SqlStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Procon As New SqlClient.SqlConnection(SqlStr)
            Procon.Open()

            ' Both date bounds are inclusive, and rows are also filtered by voucher type,
            ' accounting year and company. The sort is by date ascending, then by entry reference
            ' descending within a date.
            sqlcom = New SqlClient.SqlCommand("SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE date>=@FromDate and date<=@ToDate and vouchertype = @Vtype and year=@Year and compid=@CompId ORDER BY date, entryrefno DESC", Procon)
            ' Both dates are sent as DateTime values holding the date part only.
            sqlcom.Parameters.AddWithValue("@FromDate", DateEdit2.DateTime.Date)
            sqlcom.Parameters.AddWithValue("@ToDate", DateEdit3.DateTime.Date)
            sqlcom.Parameters.AddWithValue("@Vtype", Vtype)
            sqlcom.Parameters.AddWithValue("@Year", CurAcYear)
            sqlcom.Parameters.AddWithValue("@CompId", MyCompanyID)
            ' With CloseConnection, closing the reader also closes the connection; the Using block
            ' disposes the connection in any case.
            Drd = sqlcom.ExecuteReader(CommandBehavior.CloseConnection)

            With Drd
                If .HasRows = True Then
                    Do While .Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(Drd("date"), CSDateFormat)
                            .Item("BillNoCol", i).Value = Drd("entryrefno")
                            .Item("BillNameCol", i).Value = Drd("ledgername")
                            .Item("refnocol", i).Value = Drd("refno")
                            .Item("subtotalcol", i).Value = Format(Drd("debit"), CSGenDecNos)
                            DebitTot += CDec(Drd("debit"))
                            .Item("billamountcol", i).Value = Format(Drd("credit"), CSGenDecNos)
                            CreditTot += CDec(Drd("credit"))
                            .Item("billidcol", i).Value = Drd("transid")
                            i += 1
                            .Rows.Add()
                            .Item("BillNameCol", i).Value = Drd("narration")
                            i += 1
                        End With
                    Loop
                End If

                ' The totals row is added even when no records matched, so an empty period shows
                ' zero totals.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", i).Value = "Total..."
                    .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                    .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    .Item("billnamecol", i).Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", i).Value = Format(DebitTot, CSGenDecNos)
                    .Item("billamountcol", i).Value = Format(CreditTot, CSGenDecNos)
                End With
                DataGridView3.Focus()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Pages hold 47 grid rows each. Only rows 0 to RowCount - 2 are printed, so the last row is
    ''' left out and the footer prints its own totals. Example: 10 records give 20 detail and
    ''' narration rows plus a totals row, so 20 rows are printed and 20 mod 47 is not 0, giving 20 \
    ''' 47 + 1 = 1 page. Exactly 94 printed rows give 2 pages, and 100 give 3. A grid with only one
    ''' row gives 0 pages and an empty report.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim i, PgCheck As Integer
        Dim PrintList As String
        Dim DrForWd As Decimal = 0
        Dim CrForWd As Decimal = 0
        Dim PageCount As Integer = 0
        Dim RowCount As Integer
        PrintList = ""
        RowCount = 47
        If (DataGridView3.RowCount - 1) Mod RowCount = 0 Then
            PageCount = (DataGridView3.RowCount - 1) / RowCount
        Else
            PageCount = ((DataGridView3.RowCount - 1) \ RowCount) + 1
        End If
        PgCheck = 0
        For j As Integer = 1 To PageCount
            PrintList &= DayBookHeader(j)
            With DataGridView3
                For i = 0 To RowCount - 1
                    ' The field widths 11, 10, 29, 15 and 15 add up to 80, matching the ruled
                    ' lines in the header and footer.
                    If (Trim(.Item(0, PgCheck).Value) <> "") Then PrintList &= FT(1, Trim(.Item(0, PgCheck).Value), 11) Else PrintList &= FT(11)
                    If (Trim(.Item(1, PgCheck).Value) <> "") Then PrintList &= FT(2, Trim(.Item(1, PgCheck).Value), 10) Else PrintList &= FT(10)
                    If (Trim(.Item(2, PgCheck).Value) <> "") Then PrintList &= FT(1, Trim(.Item(2, PgCheck).Value), 29) Else PrintList &= FT(29)
                    If (Trim(.Item(3, PgCheck).Value) <> "") Then
                        PrintList &= FT(3, Format(.Item(3, PgCheck).Value, CSGenDecNos), 15)
                        ' DrForWd and CrForWd are never reset between pages, so each footer shows
                        ' the cumulative total up to that page rather than a page subtotal.
                        DrForWd += CDec(.Item(3, PgCheck).Value)
                    Else
                        PrintList &= FT(15)
                    End If
                    If (Trim(.Item(4, PgCheck).Value) <> "") Then
                        PrintList &= FT(3, Format(.Item(4, PgCheck).Value, CSGenDecNos), 15)
                        CrForWd += CDec(.Item(4, PgCheck).Value)
                    Else
                        PrintList &= FT(15)
                    End If
                    PrintList &= vbCrLf
                    ' PgCheck stops advancing at the second-to-last row. Reaching that row ends
                    ' the current page early, which only happens on the final page.
                    If PgCheck <> .RowCount - 2 Then
                        PgCheck += 1
                    Else
                        Exit For
                    End If
                Next
            End With
            If j = PageCount Then
                PrintList &= DayBookFooter(True, DrForWd, CrForWd)
            Else
                PrintList &= DayBookFooter(False, DrForWd, CrForWd)
            End If
        Next

        TextBox1.Text = PrintList
        ' The first call stops after filling the preview. Printing happens only when the preview
        ' is already visible, and each call rebuilds the text first.
        If Not GroupControl6.Visible Then
            GroupControl6.Visible = True
            Exit Sub
        End If

        ' The same file in the temp folder is overwritten on every print.
        Dim LBPath As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
        Dim writer As StreamWriter = New StreamWriter(LBPath)
        writer.WriteLine(TextBox1.Text)
        writer.Close()

        ' The Windows print command is run through a hidden cmd window. The process is not waited
        ' on, so print errors are not reported back to the form.
        Dim process As New Process()
        process.StartInfo.FileName = "cmd.exe"               'specifying to the system to open cmd.exe and use cmd commands
        process.StartInfo.Arguments = "/c print """ & LBPath & """"    'Printing the .datgridview text document 
        process.StartInfo.UseShellExecute = False
        process.StartInfo.ErrorDialog = False
        process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        process.Start()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds the page heading: company name and address centred in 80 columns, then the range line
    ''' with the page number, then the column captions between dashed rules. Printer control
    ''' characters surround the company name and the range line.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Ph1 As String = ""
        Dim HeadLine1 As String
        Dim FromToDate As String
        Dim PageNumber As String
        HeadLine1 = Chr(14) & UCase(MyCompanyName) & Chr(18)
        Ph1 = Ph1 & vbCrLf
        Ph1 = Ph1 & FT(2, HeadLine1, 80) & vbCrLf
        Ph1 = Ph1 & FT(2, GetCompanyAddress, 80) & vbCrLf
        Ph1 = Ph1 & vbCrLf
        FromToDate = "RECEIPT Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        PageNumber = "Page No : " & PgNumber
        ' The padding is 80 minus both text lengths, which pushes the page number to column 80.
        ' For example, a 50-character range line and "Page No : 3" (11 characters) get 19 spaces
        ' between them.
        Ph1 = Ph1 & Chr(27) & "E" & FromToDate & Replicate(" ", 80 - (FromToDate.Length + PageNumber.Length)) & PageNumber & Chr(27) & "F" & vbCrLf
        Ph1 = Ph1 & Replicate("-", 80) & vbCrLf
        Ph1 = Ph1 & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "DB NOTE NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 18) & "DEBIT" & Replicate(" ", 9) & "CREDIT" & vbCrLf
        Ph1 = Ph1 & Replicate("-", 80) & vbCrLf
        Return Ph1
    End Function
    ''' <summary>
    ''' Pages other than the last end with "Carried down..." between dashed rules, and the last ends
    ''' with "Total..." between double rules. Both labels end at column 46 (31 + 15 and 38 + 8). The
    ''' amounts then fill widths of 18 and 15, so the debit and credit figures align on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Ph1 As String = ""
        If IsLastPage = False Then
            Ph1 = Ph1 & Replicate("-", 80) & vbCrLf
            Ph1 = Ph1 & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Ph1 = Ph1 & Replicate("-", 80) & vbCrLf
        Else
            Ph1 = Ph1 & Replicate("=", 80) & vbCrLf
            Ph1 = Ph1 & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Ph1 = Ph1 & Replicate("=", 80) & vbCrLf
        End If
        Return Ph1
    End Function
    ''' <summary>
    ''' Starts a visible Excel instance and writes a title, a range line, a heading row and every
    ''' grid row. The last grid column is skipped in every part.
    ''' </summary>
    Private Sub ExportExcel()
        Dim rowIndex As Integer = 0
        Dim columnIndex As Integer = 0
        Dim oExcel As Microsoft.Office.Interop.Excel.Application
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim oRange As Microsoft.Office.Interop.Excel.Range
        oExcel = CreateObject("Excel.Application")
        oExcel.Visible = True
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet
        Dim cr As Integer = 1
        With oSheet
            'Write Company Details
            With .Range("A" & cr, "A" & cr).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = MyCompanyName
            End With
            ' Row layout: title in row 1, range line in row 3, headings in row 5, and data from
            ' row 6, so grid row r lands in sheet row 6 + r.
            cr += 2
            With .Range("A" & cr, "A" & cr).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = "RECEIPT Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
            End With
            cr += 2
            'Writing the Heading
            With .Range("A" & cr, "A" & cr).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Interior.ColorIndex = 36
            End With
            For rowIndex = 0 To DataGridView3.ColumnCount - 2
                .Cells(cr, rowIndex + 1).value = DataGridView3.Columns(rowIndex).HeaderText
            Next
            cr += 1
            With DataGridView3
                'Write the Data
                For rowindex = 0 To .RowCount - 1
                    For columnIndex = 0 To .ColumnCount - 2
                        oSheet.Cells(rowIndex + cr, columnIndex + 1).value = Trim(.Item(columnIndex, rowIndex).Value)
                    Next
                Next
            End With
            ' The border covers the heading row plus every data row, over the fixed columns A to
            ' F.
            oRange = .Range("A" & cr - 1, "F" & cr - 1).Resize(rowIndex + 1)
            oRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
            ' Columns D and E receive grid columns 3 and 4, the debit and credit values.
            oRange = .Range("D" & cr, "E" & cr).Resize(rowIndex)
            oRange.NumberFormat = "0.00"
            ''''will resize used cell in column
            oRange = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            oRange.EntireColumn.AutoFit()
        End With
        oExcel.UserControl = True
        oExcel.WindowState = -4140
        ' Only the references are dropped. Excel stays open and under the user's control because
        ' UserControl was set.
        oRange = Nothing
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
    End Sub
    

    ''' <summary>
    ''' Shows the weekday name of the entry date next to it.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        Label6.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub
    ''' <summary>
    ''' Every typed character is replaced by what TCase returns for it, given the text typed so far.
    ''' </summary>
    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub
    ''' <summary>
    ''' Moves focus to the entry date. Unlike the grid handler, the key is not marked as handled.
    ''' </summary>
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged

    End Sub
End Class
