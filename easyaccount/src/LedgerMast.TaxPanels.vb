' Manages the tax options on the ledger master form, each with a checkbox, a pop-up detail panel
' and a lookup grid for picking a master record. Each *Setting function shows or hides one tax
' checkbox in GroupControl2. Each enabled checkbox is placed 25 below the previous one through the
' shared ObjTop, so the order of the calls fixes the order on screen. Ticking a checkbox opens its
' detail panel just under it, centred in GroupControl2. Most handlers do nothing while ReLoad is
' True. In each lookup, focus or typing in a text box refills a dataset table, an arrow key moves
' to the grid, and Enter or Tab copies the current row's name and ID into the form.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

#Region "Post VAT/ST"
    ''' <summary>
    ''' Opens the service tax panel just below the checkbox. Because of the ReLoad guard, setting
    ''' Checked from code while ReLoad is True neither opens nor hides the panel.
    ''' </summary>
    Private Sub CheckEdit7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit7.CheckedChanged

        If ReLoad = False Then

            If CheckEdit7.Checked = True Then
                PanelST.Visible = True
                PanelST.BringToFront()
                PanelST.Top = CheckEdit7.Top + 25
                ' Centres the panel across the group box: for a width of 400 and a panel of 300,
                ' Left is (400 - 300) / 2 = 50.
                PanelST.Left = (GroupControl2.Width - PanelST.Width) / 2
                ' Moving focus to TextEdit9 runs its GotFocus handler, which shows and fills the
                ' service tax grid at once.
                TextEdit9.Focus()
            Else
                PanelST.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' TDS and TCS share PanelTDSTCS. When TCS is both enabled and active, ticking TDS unticks and
    ''' hides the TCS checkbox, so only one of the two can be in use.
    ''' </summary>
    Private Sub CheckEdit8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit8.CheckedChanged

        If ReLoad = False Then

            If CheckEdit8.Checked = True Then
                If CSTaxEnableTCS Then
                    If TCSTax Then
                        ' If CheckEdit9 was ticked, unticking it runs CheckEdit9_CheckedChanged,
                        ' which hides PanelTDSTCS. The panel is shown again further down, so this
                        ' line must stay before that step.
                        CheckEdit9.Checked = False
                        CheckEdit9.Visible = False
                    End If
                End If
                ' The labels are rewritten on each tick because the same panel also serves TCS
                ' with different captions.
                Label42.Text = "Deductee Type"
                Label39.Text = "TDS Lower Rate %"
                PanelTDSTCS.Visible = True
                PanelTDSTCS.BringToFront()
                PanelTDSTCS.Top = CheckEdit8.Top + 25
                PanelTDSTCS.Left = (GroupControl2.Width - PanelTDSTCS.Width) / 2
                ComboBoxEdit11.Focus()
            ElseIf Not CheckEdit8.Checked Then
                If CSTaxEnableTCS Then
                    If TCSTax Then
                        CheckEdit9.Visible = True
                    End If
                End If
                PanelTDSTCS.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and it always returns Nothing; callers
    ''' use it only for its effect. It adds 25 to ObjTop before placing the checkbox. For example,
    ''' with ObjTop at 10 and VAT then ST both enabled, VAT sits at 35 and ST at 60. A disabled
    ''' option hides its checkbox and takes no space.
    ''' </summary>
    Private Function VATSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            GroupControl2.Visible = True
            CheckEdit3.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit3.Top = ObjTop
        Else
            CheckEdit3.Visible = False
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Works like VATSetting for the service tax checkbox, which opens PanelST.
    ''' </summary>
    Private Function STSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            GroupControl2.Visible = True
            CheckEdit7.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit7.Top = ObjTop
        Else
            CheckEdit7.Visible = False
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Also records TDSTax. CheckEdit9_CheckedChanged reads it to decide whether the TDS checkbox
    ''' may be hidden or shown again.
    ''' </summary>
    Private Function TDSSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            TDSTax = True
            GroupControl2.Visible = True
            CheckEdit8.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit8.Top = ObjTop
        Else
            TDSTax = False
            CheckEdit8.Visible = False
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Records TCSTax, which CheckEdit8_CheckedChanged reads, and otherwise positions CheckEdit9
    ''' like the other settings.
    ''' </summary>
    Private Function TCSSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            TCSTax = True
            GroupControl2.Visible = True
            CheckEdit9.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit9.Top = ObjTop
        Else
            TCSTax = False
            CheckEdit9.Visible = False
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The excise popup editor is given the same Top as its checkbox, so the two share one row and
    ''' one 25-unit step.
    ''' </summary>
    Private Function ExciseSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            GroupControl2.Visible = True
            CheckEdit10.Visible = True
            PopupContainerEdit10.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit10.Top = ObjTop
            PopupContainerEdit10.Top = ObjTop
        Else
            PopupContainerEdit10.Visible = False
            CheckEdit10.Visible = False
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Positions the FBT checkbox. Ticking it opens PanelFBT.
    ''' </summary>
    Private Function FBTSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            GroupControl2.Visible = True
            CheckEdit11.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit11.Top = ObjTop
        Else
            CheckEdit11.Visible = False
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Positions the depreciation checkbox. Ticking it opens PanelDepri.
    ''' </summary>
    Private Function DepriSetting(ByVal BoolVar As Boolean)
        If BoolVar = True Then
            GroupControl2.Visible = True
            CheckEdit13.Visible = True
            ObjTop = ObjTop + 25
            CheckEdit13.Top = ObjTop
        Else
            CheckEdit13.Visible = False
        End If
        Return Nothing
    End Function

#End Region


    ''' <summary>
    ''' Mirror of CheckEdit8_CheckedChanged with TCS captions. Ticking it unticks and hides the TDS
    ''' checkbox when TDS is enabled and active, and that cascade hides the panel before it is shown
    ''' again below.
    ''' </summary>
    Private Sub CheckEdit9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit9.CheckedChanged

        If ReLoad = False Then

            If CheckEdit9.Checked = True Then
                If CSTaxEnableTDS Then
                    If TDSTax Then
                        CheckEdit8.Checked = False
                        CheckEdit8.Visible = False
                    End If
                End If
                Label42.Text = "Collectee Type"
                Label39.Text = "TCS Lower Rate %"
                PanelTDSTCS.Visible = True
                PanelTDSTCS.BringToFront()
                PanelTDSTCS.Top = CheckEdit9.Top + 25
                PanelTDSTCS.Left = (GroupControl2.Width - PanelTDSTCS.Width) / 2
                ComboBoxEdit11.Focus()
            ElseIf Not CheckEdit9.Checked Then
                If CSTaxEnableTDS Then
                    If TDSTax Then
                        CheckEdit8.Visible = True
                    End If
                End If
                PanelTDSTCS.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unlike the other checkbox handlers, this one has no ReLoad guard. Setting Checked from code
    ''' also enables the popup editor and opens its popup.
    ''' </summary>
    Private Sub CheckEdit10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit10.CheckedChanged

        If CheckEdit10.Checked = True Then
            PopupContainerEdit10.Enabled = True
            PopupContainerEdit10.ShowPopup()
        ElseIf Not CheckEdit10.Checked Then
            PopupContainerEdit10.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same layout rule as the other panels, but PanelFBT is not brought to the front.
    ''' </summary>
    Private Sub CheckEdit11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit11.CheckedChanged  '' Posting Without FBT..!!

        If ReLoad = False Then

            If CheckEdit11.Checked = True Then
                PanelFBT.Visible = True
                PanelFBT.Top = CheckEdit11.Top + 25
                PanelFBT.Left = (GroupControl2.Width - PanelFBT.Width) / 2
                TextEdit19.Focus()
            Else
                PanelFBT.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the depreciation panel under its checkbox and moves focus to TextEdit1.
    ''' </summary>
    Private Sub CheckEdit13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit13.CheckedChanged  '' Posting Without Depreciation..!!

        If ReLoad = False Then

            If CheckEdit13.Checked = True Then
                PanelDepri.Visible = True
                PanelDepri.Top = CheckEdit13.Top + 25
                PanelDepri.Left = (GroupControl2.Width - PanelDepri.Width) / 2
                TextEdit1.Focus()
            Else
                PanelDepri.Visible = False
            End If

        End If

    End Sub

