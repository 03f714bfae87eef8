' Turns the purchase DC list in DataGridView3 into three outputs: a fixed-width text report for
' preview and printing, an Excel worksheet built through COM interop, and a text file holding the
' current preview. Toolbar handlers check the user's rights before printing or exporting, and they
' show or hide the list panel. Printing needs two calls: the first fills TextBox1 and shows
' GroupControl4, and a second call while that panel is visible sends the text to the printer.
' Saving writes whatever TextBox1 holds at that moment, so it needs an earlier preview. The file
' also loads the current supplier's unfinished purchase orders into a checked combo and marks the
' checked ones as selected inside one transaction.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

#Region "DayBook Printing Sub & Functions"
    Private Sub PrintLedgerBook()
        ' Any error is skipped so the report keeps building; the last error raised is shown in a
        ' message box at the end.
        On Error Resume Next
        Dim I, J As Integer
        Dim PrintText As String
        Dim GDrTot, GCrTot As Decimal
        GDrTot = 0 : GCrTot = 0
        Dim lastPage As Integer = 0
        PrintText = ""

        I = 47 ' No of Rows per page.

        ' The page count uses RowCount - 1 rows. With 95 grid rows, 94 Mod 47 = 0 gives 2 pages;
        ' with 100 rows, 99 \ 47 + 1 gives 3 pages. With a single grid row the count is 0 and no
        ' pages are built.
        If (DataGridView3.RowCount - 1) Mod I = 0 Then
            lastPage = CInt((DataGridView3.RowCount - 1) / I)
        Else
            lastPage = (DataGridView3.RowCount - 1) \ I + 1
        End If
        ' J is the grid row index and carries on across pages, so each page starts at the row
        ' after the previous page's last row.
        J = 0
        For k As Integer = 1 To lastPage
            PrintText = PrintText & DayBookHeader(k)
            With DataGridView3
                For RowNo As Integer = 0 To I - 1

                    'DC NO
                    If Trim(.Item(0, J).Value) <> "" Then
                        ' The column widths 11, 8, 30, 8, 10 and 12 add up to 79 characters, which
                        ' fits inside the 80-character rule lines from the header.
                        PrintText &= FT(1, Trim(.Item(0, J).Value), 11)
                    Else
                        PrintText &= FT(11)
                    End If
                    'DATE
                    If Trim(.Item(1, J).Value) <> "" Then
                        PrintText &= FT(1, Trim(.Item(1, J).Value), 8)
                    Else
                        PrintText &= FT(8)
                    End If
                    'SUPPLIER NAME
                    If Trim(.Item(2, J).Value) <> "" Then
                        PrintText &= FT(1, Trim(.Item(2, J).Value), 30)
                    Else
                        PrintText &= FT(30)
                    End If
                    'IS BILLED
                    If Trim(.Item(3, J).Value) <> "" Then
                        PrintText &= FT(1, Trim(.Item(3, J).Value), 8)
                    Else
                        PrintText &= FT(8)
                    End If
                    'BILL NO
                    If Trim(.Item(4, J).Value) <> "" Then
                        PrintText &= FT(1, Trim(.Item(4, J).Value), 10)
                    Else
                        PrintText &= FT(10)
                    End If
                    'BILL DATE
                    If Trim(.Item(5, J).Value) <> "" Then
                        PrintText &= FT(1, Trim(.Item(5, J).Value), 12)
                    Else
                        PrintText &= FT(12)
                    End If

                    PrintText &= vbNewLine
                    ' The loop stops after the row with index RowCount - 1 has been written, so a
                    ' short last page ends early instead of reading past the grid.
                    If J = .RowCount - 1 Then Exit For
                    J += 1
                Next
            End With
            ' Only the last page gets the footer built with IsLastPage set to True.
            If k = lastPage Then
                PrintText &= DayBookFooter(True, GDrTot, GCrTot)
            Else
                PrintText &= DayBookFooter(False, GDrTot, GCrTot)
            End If
        Next
        TextBox1.Text = PrintText
        ' The first call only shows the preview. A call made while the preview is visible writes
        ' the text to LBText.txt in the temp folder and sends it to the printer through the DOS print command.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            ' The temp file is overwritten on each print, and the DOS print command runs in a
            ' hidden cmd window.
            Dim LBWriter As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            LBWriter.WriteLine(TextBox1.Text)
            LBWriter.Close()
            Dim Lspt As New Process()
            Lspt.StartInfo.FileName = "cmd.exe"
            Lspt.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            Lspt.StartInfo.UseShellExecute = False
            Lspt.StartInfo.ErrorDialog = False
            Lspt.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Lspt.Start()
        End If
        If Err.Number <> 0 Then MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Each page opens with the upper-cased company name wrapped in control characters, the company
    ''' address, and the date range taken from DateEdit5 and DateEdit6.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim TmpStr As String = ""
        Dim S1 As String = UCase(GeneralSetting.MyCompanyName)
        Dim HF As String = ""
        TmpStr = TmpStr & vbNewLine
        HF = ChrW(14) & S1 & ChrW(18)
        TmpStr = TmpStr & FT(2, HF, 80) & vbNewLine
        TmpStr = TmpStr & FT(2, CurBalance.GetCompanyAddress(), 80) & vbNewLine
        TmpStr = TmpStr & vbNewLine

        Dim StrTitle As String = "PURCHASE DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        Dim StrPgNumber As String = "Page No : " & PgNumber
        ' The page number is padded to end at column 80. For example, a 50-character title and
        ' "Page No : 3" (11 characters) leave 19 spaces between them.
        TmpStr = TmpStr & Chr(27) & "E" & StrTitle & Replicate(" ", 80 - (StrTitle.Length + StrPgNumber.Length)) & StrPgNumber & Chr(27) & "F" & vbNewLine
        TmpStr = TmpStr & Replicate("-", 80) & vbNewLine
        TmpStr = TmpStr & "DC.DATE" & Replicate(" ", 4) & "DC NO" & Replicate(" ", 3) & "SUPPLIER NAME" & Replicate(" ", 17) & "IS BILLED" & _
            Replicate(" ", 2) & "BILL NO" & Replicate(" ", 2) & "BILL DATE" & vbNewLine
        TmpStr = TmpStr & Replicate("-", 80) & vbNewLine
        Return TmpStr
    End Function

    ''' <summary>
    ''' The rule line marks where the page ends: dashes for a page that continues and equals signs
    ''' for the final page. The totals passed in do not change the output.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim TmpStr As String = ""
        If Not IsLastPage Then
            TmpStr = TmpStr & Replicate("-", 80) & vbNewLine
        Else
            TmpStr = TmpStr & Replicate("=", 80) & vbNewLine
        End If

        Return TmpStr
    End Function
