' Lists the debit note entries of a date range in a grid, turns that grid into fixed-width
' 80-column pages for text printing, saves the printed text to a file, and exports the grid to
' Excel. LoadGroupData fills DataGridView3 with two rows per transaction (amounts, then narration)
' plus a closing totals row. PrintLedgerBook, ExportExcel and the grid's key handler all read that
' grid, so it must be loaded first. PrintLedgerBook pages the grid through DayBookHeader and
' DayBookFooter into TextBox1, which the save button writes out. Printing takes two calls: the
' first only shows the preview panel, and a second call while it is visible sends the text to the
' printer.
Imports System
Imports System.IO
Imports System.Drawing.Printing
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Imports System.Data.Common
Imports System.Math
Imports easyaccount.GeneralSetting
Imports System.Drawing.Text
Partial Public Class AcDBNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the lookup panel; each time it opens it fills the form area from the top-left corner
    ''' and reloads the list, so the rows are never stale.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData("Debit Note")
        Else
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the 'Dr' side of each transaction is read, so every voucher gives one line. Dates run
    ''' oldest first, and within a date the highest entry number comes first. The row index i is
    ''' kept by hand and moves by two per record. For example, three records fill rows 0 to 5 and
    ''' put the total on row 6.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        Dim i As Integer
        DataGridView3.Rows.Clear()
        Dim DrTot As Decimal = 0.0
        Dim CrTot As Decimal = 0.0
        i = 0
        Dim connectionString As String
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(connectionString)
            con.Open()
            Dim dr As SqlDataReader
            Dim cmd As New SqlCommand("SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE drcr='Dr' and date>=@datefrom" _
                & " and date<=@dateto and vouchertype = @vtype and year=@year and compid=@compid ORDER BY date, entryrefno DESC", con)
            ' The range bounds are sent as month/day/year text rather than as date values.
            cmd.Parameters.AddWithValue("@datefrom", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@dateto", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@vtype", Vtype)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection's life to the reader, and the Using block
            ' disposes the connection as well.
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows Then
                    While dr.Read
                        With Me.DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(dr.Item("date"), CSDateFormat)
                            .Item("BillNoCol", i).Value = dr.Item("entryrefno")
                            .Item("BillNameCol", i).Value = dr.Item("ledgername")
                            .Item("refnocol", i).Value = dr.Item("refno")
                            .Item("subtotalcol", i).Value = Format(dr.Item("debit"), CSGenDecNos)
                            ' Totals add the raw database amounts, not the formatted text, so the
                            ' display rounding from CSGenDecNos does not build up in the sum.
                            DrTot = DrTot + CDec(dr.Item("debit"))
                            .Item("billamountcol", i).Value = Format(dr.Item("credit"), CSGenDecNos)
                            CrTot = CrTot + CDec(dr.Item("credit"))
                            .Item("billidcol", i).Value = dr.Item("transid")
                            i = i + 1
                            ' The narration row fills only the name column; its empty cells print
                            ' as blank padding in PrintLedgerBook.
                            .Rows.Add()
                            .Item("BillNameCol", i).Value = dr.Item("narration")
                            i = i + 1
                        End With
                    End While
                End If
                ' The totals row is added even when nothing matched, so an empty range still shows
                ' a zero total.
                With Me.DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", i).Value = "Total..."
                    .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                    .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", i).Value = Format(DrTot, CSGenDecNos)
                    .Item("billamountcol", i).Value = Format(CrTot, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Builds the whole print text in memory at 47 grid rows per page. The page count is a ceiling
    ''' division of RowCount - 1 by 47. For example, RowCount 100 gives 99 rows, 2 full pages plus 5
    ''' rows, so 3 pages; RowCount 95 gives exactly 2 pages. A grid with one row gives no pages at
    ''' all.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim Lines, oTotLines As Integer
        Dim ptext As String
        Dim DrTot As Decimal = 0.0
        Dim CrTot As Decimal = 0.0
        Dim pno As Integer = 0
        ptext = ""
        Lines = 47
        If ((DataGridView3.RowCount - 1) Mod Lines) = 0 Then
            pno = (DataGridView3.RowCount - 1) \ Lines
        Else
            pno = (DataGridView3.RowCount - 1) \ Lines + 1
        End If
        oTotLines = 0

        ' oTotLines is a running grid index that carries across pages. It is not reset per page,
        ' so each page picks up where the last one stopped.
        For PLoop = 1 To pno
            ptext = ptext + DayBookHeader(PLoop)
            With DataGridView3
                For oLinesLoop = 0 To Lines - 1
                    ' Columns are read by position 0 to 4. Their widths of 11, 10, 29, 15 and 15
                    ' add up to the 80-column rule and line up under the headings from
                    ' DayBookHeader.
                    If Trim(.Item(0, oTotLines).Value) <> "" Then
                        ptext += FT(1, Trim(.Item(0, oTotLines).Value), 11)
                    Else
                        ptext += FT(11)
                    End If
                    If Trim(.Item(1, oTotLines).Value) <> "" Then
                        ptext += FT(2, Trim(.Item(1, oTotLines).Value), 10)
                    Else
                        ptext += FT(10)
                    End If
                    If Trim(.Item(2, oTotLines).Value) <> "" Then
                        ptext += FT(1, Trim(.Item(2, oTotLines).Value), 29)
                    Else
                        ptext += FT(29)
                    End If

                    If Trim(.Item(3, oTotLines).Value) <> "" Then
                        ptext += FT(3, Format(.Item(3, oTotLines).Value, CSGenDecNos), 15)
                        ' Debit and credit totals are rebuilt from the grid text on each page.
                        ' They run on across pages, so every footer shows the sum to date rather
                        ' than the sum for that page.
                        DrTot = DrTot + CDec(.Item(3, oTotLines).Value)
                    Else
                        ptext += FT(15)
                    End If
                    If Trim(.Item(4, oTotLines).Value) <> "" Then
                        ptext += FT(3, Format(.Item(4, oTotLines).Value, CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, oTotLines).Value)
                    Else
                        ptext += FT(15)
                    End If
                    ptext = ptext + vbNewLine
                    ' Stops at index RowCount - 2, so the last grid row is never printed and the
                    ' last page may be short. Ending here also stops the page loop from reading
                    ' past the grid.
                    If oTotLines = .RowCount - 2 Then Exit For
                    oTotLines = oTotLines + 1
                Next
            End With
            If PLoop = pno Then
                ptext = ptext + DayBookFooter(True, DrTot, CrTot)
            Else
                ptext = ptext + DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        ' TextBox1 holds the full report. The save button writes this same text, so it stays empty
        ' until a print has run.
        TextBox1.Text = ptext
        ' The first call only reveals the preview. Calling again while the preview is visible
        ' rebuilds the text and prints it.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            Try
                ' A fixed temp file name is overwritten on each print. The Windows print command
                ' is run through a hidden cmd.exe and is not waited on, so only failures in
                ' writing the file or starting the process reach the message box.
                Dim PrintFile As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
                Using sw As New StreamWriter(PrintFile)
                    sw.WriteLine(TextBox1.Text)
                End Using

                Dim proc As New System.Diagnostics.Process()
                proc.StartInfo.FileName = "cmd.exe"
                proc.StartInfo.Arguments = "/c print """ & PrintFile & """"
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.ErrorDialog = False
                proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                proc.Start()
            Catch Ex As Exception
                MessageBox.Show(Ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Header block for one page: company name and address centred in 80 columns, a title line with
    ''' the date range and page number, then the ruled column headings. Control characters are sent
    ''' with the text around the company name and the title line.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim mStr As String
        Dim mfooter As String
        Dim ndtxt As String
        mStr = ""
        Dim CompName As String = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        mStr = mStr + vbNewLine
        mStr += FT(2, CompName, 80) + vbNewLine
        mStr += FT(2, CurBalance.GetCompanyAddress, 80) + vbNewLine
        mStr += vbNewLine
        ndtxt = "DEBIT NOTE Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."

        mfooter = "Page No : " & PgNumber
        ' Padding pushes the page number to the right edge. For example, a 60-character title with
        ' "Page No : 3" (11 characters) gets 80 - 71 = 9 spaces.
        mStr = mStr & Chr(27) + "E" + ndtxt + CurBalance.Replicate(" ", 80 - (ndtxt.Length + mfooter.Length)) & mfooter & Chr(27) + "F" & vbNewLine
        mStr = mStr + CurBalance.Replicate("-", 80) + vbNewLine
        ' The heading spacing is fixed to match the column widths used for each row in
        ' PrintLedgerBook.
        mStr = mStr + CurBalance.Replicate(" ", 4) + "DATE" + CurBalance.Replicate(" ", 4) + "DB NOTE NO" + CurBalance.Replicate(" ", 12) + "DETAILS" + CurBalance.Replicate(" ", 18) + "DEBIT" + CurBalance.Replicate(" ", 9) + "CREDIT" + vbNewLine
        mStr = mStr + CurBalance.Replicate("-", 80) + vbNewLine
        DayBookHeader = mStr
    End Function

    ''' <summary>
    ''' A page that is not the last ends with "Carried down..." between dashed rules. The last page
    ''' ends with "Total..." between double rules. Both labels end at column 46 (31 + 15 and 38 +
    ''' 8), so the 18- and 15-wide amount fields line up on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim mStr As String
        Dim mfooter As String
        mStr = ""
        If IsLastPage = False Then
            mStr = mStr + CurBalance.Replicate("-", 80) + vbNewLine
            mStr = mStr & CurBalance.Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) + vbNewLine
            mStr = mStr + CurBalance.Replicate("-", 80) + vbNewLine
        Else
            mStr = mStr + CurBalance.Replicate("=", 80) + vbNewLine
            mStr = mStr & CurBalance.Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) + vbNewLine
            mStr = mStr + CurBalance.Replicate("=", 80) + vbNewLine
        End If
        DayBookFooter = mStr
    End Function

    ''' <summary>
    ''' Opens a new visible Excel workbook and copies the grid into it. The layout is: company name
    ''' on row 1, report title on row 3, column headings on row 5, and grid rows from row 6 on. The
    ''' last grid column is left out of the headings, the data and the merged ranges.
    ''' </summary>
    Private Sub ExportExcel()
        Dim TRowPos, TColPos As Integer
        TRowPos = 0
        TColPos = 0
        Dim ObjXL As Microsoft.Office.Interop.Excel.Application
        Dim ObjWB As Microsoft.Office.Interop.Excel.Workbook
        Dim ObjWS As Microsoft.Office.Interop.Excel.Worksheet
        Dim ObjRange As Microsoft.Office.Interop.Excel.Range
        ObjXL = CreateObject("Excel.Application")
        ObjXL.Visible = True
        ObjWB = ObjXL.Workbooks.Add
        ObjWS = ObjWB.ActiveSheet
        Dim rowno As Integer
        rowno = 1
        ' Resize stretches the single A cell across ColumnCount - 1 columns, so the merge covers
        ' the exported width.
        ObjRange = ObjWS.Range("A" & rowno.ToString, "A" & rowno.ToString).Resize(, DataGridView3.ColumnCount - 1)
        'Heading...
        ObjRange.Font.Bold = True
        ObjRange.Font.Size = 16
        ObjRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        ObjRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        ObjRange.Merge()
        ObjRange.Value = GeneralSetting.MyCompanyName
        ObjRange = Nothing
        rowno = rowno + 2
        'ReportTitle...
        ObjRange = ObjWS.Range("A" & rowno.ToString, "A" & rowno.ToString).Resize(, DataGridView3.ColumnCount - 1)
        ObjRange.Font.Bold = True
        ObjRange.Font.Size = 12
        ObjRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        ObjRange.Merge()
        ObjRange.Value = "DEBITE NOTE Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        ObjRange = Nothing
        rowno = rowno + 2

        'Fields...
        ObjRange = ObjWS.Range("A" & rowno.ToString, "A" & rowno.ToString).Resize(, DataGridView3.ColumnCount - 1)
        ObjRange.Font.Bold = True
        ObjRange.Interior.ColorIndex = 36
        ObjRange = Nothing

        For TColPos = 0 To DataGridView3.ColumnCount - 2
            ObjWS.Cells(rowno, TColPos + 1).value = DataGridView3.Columns(TColPos).HeaderText
        Next
        rowno = rowno + 1

        'DataEntry...
        With DataGridView3
            ' Every grid row is copied as trimmed text, including the narration rows and the
            ' totals row.
            For TRowPos = 0 To .RowCount - 1
                For TColPos = 0 To .ColumnCount - 2
                    ObjWS.Cells(TRowPos + rowno, TColPos + 1).value = Trim(.Item(TColPos, TRowPos).Value)
                Next
            Next
        End With
        'TotalList...
        ObjRange = ObjWS.Range("A" & (rowno - 1).ToString, "F" & (rowno - 1).ToString).Resize(TRowPos + 1)
        ObjRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' The number format covers only columns D and E for the data rows.
        ObjRange = ObjWS.Range("D" & rowno.ToString, "E" & (rowno + TRowPos - 1).ToString)
        ObjRange.NumberFormat = "0.00"
        'CellAutoFit...
        ObjRange = ObjWS.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        ObjRange.EntireColumn.AutoFit()

        'Display...
        ObjXL.UserControl = True
        ObjXL.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        ObjRange = Nothing
        ObjWS = Nothing
        ObjWB = Nothing
        ObjXL = Nothing
    End Sub

    ''' <summary>
    ''' Reloads the list and hides the print preview, whose text would no longer match the refreshed
    ''' grid.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData("Debit Note")
        GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Debit Note")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Rights are looked up by this form's Name. Without the right, the report is neither built
        ' nor printed.
        If GeneralSetting.HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If GeneralSetting.HaveRight(Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves whatever print text TextBox1 holds, under a default name of the form name plus today's
    ''' date as ddMMyyyy. The Finally block closes the writer even when the write fails.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim TFN As String
        Dim objWriter As System.IO.StreamWriter = Nothing
        TFN = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    TFN = .FileName
                    objWriter = New System.IO.StreamWriter(.FileName)
                    objWriter.Write(TextBox1.Text)
                End If
            End With
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        Finally
            If (Not (objWriter) Is Nothing) Then
                objWriter.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Marking the key as handled keeps the grid from acting on it. The narration and totals rows
    ''' have no bill number, so they pass an empty value on.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            ExDataLoad(DataGridView3("billnocol", DataGridView3.CurrentRow.Index).Value)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the weekday name of the chosen date, using the enum name of DayOfWeek.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        Label7.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' Resets the form to a blank entry by disposing everything and building it again. Disposing a
    ''' control takes it out of Controls, so the loop always disposes item 0 until none remain.
    ''' InitializeComponent must run before LoadSettings, which works on the new controls.
    ''' </summary>
    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ' Starting a new entry from the menu runs the same full reset as the split button.
        ToolStripSplitButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab sends focus back to the entry date field.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

End Class
