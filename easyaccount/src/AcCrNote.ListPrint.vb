' Lists the credit-note entries of the current company and accounting year between two picked
' dates, then reuses that list for a text print, an Excel export and a saved text file.
' LoadGroupData fills DataGridView3, and the print and export routines read only that grid, so the
' list must be loaded first. PrintLedgerBook assembles a page-formatted string from DayBookHeader,
' the grid rows and DayBookFooter. The string goes into TextBox1, and the save button writes that
' same text out. Toolbar handlers gate printing and export behind HaveRight checks, and a reset
' handler rebuilds every control on the form.
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class AcCrNote
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Toggles the list panel. When it opens, it is pinned to the form's top-left corner at a
        ' fixed size and reloaded, so it always shows current data.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData("Credit Note")
        Else
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the credit ('Cr') side of matching transdata rows. Each entry takes
    ''' two grid rows, followed by one final totals row. For example, three entries give rows 0 to 5
    ''' and a totals row at index 6.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        ' Clearing first lets Mycnt, which starts at 0, serve as the index of each appended row.
        DataGridView3.Rows.Clear()
        Dim Mydebit As Decimal = 0
        Dim Mycredit As Decimal = 0
        Dim Mycnt As Integer
        Mycnt = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConn As New SqlConnection(MyConnectionString)
            myConn.Open()
            ' The date bounds are inclusive at both ends. Within a date, entries are ordered by
            ' entryrefno from highest to lowest.
            Dim mycmd As New SqlCommand("SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE drcr='Cr' and date>=@fromdate" & _
                " and date<=@todate and vouchertype = @vtype and year=@year" & _
                " and compid=@compid ORDER BY date, entryrefno DESC", myConn)
            mycmd.Parameters.AddWithValue("@fromdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            mycmd.Parameters.AddWithValue("@todate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            mycmd.Parameters.AddWithValue("@vtype", Vtype)
            mycmd.Parameters.AddWithValue("@year", CurAcYear)
            mycmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim myReader As SqlDataReader = mycmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows = True Then
                    Do While .Read
                        With DataGridView3
                            ' The first row of a pair holds the entry fields. The debit and credit
                            ' amounts are shown formatted and are also summed as decimals for the
                            ' totals row.
                            .Rows.Add()
                            .Item("datecol", Mycnt).Value = Format(myReader("date"), CSDateFormat)
                            .Item("BillNoCol", Mycnt).Value = myReader("entryrefno")
                            .Item("BillNameCol", Mycnt).Value = myReader("ledgername")
                            .Item("refnocol", Mycnt).Value = myReader("refno")
                            .Item("subtotalcol", Mycnt).Value = Format(myReader("debit"), CSGenDecNos)
                            Mydebit = Mydebit + CDec(myReader("debit"))
                            .Item("billamountcol", Mycnt).Value = Format(myReader("credit"), CSGenDecNos)
                            Mycredit = Mycredit + CDec(myReader("credit"))
                            .Item("billidcol", Mycnt).Value = myReader("transid")
                            Mycnt = Mycnt + 1
                            ' The second row of a pair holds only the narration, under the name
                            ' column.
                            .Rows.Add()
                            .Item("BillNameCol", Mycnt).Value = myReader("narration")
                            Mycnt = Mycnt + 1
                        End With
                    Loop
                End If
                ' The totals row is added even when the query returns nothing; it then sits at
                ' index 0 and shows zero totals.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", Mycnt).Value = "Total..."
                    .Item("subtotalcol", Mycnt).Style.BackColor = Color.Yellow
                    .Item("billamountcol", Mycnt).Style.BackColor = Color.Yellow
                    ' Right-aligning the label pushes "Total..." against the amount columns beside
                    ' it.
                    .Item("billnamecol", Mycnt).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", Mycnt).Value = Format(Mydebit, CSGenDecNos)
                    .Item("billamountcol", Mycnt).Value = Format(Mycredit, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Pages of 47 lines each are laid out from grid rows 0 to RowCount - 2, with Rw carrying the
    ''' row position from one page to the next.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim Pages As Integer
        Dim Mydr, Mycr As Decimal
        Mycr = 0
        Mydr = 0

        Dim TotPages As Integer = 0
        Dim PrtStr As String = ""
        Pages = 47
        ' Page count from RowCount - 1 rows: 94 rows give 94 / 47 = 2 pages, and 95 rows give 95 \
        ' 47 + 1 = 3 pages.
        If ((DataGridView3.RowCount - 1) Mod Pages) = 0 Then
            TotPages = (DataGridView3.RowCount - 1) / Pages
        Else
            TotPages = (DataGridView3.RowCount - 1) \ Pages + 1
        End If
        Dim i, j As Integer
        Dim Rw As Integer = 0
        For i = 1 To TotPages Step 1
            PrtStr = PrtStr & DayBookHeader(i)
            With DataGridView3
                ' The loop stops one short of Pages, so up to Pages lines go on one page.
                For j = 0 To Pages - 1
                    ' The five columns are written with widths 11, 10, 29, 15 and 15, which add up
                    ' to the 80-column rule used in the header. A blank cell still takes its full
                    ' width so later columns stay aligned.
                    If Trim(.Item(0, Rw).Value) <> "" Then
                        PrtStr = PrtStr & FT(1, Trim(.Item(0, Rw).Value), 11)
                    Else
                        PrtStr = PrtStr & FT(11)
                    End If
                    If Trim(.Item(1, Rw).Value) <> "" Then
                        PrtStr = PrtStr & FT(2, Trim(.Item(1, Rw).Value), 10)
                    Else
                        PrtStr = PrtStr & FT(10)
                    End If
                    If Trim(.Item(2, Rw).Value) <> "" Then
                        PrtStr = PrtStr & FT(1, Trim(.Item(2, Rw).Value), 29)
                    Else
                        PrtStr = PrtStr & FT(29)
                    End If
                    If Trim(.Item(3, Rw).Value) <> "" Then
                        PrtStr = PrtStr & FT(3, Format(.Item(3, Rw).Value, CSGenDecNos), 15)
                        ' The debit and credit sums keep running across pages, so each page footer
                        ' shows the cumulative figure up to that page.
                        Mydr = Mydr + CDec(.Item(3, Rw).Value)
                    Else
                        PrtStr = PrtStr & FT(15)
                    End If
                    If Trim(.Item(4, Rw).Value) <> "" Then
                        PrtStr = PrtStr & FT(3, Format(.Item(4, Rw).Value, CSGenDecNos), 15)
                        Mycr = Mycr + CDec(.Item(4, Rw).Value)
                    Else
                        PrtStr = PrtStr & FT(15)
                    End If
                    PrtStr = PrtStr & vbCrLf
                    ' Stops at row RowCount - 2 so the last grid row is never printed. Otherwise
                    ' Rw advances and the next page continues from there.
                    If Rw = .RowCount - 2 Then
                        Exit For
                    Else
                        Rw = Rw + 1
                    End If
                Next
            End With
            ' Only the final page gets the "Total..." footer; earlier pages get the "Carried
            ' down..." footer.
            If i = TotPages Then
                PrtStr = PrtStr & DayBookFooter(True, Mydr, Mycr)
            Else
                PrtStr = PrtStr & DayBookFooter(False, Mydr, Mycr)
            End If
        Next


        TextBox1.Text = PrtStr
        ' The first call only reveals the preview panel. Printing happens on a call made while the
        ' preview is already visible, so the user sees the text before it is sent.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
            Exit Sub
        End If
        ' The preview text, including any edits made in TextBox1, is written to a fixed temp file.
        ' That file is then passed to the command shell's print command in a hidden window.
        Dim mypath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
        Dim File As New System.IO.StreamWriter(mypath)
        File.WriteLine(TextBox1.Text)
        File.Close()
        Dim p As New System.Diagnostics.Process
        p.StartInfo.FileName = "cmd.exe"
        p.StartInfo.Arguments = "/c print """ + mypath + """"
        p.StartInfo.UseShellExecute = False
        p.StartInfo.ErrorDialog = False
        p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        p.Start()
    End Sub
    ''' <summary>
    ''' Builds the page header: the company name and address in 80-column fields, the title and page
    ''' line, and the column captions between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        DayBookHeader = ""
        Dim MyStr As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DayBookHeader = DayBookHeader & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, MyStr, 80) & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, GetCompanyAddress, 80) & vbCrLf
        DayBookHeader = DayBookHeader & vbCrLf
        Dim ss, sp As String
        ss = "CREDIT NOTE Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        sp = "Page No : " & PgNumber
        ' The gap is 80 minus both text lengths, which right-aligns the page number. For example,
        ' a 50-character title and "Page No : 3" (11 characters) get 19 spaces between them.
        DayBookHeader = DayBookHeader & Chr(27) & Chr(69) & ss & Replicate(" ", 80 - (ss.Length + sp.Length)) & sp & Chr(27) & Chr(70) & vbCrLf

        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
        ' The spacing puts each caption roughly over its printed column.
        DayBookHeader = DayBookHeader & Replicate(" ", 4) & "DATE" & _
                                        Replicate(" ", 4) & "CR NOTE NO" & _
                                        Replicate(" ", 12) & "DETAILS" & _
                                        Replicate(" ", 18) & "DEBIT" & _
                                        Replicate(" ", 9) & "CREDIT" & vbCrLf
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
    End Function
    ''' <summary>
    ''' Both footer variants draw the running totals between rules. Dashes and "Carried down..." are
    ''' used between pages, and equals signs and "Total..." on the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If IsLastPage = False Then
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
            ' 31 spaces plus the 15-character label, or 38 spaces plus "Total..." (8 characters),
            ' both end at column 46, so the figures line up in both variants.
            DayBookFooter = DayBookFooter & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
        Else
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
        End If
    End Function
    ''' <summary>
    ''' Opens a visible Excel workbook with the company name in row 1, the title in row 3, the
    ''' column headers in row 5 and grid rows from row 6 onward. It exports every grid column except
    ''' the last.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim c As Integer = 0
        Dim Rng As Microsoft.Office.Interop.Excel.Range
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlApp.Visible = True
        xlWorkBook = xlApp.Workbooks.Add
        xlWorkSheet = xlWorkBook.ActiveSheet
        Dim r As Integer = 1
        ' Resizing to ColumnCount - 1 columns makes the merged title cover exactly the exported
        ' columns.
        Rng = xlWorkSheet.Range("A" & r, "A" & r).Resize(, DataGridView3.ColumnCount - 1)
        Rng.Font.Bold = True
        Rng.Font.Size = 16
        Rng.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        Rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        Rng.Merge()
        Rng.Value = MyCompanyName
        Rng = Nothing
        r = r + 2
        Rng = xlWorkSheet.Range("A" & r, "A" & r).Resize(, DataGridView3.ColumnCount - 1)
        Rng.Font.Bold = True
        Rng.Font.Size = 12
        Rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        Rng.Merge()
        Rng.Value = "CREDIT NOTE Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        Rng = Nothing
        r = r + 2
        Rng = xlWorkSheet.Range("A" & r, "A" & r).Resize(, DataGridView3.ColumnCount - 1)
        Rng.Font.Bold = True
        Rng.Interior.ColorIndex = 36
        Rng = Nothing
        For i = 0 To DataGridView3.ColumnCount - 2 Step 1
            xlWorkSheet.Cells(r, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next
        r = r + 1
        With DataGridView3
            ' Grid row i goes to sheet row i + 6, so seven grid rows fill sheet rows 6 to 12.
            For i = 0 To .RowCount - 1 Step 1
                For c = 0 To .ColumnCount - 2 Step 1
                    xlWorkSheet.Cells(i + r, c + 1).value = Trim(.Item(c, i).Value)
                Next
            Next
        End With
        ' After the data loop, i equals RowCount, so i + 1 rows starting at the header row reach
        ' the last grid row.
        Rng = xlWorkSheet.Range("A" & r - 1, "F" & r - 1).Resize(i + 1)
        Rng.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' Columns D and E, from the first to the last data row, get two decimal places.
        Rng = xlWorkSheet.Range("D" & r, "E" & (r + i - 1))
        Rng.NumberFormat = "0.00"
        Rng = xlWorkSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        Rng.EntireColumn.AutoFit()
        ' Control passes to the user and the window is minimized. Releasing the references below
        ' leaves Excel open with the new sheet.
        xlApp.UserControl = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        Rng = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Reloading hides the preview panel, so the next print request shows a fresh preview
        ' first.
        LoadGroupData("Credit Note")
        GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Credit Note")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing requires the user's "RPrint" right on this form.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Export requires the user's "RExcel" right on this form.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves the current preview text, not the grid. The suggested name is the form name followed
    ''' by today's date as ddMMyyyy.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim myStream As System.IO.StreamWriter = Nothing
        Dim FName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    FName = .FileName
                    myStream = New System.IO.StreamWriter(.FileName)
                    myStream.Write(TextBox1.Text)
                End If
            End With
        Catch myError As Exception
            ' Show the user an error message.
            MessageBox.Show(myError.Message)
        Finally
            ' The Finally block closes the stream both on success and when writing throws. The
            ' stream stays Nothing if the dialog is cancelled.
            If Not (myStream Is Nothing) Then
                myStream.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter or Tab loads the entry whose bill number is in the current row and closes the
        ' list. Marking the key as handled stops the grid from also moving the selection.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)
            GroupControl7.Visible = False
        End If
    End Sub
    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Shows the weekday name of the entry date next to the date field.
        Label7.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub
    Private Sub TextEdit4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already
        ' entered.
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub
    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        ' Resets the form. Disposing a control removes it from Controls, so the loop always
        ' disposes the current first child until none remain. The layout is then rebuilt and
        ' LoadSettings is run again.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub
    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ' A new entry goes through the same full reset as the split button.
        ToolStripSplitButton1.PerformClick()
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        ' Enter or Tab in this field moves focus back to the date field.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

End Class
