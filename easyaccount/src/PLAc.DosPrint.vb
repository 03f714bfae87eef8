' Renders the statement held in the DGVExpense and DGVIncome grids as 102-column plain text with
' printer control characters, for preview, printing and saving. PrintDosMode walks both grids row
' by row in step, putting whichever grid sits on the left of the screen first. It fills TextBox1
' and writes the same text to PLText.txt under the temp folder. The print button hands that temp
' file to the Windows print command, and the save button writes TextBox1's text to a file the user
' picks. Neither button rebuilds the text, so both show whatever the last PrintDosMode call
' produced.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports System.Windows.Forms
Imports System.IO

Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the statement as fixed-width text, shows it in TextBox1 and writes it to
    ''' PLText.txt in the temp folder. The print button sends that file, so this must run first.
    ''' </summary>
    Private Sub PrintDosMode()
        ' i and j index grid rows in the two layout branches; only one branch runs per call.
        Dim i, j As Integer
        Dim prntText As String
        Dim header As String
        Dim sb As StreamWriter
        Dim seperator As Char


        ' The preview group is shown at a fixed spot and given GroupControl3's height so it covers
        ' the same area.
        GroupControl2.Visible = True
        GroupControl2.Location = New Point(0, 49)
        GroupControl2.Height = GroupControl3.Height
        seperator = "|"
        ' The title is wrapped in an ESC+"E" ... ESC+"F" pair; the same pair wraps the column
        ' headings, SubGroup names and column-2 amounts below.
        header = Chr(27) & "ETrading and Profit & Loss Account Statement For the Period FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat) & Chr(27) & "F"
        prntText = vbCrLf
        ' Centring puts 51 minus half the header length in spaces before the title; "/" always
        ' yields a Double in VB, so the count passed to Replicate can be fractional.
        prntText = prntText & CurBalance.Replicate(" ", 102 / 2 - header.ToString.Length / 2) & header & vbCrLf
        ' Every data row is 2+30+1+17+2+30+1+17+2 = 102 visible characters, matching these rules:
        ' "||", a 30-wide name, "|", a 17-wide amount, "||", then the same for the other side.
        prntText = prntText & CurBalance.Replicate("=", 102) & vbCrLf

        'Left 
        If GroupControl3.Left = 0 Then
            ' The layout follows the on-screen order: Left = 0 puts expenditure on the left, Left
            ' = 472 puts income there, and any other value prints only the title, headings-free
            ' rules and no rows. For EXPENDITURE (11 chars) the left padding is (49-11)/2 = 19 and
            ' the right is (48-11)/2 = 18.5.
            prntText = prntText & "||" & CurBalance.Replicate(" ", (49 - "EXPENDITURE".Length) / 2) & Chr(27) & "EEXPENDITURE" & Chr(27) & "F" & CurBalance.Replicate(" ", (48 - "EXPENDITURE".Length) / 2) & "||" & CurBalance.Replicate(" ", 48 / 2 - "INCOME".Length / 2) & Chr(27) & "EINCOME" & Chr(27) & "F" & CurBalance.Replicate(" ", 48 / 2 - "INCOME".Length / 2) & "||" & vbCrLf
            prntText = prntText & CurBalance.Replicate("=", 102) & vbCrLf
            With DGVExpense
                ' DGVExpense's RowCount drives the loop while DGVIncome is read with the same
                ' index, so DGVIncome must have at least as many rows.
                For i = 0 To .RowCount - 1
                    ' The final grid row is set off by its own "=" rule above it.
                    If i = .RowCount - 1 Then
                        prntText = prntText & CurBalance.Replicate("=", 102) & vbCrLf
                    End If
                    ' A name is trimmed, cut to 30 characters and right-padded to 30 before "|";
                    ' for example "Rent" (4 chars) gets 26 spaces, and names of 30 or more get no
                    ' padding.
                    If Trim(.Item(0, i).Value) <> "" Then
                        ' SubGroup rows get the escape pair around the name; the padding counts
                        ' only the name, so the visible width stays 30.
                        If .Item("ExGrpTypecol", i).Value = "SubGroup" Then
                            prntText = prntText & "||" & Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(.Item(0, i).Value), 30) & Chr(27) & "F"
                        Else
                            prntText = prntText & "||" & Microsoft.VisualBasic.Left(Trim(.Item(0, i).Value), 30)
                        End If
                        If Trim(.Item(0, i).Value).ToString.Length < 30 Then
                            prntText = prntText & CurBalance.Replicate(" ", 30 - Trim(.Item(0, i).Value).ToString.Length) + seperator
                        Else
                            prntText = prntText & seperator
                        End If
                    Else
                        ' A blank name still fills the column: the cell's raw value, then 30
                        ' spaces.
                        prntText = prntText + "||" & .Item(0, i).Value & CurBalance.Replicate(" ", 30) & seperator
                    End If

                    ' The amount column prefers column 2 (wrapped in the escape pair), then column
                    ' 1 (wrapped in Chr(4)/Chr(5)), else 17 spaces. Amounts are right-aligned:
                    ' "1500.00" (7 chars) gets 10 spaces. Padding uses the trimmed length but
                    ' prints the untrimmed value.
                    If Trim(.Item(2, i).Value) <> "" Then

                        prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(.Item(2, i).Value).ToString.Length) & Chr(27) & "E" & .Item(2, i).Value & Chr(27) & "F" & "||"
                    Else
                        If Trim(.Item(1, i).Value) <> "" Then

                            prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(.Item(1, i).Value).ToString.Length) & Chr(4) & .Item(1, i).Value & Chr(5) & "||"
                        Else
                            prntText = prntText + CurBalance.Replicate(" ", 17) + "||"
                        End If
                    End If
                    ' The income half has no leading "||" because the expense half already ended
                    ' with one.
                    If Trim(DGVIncome.Item(0, i).Value) <> "" Then
                        If DGVIncome.Item("InGrpTypecol", i).Value = "SubGroup" Then
                            prntText = prntText & Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(DGVIncome.Item(0, i).Value), 30) & Chr(27) & "F"
                        Else
                            prntText = prntText & Microsoft.VisualBasic.Left(Trim(DGVIncome.Item(0, i).Value), 30)
                        End If

                        If Trim(DGVIncome.Item(0, i).Value).ToString.Length < 30 Then
                            prntText = prntText + CurBalance.Replicate(" ", 30 - Trim(DGVIncome.Item(0, i).Value).ToString.Length) + seperator
                        Else
                            prntText = prntText + seperator
                        End If
                    Else
                        prntText = prntText & DGVIncome.Item(0, i).Value & CurBalance.Replicate(" ", 30) & seperator
                    End If

                    If Trim(DGVIncome.Item(2, i).Value) <> "" Then

                        prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(DGVIncome.Item(2, i).Value).ToString.Length) & Chr(27) & "E" & DGVIncome.Item(2, i).Value & Chr(27) & "F" & "||"
                    Else
                        If Trim(DGVIncome.Item(1, i).Value) <> "" Then

                            prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(DGVIncome.Item(1, i).Value).ToString.Length) & Chr(4) & DGVIncome.Item(1, i).Value & Chr(5) & "||"
                        Else
                            prntText = prntText & CurBalance.Replicate(" ", 17) & "||"
                        End If
                    End If
                    prntText = prntText + vbCrLf

                    ' After row i (not the last, and only from i = 3 on), a dashed rule under both
                    ' amount columns is added when the next row or this row has exgroupidcol "2".
                    ' For example, if row 4 is in group "2", dashes appear between rows 3 and 4
                    ' and again after row 4. Reading row i+1 stays in range because the last row
                    ' is excluded.
                    If i <> .RowCount - 1 Then

                        If i > 2 Then
                            If Trim(.Item("exgroupidcol", i + 1).Value) = "2" Then
                                prntText = prntText + "||" + CurBalance.Replicate(" ", 30) + seperator + CurBalance.Replicate("-", 17) + "||" + CurBalance.Replicate(" ", 30) + seperator + CurBalance.Replicate("-", 17) + "||" + vbCrLf
                            Else
                                If Trim(.Item("exgroupidcol", i).Value) = "2" Then

                                    prntText = prntText + "||" + CurBalance.Replicate(" ", 30) + seperator + CurBalance.Replicate("-", 17) + "||" + CurBalance.Replicate(" ", 30) + seperator + CurBalance.Replicate("-", 17) + "||" + vbCrLf

                                End If

                            End If
                        End If
                    End If
                Next i
            End With

        ElseIf GroupControl3.Left = 472 Then
            prntText = prntText & "||" & CurBalance.Replicate(" ", (49 - "INCOME".Length) / 2) & Chr(27) & "EINCOME" & Chr(27) & "F" & CurBalance.Replicate(" ", (48 - "INCOME".Length) / 2) & "||" & CurBalance.Replicate(" ", (48 - "EXPENDITURE".Length) / 2) & Chr(27) & "EEXPENDITURE" & Chr(27) & "F" & CurBalance.Replicate(" ", (48 - "EXPENDITURE".Length) / 2) & "||" & vbCrLf
            prntText = prntText & CurBalance.Replicate("=", 102) & vbCrLf
            With DGVIncome
                ' Mirror of the branch above: DGVIncome drives the loop and DGVExpense is read
                ' with the same index j, so DGVExpense needs at least as many rows.
                For j = 0 To .RowCount - 1

                    If j = .RowCount - 1 Then
                        prntText = prntText & CurBalance.Replicate("=", 102) & vbCrLf
                    End If
                    If Trim(.Item(0, j).Value) <> "" Then

                        If DGVIncome.Item("InGrpTypecol", j).Value = "SubGroup" Then
                            prntText = prntText & "||" & Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(.Item(0, j).Value), 30) & Chr(27) & "F"
                        Else
                            prntText = prntText & "||" & Microsoft.VisualBasic.Left(Trim(.Item(0, j).Value), 30)
                        End If

                        If Trim(.Item(0, j).Value).ToString.Length < 30 Then
                            prntText = prntText & CurBalance.Replicate(" ", 30 - Trim(.Item(0, j).Value).ToString.Length) + seperator
                        Else
                            prntText = prntText + seperator
                        End If
                    Else
                        prntText = prntText & "||" & .Item(0, j).Value & CurBalance.Replicate(" ", 30) & seperator
                    End If

                    If Trim(.Item(2, j).Value) <> "" Then

                        prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(.Item(2, j).Value).ToString.Length) & Chr(27) & "E" & .Item(2, j).Value & Chr(27) & "F" & "||"
                    Else
                        If Trim(DGVIncome.Item(1, j).Value) <> "" Then

                            prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(.Item(1, j).Value).ToString.Length) & Chr(4) & .Item(1, j).Value & Chr(5) & "||"
                        Else
                            prntText = prntText + CurBalance.Replicate(" ", 17) + "||"
                        End If
                    End If
                    ' The expense half follows on the right with no leading "||", since the income
                    ' half ended with one.
                    If Trim(DGVExpense.Item(0, j).Value) <> "" Then
                        If DGVExpense.Item("ExGrpTypecol", j).Value = "SubGroup" Then
                            prntText = prntText & Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(DGVExpense.Item(0, j).Value), 30) & Chr(27) & "F"
                        Else
                            prntText = prntText + Microsoft.VisualBasic.Left(Trim(DGVExpense.Item(0, j).Value), 30)
                        End If

                        If Trim(DGVExpense.Item(0, j).Value).ToString.Length < 30 Then
                            prntText = prntText + CurBalance.Replicate(" ", 30 - Trim(DGVExpense.Item(0, j).Value).ToString.Length) + seperator
                        Else
                            prntText = prntText + seperator
                        End If
                    Else
                        prntText = prntText & DGVExpense.Item(0, j).Value & CurBalance.Replicate(" ", 30) & seperator
                    End If

                    If Trim(DGVExpense.Item(2, j).Value) <> "" Then

                        prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(DGVExpense.Item(2, j).Value).ToString.Length) & Chr(27) & "E" & DGVExpense.Item(2, j).Value & Chr(27) & "F" & "||"
                    Else
                        If Trim(DGVExpense.Item(1, j).Value) <> "" Then

                            prntText = prntText & CurBalance.Replicate(" ", 17 - Trim(DGVExpense.Item(1, j).Value).ToString.Length) & Chr(4) & DGVExpense.Item(1, j).Value & Chr(5) & "||"
                        Else
                            prntText = prntText + CurBalance.Replicate(" ", 17) + "||"
                        End If
                    End If
                    prntText = prntText + vbCrLf

                    If j <> .RowCount - 1 Then

                        ' Same dashed-rule rule as the expense-first layout, keyed on DGVIncome's
                        ' ingroupidcol.
                        If j > 2 Then
                            If Trim(.Item("ingroupidcol", j + 1).Value) = "2" Then
                                prntText = prntText + "||" & CurBalance.Replicate(" ", 30) & seperator & CurBalance.Replicate("-", 17) & "||" & CurBalance.Replicate(" ", 30) & seperator & CurBalance.Replicate("-", 17) + "||" + vbCrLf
                            Else
                                If Trim(.Item("ingroupidcol", j).Value) = "2" Then

                                    prntText = prntText + "||" & CurBalance.Replicate(" ", 30) & seperator & CurBalance.Replicate("-", 17) & "||" & CurBalance.Replicate(" ", 30) & seperator & CurBalance.Replicate("-", 17) + "||" + vbCrLf

                                End If

                            End If
                        End If
                    End If

                Next j
            End With

        End If

        ' Closing rule, written in every layout, including when neither branch ran.
        prntText = prntText + CurBalance.Replicate("=", 102) + vbCrLf
        ' TextBox1 is both the preview and the source the save button writes.
        TextBox1.Text = prntText

        ' A StreamWriter opened on a path replaces any existing file. WriteLine adds a trailing
        ' line break that the save button's Write does not.
        sb = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "PLText.txt"))
        sb.WriteLine(TextBox1.Text)
        sb.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The process is started and not awaited, so the button returns at once. It prints
        ' whatever PLText.txt holds, which may be from an earlier call if the statement changed
        ' since.
        Dim myProcess As New System.Diagnostics.Process()

        myProcess.StartInfo.FileName = "cmd.exe"
        ' The path is quoted because the temp folder path can contain spaces; "/c" makes cmd.exe
        ' exit after the print command.
        myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "PLText.txt") & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        myProcess.Start()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' This only hides the preview. TextBox1 and PLText.txt in the temp folder keep the last statement.
        GroupControl2.Visible = False
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim TextFileName As String = ""
        Dim sb As StreamWriter = Nothing

        Try
            ' The dialog offers "PLPrint" as the default name and lists only .txt files.
            With SaveFileDialog1
                .FileName = "PLPrint"
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    TextFileName = .FileName
                    sb = New StreamWriter(.FileName)
                    ' Writes the preview text as-is; cancelling the dialog leaves sb as Nothing,
                    ' so nothing is written.
                    sb.Write(TextBox1.Text)
                End If
            End With

        Catch ex As Exception
            ' Any failure, such as opening or writing the chosen file, is reported in a message
            ' box rather than thrown. The Finally block still closes the writer if it was opened.
            MessageBox.Show(ex.Message)
        Finally
            If Not sb Is Nothing Then sb.Close()
        End Try
    End Sub
End Class
