' Handles line-amount and total editing on the purchase cash bill form. When a unit choice or a
' discount is confirmed with Enter or Tab, the current row of DataGridView1 gets its amount
' recomputed by CurBalance.AmountCalc, then FindTaxLedger runs and TotalCalc refreshes the two
' total labels. DataGridView2 holds add/less adjustments. These are edited through floating
' controls (ComboBoxEdit6, TextEdit24, TextEdit25): entering or clicking a cell places one over
' the cell, and leaving the cell writes its text back and hides it. The flags DGVLoad and
' DataLoadDGV2 suppress totals and overlay editing while the grids are being filled, and
' ComboBoxEdit1 lists stored bill reference numbers and reloads the form for the chosen one.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration "

#End Region

    ''' <summary>
    ''' Runs when the unit choice in ComboBoxEdit5 is confirmed. Its text goes into the second
    ''' argument of AmountCalc in place of the row's priceunitcol value, and the row's stored discol
    ''' value supplies the discount, so the amount reflects the new unit before the discount is
    ''' typed.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, _
                     .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, _
             .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, _
                 .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                ' Uses the same GridMask(2) format as the discount handler, so amounts look alike
                ' whichever edit produced them.
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' Moving to the discount cell makes the discount step follow the unit step for the
                ' same row.
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        ' The mask is set again on every focus, so the discount box always takes the format
        ' TextMask(2) gives.
        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
    End Sub

    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' A negative discount is refused. The status bar, the timer and a message box all
                ' name the current item, and focus stays in the box, so the row is not advanced.
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Exit Sub
                End If

                ' A blank entry means no discount: empty text becomes "0.00" before AmountCalc
                ' reads it.
                If Trim(TextEdit23.Text) = "" Or Val(TextEdit23.Text) < 0 Then
                    TextEdit23.Text = "0.00"
                End If

                With DataGridView1
                    ' Unlike the unit handler, this uses the row's stored priceunitcol with the
                    ' typed discount, giving the row's final amount.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, _
                      .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, _
                      .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    FindTaxLedger()
                    TotalCalc()

                    ' When the edited row is the grid's last row, a row is appended so there is
                    ' always a next row to move to; its olditemidcol starts at 0.
                    If .CurrentRow.Index = .RowCount - 1 Then                   'For Last   
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If

                    ' Once CurrentCell moves, CurrentRow is the next row, so the lines below
                    ' initialise that row. For example, leaving row index 2 lands on index 3,
                    ' whose serial number becomes 4.
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    .Item("discol", .CurrentRow.Index).Value = 0
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    .Item("godidcol", .CurrentRow.Index).Value = 0
                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                    ' The entry was accepted, so the timer and status text left by an earlier
                    ' refusal are cleared.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called only for its label updates; nothing is returned. It does nothing while DGVLoad is
    ''' True, so filling the grid row by row does not recalculate at each step.
    ''' </summary>
    Private Function TotalCalc()
        If DGVLoad = False Then
            Dim i As Integer = 0

            Dim ItemAmt As Decimal = 0
            Dim AddlessAmt As Decimal = 0

            ' Every row of DataGridView1 is summed into the item subtotal shown in Label2.
            For i = 0 To DataGridView1.RowCount - 1
                ItemAmt += DataGridView1.Item("amountcol", i).Value
            Next

            Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, CStr(ItemAmt))
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    ' Rows marked Add raise the adjustment and rows marked Less lower it; a row
                    ' with any other mark adds nothing.
                    If DataGridView2.Item("addlessCol", i).Value = "Add" Then
                        AddlessAmt += DataGridView2.Item("amountcol1", i).Value
                    ElseIf DataGridView2.Item("addlesscol", i).Value = "Less" Then
                        AddlessAmt -= DataGridView2.Item("amountcol1", i).Value
                    End If
                Next
            End If
            ' Net total = items + adjustments + TextEdit17's value, which CDec must be able to
            ' convert. For example, items 1000, an Add of 50, a Less of 20 and 5 in TextEdit17
            ' give 1035.
            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr(ItemAmt + AddlessAmt + CDec(TextEdit17.Text)))
        End If
    End Function

    ''' <summary>
    ''' Clicking a cell floats an editor over it; the body matches DataGridView2_CellEnter, so a
    ''' change to one usually belongs in both.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' Skipped while DataLoadDGV2 is set, so loading rows does not pop up editors.
        If DataLoadDGV2 = True Then Exit Sub

        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    ' A stored Add/Less mark is shown only when the row already has a positive
                    ' amount; new or zero rows start at Add.
                    If .Item("amountcol1", e.RowIndex).Value > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If

                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the editor over the cell in the grid's parent, sized to the
                    ' current cell.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    ' Column 1 is edited in TextEdit24, starting from the cell's current value.
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    ' Column 2 is edited in TextEdit25 in the same way.
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Repeats the click logic, so moving into a cell by keyboard opens its editor as well.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoadDGV2 = True Then Exit Sub

        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    If .Item("amountcol1", e.RowIndex).Value > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If

                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the overlay editor for the column being left and hides it. The Visible checks mean a
    ''' cell takes a value only if its editor was shown. This handler has no DataLoadDGV2 guard and
    ''' does not call TotalCalc.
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

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ' Opening the dropdown at once lets Add or Less be picked without another click.
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank choice keeps focus here. Otherwise, moving to detailscol fires CellLeave,
            ' which writes the combo text into the cell.
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        ' Refills the bill number list from purbillmain on every click, filtered by company,
        ' accounting year and IsDummyBill, which is passed as text.
        Try
            Dim strCon As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using Cn As SqlConnection = New SqlConnection(strCon)
            Cn.Open()

            Dim sql As String = ""

            ' With SeparateCashBillNo set, only rows marked 'Cash Bill' are listed.
            If SeparateCashBillNo = False Then
                ' Descending order puts the highest reference numbers first in the list.
                sql = "SELECT purbillrefno FROM purbillmain WHERE isotherbill=@isotherbill and year=@year and compid=@compid order by purbillrefno DESC"
            Else
                sql = "SELECT purbillrefno FROM purbillmain WHERE isotherbill=@isotherbill and creditcash='Cash Bill' and year=@year and compid=@compid order by purbillrefno DESC"
            End If

            Dim cmd As New SqlCommand(sql, Cn)
            cmd.Parameters.AddWithValue("@isotherbill", CStr(IsDummyBill))
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim sdr As SqlDataReader = cmd.ExecuteReader()

            ' The old list is cleared only when rows come back, so an empty result leaves the
            ' previous items in place.
            If sdr.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                Do While sdr.Read
                    ComboBoxEdit1.Properties.Items.Add(sdr.Item("purbillrefno"))
                Loop
            End If
            Cn.Close()
            End Using
        Catch ex As Exception
            ' Connection or query failures are reported in a message box with Err's description
            ' and number.
            MsgBox(Err.Description & " - " & CStr(Err.Number))
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Only text that parses as an integer triggers DataReload with that reference number and
        ' 0; any other text is ignored.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub
End Class