#Region "Service Tax Description"
    ''' <summary>
    ''' Shows the grid and loads service tax masters. Blank or whitespace-only text loads the full
    ''' list; otherwise a name-like query runs with the raw text. A database error appears in a
    ''' message box and the handler carries on.
    ''' </summary>
    Private Sub TextEdit9_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.GotFocus
        STMastQueryDataGridView.Visible = True
        If Trim(TextEdit9.Text) = "" Then
            Try
                TASTMastQuery.FillBySTName(EasyaccountDataSet.STMastQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TASTMastQuery.FillBySTNameLike(EasyaccountDataSet.STMastQuery, TextEdit9.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the grid only when it has rows. FocusFrom "STLedger" tells the
    ''' grid's KeyDown handler to write back to this panel.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            If STMastQueryDataGridView.RowCount > 0 Then
                FocusFrom = "STLedger"
                STMastQueryDataGridView.Focus()
            Else
                TextEdit9.Focus()
            End If
        End If
        ' Enter or Tab with blank text raises a reminder four ways: status label, Timer1, error
        ' icon and message box. With rows present, the grid's current row is taken even if the
        ' typed text is only a partial match.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit9.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select SERVICE TAX Description..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit9, "Please Select SERVICE TAX Description..!!", ErrorType.Information)
                MessageBox.Show("Please Select SERVICE TAX Description..!!", "SERVICE TAX DESCRIPTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit9.Focus()
            ElseIf STMastQueryDataGridView.RowCount > 0 Then
                With STMastQueryDataGridView
                    ' Setting TextEdit9.Text here raises TextChanged, which requeries the grid
                    ' with the chosen name.
                    TextEdit9.Text = .Item("stnamecol", .CurrentRow.Index).Value
                    ServiceTaxID.Text = .Item("stidcol", .CurrentRow.Index).Value
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    CloseBtnST.Focus()
                    STMastQueryDataGridView.Visible = False
                End With
            Else
                ' No matching rows: clears any earlier warning and keeps focus in the box.
                TextEdit9.Focus()
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requeries on every text change, with the same two queries as GotFocus. Unlike the VAT box,
    ''' there is no ReLoad guard, so text set from code also runs a query.
    ''' </summary>
    Private Sub TextEdit9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.TextChanged
        If Trim(TextEdit9.Text) = "" Then
            Try
                TASTMastQuery.FillBySTName(EasyaccountDataSet.STMastQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TASTMastQuery.FillBySTNameLike(EasyaccountDataSet.STMastQuery, TextEdit9.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' The grid serves two owners, chosen by FocusFrom. Any other value makes Enter or Tab do
    ''' nothing.
    ''' </summary>
    Private Sub STMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles STMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If FocusFrom = "STLedger" Then
                With STMastQueryDataGridView
                    TextEdit9.Text = .Item("stnamecol", .CurrentRow.Index).Value
                    ServiceTaxID.Text = .Item("stidcol", .CurrentRow.Index).Value
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    CloseBtnST.Focus()
                    STMastQueryDataGridView.Visible = False

                End With
            ElseIf FocusFrom = "DTLedger" Then
                ' "DTLedger" fills the duty/tax fields instead. The rate is set to "0.00" and
                ' ComboBoxEdit6 is cleared, because no rate column is read from this grid.
                With STMastQueryDataGridView
                    ' "stnameCol" differs in case from "stnamecol"; DataGridView column lookup by
                    ' name ignores case, so both find the same column.
                    TextEdit10.Text = .Item("stnameCol", .CurrentRow.Index).Value
                    TextEdit11.Text = "0.00"
                    ComboBoxEdit6.Text = ""
                    DutyTaxID.Text = .Item("stidcol", .CurrentRow.Index).Value

                    TextEdit2.Focus()
                    STMastQueryDataGridView.Visible = False
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus here while the text is blank or the grid is empty. Or evaluates both sides, but
    ''' either one alone cancels.
    ''' </summary>
    Private Sub TextEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit9.Validating
        If STMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit9.Text) = "" Then
            e.Cancel = True
            TextEdit9.Focus()
        End If
    End Sub

#End Region

#Region "VAT"
    ''' <summary>
    ''' Same lookup pattern as service tax, but each VAT query is also filtered by IsSVat.
    ''' </summary>
    Private Sub TextEdit6_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.GotFocus
        VATMastQueryDataGridView.Visible = True
        If Trim(TextEdit6.Text) = "" Then
            Try
                TAVATMastQuery.FillByVATWithSaleType(EasyaccountDataSet.VATMastQuery, IsSVat)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAVATMastQuery.FillByVATWithSaleTypeLike(EasyaccountDataSet.VATMastQuery, IsSVat, TextEdit6.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Arrow keys pass focus to the grid with FocusFrom "VATLedger" when the grid has rows.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            If VATMastQueryDataGridView.RowCount > 0 Then
                FocusFrom = "VATLedger"
                VATMastQueryDataGridView.Focus()
            Else
                TextEdit6.Focus()
            End If
        End If
        ' Enter or Tab takes the current grid row. The rate goes to TextEdit7 formatted with
        ' CSGenDecNos, e.g. 12.5 with a two-decimal format shows as 12.50. This path does not set
        ' IsDTSalesTax; the grid's own Enter does.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit6.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select VAT CLASS Description..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit6, "Please Select VAT CLASS Description..!!", ErrorType.Information)
                MessageBox.Show("Please Select VAT CLASS Description..!!", "VAT CLASS DESCRIPTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            ElseIf VATMastQueryDataGridView.RowCount > 0 Then
                With VATMastQueryDataGridView
                    TextEdit6.Text = .Item("vatdesccol", .CurrentRow.Index).Value
                    TextEdit7.Text = Format(.Item("vatpercol", .CurrentRow.Index).Value, CSGenDecNos)
                    VATID.Text = .Item("vatidcol", .CurrentRow.Index).Value
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    CloseBtnVAT.Focus()
                    VATMastQueryDataGridView.Visible = False
                End With
            Else
                TextEdit6.Focus()
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it and the current text.
    ''' </summary>
    Private Sub TextEdit6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit6.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit6.Text)
    End Sub

    ''' <summary>
    ''' Guarded by ReLoad, so filling TextEdit6 from a saved record does not open the grid or run a
    ''' query.
    ''' </summary>
    Private Sub TextEdit6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.TextChanged
        If ReLoad = False Then
            VATMastQueryDataGridView.Visible = True
            If Trim(TextEdit6.Text) = "" Then
                Try
                    TAVATMastQuery.FillByVATWithSaleType(EasyaccountDataSet.VATMastQuery, IsSVat)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAVATMastQuery.FillByVATWithSaleTypeLike(EasyaccountDataSet.VATMastQuery, IsSVat, TextEdit6.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the service tax box: a blank description or an empty grid keeps focus in
    ''' TextEdit6.
    ''' </summary>
    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If VATMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit6.Text) = "" Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub


    ''' <summary>
    ''' For "VATLedger", also copies the row's isSales flag into IsDTSalesTax along with
    ''' description, rate and ID.
    ''' </summary>
    Private Sub VATMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VATMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If FocusFrom = "VATLedger" Then
                With VATMastQueryDataGridView
                    TextEdit6.Text = .Item("vatdesccol", .CurrentRow.Index).Value
                    TextEdit7.Text = Format(.Item("vatpercol", .CurrentRow.Index).Value, CSGenDecNos)
                    VATID.Text = .Item("vatidcol", .CurrentRow.Index).Value
                    IsDTSalesTax = .Item("isSalescol", .CurrentRow.Index).Value
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    CloseBtnVAT.Focus()
                    VATMastQueryDataGridView.Visible = False
                End With
            ElseIf FocusFrom = "DTLedger" Then
                With VATMastQueryDataGridView
                    TextEdit10.Text = .Item("VatDescCol", .CurrentRow.Index).Value
                    TextEdit11.Text = Format(.Item("VATPerCol", .CurrentRow.Index).Value, CSGenDecNos)
                    DutyTaxID.Text = .Item("vatidcol", .CurrentRow.Index).Value
                    IsDTSalesTax = .Item("isSalescol", .CurrentRow.Index).Value
                    ComboBoxEdit6.Focus()
                    VATMastQueryDataGridView.Visible = False
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub


#End Region

#Region "FBT CATEGORY"
    ''' <summary>
    ''' FBT category lookup. An empty box loads every category; otherwise a like-filtered list is
    ''' loaded.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        FBTCatQueryDataGridView.Visible = True
        If Trim(TextEdit19.Text) = "" Then
            Try
                TAFBTCatQuery.FillByFBTCat(EasyaccountDataSet.FBTCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAFBTCatQuery.FillByFBTCatLike(EasyaccountDataSet.FBTCatQuery, TextEdit19.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' No FocusFrom is set, because the FBT grid serves only this box.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            If FBTCatQueryDataGridView.RowCount > 0 Then
                FBTCatQueryDataGridView.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        ' Enter or Tab with blank text warns; with rows it copies category, section code and ID
        ' from the current grid row.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Trim(TextEdit19.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select FBT CATEGORY..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit19, "Please Select FBT CATEGORY..!!", ErrorType.Information)
                MessageBox.Show("Please Select FBT CATEGORY..!!", "FBT CATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit19.Focus()
            ElseIf FBTCatQueryDataGridView.RowCount > 0 Then
                With FBTCatQueryDataGridView
                    TextEdit19.Text = .Item("fbtcatcol", .CurrentRow.Index).Value
                    TextEdit20.Text = .Item("fbtsectioncodecol", .CurrentRow.Index).Value
                    FBTID.Text = .Item("fbtidcol", .CurrentRow.Index).Value
                    CloseBtnFBT.Focus()
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    FBTCatQueryDataGridView.Visible = False
                End With
            Else
                ' No rows: clears any warning and keeps focus in the box.
                TextEdit19.Focus()
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typed characters pass through TCase, as in the VAT box.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Requeries the FBT list on every change, with no ReLoad guard.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        If Trim(TextEdit19.Text) = "" Then
            Try
                TAFBTCatQuery.FillByFBTCat(EasyaccountDataSet.FBTCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAFBTCatQuery.FillByFBTCatLike(EasyaccountDataSet.FBTCatQuery, TextEdit19.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Blocks leaving the box while it is blank or no category matches.
    ''' </summary>
    Private Sub TextEdit19_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit19.Validating
        If FBTCatQueryDataGridView.RowCount <= 0 Or Trim(TextEdit19.Text) = "" Then
            e.Cancel = True
            TextEdit19.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab writes back to the FBT fields, whatever FocusFrom holds.
    ''' </summary>
    Private Sub FBTCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FBTCatQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With FBTCatQueryDataGridView
                TextEdit19.Text = .Item("fbtcatcol", .CurrentRow.Index).Value
                TextEdit20.Text = .Item("fbtsectioncodecol", .CurrentRow.Index).Value
                FBTID.Text = .Item("fbtidcol", .CurrentRow.Index).Value
                CloseBtnFBT.Focus()
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                FBTCatQueryDataGridView.Visible = False
            End With
        End If
    End Sub


#End Region

End Class
