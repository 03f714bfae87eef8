' Handles keyboard entry and field checks on the company form for the security password, tax
' number and currency settings. Enter or Tab in a field runs its check; a failure shows the
' message as an ErrorProvider icon, in the status strip label and in a message box, enables Timer1
' and keeps focus. A pass moves focus to the next field in a fixed chain. Matching Validating
' handlers repeat the same checks silently and cancel the focus change. CheckEdit2 and CheckEdit3
' switch the password and tax number checks on or off, and the number format combo sets the shared
' CurCulture string.
Imports System
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Drawing.Drawing2D
Imports System.Threading
Partial Public Class comp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Confirmation password box. When CheckEdit2 is ticked, the checks run in order: blank after
    ''' trimming, then untrimmed length outside 6 to 8, then a trimmed mismatch with TextEdit16. The
    ''' first check that fails decides the message. Only when all three pass is GroupControl5 shown
    ''' and focus given to SimpleButton1. With CheckEdit2 clear, nothing is checked and the group is
    ''' shown at once.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit2.Checked = True Then
                ' The blank test trims, but the length test below uses Len on the raw text, so
                ' spaces count: two spaces followed by "abcd" is 6 characters and passes the
                ' length rule.
                If Trim(TextEdit17.Text) = "" Then
                    '**************Error Provider
                    Me.ErrorProvider1.SetError(TextEdit17, "Please Type Company Security Password..!!")
                    ToolStripStatusLabel1.Text = "Please Type Company Security Password..!!"
                    Timer1.Enabled = True
                    MessageBox.Show("Please Type Company Security Password..!!", "Security Password..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit17.Focus()
                ElseIf Len(TextEdit17.Text) < 6 Or Len(TextEdit17.Text) > 8 Then
                    '**************Error Provider
                    Me.ErrorProvider1.SetError(TextEdit17, "Password Must be 6-8 Characters Only..!!")
                    ToolStripStatusLabel1.Text = "Password Must be 6-8 Characters Only..!!"
                    Timer1.Enabled = True
                    MessageBox.Show("Password Must be 6-8 Characters Only..!!", "Security Password..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Clearing the box makes the user retype the whole confirmation rather than
                    ' edit a value of the wrong length.
                    TextEdit17.Text = ""
                    TextEdit17.Focus()
                ElseIf Trim(TextEdit16.Text) <> Trim(TextEdit17.Text) Then
                    '**************Error Provider
                    Me.ErrorProvider1.SetError(TextEdit17, "Password Does Not MATCH..!!")
                    ToolStripStatusLabel1.Text = "Password Does Not MATCH..!!"
                    Timer1.Enabled = True
                    MessageBox.Show("Password Does Not MATCH..!!", "WRONG PASSWORD..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The mismatch test compares both boxes after Trim, so "secret1 " confirms
                    ' "secret1". Only the confirmation box is emptied; the first entry stays as
                    ' typed.
                    TextEdit17.Text = ""
                    TextEdit17.Focus()
                Else
                    ' ErrorProvider1 is not cleared on this path, so an icon set by an earlier
                    ' failed attempt stays beside the box.
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            Else
                ' With the password option off, the user goes straight to the group and button
                ' without any password check.
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' First password entry. It has the same blank and 6 to 8 length checks as the confirmation but
    ''' no match test, and passing moves focus to TextEdit17. The comparison happens only in
    ''' TextEdit17's handlers, so a later edit here is caught only when TextEdit17 is checked again.
    ''' </summary>
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If CheckEdit2.Checked = True Then

                If Trim(TextEdit16.Text) = "" Then

                    Me.ErrorProvider1.SetError(TextEdit16, "Please Type Company Security Password..!!")
                    ToolStripStatusLabel1.Text = "Please Type Company Security Password..!!"
                    Timer1.Enabled = True
                    MessageBox.Show("Please Type Company Security Password..!!", "Security Password..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    TextEdit16.Focus()

                ElseIf Len(TextEdit16.Text) < 6 Or Len(TextEdit16.Text) > 8 Then
                    '**************Error Provider
                    Me.ErrorProvider1.SetError(TextEdit16, "Password Must be 6-8 Characters Only..!!")
                    ToolStripStatusLabel1.Text = "Password Must be 6-8 Characters Only..!!"
                    Timer1.Enabled = True
                    MessageBox.Show("Password Must be 6-8 Characters Only..!!", "Security Password..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit16.Text = ""
                    TextEdit16.Focus()
                Else
                    TextEdit17.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            Else
                ' An unchecked option skips the confirmation box too and shows the group directly.
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Silent copy of the KeyDown checks. Setting e.Cancel keeps focus in the box when it is left
    ''' by mouse or by other means, and no message is shown. Nothing is enforced while CheckEdit2 is
    ''' clear.
    ''' </summary>
    Private Sub TextEdit16_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit16.Validating
        If CheckEdit2.Checked = True Then
            If Trim(TextEdit16.Text) = "" Then
                e.Cancel = True
                TextEdit16.Focus()
            ElseIf Len(TextEdit16.Text) < 6 Or Len(TextEdit16.Text) > 8 Then
                e.Cancel = True
                TextEdit16.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This box also enforces the match with TextEdit16, so it cannot be left while the two differ
    ''' after trimming.
    ''' </summary>
    Private Sub TextEdit17_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit17.Validating
        If CheckEdit2.Checked = True Then
            If Trim(TextEdit17.Text) = "" Then
                e.Cancel = True
                TextEdit17.Focus()
            ElseIf Len(TextEdit17.Text) < 6 Or Len(TextEdit17.Text) > 8 Then
                e.Cancel = True
                TextEdit17.Focus()
            ElseIf Trim(TextEdit16.Text) <> Trim(TextEdit17.Text) Then
                e.Cancel = True
                TextEdit17.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever CurBalance.TCase returns for that character and
    ''' the box's current text. The same hookup is repeated below for TextEdit12, 15, 18, 19, 2, 21,
    ''' 3, 5, 8 and 9.
    ''' </summary>
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' The currency name is always required; no check box gates it. A non-empty name moves focus to
    ''' the currency symbol box. ErrorProvider1.Clear removes the error icons from every control on
    ''' the form, not just this one.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit12.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CURRENCY NAME..!!"
                Timer1.Enabled = True

                Me.ErrorProvider1.SetError(TextEdit12, "Please Type CURRENCY NAME..!!")
                MessageBox.Show("Please Type CURRENCY NAME..!!", "CURRENCY NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
            Else
                TextEdit18.Focus()
                Timer1.Enabled = False
                Me.ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit12.Text)
    End Sub

    ''' <summary>
    ''' The TIN is required only when CheckEdit3 is ticked. Both branches go on to TextEdit21 and
    ''' reset the error state, so with the option off any text, including none, is accepted.
    ''' </summary>
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit3.Checked = True Then
                If Trim(TextEdit15.Text) = "" Then
                    ToolStripStatusLabel1.Text = "Please Type TIN Number..!!"
                    Timer1.Enabled = True

                    Me.ErrorProvider1.SetError(TextEdit15, "Please Type TIN Number..!!")
                    MessageBox.Show("Please Type TIN Number..!!", "TIN NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit15.Focus()
                Else
                    TextEdit21.Focus()
                    Timer1.Enabled = False
                    Me.ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                End If
            Else
                TextEdit21.Focus()
                Timer1.Enabled = False
                Me.ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit15.Text)
    End Sub

    ''' <summary>
    ''' The currency symbol follows the same required-field pattern as the currency name and passes
    ''' focus on to the decimal symbol box.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CURRENCY SYMBOL..!!"
                Timer1.Enabled = True
                Me.ErrorProvider1.SetError(TextEdit18, "Please Type CURRENCY SYMBOL..!!")
                MessageBox.Show("Please Type CURRENCY SYMBOL..!!", "CURRENCY SYMBOL..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit18.Focus()
            Else
                TextEdit19.Focus()
                Timer1.Enabled = False
                Me.ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' The decimal symbol is required the same way, and a pass moves focus to the number format
    ''' combo.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type DECIMAL SYMBOL..!!"
                Timer1.Enabled = True
                Me.ErrorProvider1.SetError(TextEdit19, "Please Type DECIMAL SYMBOL..!!")
                MessageBox.Show("Please Type DECIMAL SYMBOL..!!", "DECIMAL SYMBOL..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit19.Focus()
            Else
                ComboBoxEdit3.Focus()
                Timer1.Enabled = False
                Me.ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' No check here: Enter or Tab just moves on to DateEdit1.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is forced to lower case; this box does not go through TCase.
    ''' </summary>
    Private Sub TextEdit20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit20.KeyPress
        e.KeyChar = LCase(e.KeyChar)
    End Sub

    ''' <summary>
    ''' No check on this box; the chain continues to TextEdit7.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit21.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit21.Text)

    End Sub

    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit3.Text)
    End Sub

    Private Sub TextEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit5.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit5.Text)
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the format list on every focus so repeated visits never add duplicates, then opens
    ''' it. Both entries format the same number, 999999999, with the VB named format Standard, which
    ''' follows the current thread culture. With en-US it groups in threes to give "999,999,999.00",
    ''' and with ta-IN it uses Indian grouping to give "99,99,99,999.00". Index 0 is therefore the
    ''' three-digit grouping and index 1 the Indian one.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.Properties.Items.Clear()
        ' Format takes no culture argument, so the thread culture has to be switched around each
        ' call; the saved value lets it be restored afterwards.
        Dim prevCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' Passing False for useUserOverride stops the machine's regional settings from changing
        ' the sample text, which SelectedIndexChanged compares as an exact string.
        Dim Culture1 As CultureInfo = New CultureInfo("en-US", False)
        Thread.CurrentThread.CurrentCulture = Culture1
        ComboBoxEdit3.Properties.Items.Add(Format(999999999, "standard"))
        ' The thread culture is ta-IN only while the second entry is built, and the previous
        ' culture is put back before this handler returns.
        Dim Culture As CultureInfo = New CultureInfo("ta-IN", False)
        Thread.CurrentThread.CurrentCulture = Culture
        ComboBoxEdit3.Properties.Items.Add(Format(999999999, "standard"))
        Thread.CurrentThread.CurrentCulture = prevCulture
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Maps the chosen sample back to a culture name by comparing its exact text with the two
    ''' strings built in GotFocus. Any other text leaves CurCulture as it was.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If ComboBoxEdit3.Text = "99,99,99,999.00" Then
            CurCulture = "ta-IN"
        ElseIf ComboBoxEdit3.Text = "999,999,999.00" Then
            CurCulture = "en-US"
        End If

    End Sub

    ''' <summary>
    ''' Opening the popup on focus shows the choices to a keyboard user without a click.
    ''' ComboBoxEdit1, 5, 6 and 7 do the same.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()

    End Sub

    ''' <summary>
    ''' Focus goes on to ComboBoxEdit2 after the number format.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit2.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()

    End Sub

    ''' <summary>
    ''' Keyboard chain: ComboBoxEdit1, then ComboBoxEdit5, then the TIN box.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()

    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()

    End Sub

    ''' <summary>
    ''' Keyboard chain: ComboBoxEdit6, then ComboBoxEdit7, then TextEdit8.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only a blank value is rejected, and only while CheckEdit3 is ticked; the number's format is
    ''' not checked.
    ''' </summary>
    Private Sub TextEdit15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit15.Validating
        If CheckEdit3.Checked = True Then
            If Trim(TextEdit15.Text) = "" Then
                e.Cancel = True
                TextEdit15.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The currency name, symbol and decimal symbol are rejected when blank regardless of any
    ''' option, so once one of these boxes has focus it cannot be left empty, even by mouse.
    ''' </summary>
    Private Sub TextEdit12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit12.Validating
        If Trim(TextEdit12.Text) = "" Then
            e.Cancel = True
            TextEdit12.Focus()
        End If
    End Sub

    Private Sub TextEdit18_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit18.Validating
        If Trim(TextEdit18.Text) = "" Then
            e.Cancel = True
            TextEdit18.Focus()
        End If
    End Sub

    Private Sub TextEdit19_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit19.Validating
        If Trim(TextEdit19.Text) = "" Then
            e.Cancel = True
            TextEdit19.Focus()
        End If
    End Sub

End Class
