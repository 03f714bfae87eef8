' Lists sub orders for a date range on the SubOrder form, and runs the in-place editors of its raw
' items grid. LoadGroupData fills DataGridView3 from subordermain for the dates in DateEdit5 and
' DateEdit6, the current company and the accounting year. PrintLedgerBook and ExportExcel then
' read that grid back, one as paged 80-column text built from DayBookHeader and DayBookFooter, the
' other as an Excel sheet, so the grid should be loaded before either runs. The DGVRaw handlers
' float an editor over the cell being edited and copy its text back into the cell when the cell is
' left, and TextEdit10's focus handler fills the item list shown with it.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.CompSetModule
Imports System.IO

Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Printing  "

    ''' <summary>
    ''' Builds the paged text report from DataGridView3 into TextBox1, then either reveals the
    ''' preview panel or sends the text to the printer, depending on whether that panel is already
    ''' showing.
    ''' </summary>
    Private Sub PrintLedgerBook()

        ' A failing statement is skipped and execution carries on with the next one; an error
        ' from the file write or the print process is shown to the user.
        On Error Resume Next

        Dim PgLnCnt As Integer
        Dim RowNo As Integer
        Dim PrintDataStr As String
        ' DrTot and CrTot stay zero and are passed unchanged to DayBookFooter, whose output
        ' depends only on its IsLastPage argument.
        Dim DrTot As Decimal
        Dim CrTot As Decimal
        DrTot = 0
        CrTot = 0
        Dim PageCount As Integer = 0

        PrintDataStr = ""
        ' 47 is the number of grid rows per page; it sets both the page count below and the bound
        ' of the inner row loop.
        PgLnCnt = 47

        ' The page count is RowCount / 47 rounded up, as each page prints 47 rows: 94 grid rows
        ' divide evenly into 2 pages, while 95 rows take 3 pages.
        If DataGridView3.RowCount Mod PgLnCnt = 0 Then
            PageCount = (DataGridView3.RowCount \ PgLnCnt)
        Else
            PageCount = (DataGridView3.RowCount \ PgLnCnt) + 1
        End If

        ' RowNo is not reset per page, so each page carries on from the row where the previous
        ' page stopped: with 100 rows, page 1 takes rows 0 to 46, page 2 rows 47 to 93 and page 3
        ' rows 94 to 99.
        RowNo = 0
        ' With no grid rows the count comes out 0, so it is forced to 1 and a header and
        ' footer are still produced.
        If PageCount = 0 Then
            PageCount = 1
        End If
        For k As Integer = 1 To PageCount

            PrintDataStr = PrintDataStr & DayBookHeader(k)
            With DataGridView3
                ' The six cells of a row are read by position 0 to 5 with widths 11, 8, 30, 8, 10
                ' and 12, 79 characters in all; a blank cell uses the one-argument FT call with
                ' the same width.
                For i As Integer = 0 To PgLnCnt - 1

                    If Trim(.Item(0, RowNo).Value) <> "" Then
                        PrintDataStr = PrintDataStr & FT(FontType.Text, Trim(.Item(0, RowNo).Value), 11)
                    Else
                        PrintDataStr = PrintDataStr & FT(11)
                    End If

                    If Trim(.Item(1, RowNo).Value) <> "" Then
                        PrintDataStr = PrintDataStr & FT(FontType.Text, Trim(.Item(1, RowNo).Value), 8)
                    Else
                        PrintDataStr = PrintDataStr & FT(8)
                    End If

                    If Trim(.Item(2, RowNo).Value) <> "" Then
                        PrintDataStr = PrintDataStr & FT(FontType.Text, Trim(.Item(2, RowNo).Value), 30)
                    Else
                        PrintDataStr = PrintDataStr & FT(30)
                    End If

                    If Trim(.Item(3, RowNo).Value) <> "" Then
                        PrintDataStr = PrintDataStr & FT(FontType.Text, Trim(.Item(3, RowNo).Value), 8)
                    Else
                        PrintDataStr = PrintDataStr & FT(8)
                    End If

                    If Trim(.Item(4, RowNo).Value) <> "" Then
                        PrintDataStr = PrintDataStr & FT(FontType.Text, Trim(.Item(4, RowNo).Value), 10)
                    Else
                        PrintDataStr = PrintDataStr & FT(10)
                    End If

                    If Trim(.Item(5, RowNo).Value) <> "" Then
                        PrintDataStr = PrintDataStr & FT(FontType.Text, Trim(.Item(5, RowNo).Value), 12)
                    Else
                        PrintDataStr = PrintDataStr & FT(12)
                    End If

                    PrintDataStr = PrintDataStr & vbCrLf

                    ' Stopping on the last grid row ends the final page early, so with 100 rows
                    ' page 3 holds 6 lines before its footer.
                    If RowNo = .RowCount - 1 Then
                        Exit For
                    Else
                        RowNo = RowNo + 1
                    End If
                Next
            End With
            ' Only the last page is closed with a ruler of equals signs; every other page gets a
            ' ruler of dashes.
            If k = PageCount Then
                PrintDataStr = PrintDataStr & DayBookFooter(True, DrTot, CrTot)
            Else
                PrintDataStr = PrintDataStr & DayBookFooter(False, DrTot, CrTot)
            End If
        Next

        TextBox1.Text = PrintDataStr

        ' The first call only shows the panel holding TextBox1, so the user can read the report
        ' first; printing happens on a later call made while the panel is already visible.
        If Not GroupControl4.Visible Then
            GroupControl4.Visible = True
        Else


            ' The file has a fixed name in the temp folder and is overwritten on each print, with
            ' the report just placed in TextBox1 at the start of this call.
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            ' Clearing here discards any error left over from building the report, so the check at
            ' the end reports only the file write and the print command.
            Err.Clear()
            Dim sw As New StreamWriter(PrintFile)
            sw.WriteLine(TextBox1.Text)
            sw.Close()
            Dim pro As New Process
            With pro
                ' The report goes to the print command of a hidden cmd.exe, and Start does not
                ' wait for it, so Err reflects only launching the process and not whether printing
                ' succeeded.
                .StartInfo.FileName = "cmd.exe"
                .StartInfo.Arguments = "/c print """ & PrintFile & """"
                .StartInfo.UseShellExecute = False
                .StartInfo.ErrorDialog = False
                .StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                .Start()
            End With
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End If


    End Sub

    ''' <summary>
    ''' Returns the lines that open each page: a blank line, the company name and address centred in
    ''' 80 columns, a blank line, the title line carrying the page number, and the column headings
    ''' between two dashed rulers.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim rstr As String = ""
        Dim SmallHead, PgNoStr, HeadTitle As String
        SmallHead = Chr(14) & UCase(MyCompanyName) & Chr(18)

        rstr = rstr & vbCrLf

        rstr = rstr & FT(FontType.Center, SmallHead, 80) & vbCrLf
        rstr = rstr & FT(FontType.Center, GetCompanyAddress, 80) & vbCrLf

        rstr = rstr & vbCrLf

        ' Uses the same date-range title text as the Excel export.
        HeadTitle = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        PgNoStr = "Page No : " & PgNumber

        ' The gap between title and page number is 80 minus both lengths, which pushes the page
        ' number to column 80: "Page No : 3" is 11 characters, so a 40-character title is followed
        ' by 29 spaces.
        rstr = rstr & Chr(27) & "E" & HeadTitle & Replicate(" ", 80 - (HeadTitle.Length + PgNoStr.Length)) & PgNoStr & Chr(27) & "F" & vbCrLf
        rstr = rstr & Replicate("-", 80) & vbCrLf
        ' The first three labels with their trailing spaces fill 11, 8 and 30 characters, the same
        ' widths used for grid columns 0 to 2 in each report row.
        rstr = rstr & "DC.DATE" & Replicate(" ", 4) & "DC NO" & Replicate(" ", 3) & "SUPPLIER NAME" & Replicate(" ", 17) & "IS BILLED" & Replicate(" ", 2) & "BILL NO" & Replicate(" ", 2) & "BILL DATE" & vbCrLf
        rstr = rstr & Replicate("-", 80) & vbCrLf
        Return rstr
    End Function

    ''' <summary>
    ''' Returns the single ruler line that closes a page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim rstr As String = ""

        If Not IsLastPage Then
            rstr = rstr & Replicate("-", 80) & vbCrLf
        Else
            rstr = rstr & Replicate("=", 80) & vbCrLf
        End If

        Return rstr
    End Function

#End Region

#Region "For Excel Begin"

    ''' <summary>
    ''' Copies DataGridView3 into a new Excel workbook. Row 1 holds the company name, row 3 the
    ''' date-range title, row 5 the column headers and row 6 onward the data. Every column except
    ''' the last grid column is exported.
    ''' </summary>
    Private Sub ExportExcel()

        Dim rowno As Integer = 0
        Dim colno As Integer = 0

        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
        ' Late binding through CreateObject needs Excel installed on the machine; the window is
        ' made visible at once, so the user sees the sheet being filled.
        ExcelApp = CreateObject("Excel.Application")

        ExcelApp.Visible = True
        Dim xlWb As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add
        Dim xlWs As Microsoft.Office.Interop.Excel.Worksheet = xlWb.ActiveSheet

        Dim RowNumber As Integer = 1
        ' Resize keeps ColumnCount - 1 columns, exactly as many as are exported, so with 6 grid
        ' columns the merged title spans A to E.
        With xlWs.Range("A" & RowNumber, "A" & RowNumber).Resize(, DataGridView3.ColumnCount - 1)

            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        ' Skipping two rows leaves a blank row between the company name and the title, and again
        ' before the header row.
        RowNumber = RowNumber + 2

        With xlWs.Range("A" & RowNumber, "A" & RowNumber).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        End With

        RowNumber = RowNumber + 2
        With xlWs.Range("A" & RowNumber, "A" & RowNumber).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        ' The loop stops at ColumnCount - 2, leaving the last grid column out of both the headers
        ' and the data.
        For colno = 0 To DataGridView3.ColumnCount - 2
            xlWs.Cells(RowNumber, colno + 1).value = DataGridView3.Columns(colno).HeaderText
        Next

        RowNumber = RowNumber + 1
        With DataGridView3
            For rowno = 0 To .RowCount - 1
                For colno = 0 To .ColumnCount - 2
                    ' Data starts one row below the headers, so grid row 0 lands on sheet row 6;
                    ' Trim turns every cell value into a string before it is written.
                    xlWs.Cells(rowno + RowNumber, colno + 1).value = Trim(.Item(colno, rowno).Value)
                Next
            Next
        End With
        ' After the loop rowno equals RowCount, so the bordered block starts at the header row and
        ' is RowCount + 1 rows tall, columns A to E.
        With xlWs.Range("A" & RowNumber - 1, "E" & RowNumber - 1).Resize(rowno + 1)
            .Borders.Weight = 2
        End With
        ' Applies a two-decimal number format to cells D2 and E2.
        With xlWs.Range("E2", "D2")
            .NumberFormat = "0.00"
        End With
        With xlWs.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            .EntireColumn.AutoFit()
        End With
        ' UserControl keeps the workbook open under the user's control after this method returns,
        ' and the window starts minimized.
        ExcelApp.UserControl = True
        ExcelApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
    End Sub

