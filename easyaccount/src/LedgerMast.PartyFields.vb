' Handles keyboard navigation and input checks for the party and ledger fields of the ledger
' master form, and fills three drop-down lists from the database. Enter or Tab on a field moves
' focus to a fixed next control, so the handlers together set the data-entry order. Required
' fields block leaving when blank or negative: the KeyDown handler shows the message, and the
' Validating handler keeps focus. Typing in TextEdit30 refills the ledger lookup grid for
' MyCompanyID on every change. The line, group and transport lists are filled by the LoadAll
' methods, which clear their combo box before reading so that repeated calls do not add
' duplicates.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easydll32

Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        ' The next step depends on the account group shown in Label51. Only for "Sundry Creditors"
        ' does it show GroupControl2, hide GroupControl6 and reveal CheckEdit8 before focusing it;
        ' any other group skips straight to TextEdit2.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Label51.Text = "Sundry Creditors" Then
                GroupControl2.Visible = True
                GroupControl6.Visible = False
                CheckEdit8.Visible = True
                CheckEdit8.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab on a blank place field shows the message in three places (status label,
            ' error icon and a message box) and keeps focus. ComboBoxEdit5's current text is built
            ' into the wording.
            If Trim(TextEdit26.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Type " & ComboBoxEdit5.Text & " Place..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit26, "Please Type " & ComboBoxEdit5.Text & " Place..!!")
                MessageBox.Show("Please Type " & ComboBoxEdit5.Text & " Place..!!", ComboBoxEdit5.Text & " PLACE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit26.Focus()
            Else
                ' On success, the blink timer is stopped, every error icon on the provider is
                ' cleared and the status label is hidden, which undoes the error path above.
                TextEdit27.Focus()
                Me.Timer1.Enabled = False
                Me.DxErrorProvider1.ClearErrors()
                Me.ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        ' This blocks focus from leaving a blank place field by any route, not just Enter or Tab,
        ' so the place can never be left empty.
        If Trim(TextEdit26.Text) = "" Then
            e.Cancel = True
            Me.TextEdit26.Focus()
        End If
    End Sub

    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Only a negative credit limit is rejected, and Val reads the leading number. An empty
            ' field gives 0 and passes, so the limit may be zero.
            If Val(TextEdit15.Text) < 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type CREDIT LIMIT Of " & Trim(TextEdit30.Text) & "..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit15, "Please Type CREDIT LIMIT Of " & Trim(TextEdit30.Text) & "..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type CREDIT LIMIT Of " & Trim(TextEdit30.Text) & "..!!", "CREDIT LIMIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit15.Focus()
            Else
                ' IsNumeric is tried before Val because the text may already be formatted. For
                ' example, "1,500.00" makes Val stop at the comma and give 1, but under comma
                ' grouping CDbl gives 1500 and the field shows "1,500.00" again. Text such as
                ' "12abc" is not numeric, so Val gives 12 and the field shows "12.00"; a blank
                ' field becomes "0.00".
                TextEdit15.Text = FormatNumber(If(IsNumeric(TextEdit15.Text), CDbl(TextEdit15.Text), Val(TextEdit15.Text)), 2)
                TextEdit31.Focus()
                Me.Timer1.Enabled = False
                Me.DxErrorProvider1.ClearErrors()
                Me.ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit22.Focus()
        End If
    End Sub

    Private Sub TextEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit21.KeyPress
        ' The typed character is replaced by whatever CurBalance.TCase returns, given that
        ' character and the text already in the field. TextEdit22, TextEdit26, TextEdit29,
        ' ComboBoxEdit13 and TextEdit30 use the same call.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit21.Text)
    End Sub

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit33.Focus()
        End If
    End Sub

    Private Sub TextEdit22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit22.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit22.Text)
    End Sub

    Private Sub TextEdit26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit26.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit26.Text)
    End Sub

    Private Sub TextEdit27_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit27.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' This link and the next four, together with TextEdit26 above, chain the fields
            ' TextEdit26 → TextEdit27 → TextEdit5 → TextEdit14 → TextEdit16 → TextEdit17 →
            ' TextEdit18 → ComboBoxEdit13 → ComboBoxEdit1. Reordering a field means changing the
            ' handler of the field before it.
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit16.Focus()
        End If
    End Sub

    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit17.Focus()
        End If
    End Sub

    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit18.Focus()
        End If
    End Sub

    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit13.Focus()
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' This is a second chain: TextEdit4 → TextEdit13 → TextEdit29 → TextEdit15, which then
            ' goes on to TextEdit31 only after the credit-limit check passes.
            TextEdit13.Focus()
        End If
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit29.Focus()
        End If
    End Sub

    Private Sub TextEdit28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit28.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit32.Focus()
        End If
    End Sub

    Private Sub TextEdit17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit17.KeyPress
        ' The two fields fed by this and the next handler are forced to lower case one character
        ' at a time. Text pasted in does not pass through KeyPress and keeps its case.
        e.KeyChar = LCase(e.KeyChar)
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = LCase(e.KeyChar)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.GroupControl5.Visible = False
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The menu item only clicks the toolbar button, so the rights check for opening MastGroup
        ' stays in one handler.
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' MastGroup opens only when HaveRight allows "RView" for that form's Name; otherwise the
        ' user is told they lack rights and nothing opens.
        If HaveRight(MastGroup.Name, "RView") Then
            MastGroup.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CheckEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.CloseBtnTCSTDS.Focus()
        End If
    End Sub

    Private Sub CheckEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A negative duty/tax percent is reset to "0.00" before focus returns, so the field
            ' never keeps a negative value. Unlike the other checks, this one sets no error icon
            ' and clears none.
            If Val(TextEdit11.Text) < 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type DUTY/TAX %..!!"
                Me.Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type DUTY/TAX %..!!", "DUTY/TAX %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit11.Text = "0.00"
                Me.TextEdit11.Focus()
            Else
                Me.CheckEdit15.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    Private Sub TextEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit11.Validating
        ' This backs up the KeyDown check, so a negative percent also blocks leaving by mouse or
        ' other focus changes.
        If Val(TextEdit11.Text) < 0 Then
            e.Cancel = True
            Me.TextEdit11.Focus()
        End If
    End Sub

    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub

    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit29.Text)
    End Sub

    Private Sub ComboBoxEdit13_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit13.GotFocus
        ' The list drops open as soon as the field gains focus, so the user can pick an existing
        ' line without typing first.
        Me.ComboBoxEdit13.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit13.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit13.Text)
    End Sub

    Private Sub LoadAllLineNames()
        ComboBoxEdit13.Properties.Items.Clear()
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()

            Dim reader As SqlDataReader
            ' GROUP BY makes each line value appear once, but no order is given and Sorted is not
            ' set, so items keep the order the server returns. Lines from every company are read,
            ' with no CompID filter.
            Dim cmd = New SqlCommand("SELECT line FROM partymast GROUP BY line", conn)
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' also disposes it when the method ends.
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With reader
                If reader.HasRows = True Then
                    Do While reader.Read() = True
                        ComboBoxEdit13.Properties.Items.Add(reader("line"))
                    Loop
                End If
            End With

        End Using
    End Sub

    Private Sub TextEdit30_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit30.GotFocus
        ' The lookup grid is refilled on focus as well as on each text change, so it shows current
        ' data even when the text is unchanged. A blank box loads every ledger of MyCompanyID.
        Me.DGVLedMastQuery.Visible = True
        If Trim(Me.TextEdit30.Text) = "" Then
            Try
                Me.TALedgerMastLedger.FillByAllLedgers(Me.EasyaccountDataSet1.LedgerMastLedger, MyCompanyID)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                ' Non-blank text uses the filtered fill with the raw text, not the trimmed text.
                ' Any database error is shown in a message box and the grid keeps its previous
                ' rows.
                Me.TALedgerMastLedger.FillByAllLedgersLike(Me.EasyaccountDataSet1.LedgerMastLedger, MyCompanyID, Me.TextEdit30.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit30_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit30.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit30.Text)
    End Sub

    Private Sub TextEdit30_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit30.TextChanged
        ' This runs on every character typed or deleted, so each keystroke costs one database
        ' query.
        Me.DGVLedMastQuery.Visible = True

        If Trim(Me.TextEdit30.Text) = "" Then
            Try
                Me.TALedgerMastLedger.FillByAllLedgers(Me.EasyaccountDataSet1.LedgerMastLedger, MyCompanyID)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TALedgerMastLedger.FillByAllLedgersLike(Me.EasyaccountDataSet1.LedgerMastLedger, MyCompanyID, Me.TextEdit30.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit30_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit30.Validating
        ' A blank party name cannot be left, because cancelling Validating keeps focus here.
        If Trim(Me.TextEdit30.Text) = "" Then
            e.Cancel = True
            Me.TextEdit30.Focus()
        End If
    End Sub

    Private Sub LoadAllGroups()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()
            Dim reader As SqlDataReader
            'Fetch Groups
            Dim cmd = New SqlCommand("SELECT SubGroup AS GroupName, SubPrimary, 'True' AS IsSubGroup, GroupID " & _
                                "FROM GrpMast WHERE (GroupName IS NULL) AND (CompID = @CompID) " & _
                                "UNION " & _
                                "SELECT GroupName, SubPrimary, 'False' AS IsSubGroup, GroupID FROM GrpMast AS GrpMast_1 WHERE (GroupName IS NOT NULL) AND CompID = @CompID ORDER BY GroupName", conn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If reader.HasRows = True Then
                    Do While reader.Read() = True
                        ' Each item pairs the display name with its GroupID in a LedList. The
                        ' column lookup "groupname" matches the GroupName alias regardless of
                        ' case.
                        ComboBoxEdit3.Properties.Items.Add(New LedList(reader("groupname"), reader("groupid")))
                    Loop
                End If
            End With
            ' The combo box's own sort is applied on top of the query's ORDER BY.
            ComboBoxEdit3.Properties.Sorted = True
        End Using
    End Sub

    Private Sub LoadAllTransports()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()
            Dim reader As SqlDataReader

            ' GROUP BY gives each transport once and ORDER BY sorts them. Transports from all
            ' companies are listed, not only MyCompanyID's.
            Dim cmd = New SqlCommand("SELECT transport FROM partymast GROUP BY transport ORDER BY Transport", conn)
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With reader
                If reader.HasRows = True Then
                    Do While reader.Read() = True
                        ComboBoxEdit1.Properties.Items.Add(reader("transport"))
                    Loop
                End If
            End With
            ComboBoxEdit1.Properties.Sorted = True
        End Using
    End Sub
End Class
