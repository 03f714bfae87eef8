' Lets the user confirm a row of DataGridView4 with Enter or Tab, passing its incol text and
' iidcol number to DataLoad and then hiding GroupControl7; the three TextEdit change handlers are
' empty.
Partial Public Class Kit
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Stops the grid's own Enter/Tab navigation from also running.
            e.Handled = True
            With DataGridView4
                ' With no current row nothing loads, yet GroupControl7 is still hidden.
                If .CurrentRow IsNot Nothing Then
                    Call DataLoad(CStr(.Item("incol", .CurrentRow.Index).Value), CInt(.Item("iidcol", .CurrentRow.Index).Value))
                End If
            End With
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

End Class