#End Region

#Region " Select Data "

    ''' <summary>
    ''' Reloads DataGridView3 with one row for each sub order of the current company and accounting
    ''' year whose order date lies in the chosen range.
    ''' </summary>
    Private Sub LoadGroupData()
        Dim cnstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' Clearing first makes each load replace the grid rather than append to it, and the row
        ' index n below relies on the grid starting empty.
        DataGridView3.Rows.Clear()
        Dim n As Integer = 0
        Dim debitsum As Decimal = 0
        Dim creditsum As Decimal = 0

        Using cn As New SqlConnection(cnstr)
            cn.Open()

            ' Both ends of the date range are inclusive, and the two date parameters carry only
            ' the date part of each picker.
            Dim cmd As New SqlCommand("SELECT suborderno, orderdate, contractorname, preparedby, iscompleted, suborderid FROM subordermain WHERE orderdate >=@fromdate and orderdate<=@todate and compid=@compid and year=@year", cn)
            cmd.Parameters.AddWithValue("@fromdate", DateEdit5.DateTime.Date)
            cmd.Parameters.AddWithValue("@todate", DateEdit6.DateTime.Date)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A Nothing accounting year is sent as an empty string rather than as a null
            ' parameter.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))

            Dim datareader As SqlDataReader
            ' CloseConnection ties the connection's lifetime to the reader; the Using block
            ' disposes the connection as well.
            datareader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With datareader
                If .HasRows Then
                    Do While .Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("orderdatecol", n).Value = Format(datareader.Item("orderdate"), CSDateFormat)
                            .Item("ordernocol", n).Value = datareader.Item("suborderno")
                            .Item("contractornamecol", n).Value = datareader.Item("contractorname")
                            ' The grid shows "No" only when the completion value compares equal to
                            ' "False"; any other value shows "Yes".
                            If datareader.Item("iscompleted") = "False" Then
                                .Item("iscompletedcol", n).Value = "No"
                            Else
                                .Item("iscompletedcol", n).Value = "Yes"
                            End If
                            .Item("preparedbycol", n).Value = datareader.Item("preparedby")
                            .Item("orderidcol", n).Value = datareader.Item("suborderid")
                            n = n + 1
                        End With
                    Loop
                End If
            End With
            DataGridView3.Focus()
        End Using

    End Sub

