' Shows the current company's sub-order bills in a grid, with a day count for each bill, and lets
' the user export or print that list. Picking a filter sets the drop-down caption and calls
' LoadData, which clears the grid and refills it from the subbillmain table. Loading the form
' clicks the due-bills item, so the first view is unpaid bills only. PrintLedgerBook turns
' whatever the grid holds into fixed-width text in TextBox1, and the print and save buttons then
' send that text to a printer or to a file. Escape, the exit button, the exit menu and closing the
' form all dispose the form and then call MemoryManagement.FlushMemory.
Imports System.Configuration
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors

Public Class SubBillDueList

    ''' <summary>
    ''' Tab is swapped for Keys.None before the base call, so the base class never gets a Tab key to
    ''' act on here.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub PendingBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingBillsToolStripMenuItem.Click
        Me.ToolStripDropDownButton1.Text = "Due Bills Only"
        LoadData(1)
    End Sub

    ''' <summary>
    ''' Forwards to the other all-bills item so that its handler alone sets the caption and loads
    ''' filter 3.
    ''' </summary>
    Private Sub AllBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllBillsToolStripMenuItem.Click
        AllBillToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SubBillDueList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub SubBillDueList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Sub Order Bills Due Days List")
        ' Raising the click, rather than calling LoadData(1) directly, also sets the drop-down
        ' caption to match the first view.
        PendingBillsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub PaidBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaidBillsToolStripMenuItem.Click
        Me.ToolStripDropDownButton1.Text = "Paid Bills Only"
        LoadData(2)
    End Sub

    Private Sub AllBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllBillToolStripMenuItem.Click
        Me.ToolStripDropDownButton1.Text = "Show All Bills"
        LoadData(3)
    End Sub

    ''' <summary>
    ''' This item and the paid one below mirror the first menu by clicking its items, so each
    ''' filter's caption and load live in one handler.
    ''' </summary>
    Private Sub PendingBillsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingBillsToolStripMenuItem1.Click
        PendingBillsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub PaidBillsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaidBillsToolStripMenuItem1.Click
        PaidBillsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The rights check runs before GroupControl3 is shown, so a user without RPrint never sees
        ' the text panel filled.
        If HaveRight(Me.Name, "RPrint") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!") : Exit Sub
        GroupControl3.Visible = True
        PrintLedgerBook(DataGridView1)
    End Sub

    ''' <summary>
    ''' SelType picks the filter: 1 is unpaid, 2 is paid and 3 is all bills for MyCompanyID, always
    ''' ordered by bill date. Any other value leaves the query text empty. Callers ignore the
    ''' Nothing it returns.
    ''' </summary>
    Private Function LoadData(ByVal SelType As Byte)

        Dim connectionString As String
        Dim iRow As Integer = 0
        ' The grid is cleared first, so iRow, which starts at 0, always matches the index of the
        ' row Rows.Add just appended.
        Me.DataGridView1.Rows.Clear()

        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionString)
            connection.Open()
            Dim sqlQuery As String = ""

            If SelType = 1 Then
                sqlQuery = "SELECT subbilldate, subbillno, contractorname, billamount, ispaid, paiddate FROM subbillmain WHERE ispaid='False' and compid=@compid ORDER BY subbilldate"
            ElseIf SelType = 2 Then
                sqlQuery = "SELECT subbilldate, subbillno, contractorname, billamount, ispaid, paiddate FROM subbillmain WHERE ispaid='True' and compid=@compid ORDER BY subbilldate"
            ElseIf SelType = 3 Then
                sqlQuery = "SELECT subbilldate, subbillno, contractorname, billamount, ispaid, paiddate FROM subbillmain WHERE compid=@compid ORDER BY subbilldate"
            End If

            Dim command As SqlCommand
            command = New SqlCommand(sqlQuery, connection)
            command.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim reader As SqlDataReader = command.ExecuteReader

            If reader.HasRows = True Then
                While reader.Read()
                    With Me.DataGridView1
                        .Rows.Add()
                        .Item(BillDateCol.Index, iRow).Value = Format(reader("subbilldate"), CSDateFormat)
                        .Item(BillNoCol.Index, iRow).Value = reader("subbillno")
                        .Item(ContractorNameCol.Index, iRow).Value = reader("contractorname")
                        .Item(BillAmtCol.Index, iRow).Value = Format(reader("billamount"), CSGenDecNos)
                        ' A paid bill counts days from bill date to paid date; for example, billed
                        ' on the 1st and paid on the 11th gives "10 Days". If paiddate is null,
                        ' both the paid-date and due cells stay blank.
                        If reader("ispaid") = "True" Then
                            .Item(IsPaidCol.Index, iRow).Value = "Yes"
                            If IsDBNull(reader("paiddate")) = False Then
                                .Item(PaidDateCol.Index, iRow).Value = Format((reader("paiddate")), CSDateFormat)
                                .Item(DueCol.Index, iRow).Value = CStr(DateDiff(DateInterval.DayOfYear, CDate(reader("subbilldate")), CDate(reader("paiddate"))) & " Days")
                            End If
                        Else
                            .Item(IsPaidCol.Index, iRow).Value = "No"
                            ' An unpaid bill counts days from the bill date up to today, so its
                            ' value grows each day the list is reloaded.
                            .Item(DueCol.Index, iRow).Value = CStr(DateDiff(DateInterval.DayOfYear, CDate(reader("subbilldate")), Today) & " Days")
                        End If
                        iRow = iRow + 1
                    End With

                End While
            End If
            ' Clearing the current cell leaves no row selected once the grid has been filled.
            Me.DataGridView1.CurrentCell() = Nothing
        End Using

        Return Nothing
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!") : Exit Sub
        ExportExcel(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' The workbook opens visible before it is filled, so the user watches the sheet being written.
    ''' Grid cells are copied as text, as LoadData formatted them.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)

        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim xlRng As Excel.Range
        Dim xlSheet As Excel.Worksheet
        Dim xlWbook As Excel.Workbook
        Dim xlApp As Excel.Application = CType(CreateObject("Excel.Application"), Excel.Application)
        xlApp.Visible = True
        xlWbook = xlApp.Workbooks.Add
        xlSheet = xlWbook.ActiveSheet

        Dim r As Integer = 1

        ' The company-name title in row 1 is merged across ColumnCount - 1 columns. The report
        ' title in row 3 gets the same width.
        xlRng = xlSheet.Range("A" & r, "A" & r).Resize(, DGV.ColumnCount - 1)
        xlRng.Font.Bold = True
        xlRng.Font.Size = 16
        xlRng.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        xlRng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        xlRng.Merge()
        xlRng.Value = MyCompanyName
        xlRng = Nothing

        r = r + 2
        xlRng = xlSheet.Range("A" & r, "A" & r).Resize(, DGV.ColumnCount - 1)
        xlRng.Font.Bold = True
        xlRng.Font.Size = 12
        xlRng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        xlRng.Merge()
        xlRng.Value = "SUB-ORDER BILLS DUE DAYS LIST..."
        xlRng = Nothing

        r = r + 2
        ' Row 5 holds the header texts, and only this row is bold and shaded, across all
        ' ColumnCount columns.
        xlRng = xlSheet.Range("A" & r, "A" & r).Resize(, DGV.ColumnCount)
        xlRng.Font.Bold = True
        xlRng.Interior.ColorIndex = 36
        xlRng = Nothing

        'Column Header
        For i = 0 To DGV.ColumnCount - 1
            xlSheet.Cells(r, i + 1).value = DGV.Columns(i).HeaderText
        Next

        ' Data starts in the row under the header; grid row i goes to sheet row i + r.
        r = r + 1
        'Rows
        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    xlSheet.Cells(i + r, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With

        ' When the For loop ends, i equals RowCount, so i + 1 rows means the header row plus every
        ' data row. The border box covers columns A to G.
        xlRng = xlSheet.Range("A" & r - 1, "G" & r - 1).Resize(i + 1, )
        xlRng.Borders.Weight = Excel.XlBorderWeight.xlThin

        ' Column D holds the bill amount. Its number format is set from the header row down one
        ' row past the data.
        xlRng = xlSheet.Range("D" & r - 1, "D" & r - 1).Resize(i + 2, )
        xlRng.NumberFormat = "0.00"

        xlRng = xlSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        xlRng.EntireColumn.AutoFit()

        ' UserControl hands the Excel instance to the user, so it stays open after these
        ' references are released.
        xlApp.UserControl() = True
        xlApp.WindowState = Excel.XlWindowState.xlMaximized

        xlRng = Nothing
        xlSheet = Nothing
        xlWbook = Nothing
        xlApp = Nothing

    End Sub

    ''' <summary>
    ''' On Error Resume Next makes any runtime error inside this method carry on with the next
    ''' statement instead of stopping the report. The pages share one row index i, which runs across
    ''' all of them.
    ''' </summary>
    Private Sub PrintLedgerBook(ByVal DGV As DataGridView)
        On Error Resume Next
        Dim PgSiz As Integer
        Dim NumPg As Integer
        Dim CurPg As Integer
        Dim i As Integer
        Dim CurRow As String
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        TextBox1.Text = ""
        CurRow = ""

        NumPg = 0
        ' Each page holds up to 47 grid rows. The page count uses RowCount - 1: 95 rows give 94,
        ' an exact multiple, so 2 pages; 100 rows give 99 \ 47 + 1 = 3 pages.
        PgSiz = 47
        If (DGV.RowCount - 1) Mod PgSiz = 0 Then
            NumPg = (DGV.RowCount - 1) / PgSiz
        Else
            NumPg = CInt(((DGV.RowCount - 1) \ PgSiz) + 1)
        End If

        i = 0
        ' With 1 row, RowCount - 1 is 0, which gives 0 pages, so at least one page is forced.
        If NumPg = 0 Then NumPg = 1
        For CurPg = 1 To NumPg
            CurRow = CurRow & DayBookHeader(CurPg)
            With DGV
                For p = 0 To PgSiz - 1
                    ' The seven columns are padded to widths 11, 10, 30, 15, 10, 10 and 10. A
                    ' blank cell still takes its full width, so later columns stay aligned.
                    If Trim(.Item(0, i).Value) <> "" Then
                        CurRow = CurRow & FT(2, Trim(.Item(0, i).Value), 11)
                    Else
                        CurRow = CurRow & FT(11)
                    End If

                    If Trim(.Item(1, i).Value) <> "" Then
                        CurRow = CurRow & FT(2, Trim(.Item(1, i).Value), 10)
                    Else
                        CurRow = CurRow & FT(10)
                    End If

                    If Trim(.Item(2, i).Value) <> "" Then
                        CurRow = CurRow & FT(1, Trim(.Item(2, i).Value), 30)
                    Else
                        CurRow = CurRow & FT(30)
                    End If

                    If Trim(.Item(3, i).Value) <> "" Then
                        CurRow = CurRow & FT(3, Format(.Item(3, i).Value, CSGenDecNos), 15)
                    Else
                        CurRow = CurRow & FT(15)
                    End If

                    If Trim(.Item(4, i).Value) <> "" Then
                        CurRow = CurRow & FT(2, Trim(.Item(4, i).Value), 10)
                    Else
                        CurRow = CurRow & FT(10)
                    End If

                    If Trim(.Item(5, i).Value) <> "" Then
                        CurRow = CurRow & FT(2, Trim(.Item(5, i).Value), 10)
                    Else
                        CurRow = CurRow & FT(10)
                    End If

                    If Trim(.Item(6, i).Value) <> "" Then
                        CurRow = CurRow & FT(1, Trim(.Item(6, i).Value), 10)
                    Else
                        CurRow = CurRow & FT(10)
                    End If

                    CurRow = CurRow & vbCrLf
                    ' The inner loop stops at the last grid row, so the last page can be shorter
                    ' than 47 lines.
                    If i = .RowCount - 1 Then Exit For
                    i = i + 1
                Next
            End With

            ' Only the last page ends with a row of '=' signs; every other page ends with dashes.
            If CurPg = NumPg Then
                CurRow = CurRow & DayBookFooter(True, DrTot, CrTot)
            Else
                CurRow = CurRow & DayBookFooter(False, DrTot, CrTot)
            End If

        Next

        TextBox1.Text = CurRow
    End Sub

    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim DayBookHead As String
        Dim CoName As String
        Dim CurDate As String
        Dim ReportName As String
        DayBookHead = ""

        ' The company name is wrapped in control characters that are sent to the printer together
        ' with the text.
        CoName = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DayBookHead = DayBookHead & vbCrLf
        DayBookHead = DayBookHead & FT(2, CoName, 80) & vbCrLf
        DayBookHead = DayBookHead & FT(2, GetCompanyAddress, 80) & vbCrLf
        DayBookHead = DayBookHead & vbCrLf
        ReportName = "JOB WORK PAID/UNPAID BILLS DETAILS..."
        CurDate = "Page No : " & PgNumber

        ' The page label is right-aligned on an 80-character line. The report name has 37
        ' characters and "Page No : 1" has 11, so 32 spaces go between them.
        DayBookHead = DayBookHead & Chr(27) & "E" & ReportName & Replicate(" ", 80 - (ReportName.Length + CurDate.Length)) & CurDate & Chr(27) & "F" & vbCrLf
        DayBookHead = DayBookHead & Replicate("-", 91) & vbCrLf
        DayBookHead = DayBookHead & "DATE" & Replicate(" ", 7) & "BILL NO" & Replicate(" ", 1) & "CONTRACTOR NAME" & Replicate(" ", 24) & "BILL AMT" & Replicate(" ", 1) & "IS PAID" & Replicate(" ", 1) & "PAID DATE" & Replicate(" ", 1) & "DUE DAYS" & vbCrLf
        DayBookHead = DayBookHead & Replicate("-", 91) & vbCrLf
        Return DayBookHead
    End Function

    ''' <summary>
    ''' The result depends only on IsLastPage: a line of 91 '=' signs on the last page, otherwise 91
    ''' dashes.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim DayBookFoot As String
        DayBookFoot = ""
        If IsLastPage = False Then
            DayBookFoot = DayBookFoot & Replicate("-", 91) & vbCrLf
        Else
            DayBookFoot = DayBookFoot & Replicate("=", 91) & vbCrLf
        End If
        Return DayBookFoot
    End Function

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' The report text goes to one fixed file in the temp folder, which is overwritten on every
        ' print.
        Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
        Dim myWriter As New System.IO.StreamWriter(PrintFile)
        myWriter.WriteLine(Me.TextBox1.Text)
        myWriter.Close()

        Dim myProcess As New Process()
        myProcess.StartInfo.FileName = "cmd.exe"
        ' The command shell's print command sends the file. The window is hidden and the process
        ' is not waited on, so no result or error comes back to the form.
        myProcess.StartInfo.Arguments = "/c print """ & PrintFile & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProcess.Start()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        GroupControl3.Visible = False
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim filname As String
        Dim myWriter As System.IO.StreamWriter = Nothing
        filname = ""
        Try
            With Me.SaveFileDialog1
                ' The suggested name is the form's name followed by today's day, month and
                ' four-digit year as digits.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    filname = .FileName
                    myWriter = New System.IO.StreamWriter(.FileName)
                    myWriter.Write(Me.TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file is closed even if writing fails. It
            ' stays Nothing when the dialog is cancelled.
            If Not myWriter Is Nothing Then myWriter.Close()
        End Try
    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click

    End Sub
End Class
