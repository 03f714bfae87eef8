' Handles the godown lookup grid and the row buttons for DataGridView2 on the job bill form.
' Pressing Enter or Tab in the godown lookup writes the chosen godown into the current line of
' DataGridView1. It then hides the lookup and moves the cursor on according to that line's unit
' type. Three buttons edit DataGridView2 in place: one inserts a blank row above the current one,
' and two move the current row down or up by removing it and reinserting it one position away.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridView

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' An empty lookup grid does nothing, so the panel stays open. The target line is
                ' DataGridView1's current row, so that grid must have one.
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value 'godown id
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    ' Multiple-unit lines go to the unit quantity cell next and single-unit lines
                    ' go straight to the price. Any other value leaves the current cell where it
                    ' is, though the lookup is still hidden.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If
                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        'Moves DOWN a record in the grid layout
        With DataGridView2
            Dim index As Integer
            Dim row As DataGridViewRow

            ' The last row is excluded so index + 1 stays in range.
            If .CurrentRow IsNot Nothing AndAlso (.CurrentRow.Index >= 0) AndAlso (.CurrentRow.Index < .RowCount - 1) AndAlso .RowCount > 1 Then
                index = DataGridView2.CurrentCell.RowIndex
                row = DataGridView2.CurrentRow
                ' The row is detached before being inserted again. For example, after the row at 2
                ' is removed, its old neighbour shifts up to 2, so inserting at 3 places the moved
                ' row just below it.
                DataGridView2.Rows.Remove(row)
                DataGridView2.Rows.Insert(index + 1, row)
            End If
        End With

    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            If .RowCount = 0 Then
                .Rows.Add()
            ' At the top the new row goes in at index 0 and the cursor goes to its addlesscol
            ' cell.
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = .Item("addlesscol", 0)
            Else
                ' Inserting at the current index pushes the current row down one, so
                ' CurrentRow.Index - 1 is the new blank row. For example, current row 3 becomes 4
                ' and the cursor lands on row 3.
                .Rows.Insert(.CurrentRow.Index, 1)
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            Dim index As Integer
            Dim row As DataGridViewRow

            ' Index 0 is excluded so index - 1 never goes below zero. For example, a row at 2 is
            ' removed and reinserted at 1, above its former neighbour.
            If .CurrentRow IsNot Nothing AndAlso (.CurrentRow.Index >= 1) AndAlso .RowCount > 1 Then
                index = DataGridView2.CurrentCell.RowIndex
                row = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(row)
                DataGridView2.Rows.Insert(index - 1, row)
            End If
        End With


    End Sub

    ''' <summary>
    ''' Empty, so clicks on cell content in either grid take no action.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub PartyMastQueryDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PartyMastQueryDataGridView.CellContentClick

    End Sub

End Class
