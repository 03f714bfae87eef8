' Covers deleting the open job card, the form's keyboard navigation and exit shortcuts, and a
' listing panel of job cards. ToolStripButton4 shows GroupControl7, and LoadGroupData fills
' DataGridView3 from JobCardMain joined to JobCardSub for the date range in DateEdit5 and
' DateEdit6. PrintLedgerBook lays that grid out as fixed-width pages, using DayBookHeader and
' DayBookFooter, into TextBox1. A first call previews the text, and a second call while the
' preview shows prints it. ExportExcel copies the grid into a new Excel workbook, and
' ToolStripButton9 saves the TextBox1 text to a file.
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO

Partial Public Class JobCard
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the job card that is loaded now, inside one transaction, once the user has the
    ''' RDelete right and confirms. Any runtime error jumps to L0, which rolls back whatever ran and
    ''' shows the error number and text.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        '000000000000000000000000000000000000000000000
        'CODE FOR DELETE
        '000000000000000000000000000000000000000000000
        On Error GoTo L0
        ' The right is looked up by the form's Name, so renaming the form changes which rights row
        ' applies.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim decision As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If decision = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strCon As String
        strCon = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlConnection(strCon)
        MyConnection.Open()

        '000000000000000000000000000000000000
        'CREATE TRANSACTION
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        ' Both DELETE statements share this transaction, so a failure on the second one also
        ' undoes the first at L0.
        Dim MyTrans As SqlTransaction = MyConnection.BeginTransaction
        MyCommand.Transaction = MyTrans

        ' With no card loaded (JobCardID 0) or a completed card, no rows are touched, but the
        ' empty transaction is still committed and the form is still reset below.
        If JobCardID > 0 Then
            If IsJobCardComplete = False Then
                '=============================================================================
                MyCommand.Parameters.AddWithValue("@JobCardID", JobCardID)
                ' The key also includes the number shown in Label3 and the current company and
                ' year. A row whose number differs from the label, or that belongs to another
                ' company or year, is left in place.
                MyCommand.Parameters.AddWithValue("@JobCardNo", Label3.Text)
                MyCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                MyCommand.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)

                ' Detail rows in JobCardSub are removed before their JobCardMain header.
                MyCommand.CommandText = "DELETE from JobCardSub WHERE JobCardID=@JobCardID and JobCardNo=@JobCardNo and compid=@CompID and year=@Year"
                MyCommand.ExecuteNonQuery()

                MyCommand.CommandText = "DELETE from JobCardMain WHERE JobCardID=@JobCardID and JobCardNo=@JobCardNo and compid=@CompID and year=@Year"
                MyCommand.ExecuteNonQuery()
                '=============================================================================
            Else
                MsgBox("THIS JOB CARD WORK COMPLETED..! NOT ABLE TO MODIFY/DELETE..!!", MsgBoxStyle.Information, "WRONG..!!")
            End If
        End If

        '000000000000000000000000000000000000
        MyTrans.Commit()
        ' The same condition as the delete branch, so the success message appears only when the
        ' DELETEs actually ran.
        If JobCardID > 0 AndAlso IsJobCardComplete = False Then MsgBox("Deleted Successfully..!!")
        MyTrans = Nothing
        MyCommand = Nothing
        MyConnection.Close()
        MyConnection.Dispose()

        ' Resets the form through the same button the New Job Card menu item clicks.
        ToolStripButton1.PerformClick()
        Exit Sub

