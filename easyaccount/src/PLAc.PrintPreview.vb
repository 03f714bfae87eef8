' Builds a plain-text Profit and Loss statement, 81 columns wide, from the expense and income
' grids laid side by side, and shows it in TextBox1. It also writes the text to PLText.txt in the
' temp folder. Which side each grid prints on follows the on-screen position of GroupControl3. The
' loop walks one grid's rows by index and reads the other grid at the same index, so the second
' grid needs at least as many rows as the first. Escape sequences ESC E and ESC F bracket the
' emphasized text.
Imports excel = Microsoft.Office.Interop.Excel
Imports easyaccount.CurBalance
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.IO

Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

   Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Printing is gated on the "RPrint" right for this form's name; without it the user gets a
        ' message and nothing is built.
        If HaveRight(Me.Name, "RPrint") Then
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim xCount, yCount As Integer

        ' GroupControl2 is the preview panel; it is placed under the toolbar and given
        ' GroupControl3's height so it covers the statement area.
        GroupControl2.Visible = True
        GroupControl2.Location = New Point(0, 49)

        GroupControl2.Height = GroupControl3.Height

        Dim str As String = vbCrLf
        Dim cDrcr As Char = "|"

        ' The company name is upper-cased and wrapped in control characters before it is centred
        ' by FT.
        Dim bnhead As String = Chr(14) & UCase(MyCompanyName) & Chr(18)

        str += vbCrLf
        str += vbCrLf
        str += vbCrLf
        str &= FT(2, bnhead, 70) & vbCrLf
        str &= FT(2, GetCompanyAddress, 80) & vbCrLf
        str += vbCrLf

        Dim StrHeading As String = "Profit & Loss Account Statement For the Period FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)

        ' Centres the bold heading in 81 columns; the escape codes add no printed width, so only
        ' the heading's own length counts.
        str &= Replicate(" ", (81 - StrHeading.ToString.Length) / 2) & Chr(27) & "E" & StrHeading & Chr(27) & "F" & vbCrLf
        str &= Replicate("=", 81) + vbCrLf

        ' A Left of 0 means expenditure prints in the left half. A Left of 472 swaps the halves.
        ' Any other value produces only the header, title and closing rule.
        If GroupControl3.Left = 0 Then
            ' Each half is 38 columns plus its divider; padding is (38 - label length) / 2 on each
            ' side, e.g. 13.5 for EXPENDITURE and 16 for INCOME.
            str &= "|" & Replicate(" ", (38 - "EXPENDITURE".Length) / 2) & Chr(27) & "E" & "EXPENDITURE" & Chr(27) & "F" & Replicate(" ", (38 - "EXPENDITURE".Length) / 2) & "|" & Replicate(" ", (38 - "INCOME".Length) / 2) & Chr(27) & "E" & "INCOME" & Chr(27) & "F" & Replicate(" ", (38 - "INCOME".Length) / 2) & " |" & vbCrLf
            str &= Replicate("=", 81) + vbCrLf
            With DGVExpense
                ' Every body line is "|" + 23-char name + "|" + 15-char amount + "|" + 23 + "|" +
                ' 15 + "|" = 81 columns, matching the rules of "=".
                For xCount = 0 To .RowCount - 1
                    ' The last row is treated as the totals line, so a full "=" rule is printed
                    ' just above it.
                    If xCount = .RowCount - 1 Then
                        str += Replicate("=", 81) + vbCrLf
                    End If
                    ' Names are trimmed, cut to 23 characters and padded back to 23; SubGroup rows
                    ' are wrapped in emphasis codes, which take no column width.
                    If Trim(.Item(0, xCount).Value) <> "" Then
                        If .Item("ExGrpTypecol", xCount).Value = "SubGroup" Then
                            str &= "|" & Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(.Item(0, xCount).Value), 23) & Chr(27) & "F"
                        Else
                            str &= "|" & Microsoft.VisualBasic.Left(Trim(.Item(0, xCount).Value), 23)
                        End If
                        If Trim(.Item(0, xCount).Value).ToString.Length < 23 Then
                            str &= Replicate(" ", 23 - Trim(.Item(0, xCount).Value).ToString.Length) + cDrcr
                        Else
                            str += cDrcr
                        End If
                    Else
                        ' A blank name still fills the 23-character column so the amount column
                        ' stays aligned.
                        str += "|" & .Item(0, xCount).Value & Replicate(" ", 23) & cDrcr
                    End If


                    ' Column 2 wins over column 1 and prints emphasized; either is right-aligned
                    ' in 15 characters, e.g. "1250.00" (7 chars) gets 8 leading spaces.
                    If Trim(.Item(2, xCount).Value) <> "" Then
                        str += Replicate(" ", 15 - Trim(.Item(2, xCount).Value).ToString.Length) + Chr(27) & "E" & .Item(2, xCount).Value & Chr(27) & "F" & "|"
                    ElseIf Trim(.Item(1, xCount).Value) <> "" Then
                        str += Replicate(" ", 15 - Trim(.Item(1, xCount).Value).ToString.Length) & .Item(1, xCount).Value & "|"
                    Else
                        str += Replicate(" ", 15) & "|"
                    End If
                    ' The income side uses the same row index as the expense row being printed, so
                    ' both halves share each printed line.
                    If Trim(DGVIncome.Item(0, xCount).Value) <> "" Then

                        If DGVIncome("InGrpTypecol", xCount).Value = "SubGroup" Then
                            str += Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(DGVIncome.Item(0, xCount).Value), 23) & Chr(27) & "F"
                        Else
                            str += Microsoft.VisualBasic.Left(Trim(DGVIncome.Item(0, xCount).Value), 23)
                        End If

                        If Trim(DGVIncome.Item(0, xCount).Value).ToString.Length < 23 Then
                            str += Replicate(" ", 23 - Trim(DGVIncome.Item(0, xCount).Value).ToString.Length) + cDrcr
                        Else
                            str += cDrcr
                        End If
                    Else
                        str += DGVIncome.Item(0, xCount).Value & Replicate(" ", 23) & cDrcr
                    End If

                    If Trim(DGVIncome.Item(2, xCount).Value) <> "" Then
                        str += Replicate(" ", 15 - Trim(DGVIncome.Item(2, xCount).Value).ToString.Length) + Chr(27) & "E" & DGVIncome.Item(2, xCount).Value & Chr(27) & "F" & "|"
                    ElseIf Trim(DGVIncome.Item(1, xCount).Value) <> "" Then
                        str += Replicate(" ", 15 - Trim(DGVIncome.Item(1, xCount).Value).ToString.Length) & DGVIncome.Item(1, xCount).Value & "|"
                    Else
                        str += Replicate(" ", 15) & "|"
                    End If

                    str &= vbCrLf
                    ' After the fourth row, a dashed line under both amount columns is added when
                    ' the next or the current row has group id "2". For example, if row 5 has id
                    ' "2", dashes follow rows 4 and 5. No dashes are added after the last row.
                    If xCount <> .RowCount - 1 Then
                        If xCount > 2 Then
                            If Trim(.Item("exgroupidcol", xCount + 1).Value) = "2" Then
                                str &= "|" & Replicate(" ", 23) & "|" & _
                                Replicate("-", 15) & "|" & _
                                Replicate(" ", 23) & "|" & _
                                Replicate("-", 15) & "|" & vbCrLf
                            ElseIf Trim(.Item("exgroupidcol", xCount).Value) = "2" Then
                                str &= "|" & Replicate(" ", 23) & "|" & _
                                Replicate("-", 15) & "|" & _
                                Replicate(" ", 23) & "|" & _
                                Replicate("-", 15) & "|" & vbCrLf
                            End If
                        End If
                    End If
                Next
            End With
        ElseIf GroupControl3.Left = 472 Then
            str &= "|" & Replicate(" ", (38 - "INCOME".Length) / 2) & Chr(27) & "E" & "INCOME" & Chr(27) & "F" & Replicate(" ", (38 - "INCOME".Length) / 2) & "|" & Replicate(" ", (38 - "EXPENDITURE".Length) / 2) & Chr(27) & "E" & "EXPENDITURE" & Chr(27) & "F" & Replicate(" ", (38 - "EXPENDITURE".Length) / 2) & " |" & vbCrLf
            str &= Replicate("=", 81) + vbCrLf
            With DGVIncome
                For yCount = 0 To .RowCount - 1
                    If yCount = .RowCount - 1 Then

                        str += Replicate("=", 81) + vbCrLf
                    End If
                    If Trim(.Item(0, yCount).Value) <> "" Then
                        If DGVIncome("InGrpTypecol", yCount).Value = "SubGroup" Then
                            str &= "|" & Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(.Item(0, yCount).Value), 23) & Chr(27) & "F"
                        Else
                            str &= "|" & Microsoft.VisualBasic.Left(Trim(.Item(0, yCount).Value), 23)
                        End If
                        If Trim(.Item(0, yCount).Value).ToString.Length < 23 Then
                            str &= Replicate(" ", 23 - Trim(.Item(0, yCount).Value).ToString.Length) + cDrcr
                        Else
                            str += cDrcr
                        End If
                    Else
                        str += "|" & .Item(0, yCount).Value & Replicate(" ", 23) & cDrcr
                    End If

                    If Trim(.Item(2, yCount).Value) <> "" Then
                        str += Replicate(" ", 15 - Trim(.Item(2, yCount).Value).ToString.Length) + Chr(27) & "E" & .Item(2, yCount).Value & Chr(27) & "F" & "|"
                    ElseIf Trim(.Item(1, yCount).Value) <> "" Then
                        ' Unlike the other branch, plain column-1 amounts here are wrapped in
                        ' Chr(4) and Chr(5), which sit outside the 15-character padding count.
                        str += Replicate(" ", 15 - Trim(.Item(1, yCount).Value).ToString.Length) + Chr(4) & .Item(1, yCount).Value & Chr(5) & "|"
                    Else
                        str += Replicate(" ", 15) + "|"
                    End If

                    If Trim(DGVExpense.Item(0, yCount).Value) <> "" Then
                        If DGVExpense("exGrpTypecol", yCount).Value = "SubGroup" Then
                            str &= Chr(27) & "E" & Microsoft.VisualBasic.Left(Trim(DGVExpense.Item(0, yCount).Value), 23) & Chr(27) & "F"
                        Else
                            str &= Microsoft.VisualBasic.Left(Trim(DGVExpense.Item(0, yCount).Value), 23)
                        End If

                        If Trim(DGVExpense.Item(0, yCount).Value).ToString.Length < 23 Then
                            str += Replicate(" ", 23 - Trim(DGVExpense.Item(0, yCount).Value).ToString.Length) & cDrcr
                        Else
                            str += cDrcr
                        End If
                    Else
                        str += DGVExpense.Item(0, yCount).Value & Replicate(" ", 23) & cDrcr
                    End If

                    If Trim(DGVExpense.Item(2, yCount).Value) <> "" Then
                        str += Replicate(" ", 15 - Trim(DGVExpense.Item(2, yCount).Value).ToString.Length) & Chr(27) & "E" & DGVExpense.Item(2, yCount).Value & Chr(27) & "F" & "|"
                    ElseIf Trim(DGVExpense.Item(1, yCount).Value) <> "" Then
                        ' cDrcr holds "|", so this closes the line the same way as the other
                        ' cases.
                        str += Replicate(" ", 15 - Trim(DGVExpense.Item(1, yCount).Value).ToString.Length) + Chr(4) & DGVExpense.Item(1, yCount).Value & Chr(5) & cDrcr
                    Else
                        str += Replicate(" ", 15) & "|"
                    End If

                    str &= vbCrLf
                    If yCount <> .RowCount - 1 Then
                        If yCount > 2 Then
                            ' The dashed separator rule is the same as in the expense-first
                            ' branch, but it is keyed on the income grid's group id column.
                            If Trim(.Item("ingroupidcol", yCount + 1).Value) = "2" Then
                                str &= _
                                "|" & Replicate(" ", 23) & "|" & _
                                Replicate("-", 15) & "|" & _
                                Replicate(" ", 23) & "|" & Replicate("-", 15) & "|" & vbCrLf
                            ElseIf Trim(.Item("ingroupidcol", yCount).Value) = "2" Then
                                str &= _
                                "|" & Replicate(" ", 23) & "|" & _
                                Replicate("-", 15) & "|" & _
                                Replicate(" ", 23) & "|" & Replicate("-", 15) & "|" & vbCrLf
                            End If
                        End If
                    End If
                Next
            End With
        End If

        ' The closing rule is added in every case, even when neither layout branch ran.
        str += Replicate("=", 81) + vbCrLf
        ' TextBox1 receives the full text, control characters included, as the on-screen preview.
        TextBox1.Text = str

        ' The file is rewritten on each click with the current text; WriteLine appends one extra
        ' line break after it.
        Dim SW As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "PLText.txt"))
        SW.WriteLine(TextBox1.Text)
        SW.Close()
    End Sub
End Class
