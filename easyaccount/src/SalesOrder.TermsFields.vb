' Handles keyboard and validation events for a block of sales order fields. It keeps focus in
' TextEdit25 until it holds a positive number. It fills TextEdit17 with a round-off amount worked
' out from the value TotalCalc leaves in Label1. It chains Enter/Tab from TextEdit10 through
' TextEdit16. The LoadingExData flag stops the round-off fill while existing data is loading.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''===========================================================================================
#Region "Validating Sales Invoice Date"
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        ' Val returns 0 for empty or non-numeric text, so blank, zero, negative or unparsable
        ' input all cancel validation and keep the user in this field.
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub
#End Region
    ''===========================================================================================
#Region "Discount Percent Change"

    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        ' Skipped while existing data loads, so the loaded value is not overwritten.
        If LoadingExData = True Then Exit Sub
        TextEdit17.Text = 0
        TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)
        Dim DecAmt, DecAmt2 As Decimal
        DecAmt2 = 0
        DecAmt = 0
        ' TotalCalc must run before Label1 is read, so the fraction below comes from current
        ' values.
        TotalCalc()
        ' Scaling by 100 and taking Mod 100 isolates the hundredths. For 1234.37 this gives
        ' 123437, remainder 37, so the field becomes -0.37. For 1234.68 the remainder is 68, so
        ' the field becomes (100-68)/100 = 0.32. Either way, adding the field to that value gives
        ' a whole number, and exactly .50 goes down to -0.50.
        DecAmt = CDec(Label1.Text) * 100
        DecAmt2 = Val(DecAmt Mod 100)
        If DecAmt2 <= Val(50) Then
            TextEdit17.Text = (Val(DecAmt2 / 100)) * -1
        ElseIf DecAmt2 > Val(50) Then
            TextEdit17.Text = Val(100 - DecAmt2) / 100
        End If
    End Sub
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        ' Enter or Tab recomputes totals with the typed value before moving on to ComboBoxEdit7.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TotalCalc()
            ComboBoxEdit7.Focus()
        End If
    End Sub
#End Region
    ''===========================================================================================
#Region "New Customer Address Fileds"
    ''' <summary>
    ''' Enter or Tab in each address field moves to the next one, in order from TextEdit10 to
    ''' TextEdit16.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The typed character is replaced by what CurBalance.TCase returns for it, given the text
    ''' already in the field; each address field below does the same.
    ''' </summary>
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit10.Text)
    End Sub
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit12.Focus()
        End If
    End Sub
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit11.Text)
    End Sub
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit13.Focus()
        End If
    End Sub
    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit12.Text)
    End Sub
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub
    Private Sub TextEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit13.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit13.Text)
    End Sub
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub
    Private Sub TextEdit14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit14.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit14.Text)
    End Sub
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit16.Focus()
        End If
    End Sub
    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit15.Text)
    End Sub
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The last address field ends the chain: GroupControl5 is shown and focus goes to
            ' SimpleButton1.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit16.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit16.Text)
    End Sub
#End Region

End Class
