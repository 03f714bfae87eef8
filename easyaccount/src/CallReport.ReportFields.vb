' Drives keyboard entry on the service call report form. Choosing a call in the grid fills the
' call header, sets the form's ID fields and loads that report. After that, Enter or Tab moves
' focus along a fixed chain: DateEdit2, DateEdit3, DateEdit4, ComboBoxEdit2, ComboBoxEdit3,
' RadioGroup2, MemoEdit2, ComboBoxEdit4, RadioGroup1, TextEdit3, TextEdit6. A second chain runs
' ComboBoxEdit6, DateEdit7, ComboBoxEdit7, then shows GroupControl5. Required fields block the
' move with a status-bar text and a message box, while their Validating handlers stop focus
' leaving by other means. Ledger combos hold items carrying IDs that are copied into
' ServiceLedgerID or BankCashLedgerID unless DataLoading is set, and two functions compute the
' next entry reference numbers.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration.ConfigurationManager

Partial Public Class CallReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Enter or Tab on the grid copies the current row's cells into the header editors and into
    ''' ReportID, CallID, CustomerID, CustLedgerID and EmpID, so later saves use the IDs of the row
    ''' that was chosen.
    ''' </summary>
    Private Sub CallMainDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CallMainDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With CallMainDataGridView
                TextEdit7.Text = .Item("callnumbercol1", .CurrentRow.Index).Value
                DateEdit1.DateTime = .Item("datecol1", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("customernamecol1", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol1", .CurrentRow.Index).Value
                MemoEdit1.Text = .Item("complaintcol1", .CurrentRow.Index).Value
                TextEdit1.Text = .Item("callreceivedbycol1", .CurrentRow.Index).Value
                ComboBoxEdit1.Text = .Item("calltypecol1", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("serviceengineercol1", .CurrentRow.Index).Value
                ReportID = .Item("reportidcol1", .CurrentRow.Index).Value
                CallID = .Item("callidcol1", .CurrentRow.Index).Value
                CustomerID = .Item("customeridcol1", .CurrentRow.Index).Value
                CustLedgerID = .Item("ledgeridcol1", .CurrentRow.Index).Value
                EmpID = .Item("empidcol1", .CurrentRow.Index).Value
                ' Runs after every ID field is assigned, and receives the ReportID read from this
                ' same row just above.
                LoadCallReport(ReportID)

            End With
            ' Once the report is loaded, the grid is hidden and input starts at the first field of
            ' the report-entry chain.
            DateEdit2.Focus()
            CallMainDataGridView.Visible = False
            ' Timer1 is enabled only while a field warning is pending; reaching a valid step
            ' disables it and hides the status label again, a pattern repeated in every handler
            ' below.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' A ReportID of 0 is taken to mean no saved report is loaded, so the first ledger is
        ' preselected; for a loaded report the existing selection is kept.
        If ReportID = 0 Then
            ComboBoxEdit5.SelectedIndex = 0
        End If
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit5 with the company's active ledgers in the 'Service Income' group that
    ''' have a row for the current year in LedgerMastYear. VTypeStru limits the list to groups
    ''' mapped to the 'Service' voucher, matched on either the subgroup or the group name. Results
    ''' are sorted by ledger name.
    ''' </summary>
    Private Sub LoadLedgers()
        ComboBoxEdit5.Properties.Items.Clear()
        Dim conString As String = AppSettings("MyConnectionString")
        Using conn As New SqlConnection(conString)
            conn.Open()
            Dim sql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " &
                                   "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " &
                                   "INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " &
                                   "INNER JOIN VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName " &
                                   "WHERE (GrpMast.GroupName IN ('Service Income')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (VTypeStru.IsSubGroup = 'False') AND " &
                                   "(VTypeStru.VoucherName = 'Service') AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"

            Dim cmd = New SqlCommand(sql, conn)
            ' MyCompanyID and CurAcYear scope the list, so the combo must be reloaded if either
            ' changes.
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim dr = cmd.ExecuteReader

            ComboBoxEdit5.Properties.Items.Clear()
            If dr.HasRows Then
                With ComboBoxEdit5
                    Do While dr.Read()
                        ' Each item keeps the ledger name for display and the ledger ID, which the
                        ' SelectedIndexChanged handler later reads back as ItemData.
                        .Properties.Items.Add(New LedList(dr("ledgername"), dr("ledgerid")))
                    Loop
                    ' Selecting index 0 raises SelectedIndexChanged, which sets ServiceLedgerID
                    ' unless DataLoading is true. When the query returns no rows, the combo stays
                    ' empty and ServiceLedgerID keeps its previous value.
                    ComboBoxEdit5.SelectedIndex = 0
                End With
            End If
        End Using
    End Sub
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Whitespace-only text counts as empty, so the user is held on the ledger combo until
            ' a ledger shows.
            If Trim(ComboBoxEdit5.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select SERVICE CHARGE LEDGER..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select SERVICE CHARGE LEDGER..!!", "SERVICE CHARGE LEDGER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit5.Focus()
            Else
                CheckEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' While DataLoading is true the form is filling controls itself, so index changes must not
        ' overwrite the stored ledger ID.
        If DataLoading = False Then
            ' An index of -1 means nothing is selected, for example after Items.Clear; this exit
            ' avoids indexing into the item list with -1.
            If ComboBoxEdit5.SelectedIndex < 0 Then Exit Sub
            Dim ledgerlst As LedList = DirectCast(ComboBoxEdit5.Properties.Items(ComboBoxEdit5.SelectedIndex), LedList)
            ServiceLedgerID = ledgerlst.ItemData
        End If
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    ''' <summary>
    ''' The last field of the payment chain shows GroupControl5 and hands focus to SimpleButton1.
    ''' </summary>
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the service ledger combo, but the chosen ID goes to BankCashLedgerID.
    ''' </summary>
    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        If DataLoading = False Then
            If ComboBoxEdit7.SelectedIndex < 0 Then Exit Sub
            Dim ledgerlst As LedList = DirectCast(ComboBoxEdit7.Properties.Items(ComboBoxEdit7.SelectedIndex), LedList)
            BankCashLedgerID = ledgerlst.ItemData
        End If
    End Sub

    ''' <summary>
    ''' Every change to DateEdit2 overwrites DateEdit3 and DateEdit4, so those two default to the
    ''' same date and can only keep a different date if edited afterwards.
    ''' </summary>
    Private Sub DateEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged
        DateEdit3.DateTime = DateEdit2.DateTime
        DateEdit4.DateTime = DateEdit2.DateTime
    End Sub

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' KeyDown fires before the keystroke edits the text. Clearing a full selection here makes
        ' the key act at the caret instead of replacing the whole date. DateEdit3, DateEdit4 and
        ' DateEdit7 use the same step.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit3.Focus()
        End If
    End Sub

    Private Sub DateEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit3.KeyDown
        If DateEdit3.SelectionLength = DateEdit3.Text.Length Then
            DateEdit3.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit4.Focus()
        End If
    End Sub

    Private Sub DateEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit4.KeyDown
        If DateEdit4.SelectionLength = DateEdit4.Text.Length Then
            DateEdit4.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit2.Focus()
        End If
    End Sub

    Private Sub DateEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then
            DateEdit7.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opening the popup on focus lets a keyboard user see the choices as soon as the chain reaches
    ''' the combo; the other GotFocus handlers do the same.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Empty power source text keeps focus here and shows the warning both in the status
            ' label and in a message box.
            If Trim(ComboBoxEdit2.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type/Select CUSTOMER PLACE POWER SOURCE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select CUSTOMER PLACE POWER SOURCE..!!", "POWER SOURCE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit2.Focus()
            Else
                ComboBoxEdit3.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit2.KeyPress
        ' The character returned by TCase, given the typed key and the current text, replaces the
        ' typed character before it is inserted.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit2.Text)
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Earth status is required in the same way as power source; a filled value moves on to
            ' RadioGroup2.
            If Trim(ComboBoxEdit3.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type/Select CUSTOMER PLACE EARTH STATUS..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select CUSTOMER PLACE EARTH STATUS..!!", "EARTH STATUS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit3.Focus()
            Else
                RadioGroup2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit3.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit3.Text)
    End Sub

    ''' <summary>
    ''' Radio groups need no check, since one option is always chosen, so they just pass focus on.
    ''' </summary>
    Private Sub RadioGroup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            MemoEdit2.Focus()
        End If
    End Sub

    Private Sub MemoEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MemoEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The reporting details memo is required. Because Enter is handled here, a filled memo
            ' moves on to ComboBoxEdit4 when Enter is pressed.
            If Trim(MemoEdit2.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SERVICE REPORTING DETAILS..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type SERVICE REPORTING DETAILS..!!", "REPORTING DETAILS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MemoEdit2.Focus()
            Else
                ComboBoxEdit4.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub MemoEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MemoEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, MemoEdit2.Text)
    End Sub


    ''' <summary>
    ''' Cancelling Validating keeps focus in the empty memo even when the user leaves by mouse,
    ''' which the KeyDown check alone would not catch.
    ''' </summary>
    Private Sub MemoEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MemoEdit2.Validating
        If Trim(MemoEdit2.Text) = "" Then
            e.Cancel = True
            MemoEdit2.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Call status is required; a filled value moves on to RadioGroup1.
            If Trim(ComboBoxEdit4.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CALL STATUS..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CALL STATUS..!!", "CALL STATUS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit4.Focus()
            Else
                RadioGroup1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit4.Text)
    End Sub

    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Charge text that does not parse as a decimal is treated like a zero charge.
            Dim charge As Decimal
            ' Example: "150" parses to 150 and moves to TextEdit6. "0" or "abc" leads to the inner
            ' check.
            If Not Decimal.TryParse(TextEdit3.Text, charge) OrElse charge <= 0 Then
                ' This is an exact, case-sensitive text comparison with the call type combo, so a
                ' free-charge call must show exactly this spelling to skip the charge.
                If ComboBoxEdit1.Text = "Warrenty Without Charge" Then
                    TextEdit6.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Type SERVICE CHARGE..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type SERVICE CHARGE..!!", "SERVICE CHARGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' After the warning, the field is reset to "0.00" so the user types over a
                    ' known number.
                    TextEdit3.Text = "0.00"
                    TextEdit3.Focus()
                End If
            Else
                TextEdit6.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Applies the same charge rule as the KeyDown handler to focus changes by mouse or code. For a
    ''' free-charge call type, any text, including blank, is accepted.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If ComboBoxEdit1.Text <> "Warrenty Without Charge" Then
            Dim charge As Decimal
            If Not Decimal.TryParse(TextEdit3.Text, charge) OrElse charge <= 0 Then
                e.Cancel = True
                TextEdit3.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Keeps focus on the service ledger combo while its text is blank, matching the Enter/Tab
    ''' check.
    ''' </summary>
    Private Sub ComboBoxEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit5.Validating
        If Trim(ComboBoxEdit5.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Payment mode has no required-value check; Enter or Tab simply moves to the payment date.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    ''' <summary>
    ''' Hides the payment group shown at the end of the ComboBoxEdit7 chain and returns to the first
    ''' report field.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl5.Visible = False
        DateEdit2.Focus()
    End Sub

    ''' <summary>
    ''' Returns the next Receipt entry number for the current company and year: the highest existing
    ''' entryrefno plus one, or 1 when none exist. Example: a highest value of 41 gives 42.
    ''' </summary>
    Private Function LoadReceiptNo() As Integer
        Dim EntryRefNo As Integer
        Try
            Dim conString As String = AppSettings("MyConnectionString")
            Using conn As New SqlConnection(conString)
                conn.Open()
                Dim sql As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Receipt' and compid=@CompID and year=@Year order by entryrefno DESC"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@Year", CurAcYear)

                Dim dar As SqlDataReader

                dar = cmd.ExecuteReader()
                If dar.HasRows = True Then
                    dar.Read()

                    ' The sum is formed first, then passed through Val and CInt, so the result is
                    ' always a whole number.
                    EntryRefNo = CInt(Val(dar("entryrefno") + 1))

                Else
                    EntryRefNo = 1

                End If

                conn.Close()
                Return EntryRefNo
            End Using
        Catch ex As Exception
            ' On any failure the error is shown and the function ends without a Return, so the
            ' caller receives the Integer default of 0.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Same numbering rule as LoadReceiptNo but for 'Service' vouchers. The reader is disposed by
    ''' its own Using block.
    ''' </summary>
    Private Function LoadSalesNo() As Integer
        Dim EntryRefNo As Integer
        Try
            Dim conString As String = AppSettings("MyConnectionString")
            Using conn As New SqlConnection(conString)
                conn.Open()
                Dim sql As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Service' and compid=@CompID and year=@Year order by entryrefno DESC"
                Dim cmd As New SqlCommand(sql, conn)
                ' Val returns a Double, so the company ID is sent as a floating-point parameter
                ' here, unlike the receipt query.
                cmd.Parameters.AddWithValue("@CompID", Val(MyCompanyID))
                cmd.Parameters.AddWithValue("@Year", CurAcYear)

                Dim dar As SqlDataReader
                dar = cmd.ExecuteReader()
                Using dar
                    If dar.HasRows = True Then
                        dar.Read()

                        EntryRefNo = CInt(Val(dar("entryrefno") + 1))

                    Else
                        EntryRefNo = 1
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        ' The Return sits outside the Try, so after a caught error EntryRefNo still holds 0 and
        ' that is returned.
        Return EntryRefNo
    End Function

End Class