#End Region

#Region " Raw Items Grid View Datagrid "

    ''' <summary>
    ''' A click on a data cell in columns 1 to 4 lays an editor over that cell: TextEdit10,
    ''' TextEdit22 or TextEdit23 for columns 1 to 3 and ComboBoxEdit6 for column 4. DGVRaw_CellLeave
    ''' later copies the editor's text back into the cell.
    ''' </summary>
    Private Sub DGVRaw_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellClick
        ' While DataLoad is set, the grid is being filled by code and no editor is opened.
        If DataLoad Then Exit Sub
        With DGVRaw
            If e.RowIndex >= 0 Then

                ' Rows whose unit type is "Single" get no unit editor; the other columns still
                ' open theirs.
                If .Item("unittypecol2", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 4 Then Exit Sub

                End If

                If e.ColumnIndex = 1 Then

                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With TextEdit10
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        ' The cell rectangle is relative to the grid, so adding the grid's Left
                        ' and Top places the editor correctly only when the editor and the grid
                        ' share the same container.
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With
                End If

                If e.ColumnIndex = 2 Then

                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With TextEdit22
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With
                End If

                If e.ColumnIndex = 3 Then

                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With TextEdit23
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With
                End If

                If e.ColumnIndex = 4 Then
                    ' A zero SubOrdID defaults the unit to the main unit, while a positive one
                    ' uses the quantity unit stored on the row; a negative ID refreshes neither
                    ' the list nor the text.
                    If SubOrdID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With

                    ElseIf SubOrdID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("qtyunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With


                    End If

                    ' The text set in the branch above is replaced here by the cell's own value,
                    ' so only the two-item unit list is kept from that branch.
                    ComboBoxEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With ComboBoxEdit6
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the click handler's logic so that moving into a cell with the keyboard opens the
    ''' same editors; a click on a new cell raises both events, and the second run repeats the same
    ''' placement and focus.
    ''' </summary>
    Private Sub DGVRaw_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellEnter
        If DataLoad Then Exit Sub
        With DGVRaw
            If e.RowIndex >= 0 Then

                If .Item("unittypecol2", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 4 Then Exit Sub

                End If

                If e.ColumnIndex = 1 Then

                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With TextEdit10
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With
                End If

                If e.ColumnIndex = 2 Then

                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With TextEdit22
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With
                End If

                If e.ColumnIndex = 3 Then

                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With TextEdit23
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With
                End If

                If e.ColumnIndex = 4 Then
                    If SubOrdID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With

                    ElseIf SubOrdID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("qtyunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    With ComboBoxEdit6
                        Dim CellRect As Rectangle = DGVRaw.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        .SetBounds(CellRect.X + DGVRaw.Left, CellRect.Y + DGVRaw.Top, DGVRaw.CurrentCell.Size.Width, DGVRaw.CurrentCell.Size.Height)
                        .Visible = True
                        .Focus()
                    End With

                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes the text of the editor opened for the departed column back into its cell and hides
    ''' that editor.
    ''' </summary>
    Private Sub DGVRaw_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellLeave
        With DGVRaw
            If e.ColumnIndex = 1 Then
                ' A hidden editor means none was opened for this cell, and leaving then keeps the
                ' cell unchanged.
                If TextEdit10.Visible = False Then Exit Sub
                DGVRaw.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit10.Text
                TextEdit10.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit22.Visible = False Then Exit Sub
                DGVRaw.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit23.Visible = False Then Exit Sub
                DGVRaw.Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                DGVRaw.Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows the item master grid at the top of its container and refills
    ''' EasyaccountDataSet.ItemMaster for the current company and year each time the item code
    ''' editor gains focus.
    ''' </summary>
    Private Sub TextEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus
        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 4
        ' Four fill queries are chosen by two tests: whether CSUseItemFilter is on, and whether
        ' the code box is blank. A blank box loads without the typed text, while a non-blank one
        ' passes the text as an extra argument.
        If Not CSUseItemFilter Then
            If Trim((TextEdit10.Text)) = "" Then
                Try
                    TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As System.Exception
                    ' A failed fill only shows the error message; the item grid stays visible with
                    ' whatever rows it already held.
                    Dim st As String
                    st = ex.Message
                    MessageBox.Show(st)
                End Try
            Else
                Try
                    TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit10.Text)
                Catch ex As System.Exception
                    Dim st As String
                    st = ex.Message
                    MessageBox.Show(st)
                End Try
            End If
        Else
            If Trim((TextEdit10.Text)) = "" Then
                Try
                    ' The filtered queries take "Sub Order" in two parameters, in addition to the
                    ' company and year.
                    TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sub Order", "Sub Order")
                Catch ex As System.Exception
                    Dim st As String
                    st = ex.Message
                    MessageBox.Show(st)
                End Try
            Else
                Try
                    TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit10.Text, "Sub Order", "Sub Order")
                Catch ex As System.Exception
                    Dim st As String
                    st = ex.Message
                    MessageBox.Show(st)
                End Try
            End If
        End If
    End Sub


#End Region

End Class

''' <summary>
''' The alignments FT takes: 1 text at the left, 2 centred.
''' </summary>
Public Enum FontType As Byte
    Text = 1
    Center = 2
End Enum
