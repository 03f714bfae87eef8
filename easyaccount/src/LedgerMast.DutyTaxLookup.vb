' Lets the user pick a duty or tax entry for a ledger from a lookup grid, with the grid and query
' chosen by the duty type shown in ComboBoxEdit6. When TextEdit10 gains focus, the matching
' dataset table is filled, either with every row of that type or with rows matching the typed
' text, and its grid is shown. Key handling then moves focus into the grid on the arrow keys. On
' Enter or Tab it copies the grid's current row into the description, rate, calculation method and
' ID fields, hides the grid and clears the error indicators. Both handlers share form state:
' DutyTaxID, IsDTSalesTax, FocusFrom, Timer1, DxErrorProvider1 and ToolStripStatusLabel1.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every time TextEdit10 gains focus, so returning to the box re-queries the grid with the
    ''' current text. A blank or whitespace-only box loads the unfiltered list; any other text uses
    ''' the Like query. A failed query only shows its message, and the grid stays visible with
    ''' whatever rows it already holds. FBT and Other Duty have no grid and do nothing here.
    ''' </summary>
    Private Sub TextEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus
        ' VAT and CST share the VATMastQuery table and grid and differ only in the type string
        ' passed to the query.
        If ComboBoxEdit6.Text = "VAT" Then
            VATMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAVATMastQuery.FillByVATDescType(Me.EasyaccountDataSet.VATMastQuery, "VAT")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    ' The emptiness test uses Trim, but the untrimmed text is what gets passed, so
                    ' leading or trailing spaces reach the Like query as typed.
                    Me.TAVATMastQuery.FillByVATDescTypeLike(Me.EasyaccountDataSet.VATMastQuery, TextEdit10.Text, "VAT")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
        ElseIf ComboBoxEdit6.Text = "CST" Then
            VATMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAVATMastQuery.FillByVATDescType(Me.EasyaccountDataSet.VATMastQuery, "CST")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    Me.TAVATMastQuery.FillByVATDescTypeLike(Me.EasyaccountDataSet.VATMastQuery, TextEdit10.Text, "CST")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Service Tax" Then
            ' Service Tax, TDS, TCS and Excise each have their own table and grid, and their
            ' queries take no type argument.
            STMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TASTMastQuery.FillBySTName(Me.EasyaccountDataSet.STMastQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    Me.TASTMastQuery.FillBySTNameLike(Me.EasyaccountDataSet.STMastQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "TDS" Then
            TDSCatQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "TCS" Then
            TCSCatQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TATCSCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TATCSCatQuery.FillByTCSCatLike(Me.EasyaccountDataSet.TCSCatQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
        ElseIf ComboBoxEdit6.Text = "Excise" Then
            ExciseMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAExciseMastQuery.FillByExciseDuty(Me.EasyaccountDataSet.ExciseMastQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAExciseMastQuery.FillByExciseDutyLike(Me.EasyaccountDataSet.ExciseMastQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "FBT" Then

        ElseIf ComboBoxEdit6.Text = "Other Duty" Then
        End If

    End Sub


    ''' <summary>
    ''' Arrow keys and Enter/Tab are handled in two separate If blocks; a key code matches at most
    ''' one of them.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If ComboBoxEdit6.Text = "VAT" Or ComboBoxEdit6.Text = "CST" Then
                ' Focus enters the grid only when it has rows; with an empty grid the caret stays
                ' in TextEdit10.
                If VATMastQueryDataGridView.RowCount > 0 Then
                    ' FocusFrom is set to "DTLedger" only for the VAT/CST and Service Tax grids;
                    ' the TDS, TCS and Excise branches leave it unchanged.
                    FocusFrom = "DTLedger"
                    VATMastQueryDataGridView.Focus()
                Else
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "Service Tax" Then
                If STMastQueryDataGridView.RowCount > 0 Then
                    FocusFrom = "DTLedger"
                    STMastQueryDataGridView.Focus()
                Else
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "TDS" Then
                If TDSCatQueryDataGridView.RowCount > 0 Then
                    TDSCatQueryDataGridView.Focus()
                Else
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "TCS" Then
                If TCSCatQueryDataGridView.RowCount > 0 Then
                    TCSCatQueryDataGridView.Focus()
                Else
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "Excise" Then
                If ExciseMastQueryDataGridView.RowCount > 0 Then
                    ExciseMastQueryDataGridView.Focus()
                Else
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "FBT" Then

            ElseIf ComboBoxEdit6.Text = "Other Duty" Then
            End If

        End If
        ' Enter or Tab commits the current grid row for the selected duty type.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank box is rejected before the type is checked, so this message covers every
            ' type, FBT and Other Duty included.
            If Trim(TextEdit10.Text) = "" Then
                ' The error path sets the status text, starts Timer1, puts an information icon on
                ' TextEdit10, shows a modal box and returns focus. The success paths reverse this
                ' by clearing errors, stopping Timer1 and hiding the label.
                ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Tax..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Tax..!!", ErrorType.Information)
                MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Tax..!!", ComboBoxEdit6.Text & " TAX..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit10.Focus()

            ElseIf ComboBoxEdit6.Text = "VAT" Or ComboBoxEdit6.Text = "CST" Then
                ' Non-blank text with no matching rows ends in the Else branch, which clears the
                ' box and asks again.
                If VATMastQueryDataGridView.RowCount > 0 Then
                    With VATMastQueryDataGridView
                        ' Values come from CurrentRow, the grid's highlighted row: the row the
                        ' user moved to with the arrow keys, or otherwise whichever row the grid
                        ' made current after the fill.
                        TextEdit10.Text = .Item("VatDescCol", .CurrentRow.Index).Value
                        ' The rate is formatted with the CSGenDecNos format string before display.
                        TextEdit11.Text = Format(.Item("VATPerCol", .CurrentRow.Index).Value, CSGenDecNos)
                        DutyTaxID.Text = .Item("vatidcol", .CurrentRow.Index).Value
                        ' IsDTSalesTax is set only in this VAT/CST branch; the other types leave
                        ' its previous value in place.
                        IsDTSalesTax = .Item("isSalescol", .CurrentRow.Index).Value
                        ' The next field depends on the type: ComboBoxEdit7 for VAT/CST and
                        ' Excise, TextEdit2 for Service Tax and TCS, and TextEdit11 for TDS and
                        ' Other Duty.
                        ComboBoxEdit7.Focus()
                        VATMastQueryDataGridView.Visible = False
                        DxErrorProvider1.ClearErrors()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False

                    End With
                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Class..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Class..!!", ErrorType.Information)
                    MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Class..!!", ComboBoxEdit6.Text & " CLASS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "Service Tax" Then
                If STMastQueryDataGridView.RowCount > 0 Then
                    With STMastQueryDataGridView
                        TextEdit10.Text = .Item("stnameCol", .CurrentRow.Index).Value
                        ' Service Tax reads no rate column, so the rate is reset to "0.00" and the
                        ' calculation method is cleared.
                        TextEdit11.Text = "0.00"
                        ComboBoxEdit7.Text = ""
                        DutyTaxID.Text = .Item("stidcol", .CurrentRow.Index).Value
                        TextEdit2.Focus()
                        STMastQueryDataGridView.Visible = False
                        DxErrorProvider1.ClearErrors()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With

                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Category..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Category..!!", ErrorType.Information)
                    MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Category..!!", ComboBoxEdit6.Text & " CATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "TDS" Then
                If TDSCatQueryDataGridView.RowCount > 0 Then
                    With TDSCatQueryDataGridView
                        TextEdit10.Text = .Item("tdscatCol", .CurrentRow.Index).Value
                        ' TDS starts with a rate of "0.00" and then shows and enables TextEdit11
                        ' with its label, placing focus there so the rate can be typed in.
                        TextEdit11.Text = "0.00"
                        ComboBoxEdit7.Text = ""
                        DutyTaxID.Text = .Item("tdsidcol", .CurrentRow.Index).Value
                        Label33.Visible = True
                        TextEdit11.Enabled = True
                        TextEdit11.Visible = True
                        TextEdit11.Focus()
                        TDSCatQueryDataGridView.Visible = False
                        DxErrorProvider1.ClearErrors()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False

                    End With
                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Class..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Category..!!", ErrorType.Information)
                    MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Category..!!", ComboBoxEdit6.Text & " CATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "TCS" Then
                If TCSCatQueryDataGridView.RowCount > 0 Then
                    With TCSCatQueryDataGridView
                        TextEdit10.Text = .Item("tcscatCol", .CurrentRow.Index).Value
                        ' TCS, like Service Tax, stores only the category name and ID, with a zero
                        ' rate and an empty calculation method.
                        TextEdit11.Text = "0.00"
                        ComboBoxEdit7.Text = ""
                        DutyTaxID.Text = .Item("tcsidcol", .CurrentRow.Index).Value
                        TextEdit2.Focus()
                        TCSCatQueryDataGridView.Visible = False
                        DxErrorProvider1.ClearErrors()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False

                    End With
                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Category..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Category..!!", ErrorType.Information)
                    MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Category..!!", ComboBoxEdit6.Text & " CATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "Excise" Then
                If ExciseMastQueryDataGridView.RowCount > 0 Then
                    With ExciseMastQueryDataGridView
                        TextEdit10.Text = .Item("excisedutyCol", .CurrentRow.Index).Value
                        ' Excise is the only type that fills ComboBoxEdit7 from the row, using its
                        ' calcmethod column alongside the formatted rate.
                        TextEdit11.Text = Format(.Item("extaxCol", .CurrentRow.Index).Value, CSGenDecNos)
                        ComboBoxEdit7.Text = .Item("calcmethodCol", .CurrentRow.Index).Value
                        DutyTaxID.Text = .Item("exciseidcol", .CurrentRow.Index).Value
                        ComboBoxEdit7.Focus()
                        ExciseMastQueryDataGridView.Visible = False
                        DxErrorProvider1.ClearErrors()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Duty..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Duty..!!", ErrorType.Information)
                    MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Duty..!!", ComboBoxEdit6.Text & " DUTY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Focus()

                End If
            ElseIf ComboBoxEdit6.Text = "FBT" Then
            ElseIf ComboBoxEdit6.Text = "Other Duty" Then
                ' Other Duty has no lookup: any non-blank text is accepted as the description, and
                ' DutyTaxID gets the fixed value "1000".
                If Trim(TextEdit10.Text) <> "" Then
                    TextEdit11.Focus()
                    DutyTaxID.Text = "1000"
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select " & ComboBoxEdit6.Text & " Duty..!!"
                    Timer1.Enabled = True
                    DxErrorProvider1.SetError(TextEdit10, "Please Select " & ComboBoxEdit6.Text & " Duty..!!", ErrorType.Information)
                    MessageBox.Show("Please Select " & ComboBoxEdit6.Text & " Duty..!!", ComboBoxEdit6.Text & " DUTY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Focus()
                End If

            End If
        End If

    End Sub

End Class
