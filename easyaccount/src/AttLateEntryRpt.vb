' Builds a late-arrival report from attendance records for a chosen date range, two reference
' in-times and a mode (first half, second half or both). SimpleButton3 fills DataGridView1 with
' one row per late entry, and in both mode LoadSecondHalfData appends the second-half rows. The
' grid is then sorted by name and ID, and CalcTotLate writes each employee's total on their last
' row. ToolStripButton2 replaces the prlateentry table with the grid's rows and shows a Crystal
' report built on that table, so the grid must be filled and totalled before printing.
Imports System.Configuration
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports easyaccount.GeneralSetting

Public Class AttLateEntryRpt

#Region "Close Form"
    ''' <summary>
    ''' Closing the form disposes it and then calls FlushMemory, the same pair of steps used by
    ''' Escape and both exit commands.
    ''' </summary>
    Private Sub AttLateEntryRpt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Tab is replaced with Keys.None before the base call, so the base handler never receives Tab.
    ''' Escape disposes the form and still passes the key on to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
#End Region

#Region "Form Load..."
    Private Sub AttLateEntryRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Limits both date pickers to the range from CSFromDate to CSToDate and defaults them to
    ''' CSLastDate. It also fills in the two reference in-times. These texts are sent later as SQL
    ''' parameters and appended to Attendance.Date, so their format has to be one the database can
    ''' convert. Called on load and again after a reset, and always returns Nothing.
    ''' </summary>
    Private Function LoadSettings()
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate

        TextEdit1.Text = "9:00 AM"
        TextEdit2.Text = "2:30 PM"
        Return Nothing
    End Function
#End Region

#Region "ToolStrip"
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Resets the form by disposing the components and every control. Disposing a control removes
    ''' it from Me.Controls, so the loop always takes index 0 until none are left. The designer
    ''' layout is then rebuilt, and LoadSettings restores the default dates and times.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        MemoryManagement.FlushMemory()
        LoadSettings()
        DateEdit1.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' The radio index picks which query runs and which late columns are filled. The grid is
    ''' cleared first, so rowIndex starting at 0 matches each newly added row.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim rowIndex As Integer = 0, myConnectionString As String
        Dim SQLstr As String = ""
        DataGridView1.Rows.Clear()
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using SQLConnection As New SqlConnection(myConnectionString)
            SQLConnection.Open()
            Dim myReader As SqlDataReader
            'Load First Time Late...
            If RadioGroup1.SelectedIndex = 0 Then
                ' First-half query: only SlNo = 1 entries whose Date + Intime is after Date +
                ' @FirstInTime. Fduration is the gap in minutes, so with 9:00 AM and an Intime of
                ' 9:17 AM, Fduration is 17.
                SQLstr = "SELECT empmaster.empid, attendance.comments, Attendance.Date, " _
                        & "EmpMaster.Designation, EmpMaster.EmpName, Attendance.Intime, " _
                        & "Attendance.slno, DATEDIFF(mi, CONVERT(DATETIME, Attendance.Date + @FirstInTime" _
                        & ", 108), CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108)) AS Fduration " _
                        & "FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE (Attendance.Date >= " _
                        & "@FromDate AND (Attendance.Date <= @ToDate" _
                        & ")) AND (CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108) > CONVERT(DATETIME, Attendance.Date " _
                        & "+ @FirstInTime)) AND (Attendance.SlNo = 1) " _
                        & "ORDER BY Attendance.Intime, attendance.slno"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                ' Second-half query, the same shape as the first-half one, but on SlNo = 2 against
                ' @SecondInTime, with the gap returned as Sduration.
                SQLstr = "SELECT empmaster.empid, attendance.comments, Attendance.Date, " _
                        & "EmpMaster.Designation, EmpMaster.EmpName, Attendance.Intime, " _
                        & "Attendance.slno, DATEDIFF(mi, CONVERT(DATETIME, Attendance.Date + @SecondInTime" _
                        & ", 108), CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108)) AS Sduration " _
                        & "FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE (Attendance.Date >= " _
                        & "@FromDate AND (Attendance.Date <= @ToDate" _
                        & ")) AND (CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108) > CONVERT(DATETIME, Attendance.Date " _
                        & "+ @SecondInTime)) AND (Attendance.SlNo = 2) " _
                        & "ORDER BY Attendance.Intime, attendance.slno"
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                ' Both mode reads the first-half rows here, using the same query as mode 0. The
                ' second-half rows are added afterwards by LoadSecondHalfData.
                SQLstr = "SELECT empmaster.empid, attendance.comments, Attendance.Date, " _
                        & "EmpMaster.Designation, EmpMaster.EmpName, Attendance.Intime, " _
                        & "Attendance.slno, DATEDIFF(mi, CONVERT(DATETIME, Attendance.Date + @FirstInTime" _
                        & ", 108), CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108)) AS Fduration " _
                        & "FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE (Attendance.Date >= " _
                        & "@FromDate AND (Attendance.Date <= @ToDate" _
                        & ")) AND (CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108) > CONVERT(DATETIME, Attendance.Date " _
                        & "+ @FirstInTime)) AND (Attendance.SlNo = 1) " _
                        & "ORDER BY Attendance.Intime, attendance.slno"
            End If

            ' All four parameters are added whatever the mode, although each query uses only some
            ' of them. The dates are sent as MM/dd/yyyy text.
            Dim RptCmd As New SqlCommand(SQLstr, SQLConnection)
            RptCmd.Parameters.AddWithValue("@FirstInTime", Trim(TextEdit1.Text))
            RptCmd.Parameters.AddWithValue("@SecondInTime", Trim(TextEdit2.Text))
            RptCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            RptCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            ' CloseConnection closes the connection when the reader closes. The Using block
            ' disposes it when the method leaves.
            myReader = RptCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If myReader.HasRows = True Then
                With DataGridView1
                    Do While myReader.Read
                        .Rows.Add()
                        ' The date is stored as text in CSDateFormat. The print step parses it
                        ' back with CDate, so the two formats must stay compatible.
                        .Item("datecol", rowIndex).Value = Format(myReader("date"), CSDateFormat)
                        .Item("designationcol", rowIndex).Value = myReader("designation")
                        .Item("empnamecol", rowIndex).Value = myReader("empname")
                        ' Each query filters on a single SlNo, so each row gets only one of the
                        ' two in-time columns.
                        If myReader("slno") = 1 Then 'check for First Half 
                            .Item("firstintimecol", rowIndex).Value = myReader("intime")
                        ElseIf myReader("slno") = 2 Then 'check for second half. 
                            .Item("secondintimecol", rowIndex).Value = myReader("intime")
                        End If
                        If RadioGroup1.SelectedIndex = 0 Then 'if it is first half
                            .Item("firstlatecol", rowIndex).Value = myReader("fduration")
                            .Item("latecol", rowIndex).Value = myReader("fduration")
                        ElseIf RadioGroup1.SelectedIndex = 1 Then 'if it is second half
                            .Item("secondlatecol", rowIndex).Value = myReader("sduration")
                            .Item("latecol", rowIndex).Value = myReader("sduration")
                        ElseIf RadioGroup1.SelectedIndex = 2 Then 'if it is For both
                            ' Rows here come from the SlNo = 1 query, so the second in-time stays
                            ' empty and secondlatecol becomes 0. Fduration 17 gives firstlate 17,
                            ' secondlate 0 and late 17.
                            If Trim(.Item("firstintimecol", rowIndex).Value) <> "" Then
                                .Item("firstlatecol", rowIndex).Value = myReader("fduration")
                            Else
                                .Item("firstlatecol", rowIndex).Value = 0
                            End If
                            If Trim(.Item("secondintimecol", rowIndex).Value) <> "" Then
                                .Item("secondlatecol", rowIndex).Value = myReader("sduration")
                            Else
                                .Item("secondlatecol", rowIndex).Value = 0
                            End If
                            ' Late is the sum of both halves' minutes, which is the value
                            ' CalcTotLate later adds up per employee.
                            .Item("latecol", rowIndex).Value = CInt(.Item("firstlatecol", rowIndex).Value) + CInt(.Item("secondlatecol", rowIndex).Value)
                        End If
                        .Item("reasoncol", rowIndex).Value = myReader("comments")
                        .Item("empidcol", rowIndex).Value = myReader("empid")
                        rowIndex = rowIndex + 1
                    Loop
                End With
            End If
            ' In Both mode the second-half rows are appended before sorting and totalling,
            ' so both halves are grouped and counted together. This call sits after the
            ' HasRows block, so second-half rows are loaded even when the first-half query
            ' returned no rows.
            If RadioGroup1.SelectedIndex = 2 Then LoadSecondHalfData()
            ' CalcTotLate groups consecutive rows with the same EmpID. Sorting by name, then by
            ' EmpID, brings each employee's rows together first.
            DataGridView1.Sort(New NameThenIDComparer)
            ' Totals are computed only after sorting, because CalcTotLate groups rows by adjacent
            ' EmpID.
            CalcTotLate()
        End Using
    End Sub
    ''' <summary>
    ''' Appends the SlNo = 2 late entries after the rows already in the grid, starting rowIndex at
    ''' RowCount. It builds its SQL only in mode 2, which is the only mode in which SimpleButton3
    ''' calls it.
    ''' </summary>
    Private Sub LoadSecondHalfData()
        Dim rowIndex As Integer = DataGridView1.RowCount, myConnectionString As String
        Dim SQLstr As String = ""
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using SQLConnection As New SqlConnection(myConnectionString)
            SQLConnection.Open()
            Dim myReader As SqlDataReader
            'Load Second Time Late...
            If RadioGroup1.SelectedIndex = 2 Then
                SQLstr = "SELECT empmaster.empid, attendance.comments, Attendance.Date, " _
                        & "EmpMaster.Designation, EmpMaster.EmpName, Attendance.Intime, " _
                        & "Attendance.slno, DATEDIFF(mi, CONVERT(DATETIME, Attendance.Date + @SecondInTime" _
                        & ", 108), CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108)) AS Sduration " _
                        & "FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE (Attendance.Date >= " _
                        & "@FromDate AND (Attendance.Date <= @ToDate" _
                        & ")) AND (CONVERT(DATETIME, Attendance.Date + Attendance.Intime, 108) > CONVERT(DATETIME, Attendance.Date " _
                        & "+ @SecondInTime)) AND (Attendance.SlNo = 2) " _
                        & "ORDER BY Attendance.Intime, attendance.slno"
            End If
            Dim RptCmd As New SqlCommand(SQLstr, SQLConnection)
            ' Only the parameters this query uses are added.
            RptCmd.Parameters.AddWithValue("@SecondInTime", Trim(TextEdit2.Text))
            RptCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            RptCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            myReader = RptCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If myReader.HasRows = True Then
                With DataGridView1
                    Do While myReader.Read
                        .Rows.Add()
                        .Item("datecol", rowIndex).Value = Format(myReader("date"), CSDateFormat)
                        .Item("designationcol", rowIndex).Value = myReader("designation")
                        .Item("empnamecol", rowIndex).Value = myReader("empname")
                        If myReader("slno") = 1 Then 'check for First Half 
                            .Item("firstintimecol", rowIndex).Value = myReader("intime")
                        ElseIf myReader("slno") = 2 Then 'check for second half. 
                            .Item("secondintimecol", rowIndex).Value = myReader("intime")
                        End If
                        ' The caller runs this method only in mode 2, so in practice only the
                        ' both-mode branch below runs.
                        If RadioGroup1.SelectedIndex = 0 Then 'if it is first half
                            .Item("firstlatecol", rowIndex).Value = myReader("fduration")
                            .Item("latecol", rowIndex).Value = myReader("fduration")
                        ElseIf RadioGroup1.SelectedIndex = 1 Then 'if it is second half
                            .Item("secondlatecol", rowIndex).Value = myReader("sduration")
                            .Item("latecol", rowIndex).Value = myReader("sduration")
                        ElseIf RadioGroup1.SelectedIndex = 2 Then 'if it is For both
                            ' Rows here come from the SlNo = 2 query, so the second in-time is
                            ' set. With 2:30 PM and an Intime of 2:45 PM, secondlatecol becomes
                            ' 15.
                            If Trim(.Item("secondintimecol", rowIndex).Value) <> "" Then
                                .Item("secondlatecol", rowIndex).Value = myReader("sduration")
                            Else
                                .Item("secondlatecol", rowIndex).Value = 0
                            End If
                            .Item("latecol", rowIndex).Value = CInt(.Item("firstlatecol", rowIndex).Value) + CInt(.Item("secondlatecol", rowIndex).Value)
                        End If
                        .Item("reasoncol", rowIndex).Value = myReader("comments")
                        .Item("empidcol", rowIndex).Value = myReader("empid")
                        rowIndex = rowIndex + 1
                    Loop
                End With
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Orders grid rows by employee name text, and then by numeric EmpID when names are equal. This
    ''' keeps two employees with the same name in separate, adjacent groups. Appending "" turns a
    ''' null cell value into an empty string before comparing.
    ''' </summary>
    Private Class NameThenIDComparer
        Implements Collections.IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements Collections.IComparer.Compare
            ' The rows arrive as Object and their Cells are reached late-bound. DataGridView
            ' column lookup by name ignores case, so EmpNameCol matches empnamecol.
            Compare = String.Compare(x.Cells("EmpNameCol").Value & "", y.Cells("EmpNameCol").Value & "")
            If Compare = 0 Then Compare = CInt(x.Cells("EmpIDCol").Value).CompareTo(CInt(y.Cells("EmpIDCol").Value))
        End Function
    End Class
    ''' <summary>
    ''' Walks the sorted grid, adding up latecol for each run of equal empidcol values. Each run's
    ''' total goes on the run's last row as H:MM, and the other rows' totlatecol stays unset. For
    ''' example, 17 + 15 + 50 = 82 minutes is written as 1:22. The method relies on every row having
    ''' a numeric empidcol and latecol.
    ''' </summary>
    Private Sub CalcTotLate()
        Dim OldId As Integer = 0, EmpId As Integer = 0, rowId As Integer = 0, CntTmp As Integer = 0, temp1 As String, temp2 As String
        With DataGridView1
            If .RowCount > 0 Then
                For rowId = 0 To .RowCount - 1
                    EmpId = .Item("empidcol", rowId).Value
                    ' Seeding OldId from the first row stops a false group change before any
                    ' minutes have been counted.
                    If rowId = 0 Then
                        OldId = EmpId
                    End If
                    ' When the ID changes, the previous run's total is written to the row above
                    ' before the current row's minutes are added, and the counter restarts at 0.
                    If EmpId <> OldId Then
                        temp1 = ""
                        ' The remainder after whole hours is left-padded to two digits, so 65
                        ' minutes becomes 1:05.
                        temp1 = CntTmp - Int(CntTmp / 60) * 60
                        If temp1.ToString.Length = 1 Then temp1 = "0" & temp1
                        .Item("totlatecol", rowId - 1).Value() = Int(CntTmp / 60) & ":" & temp1
                        CntTmp = 0
                    End If
                    CntTmp += CInt(.Item("latecol", rowId).Value)
                    OldId = EmpId
                    ' The last row closes the final run after its own minutes are added. This also
                    ' covers a grid with a single row.
                    If .RowCount - 1 = rowId Then
                        temp2 = ""
                        temp2 = CntTmp - Int(CntTmp / 60) * 60
                        If temp2.ToString.Length = 1 Then temp2 = "0" & temp2
                        .Item("totlatecol", rowId).Value() = Int(CntTmp / 60) & ":" & temp2
                    End If
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Printing needs the RPrint right for this form. Any runtime error after On Error jumps to L0.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        If HaveRight(Me.Name, "RPrint") <> True Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If
        Dim myConnectionString As String
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim LateReportRpt As ReportDocument, Crt As Table
        Dim Crtl As TableLogOnInfo, Rowid As Integer = 0
        Dim Obj As New SqlConnection(myConnectionString)
        Obj.Open()
        Dim MyStr As New SqlCommand
        MyStr.Connection = Obj
        ' The old prlateentry rows are deleted and every grid row is inserted in one transaction.
        ' If an insert fails, the rollback at L0 undoes the delete as well.
        Dim Tran As SqlTransaction = Obj.BeginTransaction
        MyStr.Transaction = Tran
        With DataGridView1
            MyStr.CommandText = "DELETE FROM prlateentry"
            MyStr.ExecuteNonQuery()
            If .RowCount > 0 Then
                For Rowid = 0 To .RowCount - 1
                    ' Parameters are cleared on each pass, because adding the same names again to
                    ' the reused command would fail. Empty cells become empty strings through &
                    ' "". Rows that are not the last of their group send an empty TotLate.
                    MyStr.CommandText = "INSERT INTO [dbo].[prlateentry] ([date], [empid], [empname], " _
                            & "[designation], [firstin], [secondin], [late], [reason], [totlate])" _
                            & "VALUES (@Date, @EmpID, @EmpName, @Designation, @FirstIn, @SecondIn, @Late, @Reason, @TotLate);"
                    MyStr.Parameters.Clear()
                    ' The cell holds CSDateFormat text, which CDate parses before it is re-sent as
                    ' MM/dd/yyyy.
                    MyStr.Parameters.AddWithValue("@Date", Format(CDate(.Item("datecol", Rowid).Value), "MM/dd/yyyy"))
                    MyStr.Parameters.AddWithValue("@EmpID", CInt(.Item("empidcol", Rowid).Value))
                    MyStr.Parameters.AddWithValue("@EmpName", .Item("empnamecol", Rowid).Value & "")
                    MyStr.Parameters.AddWithValue("@Designation", .Item("designationcol", Rowid).Value & "")
                    MyStr.Parameters.AddWithValue("@FirstIn", .Item("firstintimecol", Rowid).Value & "")
                    MyStr.Parameters.AddWithValue("@SecondIn", .Item("secondintimecol", Rowid).Value & "")
                    MyStr.Parameters.AddWithValue("@Late", CInt(.Item("latecol", Rowid).Value))
                    MyStr.Parameters.AddWithValue("@Reason", .Item("reasoncol", Rowid).Value & "")
                    MyStr.Parameters.AddWithValue("@TotLate", .Item("totlatecol", Rowid).Value & "")
                    MyStr.ExecuteNonQuery()
                Next
            End If
        End With
        ' After Commit, Tran.Connection becomes Nothing, so an error in the report steps below
        ' skips the rollback at L0.
        Tran.Commit() : Tran.Dispose() : MyStr.Dispose() : Obj.Close() : Obj.Dispose()
        'Create Report Object
        LateReportRpt = New ReportDocument
        ' The report file is loaded from the Reports folder under the startup path. Each of its
        ' tables is pointed at the server, database and credentials from CompSetModule, so it
        ' reads the prlateentry rows just written.
        LateReportRpt.FileName = Application.StartupPath & "\Reports\" & "RptLateEntry.rpt"
        Dim MainTitle As String = ""
        For Each Crt In LateReportRpt.Database.Tables
            Crtl = Crt.LogOnInfo
            With Crtl
                .ConnectionInfo.ServerName = CompSetModule.GetServerName
                .ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName
                .ConnectionInfo.Password = CompSetModule.SQLPassword
                .ConnectionInfo.UserID = CompSetModule.SQLUserName
            End With
            Crt.ApplyLogOnInfo(Crtl)
        Next
        With RptForm
            'Enter the Heading of the Report
            .Text = "LATE ENTRY SUMMERY REPORT..."
            'Bind the Report with Crystal Report Viewer
            .CrystalReportViewer1.ReportSource = LateReportRpt
            ' The Title parameter carries the chosen date range in CSDateFormat.
            MainTitle = "FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " _
                            & Format(DateEdit2.DateTime, CSDateFormat) & " LATE ENTRY SUMMERY REPORT..."
            LateReportRpt.SetParameterValue("Title", MainTitle)
            .Show()
        End With
        '' Report Section Created....! 
        Exit Sub
' Rolls back only while the transaction is still attached to a connection. The command and
' connection are then disposed, and the error number and text are shown.
L0:     If Tran IsNot Nothing AndAlso Tran.Connection IsNot Nothing Then Tran.Rollback()
        If MyStr IsNot Nothing Then MyStr.Dispose()
        If Obj IsNot Nothing Then Obj.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
End Class
