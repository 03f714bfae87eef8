' Edits a deduction grid and allocates received money to bills on the customer receipt form. In
' DataGridView2, the first three columns are edited through floating editors. CellClick or
' CellEnter places an editor over the cell and shows it. CellLeave copies the editor's text back
' into the cell and hides it. In DataGridView1, CheckEdit1 fills or clears the current row's
' received amount against what is still owed on that bill. CalcBalRecdAmt then recomputes the
' unallocated balance in Label5, and GetTotSelAmount recomputes the net total in Label4. Neither
' editor-opening handler acts while DataLoad is True.
Imports System.Data.SqlClient
Imports System.Threading
Imports CompanySetting
Imports DevExpress.XtraEditors

Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' Returns at once while DataLoad is True, so no editor opens over a cell during loading.
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ' The first column only ever offers "Less". When ReceiptID is above 0, the
                    ' editor starts from the row's stored lesscol value, and a blank value falls
                    ' back to "Less".
                    If ReceiptID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Less")
                            .Text = "Less"
                        End With
                    ElseIf ReceiptID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Less")
                            .Text = DataGridView2.Item("lesscol", DataGridView2.CurrentRow.Index).Value
                            If .Text = "" Then
                                .Text = "Less"
                            End If
                        End With
                    End If
                    ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left
                    ' and Top moves the editor into the coordinates of the grid's container. It
                    ' lines up with the cell only while the editor shares that container.
                    ComboBoxEdit6.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), _
                     (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), _
                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()

                End If

                If e.ColumnIndex = 1 Then
                    ' The cell value is copied into the editor as it stands, and CellLeave writes
                    ' the editor text back unchanged.
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), _
                     (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), _
                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()

                End If

                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), _
                     (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), _
                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Does the same as CellClick, so keyboard navigation into a cell opens the same floating
    ''' editor as a mouse click.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    If ReceiptID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Less")
                            .Text = "Less"
                        End With
                    ElseIf ReceiptID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Less")
                            .Text = DataGridView2.Item("lesscol", DataGridView2.CurrentRow.Index).Value
                            If .Text = "" Then
                                .Text = "Less"
                            End If
                        End With
                    End If

                    ComboBoxEdit6.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), _
                     (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), _
                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()

                End If

                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), _
                     (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), _
                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()

                End If


                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), _
                     (.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), _
                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()

                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Writes back only when the matching editor is visible. A cell whose editor was never opened,
    ''' such as one entered while DataLoad was True, is not overwritten with stale editor text.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If

            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If


            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to DateEdit1.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' The balance shown in Label5 is the TextEdit7 amount minus the sum of every curamountcol in
    ''' DataGridView1. For example, 2000 received with 600 and 500 allocated shows 900.00.
    ''' </summary>
    Private Sub CalcBalRecdAmt()
        Dim TotRAmt As Decimal = 0
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                TotRAmt = TotRAmt + CDec(.Item("curamountcol", i).Value)
            Next
        End With
        Label5.Text = FormatNumber((CDec(TextEdit7.Text) - TotRAmt), 2)
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' Label4 is refreshed before the row is adjusted and again afterwards. The comparison
        ' below uses Label5 as the last CalcBalRecdAmt left it.
        GetTotSelAmount()
        With DataGridView1
            If CheckEdit1.Checked = True Then
                ' The amount still owed is billamountcol minus partamtcol. If the balance covers
                ' it, the whole amount is taken. Otherwise only the balance is taken and the box
                ' is unchecked. For example, 1000 billed with 400 already paid leaves 600 owed;
                ' with a balance of 500, curamountcol becomes 500 and the box clears.
                If CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) <= CDec(Label5.Text) Then
                    .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value), CSGenDecNos)
                Else
                    .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(Label5.Text), CSGenDecNos)
                    ' Changing Checked here raises CheckedChanged again, and the unchecked branch
                    ' runs with the new amount. In the example, 500 is below 600, so the box stays
                    ' clear.
                    CheckEdit1.Checked = False
                End If
            Else
                ' When the box is unchecked but the row's amount already meets or exceeds what is
                ' owed, it is re-checked, so the box reflects whether the bill is fully covered.
                If CDec(.Item("curamountcol", .CurrentRow.Index).Value) >= CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) Then
                    CheckEdit1.Checked = True
                End If
            End If
            CalcBalRecdAmt()
            GetTotSelAmount()
        End With
        ' Stops Timer1 and hides the status label once a row has been adjusted.
        Timer1.Enabled = False
        ToolStripStatusLabel1.Visible = False
    End Sub


    ''' <summary>
    ''' Net total is the sum of curamountcol in DataGridView1 minus the sum of amountcol1 in
    ''' DataGridView2. For example, allocations of 500 and 300 less a 50 deduction give 750. Label4
    ''' is reset to "0.00" at Left 679 before GetLabelAlign lays out the new figure.
    ''' </summary>
    Private Sub GetTotSelAmount()
        Dim i As Integer = 0
        Dim TotRAmt As Decimal = 0

        With DataGridView1
            For i = 0 To .RowCount - 1
                TotRAmt = TotRAmt + CDec(.Item("curamountcol", i).Value)
            Next
        End With

        With DataGridView2
            For i = 0 To .RowCount - 1
                TotRAmt = TotRAmt - (.Item("amountcol1", i).Value)
            Next
        End With
        Label4.Text = "0.00"
        Label4.Left = 679
        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, (TotRAmt))
    End Sub

    ''' <summary>
    ''' Computes the same net total as GetTotSelAmount, but adds curamountcol values without CDec
    ''' and relies on implicit conversion.
    ''' </summary>
    Private Sub GetTotSelAmount1()
        Dim i As Integer = 0
        Dim TotRAmt As Decimal = 0
        With DataGridView1
            For i = 0 To .RowCount - 1
                TotRAmt = TotRAmt + .Item("curamountcol", i).Value
            Next
        End With
        With DataGridView2
            For i = 0 To .RowCount - 1
                TotRAmt = TotRAmt - (.Item("amountcol1", i).Value)
            Next
        End With
        Label4.Text = "0.00"
        Label4.Left = 679
        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, (TotRAmt))
    End Sub

End Class
