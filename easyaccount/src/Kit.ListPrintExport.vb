' Lists every kit item for the current account year and company in DataGridView4, then turns that
' list into a paged text report, a saved text file or an Excel workbook. The toolbar button for
' the kit panel shows GroupControl7 and fills the grid through LoadAllItems. The print and Excel
' buttons each check a right before running. PrintLedgerBook pages the grid rows between
' DayBookHeader and DayBookFooter into TextBox1, and that same text is what gets previewed,
' printed or saved. The Excel routines read the grid directly and open a visible workbook that
' stays with the user.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager
Imports Microsoft.Office.Interop


Partial Public Class Kit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the passed grid to a new visible workbook, leaving out its last seven columns. With
    ''' 10 grid columns, for example, the loop bound ColumnCount - 8 is 2, so columns 0 to 2 land in
    ''' Excel columns A to C. The title merges also span ColumnCount - 7 cells.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim xlApp As New Excel.Application
        xlApp.Visible = True
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.ActiveSheet

        ' The layout is fixed: the company name goes in row 1, the caption in row 3, the headers
        ' in row 5 and the data from row 6.
        Dim RowNumber As Integer = 1
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With

        RowNumber += 2
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            ' The caption uses the trimmed TextEdit1 text, so it names whichever kit is currently
            ' entered on the form.
            .Value = Trim(TextEdit1.Text) & " KIT CONTENTS..."
        End With

        RowNumber += 2
        For i = 0 To DGV.ColumnCount - 8
            With xlSheet.Cells(RowNumber, i + 1)
                .value = DGV.Columns(i).HeaderText
                .font.bold = True
                .Interior.ColorIndex = 36
            End With
        Next i

        RowNumber += 1
        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 8
                    ' Grid row i goes to sheet row i + 6, so the first grid row sits directly
                    ' under the header row.
                    xlSheet.Cells(i + RowNumber, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next i
        End With

        Dim rngCrsr As Excel.Range
        ' After the row loop, i equals RowCount. The border box therefore runs from the header row
        ' (5) through row RowCount + 5, and it always spans columns A to H whatever the column
        ' count.
        rngCrsr = xlSheet.Range("A" & CStr(RowNumber - 1), "H" & CStr(RowNumber - 1)).Resize(i + 1)
        rngCrsr.Borders.Weight = Excel.XlBorderWeight.xlThin

        ' The 0.00 format covers columns F to H from the header row for RowCount + 2 rows, which
        ' is one row more than the border box.
        rngCrsr = xlSheet.Range("F" & CStr(RowNumber - 1), "H" & CStr(RowNumber - 1)).Resize(i + 2)
        rngCrsr.NumberFormat = "0.00"

        ' Autofit covers ColumnCount - 1 columns from A, which is wider than the range that holds
        ' data.
        rngCrsr = xlSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        rngCrsr.EntireColumn.AutoFit()

        ' UserControl together with Visible hands the workbook to the user, so clearing the
        ' references below leaves Excel open.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMaximized

        rngCrsr = Nothing
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing

    End Sub
    ''' <summary>
    ''' Toggles the kit list panel. Each time it is shown, it is moved to the form's top-left
    ''' corner, sized, and refilled from the database, so the list is never stale.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Point(826, 494)

            LoadAllItems()
            ItemMasterDataGridView.Visible = False
            DataGridView4.Focus()
        Else
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView4 from kit items that have an itemmasteryear row for the current year
    ''' and company, ordered by code and then name.
    ''' </summary>
    Private Sub LoadAllItems()
        DataGridView4.Rows.Clear()

        Dim MyQty As Decimal = 0
        Dim MyRat As Decimal = 0
        Dim Indx As Integer = 0
        Dim MyAns As String
        Dim MyQur As String

        MyAns = AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(MyAns)
            MyConn.Open()
            MyQur = "SELECT itemmaster.itemcode, itemmaster.itemname, itemmaster.unit, itemmaster.dutytype, " & _
                    "itemmaster.vatper, itemmaster.manufacturer, itemmaster.itemid FROM itemmaster " & _
                    "INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " & _
                    "WHERE itemmaster.iskit='True' and itemmasteryear.year=@year and itemmaster.compid=@compid ORDER BY itemmaster.itemcode, itemmaster.itemname"
            Dim cmd As New SqlCommand(MyQur, MyConn)
            ' A Nothing year is sent as an empty string, so the parameter always carries a value.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader, and the Using block
            ' also disposes the connection when it exits.
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows Then
                    Do While dr.Read
                        With DataGridView4
                            ' Indx mirrors the index of each newly added row. This holds only
                            ' because the grid was cleared at the start.
                            .Rows.Add()
                            .Item("iccol", Indx).Value = dr("itemcode")
                            .Item("incol", Indx).Value = dr("itemname")
                            .Item("ucol", Indx).Value = dr("unit")
                            .Item("dtcol", Indx).Value = dr("dutytype")
                            ' The duty percent is stored already formatted with CSGenDecNos, so
                            ' the printed and exported values keep that decimal layout.
                            .Item("dtpercol", Indx).Value = Format(dr("vatper"), CSGenDecNos)
                            .Item("manucol", Indx).Value = dr("manufacturer")
                            .Item("iidcol", Indx).Value = dr("itemid")
                            Indx += 1
                        End With
                    Loop
                End If
            End With
            DataGridView4.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Builds the fixed-width kit list as text, 47 grid rows per page, into TextBox1. The same text
    ''' is used by the preview, the print command and the save button.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim BtmCnt As Integer
        Dim StrToSend As String
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        Dim TlCnt As Integer = 0
        Dim i As Integer
        Dim j As Integer

        StrToSend = ""
        BtmCnt = 47

        ' The page count is based on RowCount - 1 rows. With 95 grid rows, 94 Mod 47 = 0 gives 2
        ' pages. With 100 rows, 99 \ 47 + 1 gives 3 pages. If the grid holds one row, the count is
        ' 0 and the text stays empty.
        If (DataGridView4.RowCount - 1) Mod BtmCnt = 0 Then
            TlCnt = (DataGridView4.RowCount - 1) / BtmCnt
        Else
            TlCnt = (DataGridView4.RowCount - 1) \ BtmCnt + 1
        End If

        j = 0
        For i = 1 To TlCnt
            StrToSend = StrToSend & DayBookHeader(i)
            With DataGridView4
                ' k runs from 0 to BtmCnt - 1, and j carries on from page to page. The loop
                ' stops early once j reaches the last grid row.
                For k As Integer = 0 To BtmCnt - 1
                    '*
                    If Trim(.Item(0, j).Value) <> "" Then StrToSend = StrToSend & FT(1, Trim(.Item(0, j).Value), 15) Else StrToSend = StrToSend & FT(15)
                    '*
                    If Trim(.Item(1, j).Value) <> "" Then StrToSend = StrToSend & FT(1, Trim(.Item(1, j).Value), 25) Else StrToSend = StrToSend & FT(25)
                    '*
                    If Trim(.Item(2, j).Value) <> "" Then StrToSend = StrToSend & FT(1, Trim(.Item(2, j).Value), 10) Else StrToSend = StrToSend & FT(10)
                    '*
                    If Trim(.Item(3, j).Value) <> "" Then StrToSend = StrToSend & FT(1, Trim(.Item(3, j).Value), 7) Else StrToSend = StrToSend & FT(7)
                    '*
                    If Trim(.Item(4, j).Value) <> "" Then StrToSend = StrToSend & FT(3, Format(.Item(4, j).Value, CSGenDecNos), 7) Else StrToSend = StrToSend & FT(7)
                    '*
                    If Trim(.Item(5, j).Value) <> "" Then StrToSend = StrToSend & "  " & FT(1, Trim(.Item(5, j).Value), 15) Else StrToSend = StrToSend & FT(15)
                    ' Each line holds fields of width 15, 25, 10, 7, 7 and 15 for code, name,
                    ' unit, duty type, duty percent and manufacturer. The manufacturer gets two
                    ' leading spaces only when it is non-empty.
                    StrToSend = StrToSend & vbCrLf
                    If j = .RowCount - 1 Then Exit For
                    j = j + 1
                Next
            End With
            ' Only the final page closes with the '=' rule; every earlier page ends with a '-'
            ' rule.
            If i = TlCnt Then
                StrToSend = StrToSend & DayBookFooter(True, DrTot, CrTot)
            Else
                StrToSend = StrToSend & DayBookFooter(False, DrTot, CrTot)
            End If
        Next

        TextBox1.Text = StrToSend

        ' The first print click only builds the report and shows it in the preview panel. A second
        ' click while the preview is open writes the text to LBText.txt in the temp folder and sends it to the DOS
        ' print command, so printing always goes through the preview.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            ' Opening the writer on the fixed temp path replaces any earlier LBText.txt, so each
            ' print sends only the current report.
            Dim IO As StreamWriter = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            IO.WriteLine(TextBox1.Text)
            IO.Close()

            Dim MyProc As New Process
            With MyProc
                .StartInfo.FileName = "cmd.exe"
                ' The path is quoted so that a temp folder containing spaces still reaches the
                ' print command as one argument.
                .StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
                .StartInfo.UseShellExecute = False
                .StartInfo.ErrorDialog = False
                .StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                .Start()
            End With
        End If

    End Sub
    ''' <summary>
    ''' Returns the page heading: the company name and address, the report title with the page
    ''' number pushed to the right edge of 80 columns, and the column captions between two dashed
    ''' rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim StrToRet As String = ""
        ' The control characters around the company name are passed into the report text
        ' unchanged, and they count toward the width used for the 80-column placement.
        Dim CompNameStr As String = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        Dim ReptName As String = "KIT MASTER ALL KITS LIST..."
        Dim PgNoStr As String = "Page No : " & PgNumber

        StrToRet = StrToRet & vbCrLf
        StrToRet = StrToRet & FT(2, CompNameStr, 80) & vbCrLf
        StrToRet = StrToRet & FT(2, GetCompanyAddress, 80) & vbCrLf
        StrToRet = StrToRet & vbCrLf

        ' The padding is 80 minus both text lengths. For page 1, the title is 27 characters and
        ' "Page No : 1" is 11, so 42 spaces are inserted and the line fills exactly 80 columns. A
        ' longer page number shrinks the gap.
        StrToRet = StrToRet & Chr(27) & "E" & ReptName & Replicate(" ", 80 - (ReptName.Length + PgNoStr.Length)) & PgNoStr & _
               Chr(27) & Chr(70) & Chr(13) & Chr(10)

        StrToRet = StrToRet & Replicate("-", 80) & vbCrLf

        ' The captions are padded so that ITEM CODE takes 15 columns, ITEM NAME 25 and UNIT 10,
        ' which matches the first three field widths in PrintLedgerBook.
        StrToRet = StrToRet & "ITEM CODE" & Replicate(" ", 6) & "ITEM NAME" & Replicate(" ", 16) & "UNIT" & _
                    Replicate(" ", 6) & "DUTY" & Replicate(" ", 5) & "DUTY %" & Replicate(" ", 1) & "MANUFACTURER" _
                    & vbCrLf

        StrToRet = StrToRet & Replicate("-", 80) & vbCrLf

        Return StrToRet
    End Function
    ''' <summary>
    ''' Returns the rule under a page's rows: dashes between pages and equals signs after the last
    ''' page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim StrToRet As String = ""

        If IsLastPage = False Then
            StrToRet = StrToRet & Replicate("-", 80) & vbCrLf
        Else
            StrToRet = StrToRet & Replicate("=", 80) & vbCrLf
        End If

        Return StrToRet
    End Function
    ''' <summary>
    ''' Sends DataGridView4 to a new visible workbook with every column except the last one, using
    ''' the fixed list title in place of a kit name.
    ''' </summary>
    Private Sub ExportListToExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim xlApp As New Excel.Application
        xlApp.Visible = True
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.ActiveSheet

        Dim RowNumber As Integer = 1
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DataGridView4.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With

        RowNumber += 2
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DataGridView4.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = "KIT MASTER ALL KITS LIST..."
        End With

        RowNumber += 2
        ' The header row is bolded and shaded across ColumnCount - 1 cells before the captions are
        ' written into it.
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DataGridView4.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        For i = 0 To DataGridView4.ColumnCount - 2
            With xlSheet.Cells(RowNumber, i + 1)
                .value = DataGridView4.Columns(i).HeaderText
            End With
        Next i

        RowNumber += 1
        With DataGridView4
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    xlSheet.Cells(i + RowNumber, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next i
        End With

        Dim rngCrsr As Excel.Range
        ' After the row loop, i is RowCount, so the border box covers A to F from the header row
        ' through the last data row.
        rngCrsr = xlSheet.Range("A" & CStr(RowNumber - 1), "F" & CStr(RowNumber - 1)).Resize(i + 1)
        rngCrsr.Borders.Weight = Excel.XlBorderWeight.xlThin

        ' Starting at row 2 and resizing by RowCount + 4 makes the 0.00 format end on row RowCount
        ' + 5, which is the last data row, in column E.
        rngCrsr = xlSheet.Range("E2", "E2").Resize(i + 4)
        rngCrsr.NumberFormat = "0.00"

        rngCrsr = xlSheet.Range("A1", "A1").Resize(, DataGridView4.ColumnCount - 1)
        rngCrsr.EntireColumn.AutoFit()

        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMaximized

        rngCrsr = Nothing
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing


    End Sub
    ''' <summary>
    ''' Closing the preview means the next print click rebuilds the report and shows the preview
    ''' again instead of printing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub
    ''' <summary>
    ''' Hides the kit list panel and returns focus to the kit entry box.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        TextEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Saves the report text currently in TextBox1. It does not rebuild the report, so the saved
    ''' text is empty until a print preview has been built.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim oWrite As StreamWriter = Nothing
        Dim fName As String = ""

        Try
            With SaveFileDialog1
                ' The suggested name is the form name followed by today's day, month and
                ' four-digit year.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = DialogResult.OK Then
                    fName = .FileName
                    oWrite = New StreamWriter(.FileName)
                    oWrite.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file is released even when the write fails
            ' and the error is shown.
            If Not oWrite Is Nothing Then oWrite.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar's Excel export. Its layout is the same as ExportListToExcel: title rows 1 and 3,
    ''' a shaded header in row 5, data from row 6, and the last grid column dropped.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim xlApp As New Excel.Application
        xlApp.Visible = True
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        xlBook = xlApp.Workbooks.Add
        xlSheet = xlBook.ActiveSheet

        Dim RowNumber As Integer = 1
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DataGridView4.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With

        RowNumber += 2
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DataGridView4.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.Constants.xlCenter
            .Merge()
            .Value = "KIT MASTER ALL KITS LIST..."
        End With

        RowNumber += 2
        With xlSheet.Range("A" & CStr(RowNumber), "A" & CStr(RowNumber)).Resize(, DataGridView4.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        For i = 0 To DataGridView4.ColumnCount - 2
            With xlSheet.Cells(RowNumber, i + 1)
                .value = DataGridView4.Columns(i).HeaderText
            End With
        Next i

        RowNumber += 1
        With DataGridView4
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    xlSheet.Cells(i + RowNumber, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next i
        End With

        Dim rngCrsr As Excel.Range
        ' The variable i ends equal to RowCount, so Resize(i + 1) covers the header row plus every
        ' data row.
        rngCrsr = xlSheet.Range("A" & CStr(RowNumber - 1), "F" & CStr(RowNumber - 1)).Resize(i + 1)
        rngCrsr.Borders.Weight = Excel.XlBorderWeight.xlThin

        rngCrsr = xlSheet.Range("E2", "E2").Resize(i + 4)
        rngCrsr.NumberFormat = "0.00"

        rngCrsr = xlSheet.Range("A1", "A1").Resize(, DataGridView4.ColumnCount - 1)
        rngCrsr.EntireColumn.AutoFit()

        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMaximized

        rngCrsr = Nothing
        xlSheet = Nothing
        xlBook = Nothing
        xlApp = Nothing


    End Sub
    ''' <summary>
    ''' Printing goes through PrintLedgerBook only when HaveRight allows "RPrint" for this form.
    ''' Otherwise a message is shown and nothing is built.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        PrintLedgerBook()
    End Sub
    ''' <summary>
    ''' The "RExcel" right gates the parameterless export, which always works from DataGridView4.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub
End Class
