' Runs a cash adjustment entry form whose toolbar resets rebuild every control from the designer
' and reload settings. The fuller reset also looks up the company's cash ledger, shows its balance
' and sets the date limits. After that, Enter or Tab moves the user through a fixed chain of
' fields: from date, to date, RadioGroup1, minimum amount, maximum amount, RadioGroup2, then one
' of the day pickers, CheckEdit1 and the grid. Each KeyDown check has a matching Validating
' handler, so a bad value also blocks leaving the field by mouse. FindCashLedgerID fills the
' shared CashLedgerID and CashLedgerName, which the balance lookup reads, so it must run first.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub ToolStripSplitButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click

        ' Rebuilds the form from scratch. The loop relies on a disposed control leaving its
        ' parent's Controls collection; otherwise Controls(0) would never change and the loop
        ' would not end.
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
        Call GetAllLedgerBalanceUpdated()

        ' The first grid column's header joins the two entry-side captions with a slash, such as
        ' DrTo and CrBy separated by "/".
        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy

        JournalEntryRefNo = LoadJournalNo()

        Label3.Text = JournalEntryRefNo
        DateEdit1.Focus()

        ' Both date pickers are limited to the period from CSFromDate to CSToDate, and both start
        ' on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        ' RadioGroup1 starts on its second option.
        RadioGroup1.SelectedIndex = 1

        ' This must run before the balance lookup below, because it sets CashLedgerID. Its return
        ' value is ignored.
        FindCashLedgerID()

        Dim myBalance As Dictionary(Of Decimal, String)
        Dim x As KeyValuePair(Of Decimal, String)

        Dim myBalanceDr As Dictionary(Of Decimal, String)
        Dim xDr As KeyValuePair(Of Decimal, String)

        ' The balance is taken either as of the entry date or as of the period end CSToDate. Each
        ' pair overwrites Label8, so only the last pair is shown, and an empty dictionary leaves
        ' the label unchanged. With one pair, the label shows the key formatted by CSGenDecNos, a
        ' space, then the value text.
        If ShowBalOnEntryDate = True Then

            myBalance = CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
            For Each x In myBalance
                Label8.Text = Format(x.Key, CSGenDecNos) & " " & x.Value
            Next

        Else

            myBalanceDr = CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
            For Each xDr In myBalanceDr
                Label8.Text = Format(xDr.Key, CSGenDecNos) & " " & xDr.Value
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the box's
    ''' current text.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    ''' <summary>
    ''' Tab is turned into Keys.None, so the base class never moves focus on Tab. The KeyDown
    ''' handlers below do that navigation instead. Escape closes the form only after a Yes answer;
    ''' on No, the key passes through unchanged.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then

            Dim response As MsgBoxResult

            response = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If response = MsgBoxResult.Yes Then ' User chose Yes.
                Me.Dispose()
                FlushMemory()
            End If

        End If

        Return MyBase.ProcessDialogKey(keyData)

    End Function

    ''' <summary>
    ''' Picks the alphabetically first active ledger in the 'Cash on Hand' subgroup for MyCompanyID.
    ''' The company is passed as a parameter. If no row matches, CashLedgerID and CashLedgerName
    ''' keep their earlier values. The function always returns 0.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer

        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using myConn5 As SqlConnection = New SqlConnection(ConnectionString)
            myConn5.Open()

            Dim strin3 As String
            Dim sqlrd5 As SqlDataReader

            strin3 = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            Dim cmd5 As SqlCommand = New SqlCommand(strin3, myConn5)
            cmd5.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlrd5 = cmd5.ExecuteReader()

            If sqlrd5.HasRows Then
                sqlrd5.Read()

                With sqlrd5
                    ' The bang syntax reads the reader's column by name, so these two lines are
                    ' the same as sqlrd5("ledgerid") and sqlrd5("ledgername").
                    CashLedgerID = !ledgerid
                    CashLedgerName = !ledgername
                End With
            End If

        End Using

        FindCashLedgerID = 0

    End Function

    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Shows the weekday name of the chosen from date.
        Label11.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub DateEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit4.EditValueChanged
        ' Shows the weekday name of the chosen to date.
        Label10.Text = DateEdit4.DateTime.DayOfWeek.ToString
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty grid gets two rows. Row 0 column 0 is overwritten with DrTo even when rows
            ' already exist, and the cursor lands on row 0 column 1.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add(2)
            End If

            DataGridView1.Item(0, 0).Value = DrTo
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    Private Sub DateEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Equal dates are accepted; only a from date later than the to date is rejected. On
            ' rejection, the to date is reset to the from date and focus stays on it.
            If DateEdit1.DateTime > DateEdit4.DateTime Then
                ToolStripStatusLabel1.Text = "TO DATE Should be after FROM DATE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("TO DATE Should be after FROM DATE..!!", "WRONG DATE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateEdit4.DateTime = DateEdit1.DateTime
                DateEdit4.Focus()
            Else
                RadioGroup1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub DateEdit4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DateEdit4.Validating
        ' Keeps focus on the to date while it is earlier than the from date, even when the user
        ' leaves by mouse.
        If DateEdit1.DateTime > DateEdit4.DateTime Then
            e.Cancel = True
            DateEdit4.Focus()
        End If
    End Sub

    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only the leading number, so empty or non-numeric text gives 0 and is
            ' rejected. After FormatNumber adds digit grouping, for example "1,500.00", Val here
            ' reads only the 1, which still passes the greater-than-zero test.
            If Val(TextEdit5.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type MINIMUM EXPENSE AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type MINIMUM EXPENSE AMOUNT..!!", "MINIMUM AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Text = "0.00"
                TextEdit5.Focus()
            Else
                TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                TextEdit6.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        If Val(TextEdit5.Text) <= 0 Then
            e.Cancel = True
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The maximum must be above zero and not below the minimum; equal values pass. Commas
            ' are stripped first so grouped values compare correctly: a minimum of "1,500.00"
            ' becomes 1500, so a maximum of "1200" is rejected.
            If Val(TextEdit6.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type MAXIMUM EXPENSE AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type MAXIMUM EXPENSE AMOUNT..!!", "MAXIMUM AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Text = "0.00"
                TextEdit6.Focus()
            ElseIf Val(Replace(TextEdit6.Text, ",", "")) < Val(Replace(TextEdit5.Text, ",", "")) Then
                ToolStripStatusLabel1.Text = "Please Type MAXIMUM EXPENSE AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type MAXIMUM EXPENSE AMOUNT..!!", "MAXIMUM AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Text = "0.00"
                TextEdit6.Focus()
            Else
                TextEdit6.Text = FormatNumber(TextEdit6.Text, 2)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                RadioGroup2.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        ' Repeats the KeyDown rules for the maximum amount so focus cannot leave while they fail.
        If Val(TextEdit6.Text) <= 0 Then
            e.Cancel = True
            TextEdit6.Focus()
        ElseIf Val(Replace(TextEdit6.Text, ",", "")) < Val(Replace(TextEdit5.Text, ",", "")) Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    Private Sub RadioGroup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The selected option decides the next field. Any index outside 0 to 3, such as -1
            ' when nothing is selected, leaves focus where it is.
            If RadioGroup2.SelectedIndex = 0 Then
                SpinEdit1.Focus()
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                ComboBoxEdit1.Focus()
            ElseIf RadioGroup2.SelectedIndex = 2 Then
                ComboBoxEdit6.Focus()
            ElseIf RadioGroup2.SelectedIndex = 3 Then
                CheckEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub SpinEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SpinEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A value above 31 is clamped to 31 and focus stays. The next Enter or Tab then moves
            ' on to CheckEdit1.
            If Val(SpinEdit1.Text) > 31 Then
                SpinEdit1.Text = 31
            Else
                CheckEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub SpinEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SpinEdit1.Validating
        ' Blocks leaving the field while the value is above 31; lower values, zero included, pass.
        If Val(SpinEdit1.Text) > 31 Then
            e.Cancel = True
            SpinEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' When ComboBoxEdit6 reads "Sunday", CheckEdit1 is ticked and locked. Otherwise it is
            ' only unlocked, and its tick is left as it was.
            If ComboBoxEdit6.Text = "Sunday" Then
                CheckEdit1.Checked = True
                CheckEdit1.Properties.ReadOnly = True
            Else
                CheckEdit1.Properties.ReadOnly = False
            End If

            CheckEdit1.Focus()
        End If
    End Sub


    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Same Sunday rule as above, applied when the user leaves ComboBoxEdit6 itself.
            If ComboBoxEdit6.Text = "Sunday" Then
                CheckEdit1.Checked = True
                CheckEdit1.Properties.ReadOnly = True
            Else
                CheckEdit1.Properties.ReadOnly = False
            End If
            CheckEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Same per-character rewrite through TCase as TextEdit1.
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' A lighter reset than ToolStripSplitButton1: the controls are rebuilt and settings
        ' reloaded, but the balance, journal number, date limits and cash ledger are not reloaded.
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closes the form, then calls FlushMemory, as the Escape path does.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub NewCashAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCashAdjustmentToolStripMenuItem.Click
        ' Routes the menu command through the toolbar button so both share one handler.
        Me.ToolStripButton3.PerformClick()
    End Sub

    Private Sub OpenCashAdjustmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenCashAdjustmentToolStripMenuItem.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Runs whatever ToolStripButton4's Click handler does.
        Me.ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' LedgerMast opens as a modal dialog only when HaveRight returns True for its form name
        ' and "RView"; otherwise the user gets a no-rights message.
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

End Class