L0:
        ' MyTrans and MyConnection are declared in the procedure, so they are in scope here.
        ' MyTrans is still Nothing if the error happened before BeginTransaction.
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Closes the form by disposing it, then calls MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Each of these menu handlers passes its command to the matching toolbar button, so the rights
    ''' checks and behaviour live in one place.
    ''' </summary>
    Private Sub NewJobCardMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewJobCardMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub ViewJobCardMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewJobCardMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub
    Private Sub DeleteDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDCMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub
    Private Sub FindJobCardMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindJobCardMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub
    ''' <summary>
    ''' Enter or Tab moves focus along a fixed chain: TextEdit21, TextEdit17, TextEdit15,
    ''' TextEdit16, TextEdit25, then TextEdit11.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each typed character and the field's current text go through CurBalance.TCase, and the
    ''' returned character replaces the one typed.
    ''' </summary>
    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit25.Text)
    End Sub
    ''' <summary>
    ''' Hides GroupControl5 and returns focus to TextEdit2.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl5.Visible = False
        TextEdit2.Focus()
    End Sub
    ''' <summary>
    ''' Tab is rewritten to Keys.None before the base call, so the base class does not move focus
    ''' itself. Tab then reaches the KeyDown handlers, which apply the chain above. Escape asks to
    ''' exit and disposes the form on Yes; on No the key still goes to the base class.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Value of keyData is Tab
        If keyData = Keys.Tab Then
            ' Return a value indicating the key press was not processed.
            keyData = Keys.None
            ' Value of keyData is Escape 
        ElseIf keyData = Keys.Escape Then
            Dim decision As MsgBoxResult = CType(DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
            If decision = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit17.Focus()
        End If
    End Sub
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub

    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit16.Focus()
        End If
    End Sub
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit25.Focus()
        End If
    End Sub
    Private Sub TextEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit21.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit21.Text)
    End Sub
    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit15.Text)
    End Sub
    Private Sub TextEdit16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit16.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit16.Text)
    End Sub
    Private Sub TextEdit17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit17.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit17.Text)
    End Sub
    ''' <summary>
    ''' Toggles the listing panel. When it opens, it is sized to 704 by 548 at the form's origin and
    ''' its grid is reloaded; when it closes, focus returns to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(704, 548)
            GroupControl7.Location = New Point(0, 0)

            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid and hides the print preview, so the next print call starts over with a
    ''' fresh preview.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl4.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub
    ''' <summary>
    ''' Print and Excel export each check their own right (RPrint, RExcel) before doing anything.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If GeneralSetting.HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub
    ''' <summary>
    ''' Saves the preview text. The default file name is the form's Name followed by today's date as
    ''' eight digits. If the dialog is cancelled, nothing is written. The Finally block closes the
    ''' writer even when writing fails.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim myStream As StreamWriter = Nothing
        Dim SfileName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    SfileName = .FileName
                    myStream = New StreamWriter(.FileName)
                    myStream.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If myStream IsNot Nothing Then
                myStream.Close()
            End If
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Closes the listing panel and returns focus to DateEdit1.
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub PrintLedgerBook()
        ' Any error in laying out the text, such as a cell read past the rows of an empty grid, is
        ' skipped and the next statement runs. An error in writing the print file stops the print
        ' with a message.
        On Error Resume Next
        Dim f As Integer
        Dim K As Integer
        Dim lineNo As Integer
        Dim row As Integer
        Dim ledgerText As String
        Dim TOTdrAmt, TOTcrAmt As Decimal
        TOTdrAmt = 0
        TOTcrAmt = 0
        ' pgCount is derived from RowCount - 1 in pages of 47. Example: RowCount 95 gives 94 Mod
        ' 47 = 0, so 2 pages; RowCount 100 gives 99 \ 47 + 1 = 3 pages. RowCount 1 gives 0 and is
        ' raised to 1 below.
        Dim pgCount As Integer = 0
        ledgerText = ""
        row = 47
        If (DataGridView3.RowCount - 1) Mod (row) = 0 Then
            pgCount = CInt((DataGridView3.RowCount - 1) / (row))
        Else
            pgCount = CInt((DataGridView3.RowCount - 1) \ (row) + 1)
        End If

        ' K is the grid row index and carries across pages, so each page continues where the last
        ' one stopped.
        K = 0
        If pgCount = 0 Then
            pgCount = 1
        End If
        For f = 1 To pgCount
            ledgerText = ledgerText & DayBookHeader(f)
            With DataGridView3
                ' lineNo runs 0 to row - 1, so one page holds up to 47 body lines.
                For lineNo = 0 To row - 1
                    ' Column widths are 11, 8, 30, 8, 10 and 12 characters, 79 in all inside the
                    ' 80-character rules. An empty cell is written through FT with only its width,
                    ' so the columns that follow stay aligned.
                    If Trim(.Item(0, K).Value) <> "" Then
                        ledgerText = ledgerText & GeneralSetting.FT(1, Trim(.Item(0, K).Value), 11)
                    Else
                        ledgerText = ledgerText & GeneralSetting.FT(11)
                    End If
                    If Trim(.Item(1, K).Value) <> "" Then
                        ledgerText = ledgerText & GeneralSetting.FT(1, Trim(.Item(1, K).Value), 8)
                    Else
                        ledgerText = ledgerText & GeneralSetting.FT(8)
                    End If
                    If Trim(.Item(2, K).Value) <> "" Then
                        ledgerText = ledgerText & GeneralSetting.FT(1, Trim(.Item(2, K).Value), 30)
                    Else
                        ledgerText = ledgerText & GeneralSetting.FT(30)
                    End If
                    If Trim(.Item(3, K).Value) <> "" Then
                        ledgerText = ledgerText & GeneralSetting.FT(1, Trim(.Item(3, K).Value), 8)
                    Else
                        ledgerText = ledgerText & GeneralSetting.FT(8)
                    End If
                    If Trim(.Item(4, K).Value) <> "" Then
                        ledgerText = ledgerText & GeneralSetting.FT(1, Trim(.Item(4, K).Value), 10)
                    Else
                        ledgerText = ledgerText & GeneralSetting.FT(10)
                    End If
                    If Trim(.Item(5, K).Value) <> "" Then
                        ledgerText = ledgerText & GeneralSetting.FT(1, Trim(.Item(5, K).Value), 12)
                    Else
                        ledgerText = ledgerText & GeneralSetting.FT(12)
                    End If

                    ledgerText = ledgerText & vbNewLine
                    ' Stops the page early once the last grid row has been written. With 100 rows,
                    ' the pages hold rows 0-46, 47-93 and 94-99.
                    If K = .RowCount - 1 Then
                        Exit For
                    End If
                    K = K + 1
                Next 'ROW 
            End With
            ' The last page gets the closing footer, and earlier pages get the page-break footer.
            If f = pgCount Then
                ledgerText = ledgerText & DayBookFooter(True, TOTdrAmt, TOTcrAmt)
            Else
                ledgerText = ledgerText & DayBookFooter(False, TOTdrAmt, TOTcrAmt)
            End If
        Next
        TextBox1.Text = ledgerText

        ' The first call only fills TextBox1 and shows GroupControl4 as a preview. A call while
        ' the preview is visible writes the text to LBText.txt in the temp folder and sends it to cmd's print
        ' command. ToolStripButton6 hides the preview, so the next print previews again.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            'PRINT LEDGER BOOK
            Err.Clear()
            Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            objWriter.WriteLine(TextBox1.Text)
            objWriter.Close()
            If Err.Number <> 0 Then
                MsgBox("Unable to prepare the print file..! " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "PRINT FAILED..!!")
                Exit Sub
            End If
            ' Sends the temp file to the Windows print command through cmd /c. The window is
            ' hidden, and no error dialog is shown if the process cannot start.
            Dim myProcess As New Process()
            myProcess.StartInfo.FileName = "cmd.exe"
            myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            ' // Remove the window and use hidden instead
            myProcess.StartInfo.UseShellExecute = False
            myProcess.StartInfo.ErrorDialog = False
            'Start Hiding Window
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myProcess.Start()
        End If
    End Sub
    '------------------------------------------------------------------------------------------
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim ledgerText As String
        Dim header1, header2, header3, header4, header5, pgheader As String

        ledgerText = ""

        ledgerText = ledgerText & vbNewLine
        ' The Chr(14) and Chr(18) control characters go to the printer around the company name and
        ' take no room in the layout.
        header1 = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        ledgerText = ledgerText & GeneralSetting.FT(2, header1, 80) & vbNewLine
        header2 = CurBalance.GetCompanyAddress()
        ledgerText = ledgerText & GeneralSetting.FT(2, header2, 80) & vbNewLine
        ledgerText = ledgerText & vbNewLine

        header3 = "SALES DC Details From " & Format(DateEdit5.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit6.DateTime, CompSetModule.CSDateFormat) & "..."
        pgheader = "Page No : " & PgNumber

        ' Pads the title so the page number ends at column 80. Example: a 50-character title and
        ' "Page No : 2" (11 characters) get 19 spaces. The Chr(27) sequences wrap the line for the
        ' printer.
        ledgerText = ledgerText & Chr(27) & "E" & header3 & CurBalance.Replicate(" ", 80 - (header3.Length + pgheader.Length)) & pgheader & Chr(27) & "F" & vbNewLine
        ledgerText = ledgerText & CurBalance.Replicate("-".ToString, 80) & vbNewLine

        'COL
        ledgerText = ledgerText & "DC.DATE" & CurBalance.Replicate(" ", 4) & "DC NO" & CurBalance.Replicate(" ", 3) & "SUPPLIER NAME" & CurBalance.Replicate(" ", 17) & "IS BILLED" & CurBalance.Replicate(" ", 2) & "BILL NO" & CurBalance.Replicate(" ", 2) & "BILL DATE" & vbNewLine

        ledgerText = ledgerText & CurBalance.Replicate("-".ToString, 80) & vbNewLine
        DayBookHeader = ledgerText
    End Function
    '------------------------------------------------------------------------------------------
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim ledgerText As String
        ledgerText = ""
        If IsLastPage = False Then
            ledgerText = ledgerText & CurBalance.Replicate("-".ToString, 80) & vbNewLine
        Else
            ledgerText = ledgerText & CurBalance.Replicate("=".ToString, 80) & vbNewLine
        End If
        DayBookFooter = ledgerText
    End Function

    '------------------------------------------------------------------------------------------
    Private Sub ExportExcel()
        Dim iRowCount As Integer = 0
        Dim iColCount As Integer = 0
        Dim xlApp As Excel.Application = CreateObject("Excel.Application")
        xlApp.Visible = True
        Dim xlWB As Excel.Workbook = xlApp.Workbooks.Add
        Dim xlWS As Excel.Worksheet
        Dim xlRange As Excel.Range
        xlWS = CType(xlWB.ActiveSheet, Excel.Worksheet)
        Dim xrow As Integer = 1
        With xlWS
            ' Resize to ColumnCount - 1 columns merges the title across the exported width.
            ' Example: 8 grid columns span A to G.
            With .Range("A" & xrow, "A" & xrow).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = GeneralSetting.MyCompanyName
            End With
            xrow = xrow + 2
            With .Range("A" & xrow, "A" & xrow).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Merge()
                .Value = "SALES DC Details From " & Format(DateEdit5.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit6.DateTime, CompSetModule.CSDateFormat) & "..."
            End With
            xrow = xrow + 2
            '-------------WRITE HEADER
            With .Range("A" & xrow, "A" & xrow).Resize(, DataGridView3.ColumnCount - 1)
                .Font.Bold = True
                ' Only the caption row gets bold text and a fill colour; the data rows below keep
                ' Excel's default look.
                .Interior.ColorIndex = 36
            End With
            For iColCount = 0 To DataGridView3.ColumnCount - 2
                .Cells(xrow, iColCount + 1).value = DataGridView3.Columns.Item(iColCount).HeaderText
            Next

            xrow = xrow + 1
            With DataGridView3
                For iRowCount = 0 To .RowCount - 1
                    For iColCount = 0 To .ColumnCount - 2
                        ' Each cell value is trimmed and written as a string.
                        xlWS.Cells(iRowCount + xrow, iColCount + 1).value = Trim(.Item(iColCount, iRowCount).Value)
                    Next
                Next
            End With

            ' After the loop, iRowCount equals RowCount, so the border covers the header row,
            ' every data row. Example: 10 rows gives 11 rows from the header row
            ' down. The fixed "G" matches the export only while the grid has 8 columns.
            xlRange = .Range("A" & xrow - 1, "G" & xrow - 1).Resize(iRowCount + 1)
            xlRange.Borders.Weight = 2

            ' Applies two decimals to column F across the data rows only. Example: data starting
            ' at row 6 with 10 rows covers F6 to F15.
            xlRange = xlWS.Range("F" & xrow, "F" & xrow + iRowCount - 1)
            xlRange.NumberFormat = "0.00"

            xlRange = .Range("A" & 1, "A" & 1).Resize(, DataGridView3.ColumnCount - 1)
            xlRange.EntireColumn.AutoFit()

            ' UserControl hands the instance to the user, so Excel stays open after this method
            ' drops its references. The window is then minimized.
            xlApp.UserControl = True
            xlApp.WindowState = Excel.XlWindowState.xlMinimized
        End With

        ' Clearing these variables only drops the references held here; the workbook stays open in
        ' Excel.
        xlRange = Nothing
        xlWS = Nothing
        xlWB = Nothing
        xlApp = Nothing
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub LoadGroupData()
        ' Clearing first makes each call a full reload, so xrow can start at 0 and equal the index
        ' of the row just added.
        DataGridView3.Rows.Clear()
        Dim TOTDR, TOTCR As Decimal
        Dim xrow As Integer
        TOTDR = 0 : TOTCR = 0
        xrow = 0

        Dim strCon As String
        strCon = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlConnection(strCon)
        MyConnection.Open()

        Dim SQLstring As String
        Using (MyConnection)
            SQLstring = "SELECT jobcardsub.mainunit, jobcardsub.decimal, JobCardMain.JobCardNo, JobCardMain.OrderDate, JobCardMain.CustomerName, JobCardMain.ItemName, JobCardSub.ItemName AS JobItem, JobCardSub.Qty, JobCardSub.QtyUnit, JobCardSub.JobCardID FROM JobCardMain INNER JOIN JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID WHERE jobcardmain.orderdate >=@FromDate and jobcardmain.orderdate<=@ToDate and jobcardmain.compid=@CompID and jobcardmain.year=@Year"

            Dim sqlCmd As New SqlCommand(SQLstring, MyConnection)
            ' Both bounds are cut to midnight, so an order on the end day matches only when its
            ' stored date has no time part.
            sqlCmd.Parameters.AddWithValue("@FromDate", DateEdit5.DateTime.Date)
            sqlCmd.Parameters.AddWithValue("@ToDate", DateEdit6.DateTime.Date)
            sqlCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            sqlCmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
            ' CloseConnection ties the connection to the reader, and the Using block disposes the
            ' connection when the loop ends.
            Dim sqlReader As SqlDataReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With sqlReader
                If sqlReader.HasRows = True Then
                    Do While sqlReader.Read()
                        With DataGridView3
                            .Rows.Add()
                            ' Fills cells by column name, so these names must match the grid's
                            ' designer columns, jobcardidcol included.
                            .Item("orderdatecol", xrow).Value = Format(sqlReader.Item("orderdate"), CompSetModule.CSDateFormat)
                            .Item("ordernocol", xrow).Value = sqlReader.Item("JobCardNo")
                            .Item("Customernamecol", xrow).Value = sqlReader.Item("Customername")
                            .Item("rawitemcol", xrow).Value = sqlReader.Item("itemname")
                            .Item("finishitemcol", xrow).Value = sqlReader.Item("jobitem")
                            ' Quantity uses the item's own decimal places only when it is held in
                            ' the main unit; any other unit shows whole numbers. Example: 12.25
                            ' with decimal 3 shows as 12.250, and in another unit as 12.
                            If sqlReader.Item("qtyunit") = sqlReader.Item("mainunit") Then
                                .Item("qtycol", xrow).Value = FormatNumber(sqlReader.Item("qty"), CInt(sqlReader.Item("decimal")))
                            Else
                                .Item("qtycol", xrow).Value = FormatNumber(sqlReader.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", xrow).Value = sqlReader.Item("qtyunit")
                            .Item("jobcardidcol", xrow).Value = sqlReader.Item("jobcardid")
                            xrow = xrow + 1
                        End With
                    Loop
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub
End Class
