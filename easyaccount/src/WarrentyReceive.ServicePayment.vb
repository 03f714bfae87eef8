' Drives keyboard entry for the service payment part of the warranty receive form. The supplier
' bill number must be filled in before focus moves to the service ledger combo and then
' CheckEdit1. When CheckEdit1 is checked, entry runs through ComboBoxEdit6, DateEdit7 and
' ComboBoxEdit5. Both paths end by showing GroupControl5 and focusing SimpleButton1. Selections in
' the two ledger combos store the chosen item's ItemData in ServiceLedgerID or BankCashLedgerID,
' but only while DataLoad is False.
Imports DevExpress.XtraEditors

Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit9.Validating
        ' Cancelling validation of a blank or whitespace-only entry keeps focus in the combo, so
        ' the user cannot leave it empty.
        If Trim(ComboBoxEdit9.Text) = "" Then e.Cancel = True : ComboBoxEdit9.Focus()
    End Sub

    Private Sub TextEdit11_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged

    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank bill number puts the warning in the status label, enables Timer1, shows a
            ' message box and returns focus here. A filled one moves on and turns the timer and
            ' label off.
            If Trim(TextEdit11.Text) = "" Then : ToolStripStatusLabel1.Text = "Please Type SUPPLIER SERVICE BILL NUMBER..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type SUPPLIER SERVICE BILL NUMBER..!!", "BILL NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit11.Focus()
            Else : ComboBoxEdit8.Focus()
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End If
          
        End If
    End Sub

    Private Sub TextEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit11.Validating
        ' Blocks leaving the field by mouse as well as by key, so the KeyDown check cannot be
        ' bypassed.
        If Trim(TextEdit11.Text) = "" Then
            e.Cancel = True
            TextEdit11.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ComboBoxEdit8.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Focus only advances once a ledger is chosen. An empty combo keeps the user here.
            If ComboBoxEdit8.Text <> "" Then CheckEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        If DataLoad = False Then
            ' SelectedIndex is -1 when nothing is selected, and indexing Items with it would fail.
            If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
            ' Items must be LedList objects, or the cast throws. ItemData of the chosen item
            ' becomes the service ledger ID.
            Dim selectedItem As LedList = CType(ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex), LedList)
            ServiceLedgerID = selectedItem.ItemData
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' This is the last field of the bank/cash path. A non-empty choice reveals
            ' GroupControl5 and moves on to SimpleButton1.
            If ComboBoxEdit5.Text <> "" Then
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If

    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        If DataLoad = False Then
            If ComboBoxEdit5.SelectedIndex < 0 Then Exit Sub
            Dim selectedItem As LedList = CType(ComboBoxEdit5.Properties.Items(ComboBoxEdit5.SelectedIndex), LedList)
            BankCashLedgerID = selectedItem.ItemData
        End If
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Unlike the other combos, this one advances even when empty.
            DateEdit7.Focus()
        End If
    End Sub

    Private Sub DateEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        ' If the whole date text is selected, the selection is collapsed, so the pressed key does
        ' not overwrite the entire date.
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then
            DateEdit7.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged

    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' The three bank/cash payment inputs are editable only while the box is checked.
        If CheckEdit1.Checked = True Then
            ComboBoxEdit5.Enabled = True
            ComboBoxEdit6.Enabled = True
            DateEdit7.Enabled = True
        Else
            ComboBoxEdit5.Enabled = False
            ComboBoxEdit6.Enabled = False
            DateEdit7.Enabled = False
        End If
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        ' Only Enter is handled here. Checked leads to ComboBoxEdit6 and then the date and
        ' bank/cash ledger. Unchecked skips them and goes straight to the final group and button.
        If e.KeyCode = Keys.Enter Then

            If CheckEdit1.Checked = True Then
                ComboBoxEdit6.Focus()
            Else
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If
    End Sub
End Class
