' Builds an 80-column plain-text ledger printout from the rows of TransDataDataGridView, shows it
' in TextBox1 inside GroupControl2 and writes it to LBText.txt in the temp folder, from where
' SimpleButton1 sends it to the Windows print command and SimpleButton3 saves the preview text
' elsewhere. ToolStripButton2 checks the print right and then runs PrintLedgerBook, which fills
' pages of 47 entries and wraps each page in DayBookHeader and DayBookFooter, passing the running
' debit and credit totals through both. Printing reads the temp file, so PrintLedgerBook has to
' run before SimpleButton1 is used. The date handlers keep the From date on or before the To date,
' and Escape either shows PanelControl1 again or closes the form.
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When all of the text is selected, the selection is collapsed so the key being handled
        ' does not act on the whole date text.
        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0
        End If


        ' Only Enter or Tab triggers the range check; other keys leave the dates unchecked.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Equal dates pass; only a From date later than the To date is rejected.
            If DateEdit1.DateTime > DateEdit2.DateTime Then
                ToolStripStatusLabel1.Text = "Select Proper FROM - TO Date..!!"
                Timer1.Enabled = True
                MsgBox("Please Select Proper FROM - TO Date..!!", MsgBoxStyle.Information, "WRONG DATE SELECTION..!!")
                ' On a bad range focus goes back to the From date, so the user has to correct it
                ' before moving on.
                DateEdit1.Focus()
            Else
                ' A valid range turns the timer off and hides the status warning set by the
                ' failure branch.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DateEdit2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same check as the From date handler, but a valid range moves focus to TextEdit1, the ledger
    ''' name used in the print header.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If Me.DateEdit2.SelectionLength = Me.DateEdit2.Text.Length Then
            Me.DateEdit2.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DateEdit1.DateTime > DateEdit2.DateTime Then
                ToolStripStatusLabel1.Text = "Select Proper FROM - TO Date..!!"
                Timer1.Enabled = True
                MsgBox("Please Select Proper FROM - TO Date..!!", MsgBoxStyle.Information, "WRONG DATE SELECTION..!!")
                ' Even when leaving the To date, a bad range sends focus to the From date, not
                ' back to DateEdit2.
                DateEdit1.Focus()
            Else
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                TextEdit1.Focus()
            End If

        End If
    End Sub

    '---to close form on pressing 'ESCAPE
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        ' Tab is changed to Keys.None before it reaches the base class, so the base handling never
        ' sees a Tab; the KeyDown handlers move focus on Enter instead.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' With the monthly view enabled, the first Escape only brings back a hidden
            ' PanelControl1 and returns without closing; a later Escape, with the panel visible,
            ' disposes the form.
            If CompSetModule.ShowLedgerMonthlyView Then
                If PanelControl1.Visible = False Then
                    PanelControl1.Visible = True
                    Return MyBase.ProcessDialogKey(keyData)
                End If
            End If
            Me.Dispose()
            Call MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)

    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The right is looked up by this form's Name and "RPrint"; without it nothing is built and
        ' the temp file is left as it was.
        If Not GeneralSetting.HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Return
        End If
        Call PrintLedgerBook()
    End Sub

    Private Sub PrintLedgerBook()
        ' Any runtime error below jumps to PrintFailed, which hides the preview group and shows
        ' the error text.
        On Error GoTo PrintFailed

        GroupControl2.Visible = True
        GroupControl2.Location = New System.Drawing.Point(0, 0)
        Dim S As String = ""
        ' Fixed page size; the header and footer line counts are not taken into account here.
        Dim NoOfEntryPerPage As Integer = 47
        Dim TotalPages As Integer

        ' Row 0 holds the opening balance, so only rows 1 to RowCount-1 are entries. For example
        ' RowCount 95 gives 94 entries and exactly 2 pages, while RowCount 96 gives 95 entries and
        ' 95\47+1 = 3 pages. With RowCount 1 there are 0 pages and the output is empty.
        If (TransDataDataGridView.RowCount - 1) Mod NoOfEntryPerPage = 0 Then
            TotalPages = (TransDataDataGridView.RowCount - 1) / NoOfEntryPerPage
        Else
            TotalPages = ((TransDataDataGridView.RowCount - 1) \ NoOfEntryPerPage) + 1
        End If
        Dim CurrentRow As Integer = 1
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0

        With TransDataDataGridView
            ' The opening row seeds the running totals: a value in column 2 starts the debit
            ' total, otherwise a value in column 3 starts the credit total; if both are blank,
            ' both stay 0.
            If Trim(.Item(2, 0).Value) <> "" Then
                DrTot = CDec(.Item(2, 0).Value)
                CrTot = 0
            ElseIf Trim(.Item(3, 0).Value) <> "" Then
                CrTot = CDec(.Item(3, 0).Value)
                DrTot = 0
            End If
        End With

        ' Each page's header gets the totals reached so far, so page 1 shows the opening balance
        ' and later pages show the brought-forward figures.
        For PgCnt As Integer = 1 To TotalPages
            S = S & DayBookHeader(PgCnt, DrTot, CrTot)
            With TransDataDataGridView

                For LineCnt As Integer = 1 To NoOfEntryPerPage
                    ' Column 0 is the date; a blank date still calls FT with 12 so that the line
                    ' keeps its layout.
                    If Trim(.Item(0, CurrentRow).Value) <> "" Then
                        S = S & GeneralSetting.FT(2, Trim(.Item(0, CurrentRow).Value), 12)
                    Else
                        S = S & GeneralSetting.FT(12)
                    End If

                    ' When a row has neither a debit nor a credit, the text of column 5 is printed
                    ' in place of column 1.
                    If Trim(.Item("debitcol", CurrentRow).Value) = "" And Trim(.Item("creditcol", CurrentRow).Value) = "" Then
                        If Trim(.Item(5, CurrentRow).Value) <> "" Then
                            S = S & GeneralSetting.FT(1, Trim(.Item(5, CurrentRow).Value), 32)
                        Else
                            S = S & GeneralSetting.FT(32)
                        End If
                    Else
                        If Trim(.Item(1, CurrentRow).Value) <> "" Then
                            S = S & GeneralSetting.FT(1, Trim(.Item(1, CurrentRow).Value), 32)
                        Else
                            S = S & GeneralSetting.FT(32)
                        End If
                    End If
                    ' This setting swaps the printed order to credit and then debit, to match the
                    ' headings in DayBookHeader; the totals are added in the same way in both
                    ' branches.
                    If CompSetModule.UseCrDrInEntries = True Then

                        If Trim(.Item(3, CurrentRow).Value) <> "" Then
                            S = S & GeneralSetting.FT(3, FormatNumber(.Item(3, CurrentRow).Value, 2), 19)
                            CrTot = CrTot + CDec(.Item(3, CurrentRow).Value)
                        Else
                            S = S & GeneralSetting.FT(18)
                        End If

                        If Trim(.Item(2, CurrentRow).Value) <> "" Then
                            S = S & GeneralSetting.FT(3, FormatNumber(.Item(2, CurrentRow).Value, 2), 18)
                            DrTot = DrTot + CDec(.Item(2, CurrentRow).Value)
                        Else
                            S = S & GeneralSetting.FT(18)
                        End If
                    Else

                        If Trim(.Item(2, CurrentRow).Value) <> "" Then
                            S = S & GeneralSetting.FT(3, FormatNumber(.Item(2, CurrentRow).Value, 2), 19)
                            DrTot = DrTot + CDec(.Item(2, CurrentRow).Value)
                        Else
                            S = S & GeneralSetting.FT(18)
                        End If

                        If Trim(.Item(3, CurrentRow).Value) <> "" Then
                            S = S & GeneralSetting.FT(3, FormatNumber(.Item(3, CurrentRow).Value, 2), 18)
                            CrTot = CrTot + CDec(.Item(3, CurrentRow).Value)
                        Else
                            S = S & GeneralSetting.FT(18)
                        End If
                    End If
                    S = S & vbNewLine

                    ' At the last grid row the inner loop is left early, so the final page may be
                    ' short. With RowCount 50, page 1 prints rows 1 to 47 and page 2 prints rows
                    ' 48 and 49, then jumps here.
                    If CurrentRow = .RowCount - 1 Then GoTo PageFinished
                    CurrentRow = CurrentRow + 1
                Next
            End With
PageFinished:
            ' Only the last page gets the grand total and closing balance; every earlier page ends
            ' with a carried-down line of the running totals.
            If PgCnt = TotalPages Then
                S = S & DayBookFooter(True, DrTot, CrTot)
            Else
                S = S & DayBookFooter(False, DrTot, CrTot)
            End If
        Next

        ' The text is shown in the preview first and then written to the fixed temp file that
        ' SimpleButton1 prints. The StreamWriter overwrites any earlier copy.
        TextBox1.Text = S
        Dim MyStreamWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        MyStreamWriter.WriteLine(TextBox1.Text)
        MyStreamWriter.Close()
        Exit Sub
PrintFailed:
        GroupControl2.Visible = False
        MsgBox("Unable to prepare the Ledger print..!!" & vbNewLine & Err.Description, MsgBoxStyle.Information, "PRINT ERROR..!!")
    End Sub

    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim s As String = ""
        Dim aLine As String = ""
        Dim PageLine As String = ""
        s = s & vbNewLine
        ' The company name is uppercased and wrapped in the control characters ChrW(14) and
        ' ChrW(18) before it is placed in the line.
        Dim CompanyName As String = ChrW(14) & UCase(GeneralSetting.MyCompanyName) & ChrW(18)
        s = s & GeneralSetting.FT(2, CompanyName, 80) & vbNewLine
        s = s & GeneralSetting.FT(2, CurBalance.GetCompanyAddress, 80) & vbNewLine
        s = s & vbNewLine
        ' A non-empty place name for LedgerID is appended after " - " on the ledger name line;
        ' when it is empty, only the name from TextEdit1 is printed.
        If GeneralSetting.GetLedgerPlaceName(LedgerID) = "" Then
            s = s & ChrW(27) & "E" & "Ledger Name : " & TextEdit1.Text & ChrW(27) & "F" & vbNewLine
        Else
            s = s & ChrW(27) & "E" & "Ledger Name : " & TextEdit1.Text & " - " & GeneralSetting.GetLedgerPlaceName(LedgerID) & ChrW(27) & "F" & vbNewLine
        End If


        aLine = "LEDGER DETAILS FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        PageLine = "Page No : " & PgNumber
        ' The page number is right-aligned to column 80 by padding with 80 minus both lengths. For
        ' example a 48-character range line and "Page No : 3" (11 characters) get 21 spaces.
        s = s & ChrW(27) & "E" & aLine & CurBalance.Replicate(" ", 80 - (aLine.Length + PageLine.Length)) & PageLine & ChrW(27) & "F" & vbNewLine

        s = s & CurBalance.Replicate("-", 80) & vbNewLine
        ' The column headings follow the same debit/credit order that PrintLedgerBook uses for the
        ' amounts.
        If UseCrDrInEntries = False Then
            s = s & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 17) & "DETAILS" & CurBalance.Replicate(" ", 25) & "DEBIT" & CurBalance.Replicate(" ", 12) & "CREDIT" & vbNewLine
        Else
            s = s & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 17) & "DETAILS" & CurBalance.Replicate(" ", 25) & "CREDIT" & CurBalance.Replicate(" ", 12) & "DEBIT" & vbNewLine
        End If

        s = s & CurBalance.Replicate("-", 80) & vbNewLine
        If UseCrDrInEntries = False Then
            ' On page 1 the opening balance is printed under whichever side is positive; if both
            ' totals are 0, no opening line is printed at all.
            If PgNumber = 1 Then
                If DrTot > 0 Then
                    s = s & CurBalance.Replicate(" ", 28) & "Opening Balance..." & _
                    GeneralSetting.FT(3, FormatNumber(DrTot, 2), 13) & vbNewLine
                ElseIf CrTot > 0 Then
                    s = s & CurBalance.Replicate(" ", 28) & "Opening Balance..." & _
                    CurBalance.Replicate(" ", 13) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbNewLine
                End If
            Else
                ' Later pages repeat both running totals, in the current column order, as the
                ' brought-forward line.
                s = s & CurBalance.Replicate(" ", 28) & "Brought Forward..." & _
                    GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbNewLine
            End If
        Else
            If PgNumber = 1 Then
                If DrTot > 0 Then
                    s = s & CurBalance.Replicate(" ", 28) & "Opening Balance..." & CurBalance.Replicate(" ", 13) & _
                    GeneralSetting.FT(3, FormatNumber(DrTot, 2), 13) & vbNewLine
                ElseIf CrTot > 0 Then
                    s = s & CurBalance.Replicate(" ", 28) & "Opening Balance..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbNewLine
                End If
            Else
                s = s & CurBalance.Replicate(" ", 28) & "Brought Forward..." & _
                    GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbNewLine
            End If
        End If
        Return s
    End Function

    ''' <summary>
    ''' The totals passed in already include every row printed so far, because PrintLedgerBook
    ''' updates them before it calls this function.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim s As String = ""
        If UseCrDrInEntries = False Then
            If IsLastPage = False Then
                s = s & CurBalance.Replicate("-", 80) & vbNewLine
                s = s & CurBalance.Replicate(" ", 31) & "Carried down..." & _
                GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbNewLine
                s = s & CurBalance.Replicate("-", 80) & vbNewLine
            Else
                s = s & CurBalance.Replicate("=", 80) & vbNewLine
                s = s & CurBalance.Replicate(" ", 38) & "Total..." & _
                GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbNewLine
                ' The closing balance is the difference, placed on the larger side. For example
                ' debit 1500 and credit 1000 prints 500.00 in the debit column.
                If DrTot > CrTot Then
                    s = s & CurBalance.Replicate(" ", 28) & "Closing Balance..." & _
                    GeneralSetting.FT(3, FormatNumber(DrTot - CrTot, 2), 17) & vbNewLine
                ElseIf CrTot > DrTot Then
                    s = s & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & _
                    GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbNewLine
                Else
                    s = s & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & _
                    GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbNewLine
                End If
                s = s & CurBalance.Replicate("=", 80) & vbNewLine
            End If
        Else
            ' Same layout as above, with the credit and debit columns swapped to match the swapped
            ' headings.
            If IsLastPage = False Then
                s = s & CurBalance.Replicate("-", 80) & vbNewLine
                s = s & CurBalance.Replicate(" ", 31) & "Carried down..." & _
                GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbNewLine
                s = s & CurBalance.Replicate("-", 80) & vbNewLine
            Else
                s = s & CurBalance.Replicate("=", 80) & vbNewLine
                s = s & CurBalance.Replicate(" ", 38) & "Total..." & _
                GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbNewLine
                ' In the swapped layout, the debit column is the second one, so a debit excess is
                ' first padded by 17 spaces.
                If DrTot > CrTot Then
                    s = s & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & _
                    GeneralSetting.FT(3, FormatNumber(DrTot - CrTot, 2), 17) & vbNewLine
                ElseIf CrTot > DrTot Then
                    s = s & CurBalance.Replicate(" ", 28) & "Closing Balance..." & _
                    GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbNewLine
                Else
                    s = s & CurBalance.Replicate(" ", 28) & "Closing Balance..." & _
                    GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbNewLine
                End If
                s = s & CurBalance.Replicate("=", 80) & vbNewLine
            End If
        End If
        Return s

    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Hides the preview and returns the user to the ledger name field; the temp file is kept.
        GroupControl2.Visible = False
        TextEdit1.Focus()

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim myProcess As New Process()
        With myProcess
            .StartInfo.FileName = "cmd.exe"
            ' The temp path is quoted so that a folder with spaces in its name reaches the print
            ' command as one argument.
            .StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            ' The command runs without the shell and in a hidden window; the form does not wait
            ' for it or check whether printing succeeded.
            .StartInfo.UseShellExecute = False
            .StartInfo.ErrorDialog = False
            .StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            .Start()
        End With

    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim objFileStream As System.IO.StreamWriter = Nothing
        Dim strPath As String = ""

        Try
            With SaveFileDialog1
                ' The suggested file name is the form's Name followed by today's date as ddMMyyyy.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    strPath = .FileName
                    objFileStream = New System.IO.StreamWriter(.FileName)
                    ' Saves the current preview text as it is; it does not rebuild the ledger from
                    ' the grid.
                    objFileStream.Write(TextBox1.Text)

                End If

            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed here, so the file is released whether the write succeeded or
            ' threw.
            If Not objFileStream Is Nothing Then
                objFileStream.Close()
            End If
        End Try

    End Sub

End Class
