' Drives the process-type and input DC entry on the SubOrder form, and checks print rights. Enter
' or Tab in ComboBoxEdit5 moves focus to TextEdit1 only when a process type is present. Focusing
' or typing in TextEdit1 shows DGVSubOrder and refills it for MyCompanyID, narrowed by the typed
' number if there is one. Enter or Tab in TextEdit1 then takes that grid's current row, starts the
' first DGVRaw row and hides the lookup.
Imports DevExpress.XtraEditors
Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit5.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type/Select ISSUED PROCESS TYPE..!!"
                ' Timer1 runs while the warning is on the status bar; the accepted branch stops it
                ' and hides the label.
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type/Select ISSUED PROCESS TYPE..!!", "PROCESS TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit5.Focus()
            Else
                TextEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit5.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the current text.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit5.Text)
    End Sub

    Private Sub TextEdit18_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit18.Validating
        ' Focus cannot leave TextEdit18 while DGVItemMaster is empty or the field is blank.
        If DGVItemMaster.RowCount <= 0 Or Trim(TextEdit18.Text) = "" Then
            e.Cancel = True
            TextEdit18.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit5.Validating
        If Trim(ComboBoxEdit5.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        DGVSubOrder.Visible = True
        DGVSubOrder.Location = New Point(5, 170)
        ' Blank text lists every input DC for the company; otherwise CInt parses the text, and
        ' non-numeric input such as "12A" throws before the fill runs, so a message box shows and
        ' the grid keeps its rows.
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TASubOrder.FillByInputDC(Me.EasyaccountDataSet1.SubOrder, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TASubOrder.FillByInputDCLike(Me.EasyaccountDataSet1.SubOrder, MyCompanyID, CInt(TextEdit1.Text))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                With DGVRaw
                    ' Only an empty DGVRaw gets a new row; slnocol2 becomes CurrentRow.Index + 1,
                    ' which is 1 for row 0.
                    If DGVRaw.RowCount <= 0 Then
                        .Rows.Add()
                        .Item("olditemidcol", 0).Value = 0
                    End If
                    .CurrentCell = .Item("itemcodecol2", 0)
                    .Item("slnocol2", 0).Value = .CurrentRow.Index + 1
                End With
                DGVSubOrder.Visible = False
            Else
                If DGVSubOrder.RowCount > 0 Then
                    With DGVSubOrder
                        ' Writing dcrefnocol3 into TextEdit1 fires TextChanged, which refills and
                        ' reshows DGVSubOrder, so the grid is hidden only after this.
                        ReInputDCID = .Item("subdcidcol3", .CurrentRow.Index).Value
                        TextEdit1.Text = .Item("dcrefnocol3", .CurrentRow.Index).Value
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    With DGVRaw
                        If DGVRaw.RowCount <= 0 Then
                            .Rows.Add()
                            .Item("olditemidcol", 0).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol2", 0)
                        .Item("slnocol2", 0).Value = .CurrentRow.Index + 1
                    End With
                    DGVSubOrder.Visible = False
                Else
                    ' An empty lookup grid means no DC matched, so focus stays here.
                    ToolStripStatusLabel1.Text = "Please Select INPUT DC NUMBER..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select INPUT DC NUMBER..!!", "INPUT DC NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same refresh as on focus, so the list narrows with each keystroke.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVSubOrder.Visible = True
        DGVSubOrder.Location = New Point(5, 170)
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TASubOrder.FillByInputDC(Me.EasyaccountDataSet1.SubOrder, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TASubOrder.FillByInputDCLike(Me.EasyaccountDataSet1.SubOrder, MyCompanyID, CInt(TextEdit1.Text))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Without the RPrint right for this form, the click ends after the message.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

End Class
