' Builds a paged plain-text day book from the rows of TransDataQueryDataGridView, grouped by date
' with running debit and credit totals, and lets the user print it, save it or export the grid to
' Excel. PrintLineDatewiseDayBook builds the text from DayBookHeader, DateTotal and DayBookFooter.
' It shows the text in TextBox1 and writes it to DBText.txt in the temp folder. SimpleButton1
' prints that file and SimpleButton3 saves TextBox1's text, so both rely on the text being built
' first. ExportExcel copies the same grid into a new workbook, taking the opening balance from
' CashOpBal/CashOpDrCr and the closing balance from Label1 and Label2.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the five lines printed when the date changes: a rule, the totals, a rule, the
    ''' closing balance and a blank line. The totals follow the entry column order: credit first
    ''' when UseCrDrInEntries is set. A larger debit puts the difference in the second amount
    ''' column, a larger credit puts it in the first, and equal totals print 0.00 in the second. For
    ''' example, Dr 500 and Cr 300 give 200.00 in the second column.
    ''' </summary>
    Private Function DateTotal(ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim st As String = ""
        ' The rule starts at character 46, where the amount columns begin, and spans both 17-wide
        ' fields.
        st += CurBalance.Replicate(" ", 46) & CurBalance.Replicate("-", 34) & vbCrLf
        If Not UseCrDrInEntries Then

            st += CurBalance.Replicate(" ", 38) & "Total..." & FT(3, FormatNumber(DrTot, 2), 17) & FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
        Else
            st += CurBalance.Replicate(" ", 38) & "Total..." & FT(3, FormatNumber(CrTot, 2), 17) & FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
        End If
        st += CurBalance.Replicate(" ", 46) & CurBalance.Replicate("-", 34) & vbCrLf
        If DrTot > CrTot Then
            st += CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & FT(3, FormatNumber(DrTot - CrTot, 2), 17) & vbCrLf
        ElseIf CrTot > DrTot Then
            st += CurBalance.Replicate(" ", 28) & "Closing Balance..." & FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
        Else
            st += CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
        End If
        st += vbCrLf
        Return st
    End Function

    ''' <summary>
    ''' The counter j tracks lines on the current page: a header counts 10, a date total 5 and each
    ''' entry 2. A page break is forced once j reaches 55.
    ''' </summary>
    Private Sub PrintLineDatewiseDayBook()

        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        ProgressBarControl1.Properties.Minimum = 0
        ' The last row leaves the loop before PerformStep, so RowCount-1 steps fill the bar
        ' exactly.
        ProgressBarControl1.Properties.Maximum = TransDataQueryDataGridView.RowCount - 1

        Dim i As Integer
        Dim dt, PrevDate As Date
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0

        Dim tmpstr As String = ""
        Dim j As Integer = 0
        Dim PageNo As Integer = 0

        GroupControl2.Visible = True

        ' Only one side is seeded with the opening balance; any other CashOpDrCr value starts both
        ' totals at zero.
        If CashOpDrCr = "Cr" Then
            CrTot = CashOpBal
            DrTot = 0
        ElseIf CashOpDrCr = "Dr" Then
            DrTot = CashOpBal
            CrTot = 0
        End If
        With TransDataQueryDataGridView
            For i = 0 To .RowCount - 1
                ' j = 0 marks a fresh page, which needs a header carrying the totals brought
                ' forward.
                If j = 0 Then
                    PageNo = PageNo + 1
                    tmpstr = tmpstr & DayBookHeader(PageNo, DrTot, CrTot)
                    j = j + 10
                End If

                ' The first row takes its own date as the previous date too, so no date total
                ' is printed before the first entry.
                If i = 0 Then
                    dt = CDate(.Item(0, i).Value)
                    PrevDate = dt
                Else
                    dt = CDate(.Item(0, i).Value)
                End If

                ' After the day's totals are printed they are netted into one carried balance, so
                ' Dr 500 and Cr 300 become Dr 200 and Cr 0 for the next date.
                If dt <> PrevDate Then
                    tmpstr = tmpstr & DateTotal(DrTot, CrTot)
                    If DrTot > CrTot Then
                        DrTot = DrTot - CrTot
                        CrTot = 0
                    ElseIf CrTot > DrTot Then
                        CrTot = CrTot - DrTot
                        DrTot = 0
                    Else
                        DrTot = 0
                        CrTot = 0
                    End If
                    j = j + 5
                End If

                ' The date takes 12 characters and column 1 takes 34, so the amounts start at
                ' character 46, matching DateTotal's offsets.
                If Trim(.Item(0, i).Value) <> "" Then
                    tmpstr = tmpstr & FT(2, Trim(.Item(0, i).Value), 12)
                Else
                    tmpstr = tmpstr & FT(12)
                End If
                If Trim(.Item(1, i).Value) <> "" Then
                    tmpstr = tmpstr & FT(1, Trim(.Item(1, i).Value), 34)
                Else
                    tmpstr = tmpstr & FT(34)
                End If

                ' The column order here must match DateTotal's totals line. Only positive amounts
                ' are printed and added, so a zero or negative amount leaves a blank field and
                ' does not touch the totals.
                If UseCrDrInEntries Then
                    If CDec(.Item(3, i).Value) > 0 Then
                        tmpstr = tmpstr & FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                        CrTot = CrTot + CDec(.Item(3, i).Value)
                    Else
                        tmpstr = tmpstr & FT(17)
                    End If
                    If CDec(.Item(2, i).Value) > 0 Then
                        tmpstr = tmpstr & FT(3, FormatNumber(.Item(2, i).Value, 2), 17)
                        DrTot = DrTot + CDec(.Item(2, i).Value)
                    Else
                        tmpstr = tmpstr & FT(17)
                    End If
                Else
                    If CDec(.Item(2, i).Value) > 0 Then
                        tmpstr = tmpstr & FT(3, FormatNumber(.Item(2, i).Value, 2), 17)
                        DrTot = DrTot + CDec(.Item(2, i).Value)
                    Else
                        tmpstr = tmpstr & FT(17)
                    End If
                    If CDec(.Item(3, i).Value) > 0 Then
                        tmpstr = tmpstr & FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                        CrTot = CrTot + CDec(.Item(3, i).Value)
                    Else
                        tmpstr = tmpstr & FT(17)
                    End If
                End If

                tmpstr = tmpstr & vbCrLf
                j = j + 1
                ' Column 4 goes on its own second line, which is why each entry adds 2 to j.
                If Trim(.Item(4, i).Value) <> "" Then
                    tmpstr = tmpstr & FT(12, Trim(.Item(4, i).Value))
                Else
                    tmpstr = tmpstr & FT(34)
                End If
                tmpstr = tmpstr & vbCrLf
                j = j + 1

                ' The last row gets the final footer and leaves the loop. Any other row that takes
                ' j to 55 or more closes the page with a footer, a form feed (Chr(12)) and j reset
                ' to 0. For example, 10 header lines plus 23 entries of one date reach 56.
                If i = TransDataQueryDataGridView.RowCount - 1 Then
                    tmpstr = tmpstr & DayBookFooter(True, DrTot, CrTot)
                    Exit For
                Else
                    If j >= 55 Then
                        tmpstr = tmpstr & DayBookFooter(False, DrTot, CrTot)
                        j = 0
                        tmpstr = tmpstr & Chr(12)
                    End If
                End If
                ' This is updated after the comparison, so the next row is compared with this
                ' row's date.
                PrevDate = dt

                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                ' DoEvents lets the progress bar repaint and the form respond during a long run.
                My.Application.DoEvents()
            Next
        End With

        ProgressBarControl1.Visible = False

        TextBox1.Text = tmpstr

        ' The same temp file is overwritten on every run, and SimpleButton1 prints from this path.
        Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt"))
        objWriter.WriteLine(TextBox1.Text)
        objWriter.Close()

    End Sub

    ''' <summary>
    ''' Hides the output panel and returns focus to the start date for a new query.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl2.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Runs cmd's print command on the temp file in a hidden window, without waiting for it or
    ''' checking its result.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim objProcess As New Process()
        objProcess.StartInfo.FileName = "cmd.exe"
        objProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt") & """"
        objProcess.StartInfo.UseShellExecute = False
        objProcess.StartInfo.ErrorDialog = False
        objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        objProcess.Start()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        ' The writer is opened only after the user confirms. Finally closes it when one was
        ' opened.
        Dim fs As System.IO.StreamWriter = Nothing
        Dim FileNamePath As String = ""
        Try
            With SaveFileDialog1
                ' The suggested name is the form name followed by today's date as ddMMyyyy.
                .FileName = Me.Name + Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FileNamePath = .FileName
                    fs = New System.IO.StreamWriter(.FileName)
                    fs.Write(TextBox1.Text)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If (Not fs Is Nothing) Then
                fs.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Export needs the RExcel right on this form.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel(TransDataQueryDataGridView)


    End Sub

    ''' <summary>
    ''' The thread culture is set to en-US while the sheet is built and restored at the end. Grid
    ''' columns 0 to ColumnCount-7 are copied, so the last six are left out. Rows are placed in
    ''' order: title, subtitle, headers, opening balance, data, a blank row, then the closing
    ''' balance.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim ci As System.Globalization.CultureInfo
        With System.Threading.Thread.CurrentThread
            ci = .CurrentCulture
            .CurrentCulture = New System.Globalization.CultureInfo("en-US")
        End With

        Dim i, j, CurrentRow As Integer
        i = 0
        j = 0

        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        oExcel = CreateObject("Excel.Application")
        oExcel.Visible = True
        oBook = oExcel.Workbooks.Add

        oSheet = oBook.ActiveSheet
        CurrentRow = 1

        ' The company name is merged across ColumnCount-7 columns on row 1.
        With oSheet.Range(("A" & CurrentRow), ("A" & CurrentRow)).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        CurrentRow = CurrentRow + 2

        With oSheet.Range(("A" & CurrentRow), ("A" & CurrentRow)).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "DAYBOOK VIEW FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
        End With

        CurrentRow = CurrentRow + 2


        ' Header row: bold, with fill colour index 36.
        For i = 0 To DGV.ColumnCount - 7
            oSheet.Cells(CurrentRow, i + 1).value = DGV.Columns(i).HeaderText
            oSheet.Cells(CurrentRow, i + 1).font.bold = True
            oSheet.Cells(CurrentRow, i + 1).Interior.ColorIndex = 36
        Next
        CurrentRow = CurrentRow + 1
        With oSheet.Cells(CurrentRow, 2)
            .value = "OPENING BALANCE..."
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            .Font.Bold = True
        End With

        ' A debit opening balance goes in column C and a credit one in column D.
        If CashOpDrCr = "Dr" Then
            With oSheet.Cells(CurrentRow, 3)
                .value = FormatNumber(CashOpBal, 2)
                .font.bold = True
            End With
        End If

        If CashOpDrCr = "Cr" Then
            With oSheet.Cells(CurrentRow, 4)
                .value = FormatNumber(CashOpBal, 2)
                .font.bold = True
            End With
        End If

        ' Data rows start directly under the opening balance row.
        CurrentRow = CurrentRow + 1
        With TransDataQueryDataGridView
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 7
                    oSheet.Cells(i + CurrentRow, j + 1).value = Trim(.Item(j, i).Value)
                Next j
            Next i
        End With

        ' After the loop i equals RowCount, so i + CurrentRow leaves one blank row. For example,
        ' 10 rows written to rows 7–16 put the closing balance on row 18.
        CurrentRow = CurrentRow + 1

        With oSheet.Cells(i + CurrentRow, 2)
            .value = "CLOSING BALANCE..."
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            .Font.Bold = True
        End With

        ' Label1 and Label2 give the closing amounts, placed like the opening balance: column C
        ' when Label1 is positive, column D when Label2 is positive.
        If CDec(Label1.Text) > 0 Then
            With oSheet.Cells(i + CurrentRow, 3)
                .value = FormatNumber(CDec(Label1.Text), 2)
                .font.bold = True
            End With

        End If

        If CDec(Label2.Text) > 0 Then
            With oSheet.Cells(i + CurrentRow, 4)
                .value = FormatNumber(CDec(Label2.Text), 2)
                .font.bold = True
            End With

        End If


        ' Starting at the header row and spanning RowCount+2 rows, the borders cover A–E for the
        ' header, opening and data rows. With 10 rows that is rows 5–16, leaving the closing row
        ' outside.
        With oSheet.Range(("A" & CurrentRow - 3), ("E" & CurrentRow - 3)).Resize(i + 2)
            .Borders.Weight = 2
        End With

        ' Starting at the first data row and spanning RowCount+2 rows, the 0.00 format covers C–D
        ' through the closing balance row. With 10 rows that is rows 7–18.
        With oSheet.Range(("C" & CurrentRow - 1), ("D" & CurrentRow - 1)).Resize(i + 2)
            .NumberFormat = "0.00"
        End With

        With oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            .EntireColumn.AutoFit()
        End With
        ' Control passes to the user so Excel stays open, and the references are then dropped.
        oExcel.UserControl = True
        oExcel.WindowState = Excel.XlWindowState.xlMaximized

        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
        System.Threading.Thread.CurrentThread.CurrentCulture = ci

    End Sub


    ''' <summary>
    ''' Printing needs the RPrint right, then PrintDayBook runs.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintDayBook()
    End Sub

    ''' <summary>
    ''' The menu item reuses ToolStripButton2's handler through PerformClick.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton2.PerformClick()

    End Sub
End Class
