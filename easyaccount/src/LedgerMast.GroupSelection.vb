' Manages the group-selection step of the ledger form and everything that depends on it: the
' opening balance, the Dr/Cr side, the detail panels and the delete command. Picking a group in
' ComboBoxEdit3 stores its id in GrpID and copies the group's subprimary and subgroup into Label50
' and Label51. Leaving that combo with Enter or Tab reads the group again for the current company,
' applies each enabled tax option and shows one detail panel (employee, party, bank or indirect),
' filling it from the tables keyed by LedgerID and MyCompanyID. The delete handler relies on the
' same Label51 text to choose which detail table to clear, then rebuilds the form through the
' reset button.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

#Region "TextEdit2_KeyDown Event"
    ''' <summary>
    ''' On Enter or Tab, rejects text that is not numeric or is negative and keeps focus here;
    ''' otherwise it reformats the amount and moves on to the Dr/Cr combo, continuing the keyboard
    ''' chain that ComboBoxEdit4_KeyDown carries on to CheckEdit1.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit2.Text) Then
                ToolStripStatusLabel1.Text = "Please Type OPENING BALANCE AMOUNT for " & TextEdit30.Text & "..!!"
                ' Timer1 is switched on together with the error message and switched off again
                ' only when a valid amount is accepted.
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type OPENING BALANCE AMOUNT for " & TextEdit30.Text & "..!!")
                MessageBox.Show("Please Type OPENING BALANCE AMOUNT for " & TextEdit30.Text & "..!!", "OPENING BALANCE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
            ElseIf Val(TextEdit2.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type OPENING BALANCE AMOUNT for " & TextEdit30.Text & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type OPENING BALANCE AMOUNT for " & TextEdit30.Text & "..!!")
                MessageBox.Show("Please Type OPENING BALANCE AMOUNT for " & TextEdit30.Text & "..!!", "OPENING BALANCE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
            Else
                ' With a culture that groups thousands with commas, "1500" becomes "1,500.00".
                ' IsNumeric still accepts that text, and Val reads only the leading digits ("1"),
                ' so the negative check still passes when the field is validated again.
                TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
                ComboBoxEdit4.Focus()
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub
#End Region

#Region "TextEdit2_Validating"
    ''' <summary>
    ''' Cancelling the event blocks any focus change, including by mouse, while the amount is
    ''' non-numeric or negative. This repeats the KeyDown tests without messages. The locked "0.00"
    ''' that RadioGroup1 writes always passes.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()

        End If
    End Sub
#End Region

#Region "ComboBoxEdit4_GotFocus Event"
    ''' <summary>
    ''' Opens the drop-down as soon as focus arrives, so Dr or Cr can be picked straight after the
    ''' amount is typed.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub
#End Region

#Region "ComboBoxEdit4_KeyDown Event"
    Private Sub comboboxedit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit1.Focus()

        End If
    End Sub
#End Region

#Region "ToolStripButton1_Click(Reset Button)"
    ''' <summary>
    ''' Rebuilds the form from scratch. Disposing a control removes it from its parent's Controls
    ''' collection, so always disposing index 0 shrinks Count until the loop ends.
    ''' InitializeComponent then recreates the controls and LoadSettings runs again. The delete
    ''' handler reuses this through PerformClick to clear the form.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub
#End Region

#Region "ToolStripButton2_Click(Delete)"
    ''' <summary>
    ''' Deletes the ledger and its detail rows inside one transaction. Nothing is deleted unless
    ''' HaveRight returns True for this form's name and "RDelete" and the user answers Yes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo ErrHandel
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim res As MsgBoxResult
        res = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If res = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SqlConnection1 As SqlConnection = New SqlConnection(MyConnectionString)
        SqlConnection1.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = SqlConnection1
        ' Every statement below shares this command and transaction, so a failing or refused
        ' master delete also undoes the detail deletes already run.
        Dim trns As SqlTransaction
        trns = SqlConnection1.BeginTransaction()
        cmd.Transaction = trns
        ' The parameters are added once and reused by each CommandText. A statement that does not
        ' reference @type or @name simply leaves it unused.
        cmd.Parameters.AddWithValue("@type", ComboBoxEdit5.Text)
        cmd.Parameters.AddWithValue("@name", TextEdit30.Text)
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
        cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
        ' Label51 holds the subgroup set when the group was selected. It picks the same detail
        ' table whose panel ComboBoxEdit3_KeyDown showed: partymast for debtors and creditors,
        ' empmaster for Staff under Sundry Payable, and ledgerbank for Bank Accounts.
        If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
            cmd.CommandText = "DELETE FROM partymast WHERE type=@type and name=@name and compid=@compid and ledgerid=@ledgerid"
            cmd.ExecuteNonQuery()
        ElseIf Label51.Text = "Sundry Payable" And ComboBoxEdit3.Text = "Staff" Then
            cmd.CommandText = "DELETE FROM empmaster WHERE compid=@compid and ledgerid=@ledgerid"
            cmd.ExecuteNonQuery()
        ElseIf Label51.Text = "Bank Accounts" Then
            cmd.CommandText = "DELETE FROM ledgerbank WHERE compid=@compid and ledgerid=@ledgerid"
            cmd.ExecuteNonQuery()
        End If
        ' Year rows are removed before the master row, within the same transaction.
        cmd.CommandText = "DELETE FROM ledgermastyear WHERE ledgerid=@ledgerid and compid=@compid"
        cmd.ExecuteNonQuery()

        ' Matches only a non-reserved ledger whose name still equals TextEdit30. Zero affected
        ' rows (a reserved ledger or an edited name) rolls back every earlier delete in this
        ' handler.
        cmd.CommandText = "DELETE ledgermast WHERE ledgerid=@ledgerid and reserved='False' and ledgername=@name and compid=@compid"
        If cmd.ExecuteNonQuery() = 0 Then
            trns.Rollback()
            trns = Nothing
            SqlConnection1.Close()
            SqlConnection1.Dispose()
            MsgBox("This Entry cannot be Deleted..!!", MsgBoxStyle.Information, "DELETE..!!")
            Exit Sub
        End If

        trns.Commit()

        MsgBox("Successfully Deleted..!!")
        trns = Nothing
        cmd = Nothing
        SqlConnection1.Close()
        SqlConnection1.Dispose()
        ' A successful delete ends by resetting the whole form.
        ToolStripButton1.PerformClick()
        Exit Sub
' Any runtime error after On Error lands here. trns is still Nothing if the failure came before
' BeginTransaction, so the rollback only runs once a transaction exists.
ErrHandel:
        If Not trns Is Nothing Then trns.Rollback()
        If Not SqlConnection1 Is Nothing Then SqlConnection1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub
#End Region

#Region "LoadEmployee"
    ''' <summary>
    ''' Refreshes the employee-type list, then fills the employee panel from the empmaster row
    ''' matching the trimmed ledger name, LedgerID and company. When no row matches, the panel's
    ''' controls keep their current values.
    ''' </summary>
    Private Sub LoadEmployee()
        LoadEmpTypes()

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConnection1 As New SqlClient.SqlConnection(MyConnectionString)
            SqlConnection1.Open()

            Dim reader As SqlDataReader
            Dim query As String = "SELECT * FROM empmaster WHERE empname=@empname and ledgerid=@ledgerid and compid=@compid"
            Dim command As SqlCommand = New SqlCommand(query, SqlConnection1)
            command.Parameters.AddWithValue("@empname", Trim(TextEdit30.Text))
            command.Parameters.AddWithValue("@ledgerid", LedgerID)
            command.Parameters.AddWithValue("@compid", Val(MyCompanyID))

            reader = command.ExecuteReader()
            If reader.HasRows = True Then
                With reader
                    ' Only the first matching row is read.
                    .Read()
                    DateEdit1.DateTime = CDate(.Item("doj"))

                    DateEdit2.DateTime = CDate(.Item("dob"))
                    DateEdit3.DateTime = CDate(.Item("dor"))
                    ComboBoxEdit18.Text = .Item("emptype")
                    If IsDBNull(.Item("photo")) = False Then
                        ' The photo column is read as a byte array and decoded through a
                        ' MemoryStream; a NULL photo leaves PictureBox1 as it was.
                        Dim barrImg() As Byte    'Give storage for image
                        barrImg = .Item("photo")
                        Using ms As New MemoryStream(barrImg)
                            PictureBox1.Image = System.Drawing.Image.FromStream(ms)
                        End Using
                    End If
                    TextEdit51.Text = .Item("fathername")
                    TextEdit46.Text = .Item("mobile")
                    CheckEdit14.Checked = .Item("marriedstatus")
                    TextEdit52.Text = .Item("cstreet")
                    TextEdit53.Text = .Item("carea")

                    TextEdit50.Text = .Item("cplace")
                    TextEdit49.Text = .Item("ccontactno")
                    CheckEdit12.Checked = .Item("relieved")
                    ComboBoxEdit16.Text = .Item("salarytype")
                    TextEdit44.Text = .Item("salary")
                    TextEdit43.Text = .Item("incentivepercent")
                    ComboBoxEdit15.Text = .Item("incentivefor")
                    TextEdit48.Text = .Item("age")


                End With
            End If
        End Using
    End Sub
#End Region

#Region "LoadEmpTypes"
    ''' <summary>
    ''' Fills ComboBoxEdit18 with each distinct emptype in alphabetical order, using GROUP BY across
    ''' all of empmaster with no company filter. Clearing first keeps repeated calls from
    ''' duplicating items.
    ''' </summary>
    Private Sub LoadEmpTypes()
        ComboBoxEdit18.Properties.Items.Clear()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConnection1 As New SqlClient.SqlConnection(MyConnectionString)
            SqlConnection1.Open()

            Dim reader As SqlDataReader
            Dim query As String = "SELECT emptype FROM empmaster GROUP BY emptype ORDER BY emptype"
            Dim command As SqlCommand = New SqlCommand(query, SqlConnection1)
            ' CloseConnection ties the connection's lifetime to the reader; the Using block also
            ' disposes the connection.
            reader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    While .Read()
                        ComboBoxEdit18.Properties.Items.Add(.Item("emptype"))
                    End While
                End If
            End With


        End Using
    End Sub
#End Region

#Region "RadioGroup1_SelectedIndexChanged"
    ''' <summary>
    ''' Index 0 lets the user type an opening balance and choose Dr/Cr. Index 1 forces "0.00" and
    ''' locks both. ComboBoxEdit3_SelectedIndexChanged sets the index from the group's primary
    ''' group.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 0 Then
            TextEdit2.Properties.ReadOnly = False
            ComboBoxEdit4.Properties.ReadOnly = False
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            TextEdit2.Text = "0.00"
            TextEdit2.Properties.ReadOnly = True
            ComboBoxEdit4.Properties.ReadOnly = True
        End If
    End Sub
#End Region

#Region "ComboBoxEdit3_GotFocus"
    ''' <summary>
    ''' Drops the group list open on focus, matching the Dr/Cr combo.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub
#End Region

#Region "ComboBoxEdit3_KeyDown"
    ''' <summary>
    ''' On Enter or Tab, re-reads the group stored in GrpID, this time limited to the current
    ''' company, and lays out the rest of the form. A Duties &amp; Taxes subgroup shows only the
    ''' tax-type combo. Any other group applies its tax flags and then shows one detail panel. No
    ''' layout change happens if the group row is not found.
    ''' </summary>
    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using SqlConnection1 As New SqlClient.SqlConnection(MyConnectionString)
                SqlConnection1.Open()

                Dim reader As SqlDataReader
                Dim query As String = "SELECT * FROM grpmast WHERE groupid=@groupid and compid=@compid"
                Dim command As SqlCommand = New SqlCommand(query, SqlConnection1)
                command.Parameters.AddWithValue("@groupid", GrpID)
                command.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                reader = command.ExecuteReader()
                If reader.HasRows = True Then
                    reader.Read()
                    ' ObjTop restarts at 0 on each call, so Label5 and ComboBoxEdit6 always end up
                    ' at Top 25 rather than drifting down on repeated Enter presses.
                    ObjTop = 0

                    If reader.Item("subgroup") = "Duties & Taxes" Then
                        IsDutyTaxLedger = True
                        Me.GroupControl2.Visible = True
                        Me.Label5.Visible = True
                        Me.ComboBoxEdit6.Visible = True

                        ObjTop = ObjTop + 25
                        Me.Label5.Top = ObjTop
                        Me.ComboBoxEdit6.Top = ObjTop

                        ' The option boxes are unchecked as well as hidden, so a Duties & Taxes
                        ' ledger does not carry over options ticked for a previously chosen group.
                        Me.CheckEdit3.Visible = False
                        CheckEdit3.Checked = False
                        Me.CheckEdit7.Visible = False
                        CheckEdit7.Checked = False
                        Me.CheckEdit8.Visible = False
                        CheckEdit8.Checked = False
                        Me.CheckEdit9.Visible = False
                        CheckEdit9.Checked = False
                        Me.CheckEdit10.Visible = False
                        CheckEdit10.Checked = False
                        Me.CheckEdit11.Visible = False
                        CheckEdit11.Checked = False
                        Me.CheckEdit13.Visible = False
                        CheckEdit13.Checked = False

                        ComboBoxEdit6.Focus()
                    Else

                        IsDutyTaxLedger = False
                        Me.Label5.Visible = False
                        Me.ComboBoxEdit6.Visible = False


                        ' Each tax block runs only when its company-wide switch is on; when a
                        ' switch is off, that setting is left untouched. For VAT, pvat True and
                        ' svat False gives IsSVat False with VATSetting(True), while svat True
                        ' sets IsSVat True whatever pvat is.
                        If CSTaxEnableVATCST = True Then
                            If reader.Item("pvat") = True Or reader.Item("svat") = True Then
                                If reader.Item("svat") = True Then
                                    IsSVat = True
                                Else
                                    IsSVat = False
                                End If
                                VATSetting(True)
                            Else
                                IsSVat = False
                                VATSetting(False)
                            End If
                        End If

                        If CSTaxEnableST = True Then
                            STSetting(reader.Item("st"))
                        End If

                        If CSTaxEnableTDS = True Then
                            TDSSetting(reader.Item("tds"))
                        End If

                        If CSTaxEnableTCS = True Then
                            TCSSetting(reader.Item("tcs"))
                        End If

                        ' Excise applies only when the subgroup is Sundry Debtors or Sundry
                        ' Creditors.
                        If CSTaxEnableExcise = True Then
                            If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
                                ExciseSetting(reader.Item("excise"))
                            End If
                        End If

                        If CSTaxEnableFBT = True Then
                            FBTSetting(reader.Item("fbt"))
                        End If

                        ' Depreciation is applied for every group that is not Duties & Taxes, with
                        ' no company switch.
                        DepriSetting(reader.Item("depriciation"))


                        ' The first matching branch wins, so Staff under Sundry Payable is tested
                        ' before debtors and creditors. Each panel branch loads its data, hides
                        ' the other panels and moves its own panel into place at (17, 179), or
                        ' (139, 179) for the bank group. It then focuses the panel's first field.
                        If Label51.Text = "Sundry Payable" And ComboBoxEdit3.Text = "Staff" Then
                            LoadEmployee()
                            Me.PanelIndirect.Visible = False
                            Me.GroupControl2.Visible = False
                            Me.GroupControl7.Visible = False
                            Me.GroupControl6.Visible = False

                            Me.EmpPanel.Visible = True
                            Me.EmpPanel.Location = New Point(17, 179)
                            Me.ComboBoxEdit18.Focus()

                        ElseIf Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
                            LoadParty()
                            Me.PanelIndirect.Visible = False
                            Me.GroupControl2.Visible = False
                            Me.GroupControl7.Visible = False
                            Me.EmpPanel.Visible = False
                            Me.GroupControl6.Visible = True
                            Me.GroupControl6.Location = New Point(17, 179)
                            Me.TextEdit28.Focus()

                        ElseIf Label51.Text = "Bank Accounts" Then
                            LoadBankDetails()
                            Me.PanelIndirect.Visible = False
                            Me.GroupControl2.Visible = False
                            Me.GroupControl6.Visible = False
                            Me.EmpPanel.Visible = False
                            Me.GroupControl7.Visible = True
                            Me.GroupControl7.Location = New Point(139, 179)
                            Me.TextEdit34.Focus()

                        ElseIf ComboBoxEdit3.Text = "Agents" Then
                            Me.PanelIndirect.Visible = False
                            If CSTaxEnableTDS = True Then
                                CheckEdit8.Focus()
                            Else
                                TextEdit2.Focus()
                            End If

                        ElseIf ComboBoxEdit3.Text = "Indirect Incomes" Or ComboBoxEdit3.Text = "Indirect Expenses" Then
                            Me.GroupControl2.Visible = True
                            Me.PanelIndirect.Visible = True
                            CheckEdit4.Focus()

                        Else
                            Me.PanelIndirect.Visible = False
                            TextEdit2.Focus()
                        End If
                    End If

                End If
            End Using
        End If
    End Sub
#End Region

#Region "LoadBankDetails"
    ''' <summary>
    ''' Fills the bank fields from the first LedgerBank row for this ledger and company. With no
    ''' row, only the bank name is prefilled, using the ledger name from TextEdit30.
    ''' </summary>
    Private Sub LoadBankDetails()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConnection1 As New SqlClient.SqlConnection(MyConnectionString)
            SqlConnection1.Open()

            Dim reader As SqlDataReader
            Dim query As String = "SELECT * FROM LedgerBank WHERE ledgerid=@ledgerid and compid=@compid"
            Dim command As SqlCommand = New SqlCommand(query, SqlConnection1)
            command.Parameters.AddWithValue("@ledgerid", LedgerID)
            command.Parameters.AddWithValue("@compid", MyCompanyID)
            reader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows = True Then
                    .Read()

                    TextEdit34.Text = .Item("bankname")

                    TextEdit35.Text = .Item("accountno")

                    TextEdit36.Text = .Item("neftrtgs")

                    TextEdit37.Text = .Item("micr")

                    TextEdit39.Text = .Item("branch")

                    TextEdit40.Text = .Item("ifsccode")
                Else
                    TextEdit34.Text = TextEdit30.Text
                End If
            End With

        End Using
    End Sub
#End Region

#Region "ComboBoxEdit3_SelectedIndexChanged"
    ''' <summary>
    ''' Items in ComboBoxEdit3 are LedList objects whose ItemData is the group id. The id is stored
    ''' in GrpID for ComboBoxEdit3_KeyDown, and grpmast is looked up by groupid alone to set
    ''' Label50, Label51 and the opening-balance mode.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim ledobj As LedList
        ' SelectedIndex is -1 when nothing is selected; leaving here avoids reading Items(-1).
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        ledobj = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        GrpID = ledobj.ItemData

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConnection1 As New SqlClient.SqlConnection(MyConnectionString)
            SqlConnection1.Open()
            Dim reader As SqlDataReader
            Dim query As String = "SELECT * FROM grpmast where groupid=@groupid"
            Dim command As SqlCommand = New SqlCommand(query, SqlConnection1)
            command.Parameters.AddWithValue("@groupid", GrpID)
            reader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If reader.HasRows = True Then
                    reader.Read()
                    Me.Label50.Text = reader.Item("subprimary")
                    Me.Label51.Text = reader.Item("subgroup")
                    If reader.Item("primarygrp") = "Balance Sheet" Then
                        ' Setting SelectedIndex fires RadioGroup1_SelectedIndexChanged when the
                        ' index actually changes, which unlocks or locks the balance fields. For a
                        ' new ledger (LedgerID 0), Label50 "Liabilities" defaults the side to Cr;
                        ' any other subprimary gives Dr.
                        RadioGroup1.SelectedIndex = 0
                        If LedgerID = 0 Then
                            If Label50.Text = "Liabilities" Then
                                ComboBoxEdit4.Text = "Cr"
                            Else
                                ComboBoxEdit4.Text = "Dr"
                            End If
                        End If

                    Else
                        RadioGroup1.SelectedIndex = 1
                        ' RadioGroup1's handler has already written "0.00" and locked the fields,
                        ' so Opening Stock and Closing Stock groups keep "0.00" but become
                        ' editable again. All other non-Balance Sheet groups are locked here
                        ' explicitly as well.
                        If ComboBoxEdit3.Text = "Opening Stock" Or ComboBoxEdit3.Text = "Closing Stock" Then
                            TextEdit2.Properties.ReadOnly = False
                            ComboBoxEdit4.Properties.ReadOnly = False
                        Else

                            TextEdit2.Properties.ReadOnly = True
                            ComboBoxEdit4.Properties.ReadOnly = True
                            TextEdit2.Text = "0.00"
                        End If
                    End If

                End If
            End With
        End Using

        ' Debtors are offered Customer or Job Work, and creditors Supplier or Contractor. That
        ' choice is the @type the delete handler matches in partymast. Only a new ledger gets the
        ' first item preselected. ComboBoxEdit14 is set to index 1 for debtors and 0 for
        ' creditors, whatever LedgerID is.
        If Label51.Text = "Sundry Debtors" Then
            ComboBoxEdit5.Properties.Items.Clear()
            With ComboBoxEdit5
                .Properties.Items.Add("Customer")
                .Properties.Items.Add("Job Work")

                If LedgerID = 0 Then
                    .SelectedIndex = 0

                End If
                Me.ComboBoxEdit14.SelectedIndex = 1
            End With
        ElseIf Label51.Text = "Sundry Creditors" Then
            ComboBoxEdit5.Properties.Items.Clear()
            With ComboBoxEdit5
                .Properties.Items.Add("Supplier")
                .Properties.Items.Add("Contractor")

                If LedgerID = 0 Then
                    .SelectedIndex = 0

                End If
                Me.ComboBoxEdit14.SelectedIndex = 0
            End With
        End If

    End Sub
#End Region

End Class
