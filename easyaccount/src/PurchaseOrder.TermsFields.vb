' Handles keyboard entry for the order's totals and terms area: an amount editor that writes into
' the current row of the second grid, a round-off box computed from the displayed total, and a
' chain of text fields. Enter or Tab moves focus forward from TextEdit17 through TextEdit10 to
' TextEdit16, then on to TextEdit26. Totals are recalculated with TotalCalc wherever an amount
' changes. The amount editor and the grid share the grid's current row, which both handlers read
' and move.
Imports DevExpress.XtraEditors
Imports vb = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter or Tab, a zero or negative amount is rejected with a prompt naming the current
    ''' row's detailscol value. Empty text counts as zero, because Val reads it as 0. Otherwise the
    ''' amount goes into amountcol1, totals are recalculated, and the cursor moves to addlesscol of
    ''' the next row.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) <= &H0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                TotalCalc()
                With Me.DataGridView2
                    ' Adds a row when on the last one, so that moving to CurrentRow.Index + 1 has
                    ' a row to land on.
                    If .CurrentRow.Index = .RowCount - 1 Then .Rows.Add()
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                End With
                ' Turns off the status prompt that a rejected entry had started.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps focus in the amount editor while its value is zero, negative or empty, so clicking
    ''' away cannot get past the check made in KeyDown.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= &H0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Proposes a round-off that brings the total shown in Label1 to a whole unit. This is skipped
    ''' while LoadingExData is set.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If LoadingExData = False Then
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = TextMask(2)
            Dim dif As Decimal = 0
            Dim gross As Decimal = 0
            TotalCalc()
            ' Taking the total in hundredths and then Mod 100 isolates the fractional part:
            ' 1234.37 gives 123437, so dif is 37.
            gross = CDec(Label1.Text) * 100
            dif = CDec(Val(gross Mod 100))
            ' Fractions up to 50 round down: dif 37 yields -0.37, taking 1234.37 to 1234.00. A
            ' fraction of exactly .50 also rounds down.
            If dif <= Val(50) Then
                TextEdit17.Text = Format((Val(dif / 100) * -1), CSGenDecNos)
            ElseIf dif > Val(50) Then
                ' Fractions above 50 round up: 1234.62 gives dif 62 and a round-off of +0.38,
                ' reaching 1235.00.
                TextEdit17.Text = Format(Val(100 - dif) / 100, CSGenDecNos)
            End If
        End If
    End Sub

    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Recalculates after the round-off may have been edited, then moves to the first text
            ' field.
            TotalCalc()
            TextEdit10.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the text typed
        ' so far. TextEdit11 to TextEdit16 do the same with their own text.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit12.Focus()
        End If
    End Sub
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit13.Focus()
        End If
    End Sub
    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit12.Text)
    End Sub
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub
    Private Sub TextEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit13.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit13.Text)
    End Sub
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub
    Private Sub TextEdit14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit14.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit14.Text)
    End Sub
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit16.Focus()
        End If
    End Sub
    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit15.Text)
    End Sub
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' TextEdit16 ends the chain and hands focus to TextEdit26.
            TextEdit26.Focus()
        End If
    End Sub
    Private Sub TextEdit16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit16.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit16.Text)
    End Sub

End Class
