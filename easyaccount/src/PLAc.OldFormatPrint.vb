' Renders the Trading and Profit & Loss statement held in the expense and income grids as a
' fixed-width 138-column text report. The report is shown in TextBox1 and saved to PLText.txt in
' the temp folder. Rows of the two grids are paired by index, and GroupControl3's position picks
' which grid forms the left half. Pressing Enter or Tab on a grid row opens a ledger or group view
' for the period set in DateEdit1 and DateEdit2, the same dates printed in the report title.
Imports System.Data.SqlClient
Imports easyGen
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports easydll32
Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    Private Sub PrintInOldFormat()
        GroupControl2.Visible = True
        GroupControl2.Location = New Point(0, 49)
        Dim sp As Char = "|"
        ' The period in the title is formatted with CSDateFormat, so it matches the dates the
        ' drill-down views receive.
        Dim ChPL As String = "Trading and Profit & Loss Account Statement For the Period FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        Dim STR As String = vbCrLf
        ' Centres the title within 114 columns, not the full 138. For example, an 80-character
        ' title gets (114 - 80) / 2 = 17 leading spaces.
        STR += CurBalance.Replicate(" ", ((114 - ChPL.ToString.Length) / 2)) & ChPL & vbCrLf
        STR += CurBalance.Replicate("=", 138) & vbCrLf
        ' The grid layout decides column order. Left = 0 puts expenditure on the left, and 472
        ' puts income on the left. Any other position produces only the title and the outer rules.
        If GroupControl3.Left = 0 Then
            ' Each half-heading sits in a 66-character cell between "||" separators. That gives
            ' 2+66+2+66+2 = 138 columns, matching the "=" rules.
            STR += "||" & CurBalance.Replicate(" ", (66 - "EXPENDITURE".Length) / 2) & "EXPENDITURE" & CurBalance.Replicate(" ", (65 - "EXPENDITURE".Length) / 2) & "||" & CurBalance.Replicate(" ", (66 - "INCOME".Length) / 2) & "INCOME" & CurBalance.Replicate(" ", (66 - "INCOME".Length) / 2) & "||" & vbCrLf
            STR += CurBalance.Replicate("=", 138) & vbCrLf
            With DGVExpense
                ' Rows are paired by index, so DGVIncome must have at least as many rows as
                ' DGVExpense. Each row line is 2+30+1+17+1+17+2 per side plus a closing "||",
                ' which is 138 columns.
                For I As Integer = 0 To .RowCount - 1
                    ' A full "=" rule is printed before the last row to set it apart from the body
                    ' lines.
                    If I = .RowCount - 1 Then
                        STR += CurBalance.Replicate("=", 138) & vbCrLf
                    End If
                    ' The name is trimmed, cut to 30 characters and right-padded to 30. For
                    ' example, "Purchases" (9 characters) gets 21 spaces before the "|" separator.
                    If Trim(.Item(0, I).Value) <> "" Then
                        STR += "||" & Microsoft.VisualBasic.Left(Trim(.Item(0, I).Value), 30)
                        If Trim(.Item(0, I).Value).ToString.Length < 30 Then
                            STR += CurBalance.Replicate(" ", 30 - Trim(.Item(0, I).Value).ToString.Length) & sp
                        Else
                            STR += sp
                        End If
                    Else
                        ' A blank name keeps the cell width by adding 30 spaces after the raw
                        ' value.
                        STR += "||" & .Item(0, I).Value & CurBalance.Replicate(" ", 30) & sp
                    End If

                    ' Amounts are right-aligned in a 17-character column. For example, "1500.00"
                    ' (7 characters) gets 10 leading spaces.
                    If Trim(.Item(1, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(.Item(1, I).Value).ToString.Length)) & .Item(1, I).Value & sp
                    Else
                        STR += CurBalance.Replicate(" ", 17) & sp
                    End If
                    If Trim(.Item(2, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(.Item(2, I).Value).ToString.Length)) & .Item(2, I).Value & "||"
                    Else
                        STR += CurBalance.Replicate(" ", 17) & "||"
                    End If
                    ' The income side needs no leading "||" because the expense side's third
                    ' column already ended with one.
                    If Trim(DGVIncome.Item(0, I).Value) <> "" Then
                        STR += Microsoft.VisualBasic.Left(Trim(DGVIncome.Item(0, I).Value), 30)
                        If Trim(DGVIncome.Item(0, I).Value).ToString.Length < 30 Then
                            STR += CurBalance.Replicate(" ", 30 - Trim(DGVIncome.Item(0, I).Value).ToString.Length) & sp
                        Else
                            STR += sp
                        End If
                    Else
                        STR += DGVIncome.Item(0, I).Value & CurBalance.Replicate(" ", 30) & sp
                    End If
                    If Trim(DGVIncome.Item(1, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(DGVIncome.Item(1, I).Value).ToString.Length)) & DGVIncome.Item(1, I).Value & sp
                    Else
                        STR += CurBalance.Replicate(" ", 17) & sp
                    End If
                    If Trim(DGVIncome.Item(2, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(DGVIncome.Item(2, I).Value).ToString.Length)) & DGVIncome.Item(2, I).Value & "||"
                    Else
                        STR += CurBalance.Replicate(" ", 17) & "||"
                    End If
                    STR += vbCrLf
                    ' No rule follows the last row, and none follows the first four rows (I = 0 to
                    ' 2 skipped, plus the test below).
                    If I = .RowCount - 1 Then
                    Else
                        If I > 2 Then
                            ' A dashed underline is drawn under the third column on both sides
                            ' when the next row or the current row has group id "2". For example,
                            ' with I = 3 and row 4 marked "2", the underline goes between rows 3
                            ' and 4, and another goes after row 4.
                            If Trim(DGVExpense.Item("exgroupidcol", I + 1).Value) = "2" Then
                                STR += "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & vbCrLf
                            ElseIf Trim(DGVExpense.Item("exgroupidcol", I).Value) = "2" Then
                                STR += "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & vbCrLf
                            End If
                        End If
                    End If
                Next
            End With
        ElseIf GroupControl3.Left = 472 Then
            ' This mirrors the header above with income on the left. The EXPENDITURE and INCOME
            ' cells keep the same 66-column width.
            STR += "||" & CurBalance.Replicate(" ", (66 - "INCOME".Length) / 2) & "INCOME" & CurBalance.Replicate(" ", (65 - "INCOME".Length) / 2) & "||" & CurBalance.Replicate(" ", (66 - "EXPENDITURE".Length) / 2) & "EXPENDITURE" & CurBalance.Replicate(" ", (65 - "EXPENDITURE".Length) / 2) & "||" & vbCrLf
            STR += CurBalance.Replicate("=", 138) & vbCrLf
            With DGVIncome
                ' This is the same row layout as the expense-first branch with the grids swapped,
                ' so DGVExpense must have at least as many rows as DGVIncome.
                For I As Integer = 0 To .RowCount - 1
                    If I = .RowCount - 1 Then
                        STR += CurBalance.Replicate("=", 138) & vbCrLf
                    End If
                    If Trim(.Item(0, I).Value) <> "" Then
                        STR += "||" & Microsoft.VisualBasic.Left(Trim(.Item(0, I).Value), 30)
                        If Trim(.Item(0, I).Value).ToString.Length < 30 Then
                            STR += CurBalance.Replicate(" ", 30 - Trim(.Item(0, I).Value).ToString.Length) & sp
                        Else
                            STR += sp
                        End If
                    Else
                        STR += "||" & .Item(0, I).Value & CurBalance.Replicate(" ", 30) & sp
                    End If

                    If Trim(.Item(1, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(.Item(1, I).Value).ToString.Length)) & .Item(1, I).Value & sp
                    Else
                        STR += CurBalance.Replicate(" ", 17) & sp
                    End If
                    If Trim(.Item(2, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(.Item(2, I).Value).ToString.Length)) & .Item(2, I).Value & "||"
                    Else
                        STR += CurBalance.Replicate(" ", 17) & "||"
                    End If
                    If Trim(DGVExpense.Item(0, I).Value) <> "" Then
                        STR += Microsoft.VisualBasic.Left(Trim(DGVExpense.Item(0, I).Value), 30)
                        If Trim(DGVExpense.Item(0, I).Value).ToString.Length < 30 Then
                            STR += CurBalance.Replicate(" ", 30 - Trim(DGVExpense.Item(0, I).Value).ToString.Length) & sp
                        Else
                            STR += sp
                        End If
                    Else
                        STR += DGVExpense.Item(0, I).Value & CurBalance.Replicate(" ", 30) & sp
                    End If
                    If Trim(DGVExpense.Item(1, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(DGVExpense.Item(1, I).Value).ToString.Length)) & DGVExpense.Item(1, I).Value & sp
                    Else
                        STR += CurBalance.Replicate(" ", 17) & sp
                    End If
                    If Trim(DGVExpense.Item(2, I).Value) <> "" Then
                        STR += (CurBalance.Replicate(" ", 17 - Trim(DGVExpense.Item(2, I).Value).ToString.Length)) & DGVExpense.Item(2, I).Value & "||"
                    Else
                        STR += CurBalance.Replicate(" ", 17) & "||"
                    End If
                    STR += vbCrLf
                    If I = .RowCount - 1 Then
                    Else
                        If I > 2 Then
                            ' Underlines here are driven by the income grid's ingroupidcol rather
                            ' than the expense grid's group column.
                            If Trim(DGVIncome.Item("ingroupidcol", I + 1).Value) = "2" Then
                                STR += "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & vbCrLf
                            ElseIf Trim(DGVIncome.Item("ingroupidcol", I).Value) = "2" Then
                                STR += "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & CurBalance.Replicate(" ", 30) & "|" & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate("-", 17) & "||" & vbCrLf
                            End If
                        End If
                    End If
                Next
            End With
        End If
        ' The closing rule is added for every layout, including when neither branch ran.
        STR += CurBalance.Replicate("=", 138) & vbCrLf
        TextBox1.Text = STR

        ' The file is recreated at each print, replacing any earlier PLText.txt. WriteLine adds
        ' one more line break after the report.
        Dim sw As New IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "PLText.txt"))
        sw.WriteLine(TextBox1.Text)
        sw.Close()
    End Sub
    ''' <summary>
    ''' Enter or Tab on an expense row drills into it. The row's type column decides whether a
    ''' ledger or a group view opens, and rows of any other type keep the grid's normal key
    ''' behaviour.
    ''' </summary>
    Private Sub DGVExpense_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVExpense.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DGVExpense
                If .Item("exgrptypecol", .CurrentRow.Index).Value = "Ledger" Then
                    ' Marking the key handled stops the grid from also moving to the next cell
                    ' when the view opens.
                    e.Handled = True
                    Dim LV As New LedgerView
                    ' The view gets the row's id together with the report's date range, so it
                    ' shows the same period as the statement.
                    LV.LoadFromBLPL(.Item("exledgeridcol", .CurrentRow.Index).Value, DateEdit1.DateTime, DateEdit2.DateTime)
                    LV.Show()
                ElseIf .Item("exgrptypecol", .CurrentRow.Index).Value = "Group" Then
                    e.Handled = True
                    Dim GV As New GroupView
                    GV.LoadFromBLPL(.Item("exledgeridcol", .CurrentRow.Index).Value, DateEdit1.DateTime, DateEdit2.DateTime)
                    GV.Show()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' This mirrors the expense handler, using the income grid's ingrptypecol and inledgeridcol
    ''' columns.
    ''' </summary>
    Private Sub DGVIncome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVIncome.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With DGVIncome
                If .Item("ingrptypecol", .CurrentRow.Index).Value = "Ledger" Then
                    e.Handled = True
                    Dim LV As New LedgerView
                    LV.LoadFromBLPL(.Item("inledgeridcol", .CurrentRow.Index).Value, DateEdit1.DateTime, DateEdit2.DateTime)
                    LV.Show()
                ElseIf .Item("ingrptypecol", .CurrentRow.Index).Value = "Group" Then
                    e.Handled = True
                    Dim GV As New GroupView
                    GV.LoadFromBLPL(.Item("inledgeridcol", .CurrentRow.Index).Value, DateEdit1.DateTime, DateEdit2.DateTime)
                    GV.Show()
                End If
            End With
        End If
    End Sub

    Private Sub DGVExpense_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVExpense.CellContentClick

    End Sub
End Class
