' Pressing Enter or Tab in the narration grid copies the current row's narration into TextEdit4
' and moves focus there, caret at the end.
Imports DevExpress.Utils
Imports Microsoft.Office.Interop
Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty grid has no current row to read.
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit4.Text = CStr(NarrationDataGridView("colnarration", NarrationDataGridView.CurrentRow.Index).Value)
                TextEdit4.Focus()
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub


End Class
