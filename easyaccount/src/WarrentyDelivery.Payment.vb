' Handles data entry for the payment part of a warranty delivery form: required-field checks,
' keyboard navigation and ledger selection. Enter or Tab moves focus along a fixed chain: bill
' number, then ComboBoxEdit8, then CheckEdit1, then either the payment inputs (ComboBoxEdit6,
' DateEdit7, ComboBoxEdit5, ComboBoxEdit4) or straight to SimpleButton1. Both routes end by
' showing GroupControl5. The selection handlers copy the chosen LedList's ItemData into the shared
' ServiceLedgerID and BankCashLedgerID fields, but only while DataLoad is False.
Imports DevExpress.XtraEditors
Imports easyaccount.EasyCommon
Imports easyaccount.easyStocks.EasyStocks
Imports easydll32.easyDatas
Imports easydll32.easyStrings
Imports easydll32.FindCode
Imports easydll32.easyReports32
Imports easydll32.easyDecimals

Partial Public Class WarrentyDelivery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancelling validation keeps focus here until the text holds more than whitespace, so the
    ''' field can't be left blank.
    ''' </summary>
    Private Sub ComboBoxEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit9.Validating
        If Trim(ComboBoxEdit9.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit9.Focus()
        End If
    End Sub
    Private Sub TextEdit11_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged

    End Sub
    ''' <summary>
    ''' A blank bill number writes the prompt to the status bar, starts Timer1 and shows a message
    ''' box. A filled one moves on, stops Timer1 and hides the status label.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit11.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CUSTOMER SERVICE BILL NUMBER..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type CUSTOMER SERVICE BILL NUMBER..!!", "BILL NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' This repeats the KeyDown check for focus changes that don't come from Enter or Tab, such as
    ''' mouse clicks.
    ''' </summary>
    Private Sub TextEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit11.Validating
        If Trim(TextEdit11.Text) = "" Then
            e.Cancel = True
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The list opens as soon as the combo gets focus, so the user can pick without an extra click.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ComboBoxEdit8.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank combo keeps focus, so the chain cannot move past the service ledger until
            ' one is chosen.
            If Not ComboBoxEdit8.Text = "" Then
                CheckEdit1.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' DataLoad is checked so that filling or setting the combo in code doesn't overwrite the
        ' stored ID.
        If DataLoad = False Then
            Dim list As LedList
            ' A negative index means nothing is selected, and leaving here avoids indexing Items
            ' with it.
            If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
            list = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
            ' Each item is a LedList, and its ItemData becomes the ledger ID kept for the payment.
            ServiceLedgerID = list.ItemData
        End If
    End Sub
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not ComboBoxEdit5.Text = "" Then
                ComboBoxEdit4.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' This works the same way as ComboBoxEdit8, but it fills BankCashLedgerID instead.
        If DataLoad = False Then
            Dim list As LedList
            If ComboBoxEdit5.SelectedIndex < 0 Then Exit Sub
            list = ComboBoxEdit5.Properties.Items(ComboBoxEdit5.SelectedIndex)
            BankCashLedgerID = list.ItemData
        End If
    End Sub
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown

        ' Unlike the other combos, this one moves on even when it is empty.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit7.Focus()
        End If
    End Sub
    Private Sub DateEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        ' When the whole date is selected, the selection is collapsed so the next key doesn't
        ' replace the entire date.
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then
            DateEdit7.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If
    End Sub
    ''' <summary>
    ''' This is the end of the checked route, and it reaches the same final state as an unchecked
    ''' CheckEdit1.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' The four payment inputs are turned on or off together, so an unchecked box skips them
        ' completely.
        If CheckEdit1.Checked = True Then
            ComboBoxEdit4.Enabled = True
            ComboBoxEdit5.Enabled = True
            ComboBoxEdit6.Enabled = True
            DateEdit7.Enabled = True
        Else
            ComboBoxEdit4.Enabled = False
            ComboBoxEdit5.Enabled = False
            ComboBoxEdit6.Enabled = False
            DateEdit7.Enabled = False
        End If
    End Sub
    Private Sub CheckEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        ' Only Enter is handled here, not Tab.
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