#End Region

#Region "Export to Excel"
    Private Sub ExportExcel()
        Dim i As Integer = 0, j As Integer = 0
        Dim oRange As Microsoft.Office.Interop.Excel.Range
        Dim oXL As Microsoft.Office.Interop.Excel.Application
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        ' Excel is started late-bound and made visible at once, so the sheet fills in while the
        ' user watches.
        oXL = CreateObject("Excel.Application")
        oXL.Visible = True
        oWB = oXL.Workbooks.Add
        oSheet = oWB.ActiveSheet()
        Dim c1 As Integer = 1

        Dim oResizeRange As Microsoft.Office.Interop.Excel.Range
        ' Resize to ColumnCount - 1 columns matches the header and data loops, which leave out the
        ' last grid column. With 7 grid columns, the merge spans A through F.
        oResizeRange = oSheet.Range("A" & c1, "A" & c1).Resize(, DataGridView3.ColumnCount - 1)
        With oResizeRange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        ' Each step of two leaves an empty row. The company name goes in row 1, the title in row 3
        ' and the column headers in row 5, and the data starts at row 6.
        c1 += 2

        oResizeRange = oSheet.Range("A" & c1, "A" & c1).Resize(, DataGridView3.ColumnCount - 1)
        With oResizeRange
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "PURCHASE DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        End With
        c1 += 2

        oResizeRange = oSheet.Range("A" & c1, "A" & c1).Resize(, DataGridView3.ColumnCount - 1)
        With oResizeRange
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        For i = 0 To DataGridView3.ColumnCount - 2
            oSheet.Cells(c1, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next i
        c1 += 1

        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Data row i of the grid goes to sheet row i + c1, and each cell value is
                    ' trimmed.
                    oSheet.Cells(i + c1, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With
        ' After the loop, i equals RowCount, so the bordered block starts at the header row and
        ' spans RowCount + 1 rows.
        oRange = oSheet.Range("A" & (c1 - 1), "F" & (c1 - 1)).Resize(i + 1)
        ' The bordered block always runs from column A through F, whatever the grid's column count
        ' is.
        oRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        oRange = oSheet.Range("E2", "D2")
        oRange.NumberFormat = "0.00"

        oRange = oSheet.Range("A" & 1, "A" & 1).Resize(, DataGridView3.ColumnCount - 1)
        oRange.EntireColumn.AutoFit()

        ' UserControl hands the workbook over to the user. Clearing the references lets this
        ' method return while Excel stays open.
        oXL.UserControl = True
        oXL.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        oRange = Nothing : oSheet = Nothing : oWB = Nothing : oXL = Nothing
    End Sub
#End Region

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim PTCS As StreamWriter = Nothing
        Dim fn As String = ""
        Try
            With SaveFileDialog1
                ' The suggested file name is the form name followed by today's date in ddMMyyyy
                ' form.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    fn = .FileName
                    PTCS = New StreamWriter(.FileName)
                    PTCS.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file is released even if writing fails.
            If PTCS IsNot Nothing Then
                PTCS.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing is blocked unless the user holds the RPrint right for this form.
        If Not GeneralSetting.HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Exporting requires the RExcel right for this form.
        If Not GeneralSetting.HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The list panel is sized to fill the form at the origin and reloaded each time it opens.
        ' Closing it sends focus back to DateEdit1.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New System.Drawing.Size(784, 483)
            GroupControl7.Location = New System.Drawing.Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Hiding the preview resets the two-step print, so the next print only previews again.
        GroupControl4.Visible = False
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Marking the key as handled stops Enter or Tab from moving the grid's current cell. The
        ' DC in the current row is loaded through its purdcidcol value, and the list panel then
        ' closes.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            DataReloadByID(DataGridView3.Item("purdcidcol", DataGridView3.CurrentRow.Index).Value)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ' Purchase orders are loaded only when the text of the selected entry is exactly "DC for
        ' POs".
        If ComboBoxEdit6.Text = "DC for POs" Then LoadPartyPos()
    End Sub

#Region "DC for PO's"

    Private Sub LoadPartyPos()
        Dim CS As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Tcon As New SqlConnection(CS)
            Tcon.Open()
            Dim TCMD As New SqlCommand("SELECT PurOrderNo, PurOrdID FROM purOrderMain WHERE isorderfinished='False' and supplierid=@supplierid ORDER BY PurOrderNo", Tcon)
            TCMD.Parameters.AddWithValue("@supplierid", SupplierID)
            ' With CloseConnection, closing the reader also closes the connection, and the Using
            ' block disposes it in any case.
            Dim TSDA As SqlDataReader = TCMD.ExecuteReader(CommandBehavior.CloseConnection)
            With TSDA
                If .HasRows Then
                    Do While .Read
                        ' Each entry pairs the order number with the order ID. SetPOSelectedState
                        ' later reads these back as Name and ItemData. New entries are added to
                        ' whatever the list already holds.
                        CheckedComboBoxEdit1.Properties.Items.Add(New LedList(.Item("purorderno"), .Item("purordid")))
                    Loop
                End If
            End With
        End Using
    End Sub

    Private Sub SetPOSelectedState()
        ' Any error jumps to L0, which rolls back every update made so far in this transaction.
        On Error GoTo L0
        Dim SelPurOId As Integer = 0, PurOSNo As String = ""

        Dim CS As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim Tcon As New SqlConnection(CS)
        Tcon.Open()
        Dim UpdateCmd As New SqlCommand
        UpdateCmd.Connection = Tcon
        Dim trans As SqlTransaction
        trans = Tcon.BeginTransaction()
        UpdateCmd.Transaction = trans

        'Release PO's
        GeneralSetting.ReleasePurPOs()
        'Set those items whose checked state is true to selected state as true.
        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            Dim mSI As LedList
            ' The Integer counter covers every item.
            For I As Integer = 0 To CheckedComboBoxEdit1.Properties.Items.Count - 1
                If CheckedComboBoxEdit1.Properties.Items(I).CheckState = _
                    System.Windows.Forms.CheckState.Checked Then
                    mSI = CheckedComboBoxEdit1.Properties.Items(I).Value
                    SelPurOId = mSI.ItemData
                    PurOSNo = mSI.Name
                    'Update POs Selected for those Ones IsSelected
                    UpdateCmd.CommandText = "Update PurOrderMain " & _
                            "SET Isselected = 'True' WHERE IsOrderFinished='False' and supplierid=@supplierid and compid=@compid and purordid=@purordid and purorderno=@purorderno"
                    ' A single command is reused for every checked order, so its parameters are
                    ' cleared before each one is added.
                    UpdateCmd.Parameters.Clear()
                    UpdateCmd.Parameters.AddWithValue("@supplierid", SupplierID)
                    UpdateCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    UpdateCmd.Parameters.AddWithValue("@purordid", SelPurOId)
                    ' A Nothing order number is sent as an empty string.
                    UpdateCmd.Parameters.AddWithValue("@purorderno", If(PurOSNo, ""))
                    UpdateCmd.ExecuteNonQuery()
                End If
            Next
        End If

        ' Setting trans to Nothing after the commit means that a later jump to L0 would not try to
        ' roll back a committed transaction.
        trans.Commit() : trans = Nothing
        UpdateCmd = Nothing : Tcon.Close() : Tcon.Dispose()
        Exit Sub
L0:
        ' If the error came before BeginTransaction, trans is still Nothing and no rollback is
        ' attempted.
        If trans IsNot Nothing Then trans.Rollback()
        If Tcon IsNot Nothing Then Tcon.Close() : Tcon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

End Class
