' Builds the trial balance printout as fixed-width 80-column text and handles the form's save,
' print, export and close buttons. DayBookHeader and DayBookFooter produce the text at the top and
' bottom of each page. The running debit and credit totals are passed in, so one page's footer
' shows them as carried down and the next page's header shows them as brought forward. The caller
' must pass the same totals to both. When UseCrDrInEntries is True, both methods put the credit
' column before the debit column. Headings and total lines are wrapped in printer escape
' sequences.
Partial Public Class TrialBal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the whole header as one string, starting with three blank lines as a top margin.
    ''' Only pages after the first get a brought-forward line.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookHeader = ""
        ' The control characters around the name are part of the string passed to FT with width
        ' 80, so they count toward its length.
        Dim CompName As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        'Top Margin
        DayBookHeader &= vbCrLf
        DayBookHeader &= vbCrLf
        DayBookHeader &= vbCrLf
        'Company Name
        DayBookHeader = DayBookHeader & FT(2, CompName, 80) & vbCrLf
        DayBookHeader = DayBookHeader & FT(2, GetCompanyAddress, 80) & vbCrLf
        DayBookHeader &= vbCrLf
        Dim PgNo As String
        Dim PgTitle As String = "TRIAL BALANCE AS ON DATE  " & Format(DateEdit1.DateTime, CSDateFormat)
        ' The title and page number share one 80-column line, padded with spaces so the page
        ' number ends at column 80. For example, a 36-character title and "Page No : 3" (11
        ' characters) get 33 spaces between them.
        PgNo = "Page No : " & PgNumber

        'Page Title
        DayBookHeader = DayBookHeader & Chr(27) & "E" & PgTitle & Replicate(" ", 80 - (PgTitle.Length + PgNo.Length)) & PgNo & Chr(27) & "F" & vbCrLf
        'Head Line 1
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
        'Report Heading
        If UseCrDrInEntries = False Then
            ' Each heading sits over one of the two 17-wide amount fields used in the total lines.
            ' The Else branch swaps their order.
            DayBookHeader = DayBookHeader & Replicate(" ", 2) & "LEDGER NAME" & Replicate(" ", 45) & "DEBIT" & Replicate(" ", 11) & "CREDIT" & vbCrLf
        Else
            DayBookHeader = DayBookHeader & Replicate(" ", 2) & "LEDGER NAME" & Replicate(" ", 44) & "CREDIT" & Replicate(" ", 12) & "DEBIT" & vbCrLf
        End If
        'Head Line 2
        DayBookHeader = DayBookHeader & Replicate("-", 80) & vbCrLf
        If PgNumber <> 1 Then
            If UseCrDrInEntries = False Then
                ' 28 spaces plus "Brought Forward..." (18 characters) fill 46 columns. The two
                ' 17-wide fields then end at column 80, lining up under the headings.
                DayBookHeader = DayBookHeader & Replicate(" ", 28) & Chr(27) & "E" & "Brought Forward..." & FT(3, FormatNumber(DrTot, 2), 17) & FT(3, FormatNumber(CrTot, 2), 17) & Chr(27) & "F" & vbCrLf
            Else
                DayBookHeader = DayBookHeader & Replicate(" ", 28) & Chr(27) & "E" & "Brought Forward..." & FT(3, FormatNumber(CrTot, 2), 17) & FT(3, FormatNumber(DrTot, 2), 17) & Chr(27) & "F" & vbCrLf
            End If
        End If
    End Function

    ''' <summary>
    ''' On pages other than the last, the totals are labelled carried down between dashed rules. The
    ''' last page gets grand totals between double rules, plus a difference line only when the
    ''' totals are unequal.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If UseCrDrInEntries = False Then
            If IsLastPage = False Then
                'FooterLine
                DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
                ' The labels are padded to the same 46 columns: 31 plus "Carried down..." (15), 38
                ' plus "Total..." (8), and 33 plus "Difference..." (13).
                DayBookFooter = DayBookFooter & Replicate(" ", 31) & Chr(27) & "E" & "Carried down..." & FT(3, FormatNumber(DrTot, 2), 17) & FT(3, FormatNumber(CrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
            Else
                DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
                DayBookFooter = DayBookFooter & Replicate(" ", 38) & Chr(27) & "E" & "Total..." & FT(3, FormatNumber(DrTot, 2), 17) & FT(3, FormatNumber(CrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                ' The difference goes under whichever side is larger. With DrTot 1500 and CrTot
                ' 1200, 300.00 prints in the debit (first) column. A credit excess is preceded by
                ' 17 spaces so it lands in the second column.
                If DrTot > CrTot Then
                    DayBookFooter = DayBookFooter & Replicate(" ", 33) & Chr(27) & "E" & "Difference..." & FT(3, FormatNumber(DrTot - CrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                ElseIf CrTot > DrTot Then
                    DayBookFooter = DayBookFooter & Replicate(" ", 33) & Chr(27) & "E" & "Difference..." & Replicate(" ", 17) & FT(3, FormatNumber(CrTot - DrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                End If
                DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
            End If
        Else
            If IsLastPage = False Then
                'FooterLine
                DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
                DayBookFooter = DayBookFooter & Replicate(" ", 31) & Chr(27) & "E" & "Carried down..." & FT(3, FormatNumber(CrTot, 2), 17) & FT(3, FormatNumber(DrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                DayBookFooter = DayBookFooter & Replicate("-", 80) & vbCrLf
            Else
                DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
                DayBookFooter = DayBookFooter & Replicate(" ", 38) & Chr(27) & "E" & "Total..." & FT(3, FormatNumber(CrTot, 2), 17) & FT(3, FormatNumber(DrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                If DrTot > CrTot Then
                    ' In the swapped layout debit is the second column, so here the debit excess
                    ' gets the 17-space pad.
                    DayBookFooter = DayBookFooter & Replicate(" ", 33) & Chr(27) & "E" & "Difference..." & Replicate(" ", 17) & FT(3, FormatNumber(DrTot - CrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                ElseIf CrTot > DrTot Then
                    DayBookFooter = DayBookFooter & Replicate(" ", 33) & Chr(27) & "E" & "Difference..." & FT(3, FormatNumber(CrTot - DrTot, 2), 17) & Chr(27) & "F" & vbCrLf
                End If
                DayBookFooter = DayBookFooter & Replicate("=", 80) & vbCrLf
            End If
        End If
    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Only hides the group. TextBox1 keeps its text.
        GroupControl2.Visible = False
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' The stream is declared outside Try so Finally can close it, including when the write
        ' fails.
        Dim myStream As System.IO.StreamWriter = Nothing
        Dim FName As String = ""
        Try
            With SaveFileDialog1
                .FileName = "TrialBalPrint"
                .Filter = "Text files (*.txt)|*.txt"
                ' If the dialog is cancelled, nothing is written and no error is shown.
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    FName = .FileName
                    myStream = New System.IO.StreamWriter(.FileName)
                    myStream.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not (myStream Is Nothing) Then
                myStream.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click, ToolStripMenuItem3.Click
        ' Export needs the "RExcel" right for this form's name. Without it, the user is told and
        ' nothing is exported.
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        ExportExcel(Me.DataGridView1)
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Runs the shell print command on the fixed file C:\TBText.txt, not on TextBox1. It prints
        ' whatever that file holds at the time. The process is started without waiting for it or
        ' checking its result.
        Dim p As New System.Diagnostics.Process()
        p.StartInfo.FileName = "cmd.exe"
        p.StartInfo.Arguments = "/c print C:\TBText.txt"
        p.StartInfo.UseShellExecute = False
        p.StartInfo.ErrorDialog = False
        p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        p.Start()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
