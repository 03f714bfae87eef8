' Runs keyboard data entry for the employee fields of the ledger master form. Each KeyDown handler
' moves focus to the next control on Enter, and a few also on Tab, so together the handlers set
' the entry path: through age and salary, onto tab page 1, and back to TextEdit2. Age and salary
' are checked before focus moves on. A failed check resets the field, shows a status text and a
' message box, and keeps focus there. CheckEdit4 decides whether TextEdit42 must hold a positive
' amount, CheckEdit12 decides whether DateEdit3 is enabled, and a button loads a picture from a
' file into PictureBox1.
Imports BL = easyaccount.easyDBLink
Imports System.Data.OleDb

Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When CheckEdit4 is checked, entry passes through TextEdit42 for its amount. Otherwise that
    ''' field is skipped and focus jumps straight to TextEdit2.
    ''' </summary>
    Private Sub CheckEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit4.Checked = True Then
                TextEdit42.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opening the drop-down as soon as the combo gets focus lets the user pick with the arrow keys
    ''' right after arriving by Enter.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With CheckEdit4 checked, any value Val reads as zero or less is replaced by "0.00" and focus
    ''' stays here. For example, "-5" gives -5, and "abc" gives 0. When unchecked, whatever was
    ''' typed is overwritten with "0.00" so no stale amount remains, and entry moves on to
    ''' TextEdit2.
    ''' </summary>
    Private Sub TextEdit42_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit42.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit4.Checked = True Then
                If Val(TextEdit42.Text) <= 0 Then
                    TextEdit42.Text = "0.00"
                    TextEdit42.Focus()
                Else
                    ComboBoxEdit2.Focus()
                End If
            Else
                TextEdit42.Text = "0.00"
                TextEdit2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the KeyDown rule for focus changes made with the mouse. Cancelling Validating holds
    ''' focus in TextEdit42 while CheckEdit4 is checked and the amount is zero or less. When
    ''' unchecked, no check runs at all.
    ''' </summary>
    Private Sub TextEdit42_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit42.Validating
        If CheckEdit4.Checked = True Then ''ELSE NOtHING
            If Val(TextEdit42.Text) <= 0 Then
                e.Cancel = True
                TextEdit42.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same drop-on-focus behaviour as ComboBoxEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.GotFocus
        ComboBoxEdit18.ShowPopup()
    End Sub

    ''' <summary>
    ''' Only Enter moves on, and only when the combo holds non-blank text, so this field cannot be
    ''' passed empty by keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(ComboBoxEdit18.Text) <> "" Then
                DateEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever TCase returns for it, given the text already in
    ''' the combo.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateEdit2.Focus()
        End If
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit48.Focus()
        End If
    End Sub

    Private Sub TextEdit48_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit48.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' OrElse keeps CInt from running on non-numeric text, which would throw. CInt rounds,
            ' so "0.4" becomes 0 and is rejected, while "0.6" becomes 1 and passes.
            If Not IsNumeric(TextEdit48.Text) OrElse CInt(TextEdit48.Text) <= 0 Then
                TextEdit48.Text = "0"
                ToolStripStatusLabel1.Text = "Please Type EMPLOYEE AGE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type EMPLOYEE AGE..!!", MsgBoxStyle.Information, "AGE..!?")
                TextEdit48.Focus()
                Exit Sub
            End If
            ' Reached only after a valid age. Turning Timer1 off and hiding the status label
            ' clears the warning left by an earlier failed attempt.
            TextEdit46.Focus()
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit46_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit46.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxEdit16.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit16.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit44.Focus()
        End If
    End Sub

    Private Sub TextEdit44_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit44.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Unlike age, a salary of exactly zero passes because only negatives are rejected. For
            ' example, "0" is accepted, while "-1" is reset to "0.00" and focus stays.
            If Not IsNumeric(TextEdit44.Text) OrElse CDec(TextEdit44.Text) < 0 Then
                TextEdit44.Text = "0.00"
                ToolStripStatusLabel1.Text = "Please Type EMPLOYEE SALARY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type EMPLOYEE SALARY..!!", MsgBoxStyle.Information, "SALARY..!?")
                TextEdit44.Focus()
                Exit Sub
            End If
            ' Same clean-up of Timer1 and the status label as after a valid age.
            TextEdit43.Focus()
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit43_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit43.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxEdit15.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit15.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Last stop before the second page. Selecting page index 1 brings the next group of
            ' fields into view before TextEdit51 takes focus.
            XtraTabControl1.SelectedTabPageIndex = 1
            TextEdit51.Focus()
        End If
    End Sub

    Private Sub TextEdit51_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit51.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit52.Focus()
        End If
    End Sub

    ''' <summary>
    ''' TextEdit51, 52, 53 and 50 all pass each typed character through TCase in the same way as
    ''' ComboBoxEdit18.
    ''' </summary>
    Private Sub TextEdit51_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit51.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit51.Text)
    End Sub

    Private Sub TextEdit52_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit52.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit53.Focus()
        End If
    End Sub

    Private Sub TextEdit52_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit52.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit52.Text)
    End Sub

    Private Sub TextEdit53_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit53.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit50.Focus()
        End If
    End Sub

    Private Sub TextEdit53_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit53.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit53.Text)
    End Sub

    Private Sub TextEdit50_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit50.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit49.Focus()
        End If
    End Sub

    Private Sub TextEdit50_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit50.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit50.Text)
    End Sub

    Private Sub TextEdit49_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit49.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckEdit14.Focus()
        End If
    End Sub

    Private Sub CheckEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit14.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckEdit12.Focus()
        End If
    End Sub

    ''' <summary>
    ''' DateEdit3 is usable only while CheckEdit12 is checked. The KeyDown handler below tests the
    ''' same flag, so Enter never sends focus to a disabled date.
    ''' </summary>
    Private Sub CheckEdit12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit12.CheckedChanged
        If CheckEdit12.Checked = True Then
            DateEdit3.Enabled = True
        Else
            DateEdit3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When unchecked, the date is skipped and entry returns to TextEdit2, the same field the
    ''' CheckEdit4 and ComboBoxEdit2 paths end on.
    ''' </summary>
    Private Sub CheckEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit12.KeyDown
        If e.KeyCode = Keys.Enter Then
            If CheckEdit12.Checked = True Then
                DateEdit3.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
    End Sub

    Private Sub DateEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing FileName stops the dialog from offering the previous choice. FilterIndex 1 selects
    ''' the single filter entry defined below.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.Filter = _
    "All Image Files|*.gif; *.jpeg; *.jpg; *.bmp; *.png; *.tiff; *.emp; *.wmp"

        OpenFileDialog1.FilterIndex = 1

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The old image is held until the new one is assigned, so PictureBox1 never displays a
            ' disposed image, and it is disposed only afterwards. If Image.FromFile throws for an
            ' unreadable file, the assignment never happens and the old picture stays.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    Private Sub TextEdit30_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit30.EditValueChanged

    End Sub

    Private Sub DGVLedMastQuery_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVLedMastQuery.CellContentClick

    End Sub

End Class
