' Loads a service call report into the form for viewing and editing. LoadSettings sets the date
' ranges and defaults, clears the shared ID fields and fills the lookup combo boxes from the
' database. Typing in TextEdit7 refreshes a grid of matching calls through the TACallMain adapter.
' Pressing Enter or Tab copies the current grid row into the header editors and calls
' LoadCallReport, which fills the detail editors from the stored report row. The reset button, the
' Escape key, the exit items and form closing all dispose the form and call FlushMemory.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class CallReport
    Inherits DevExpress.XtraEditors.XtraForm

  ''' <summary>
  ''' Runs on Load and again after ToolStripButton1 rebuilds the controls. The adapter connection
  ''' string must be set before TextEdit7 takes focus at the end, because its GotFocus handler fills
  ''' the grid through TACallMain.
  ''' </summary>
  Private Sub LoadSettings()
    TACallMain.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
    ' DateEdit2 through DateEdit7 all get the same range, from CSFromDate to CSToDate formatted
    ' with CSDateFormat, and all start at CSLastDate. DateEdit1 is not set here; it is filled from
    ' the selected grid row.
    DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
    DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
    DateEdit2.DateTime = CSLastDate
    DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
    DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
    DateEdit3.DateTime = CSLastDate
    DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
    DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
    DateEdit4.DateTime = CSLastDate
    DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
    DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
    DateEdit5.DateTime = CSLastDate
    DateEdit6.Properties.MinValue = Format(CSFromDate, CSDateFormat)
    DateEdit6.Properties.MaxValue = Format(CSToDate, CSDateFormat)
    DateEdit6.DateTime = CSLastDate
    DateEdit7.Properties.MinValue = Format(CSFromDate, CSDateFormat)
    DateEdit7.Properties.MaxValue = Format(CSToDate, CSDateFormat)
    DateEdit7.DateTime = CSLastDate
    ' Zero every ID and blank ExRefNo so nothing from an earlier report carries over after a
    ' reset; grid selection and LoadCallReport fill them again.
    DataLoading = False
    ReportID = 0
    CallID = 0
    CustomerID = 0
    ExEntryRefNumber = 0
    ExReceiptEntryRefNumber = 0
    ExRefNo = ""
    CustLedgerID = 0
    EmpID = 0
    ServiceLedgerID = 0
    BankCashLedgerID = 0
    ' The lookup lists are filled before focus moves to TextEdit7, so they are ready when a report
    ' is loaded.
    LoadCallStatus()
    LoadEarthStatus()
    LoadPowerSources()
    LoadCashBankLedgers()
    LoadLedgers()
    TextEdit7.Focus()
  End Sub

  ''' <summary>
  ''' Fills ComboBoxEdit2 with the power source values already stored in callreport. GROUP BY
  ''' returns one row per distinct value, so each value is listed once. The connection is closed
  ''' when the Using block ends.
  ''' </summary>
  Private Sub LoadPowerSources()
    Dim SdrPowerSources As SqlDataReader 'declare datareader Object
    ComboBoxEdit2.Properties.Items.Clear() 'clear listbox items 
    Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
    Using sqlConn = New SqlConnection(connectionString)
      sqlConn.Open()
      Dim SqlComm As New SqlCommand("SELECT powersource FROM callreport " & "GROUP BY powersource", sqlConn)
      SdrPowerSources = SqlComm.ExecuteReader(CommandBehavior.CloseConnection) 'open datareaderobject
      With SdrPowerSources
        If .HasRows Then
          Do While .Read() = True
            ComboBoxEdit2.Properties.Items.Add((.Item("powersource"))) 'add item to listbox
          Loop
        End If
      End With
    End Using
  End Sub

  ''' <summary>
  ''' Same pattern as LoadPowerSources, listing each distinct earthstatus value in ComboBoxEdit3.
  ''' </summary>
  Private Sub LoadEarthStatus()
    Dim SdrEarthStatus As SqlDataReader 'declare datareader Object
    ComboBoxEdit3.Properties.Items.Clear() 'clear listbox items 
    Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
    Using sqlConn = New SqlConnection(connectionString)
      sqlConn.Open()
      Dim SqlComm As New SqlCommand("SELECT earthstatus FROM callreport " & "GROUP BY earthstatus", sqlConn)
      SdrEarthStatus = SqlComm.ExecuteReader(CommandBehavior.CloseConnection) 'open datareaderobject
      With SdrEarthStatus
        If .HasRows Then
          Do While .Read() = True
            ComboBoxEdit3.Properties.Items.Add((.Item("earthstatus"))) 'add item to listbox
          Loop
        End If
      End With
    End Using
  End Sub

  ''' <summary>
  ''' Same pattern again, listing each distinct callstatus value in ComboBoxEdit4.
  ''' </summary>
  Private Sub LoadCallStatus()
    Dim SdrCallStatus As SqlDataReader 'declare datareader Object
    ComboBoxEdit4.Properties.Items.Clear() 'clear listbox items 
    Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
    Using sqlConn = New SqlConnection(connectionString)
      sqlConn.Open()
      Dim SqlComm As New SqlCommand("SELECT callstatus FROM callreport " & "GROUP BY callstatus", sqlConn)
      SdrCallStatus = SqlComm.ExecuteReader(CommandBehavior.CloseConnection) 'open datareaderobject
      With SdrCallStatus
        If .HasRows Then
          Do While .Read() = True
            ComboBoxEdit4.Properties.Items.Add((.Item("callstatus"))) 'add item to listbox
          Loop
        End If
      End With
    End Using
  End Sub

  ''' <summary>
  ''' Tab is removed from dialog-key processing, and Escape asks for confirmation before disposing
  ''' the form.
  ''' </summary>
  Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
    'trap the tab keys
    If keyData = Keys.Tab Then
      ' Nothing converts to Keys.None, so the base class does no Tab focus navigation.
      keyData = Nothing
    ElseIf keyData = Keys.Escape Then
      Dim MyReply As MsgBoxResult
      MyReply = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If MyReply = MsgBoxResult.Yes Then
        Me.Dispose()
        FlushMemory()
      End If
    End If
    Return MyBase.ProcessDialogKey(keyData)
  End Function

  Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
  End Sub

  Private Sub TextEdit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
    ' Each typed character is passed to TCase together with the current text, and the character it
    ' returns is the one that gets entered.
    e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
  End Sub

  ''' <summary>
  ''' Resets the form by disposing the components and every control, then running
  ''' InitializeComponent and LoadSettings again.
  ''' </summary>
  Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
    Me.components.Dispose()
    ' Disposing a control removes it from its parent's Controls collection, so the count drops
    ' each pass and Controls(0) is always the next control.
    Do While Me.Controls.Count > 0
      Me.Controls(0).Dispose()
    Loop
    Me.Controls.Clear()
    Me.InitializeComponent()
    LoadSettings()
  End Sub

  ''' <summary>
  ''' Closes the form without asking for confirmation, the same way ExitToolStripMenuItem does.
  ''' </summary>
  Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
    Me.Dispose()
    FlushMemory()
  End Sub

  Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
    Me.Dispose()
    FlushMemory()
  End Sub

  ''' <summary>
  ''' Closing the form also runs Dispose and FlushMemory, as the exit buttons do.
  ''' </summary>
  Private Sub CallReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Me.Dispose()
    FlushMemory()
  End Sub

  Private Sub CallReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadSettings()
  End Sub

  ''' <summary>
  ''' Lists the active ledgers of the current company whose group subgroup is Bank Accounts or Cash
  ''' on Hand, sorted by name. Each item is a LedList holding the ledger name and ID.
  ''' </summary>
  Private Sub LoadCashBankLedgers()
    ComboBoxEdit7.Properties.Items.Clear()
    Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
    Using sqlConn = New SqlConnection(connectionString)
      sqlConn.Open()
      Dim intI As Byte = 0
      Dim ProcString As String = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN" & _
            " GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Bank Accounts') OR" & _
            " GrpMast.SubGroup IN ('Cash on Hand')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ") ORDER BY LedgerMast.LedgerName"
      Dim sqlcomm As New SqlCommand(ProcString, sqlConn)
      ' The reader is opened without CloseConnection; the Using block closes the connection when
      ' it ends.
      Dim DataReaderObj As SqlDataReader = sqlcomm.ExecuteReader 'open datareaderobject
      With DataReaderObj
        If .HasRows Then
          Do While .Read() = True
            ComboBoxEdit7.Properties.Items.Add(New LedList(CStr(.Item("ledgername")), CInt(.Item("ledgerid")))) 'add item to listbox
          Loop
          ' The first ledger is preselected only when rows exist; otherwise the selection is left
          ' unchanged.
          ComboBoxEdit7.SelectedIndex = 0
        End If
      End With
    End Using
  End Sub

  ''' <summary>
  ''' Shows the grid and fills CallMain for the company and the current year. A blank or
  ''' whitespace-only box lists every call number; otherwise the Like query is run with the raw
  ''' text. TextChanged uses the same logic.
  ''' </summary>
  Private Sub TextEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit7.GotFocus
    CallMainDataGridView.Visible = True
    If Trim(TextEdit7.Text) = "" Then
      Try
        ' A failed fill is reported in a message box and the handler carries on.
        Me.TACallMain.FillByCallNumber(Me.EasyaccountDataSet1.CallMain, MyCompanyID, CurAcYear)
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try
    Else
      Try
        Me.TACallMain.FillByCallNumberLike(Me.EasyaccountDataSet1.CallMain, MyCompanyID, CurAcYear, TextEdit7.Text)
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Up or Down hands focus to the grid only when it has rows, so the arrow keys browse the
  ''' results.
  ''' </summary>
  Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
    If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
      If CallMainDataGridView.RowCount > 0 Then
        CallMainDataGridView.Focus()
      Else
        TextEdit7.Focus()
      End If
    End If

    ' Enter or Tab commits the current grid row, copying its named columns into the header editors
    ' and the ID fields.
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
      If CallMainDataGridView.RowCount > 0 Then
        With CallMainDataGridView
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
          ' If this changes the text, TextChanged fires and refills the grid with the call number
          ' as the filter, just before the grid is hidden.
          TextEdit7.Text = .Item("callnumbercol1", .CurrentRow.Index).Value
          ' LoadCallReport then overwrites ReportID, CustLedgerID and CallID with the values in
          ' the stored report row.
          LoadCallReport(ReportID)
        End With
        DateEdit2.Focus()
        CallMainDataGridView.Visible = False
        Timer1.Enabled = False
        ToolStripStatusLabel1.Visible = False
      Else
        ToolStripStatusLabel1.Text = "Please Select SERVICE CALL REPORT NUMBER..!!"
        ' Timer1 makes the status label blink until a row is committed, which disables the timer.
        Timer1.Enabled = True
        DevExpress.XtraEditors.XtraMessageBox.Show("Please Select SERVICE CALL REPORT NUMBER..!!", "SERVICE CALL REPORT NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Clearing the box raises TextChanged, which fills the grid with the full call list again.
        TextEdit7.Text = ""
        TextEdit7.Focus()
      End If
    End If
  End Sub

  Private Sub TextEdit7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit7.TextChanged
    CallMainDataGridView.Visible = True
    If Trim(TextEdit7.Text) = "" Then
      Try
        Me.TACallMain.FillByCallNumber(Me.EasyaccountDataSet1.CallMain, MyCompanyID, CurAcYear)
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try
    Else
      Try
        Me.TACallMain.FillByCallNumberLike(Me.EasyaccountDataSet1.CallMain, MyCompanyID, CurAcYear, TextEdit7.Text)
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Each tick flips the label's visibility, so it blinks.
  ''' </summary>
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    If ToolStripStatusLabel1.Visible = False Then
      ToolStripStatusLabel1.Visible = True
    Else
      ToolStripStatusLabel1.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Reads the CallReport row whose reportid matches the argument. If no row matches, nothing on
  ''' the form changes. DataLoading is True only while the editors are being written.
  ''' </summary>
  Private Sub LoadCallReport(ByVal ExReportID As Integer)
    Dim connectionString = ConfigurationManager.AppSettings("MyConnectionString")
    Using sqlConn = New SqlConnection(connectionString)
      sqlConn.Open()
      Dim SqlComm As New SqlCommand("SELECT * FROM CallReport " & "WHERE reportid=" & ExReportID, sqlConn)
      Dim SDrRpt As SqlDataReader = SqlComm.ExecuteReader(CommandBehavior.CloseConnection) 'open datareaderobject
      With SDrRpt
        If .HasRows Then
          .Read()
          DataLoading = True
          ReportID = .Item("reportid")
          ' Values are formatted to strings and then converted back to dates on assignment.
          ' attendeddate keeps only its day; the times keep a 12-hour clock with AM/PM, so
          ' 14:05:00 becomes "02:05:00 PM".
          DateEdit2.DateTime = Format(.Item("attendeddate"), "dd/MM/yyyy")
          DateEdit3.DateTime = Format(.Item("fromtime"), "dd/MM/yyyy hh:mm:ss tt")
          DateEdit4.DateTime = Format(.Item("totime"), "dd/MM/yyyy hh:mm:ss tt")
          ComboBoxEdit2.Text = .Item("powersource")
          ComboBoxEdit3.Text = .Item("earthstatus")
          ' The stored phase and customerreport values are used directly as radio group indexes.
          RadioGroup2.SelectedIndex = .Item("phase")
          MemoEdit2.Text = .Item("reportdetail")
          ComboBoxEdit4.Text = .Item("callstatus")
          RadioGroup1.SelectedIndex = .Item("customerreport")
          ' The charge is shown with two decimals, for example 1500 as "1,500.00" under common
          ' regional settings.
          TextEdit3.Text = FormatNumber(.Item("servicecharge"), 2)
          ExEntryRefNumber = .Item("transrefno")
          CustLedgerID = .Item("ledgerid")
          CallID = .Item("callid")
          ' billno is kept both in ExRefNo and in TextEdit6.
          ExRefNo = .Item("billno")
          ComboBoxEdit5.Text = .Item("serviceledger")
          ServiceLedgerID = .Item("serviceledgerid")
          ComboBoxEdit7.Text = .Item("bankcashledger")
          BankCashLedgerID = .Item("bankcashledgerid")
          TextEdit6.Text = .Item("billno")
          ExReceiptEntryRefNumber = .Item("receipttransrefno")
          ComboBoxEdit6.Text = .Item("paymentby")
          DateEdit7.DateTime = Format(.Item("chqdddate"), "dd/MM/yyyy")
          CheckEdit1.Checked = .Item("isreceipt")
          ' The payment method, bank/cash ledger and cheque date editors are enabled only when the
          ' report is marked as a receipt.
          If CheckEdit1.Checked = True Then
            ComboBoxEdit6.Enabled = True
            ComboBoxEdit7.Enabled = True
            DateEdit7.Enabled = True
          Else
            ComboBoxEdit6.Enabled = False
            ComboBoxEdit7.Enabled = False
            DateEdit7.Enabled = False
          End If
          DataLoading = False
        End If
      End With
    End Using
  End Sub

End Class
