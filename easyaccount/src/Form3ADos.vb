' Builds Form 3A provident-fund contribution cards for employees with PF applied. The output is
' either fixed-width text in TextBox1 or a Crystal report with a matching record filter.
' RadioGroup1 picks all companies or the one in ComboBoxEdit1, and RadioGroup2 picks all employees
' or the one in ComboBoxEdit2. The two selection handlers copy the chosen ids into EmpID and
' CompID, which the card, count and report filters read. LoadSettings must run before printing so
' the date ranges, lists and ids are set; for text output, doSample sizes the progress bar first,
' then each row of the employee query becomes one card filled from a second per-month query.
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class Form3ADos

    ''' <summary>
    ''' Id of the employee picked in ComboBoxEdit2. LoadSettings resets it to 0 before the lists
    ''' reload, and the selection handler then replaces it with the first listed employee's id.
    ''' </summary>
    Dim EmpID As Integer = 0
    ''' <summary>
    ''' Id of the company picked in ComboBoxEdit1. It is reset and refilled the same way as EmpID;
    ''' the filters use it only when RadioGroup1 is at index 1.
    ''' </summary>
    Dim CompID As Integer = 0

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so the base dialog-key handling never
    ''' sees a Tab. Escape disposes the form before the base call.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Printing is gated per form. The right is looked up by this form's Name and the "RPrint"
        ' key, and without it nothing is queried or shown.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ' A step of 1 matches the one PerformStep made per card. doSample sets Minimum and Maximum
        ' just below.
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True

        Dim MyConnString As String
        Dim TextGen As String = ""
        ' Counts the month rows printed on the current card. It is reset to 0 after each card so
        ' the blank-row padding starts over.
        Dim i As Byte = 0
        ' Nothing for a Decimal is 0, so the four running totals start at zero. They are reset the
        ' same way after each card.
        Dim TEPF As Decimal = Nothing
        Dim Tgross As Decimal = Nothing
        Dim TVPF As Decimal = Nothing
        Dim TpensionF As Decimal = Nothing
        ' Runs before the main query and reads the same radio choices, ids and dates, so the bar's
        ' Maximum comes from the same filters.
        doSample()

        ' Column separator for month and total rows. It must stay "|" to line up with the header
        ' lines.
        Dim delim As Char = "|"c

        ' Every query in this form takes its connection string from the MyConnectionString app
        ' setting.
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(MyConnString)

            myConnection.Open()

            Dim MySql As String = ""

            ' RadioGroup1 index 0 means all companies and index 1 adds the compid filter.
            ' RadioGroup2 index 0 means all employees and index 1 adds the empid filter. The four
            ' query texts differ only in their WHERE clause.
            If RadioGroup1.SelectedIndex = 0 Then
                If RadioGroup2.SelectedIndex = 0 Then
                    ' DISTINCT folds the salary rows into one row per distinct employee and
                    ' company details. An employee with several months in the period therefore
                    ' yields a single card.
                    MySql = "Select DISTINCT salstatement1.EmpID, EmpMaster.ApplyPF, EmpMaster.PFNo, EmpMaster.EmpName, CompMaster.CompName, CompMaster.Street, CompMaster.Area, CompMaster.Place, CompMaster.Pincode, CompMaster.State, CompMaster.PF, EmpMaster.FatherName FROM salstatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.Date BETWEEN @FromDate AND @ToDate"
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    MySql = "Select DISTINCT salstatement1.EmpID, EmpMaster.ApplyPF, EmpMaster.PFNo, EmpMaster.EmpName, CompMaster.CompName, CompMaster.Street, CompMaster.Area, CompMaster.Place, CompMaster.Pincode, CompMaster.State, CompMaster.PF, EmpMaster.FatherName FROM salstatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.empid=@EmpID and salstatement1.Date BETWEEN @FromDate AND @ToDate"
                End If
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                If RadioGroup2.SelectedIndex = 0 Then
                    MySql = "Select DISTINCT salstatement1.EmpID, EmpMaster.ApplyPF, EmpMaster.PFNo, EmpMaster.EmpName, CompMaster.CompName, CompMaster.Street, CompMaster.Area, CompMaster.Place, CompMaster.Pincode, CompMaster.State, CompMaster.PF, EmpMaster.FatherName FROM salstatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.compid=@CompID and salstatement1.Date BETWEEN @FromDate AND @ToDate"
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    MySql = "Select DISTINCT salstatement1.EmpID, EmpMaster.ApplyPF, EmpMaster.PFNo, EmpMaster.EmpName, CompMaster.CompName, CompMaster.Street, CompMaster.Area, CompMaster.Place, CompMaster.Pincode, CompMaster.State, CompMaster.PF, EmpMaster.FatherName FROM salstatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.empid=@EmpID and salstatement1.compid=@CompID and salstatement1.Date BETWEEN @FromDate AND @ToDate"
                End If
            End If


            ' Both id parameters are added in every case. A query text that does not name one
            ' leaves it unused.
            Dim myCommand1 As New SqlCommand(MySql, myConnection)
            myCommand1.Parameters.AddWithValue("@EmpID", EmpID)
            myCommand1.Parameters.AddWithValue("@CompID", CompID)
            ' .Date drops the time part. Since DateEdit1 sits on the 1st and DateEdit2 on the
            ' month's last day, BETWEEN spans whole months.
            myCommand1.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
            myCommand1.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
            ' CloseConnection ties the connection to this reader. The reader stays open for the
            ' whole card loop, so the month rows below need their own connection.
            Dim myReader1 As SqlDataReader = myCommand1.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader1
                If myReader1.HasRows Then
                    While myReader1.Read
                        ' Each outer row becomes one complete card: title lines, identity block,
                        ' contribution table, totals, certificates and a page break.
                        TextGen &= "Form 3A (Revised)" & vbCrLf & vbCrLf
                        TextGen &= "(For Unexempted establishments only)" & vbCrLf & vbCrLf
                        TextGen &= "The Employees' Provident Funds Scheme 1952 (Paras 35 & 42) and the Employees' Pension Scheme" & vbCrLf & vbCrLf
                        ' The suffix "st" fits because DateEdit1 is always snapped to day 1.
                        ' DateEdit2 is snapped to the month's last day: the 31st takes "st", the 28th
                        ' to the 30th take "th".
                        TextGen &= "CONTRIBUTION CARD FPR CURRENCY PERIOD FROM " & DateEdit1.DateTime.Day & "st " & UCase(DateEdit1.Text) & " TO " & DateEdit2.DateTime.Day & If(DateEdit2.DateTime.Day = 31, "st ", "th ") & UCase(DateEdit2.Text) & vbCrLf & vbCrLf

                        ' The account number is the company PF code and the employee PF number
                        ' joined by "/". The counts passed to CurBalance.Replicate set the gaps
                        ' that place the right-hand address block.
                        TextGen += "1. Account No. " & myReader1("pf") & "/" & myReader1("pfno") & CurBalance.Replicate(" ", 19) & "4. Name & Address of the Factory/Estt." & vbCrLf
                        ' Company name and address lines use the count 50 so they sit under
                        ' heading 4.
                        TextGen += CurBalance.Replicate(" ", 50) & "M/s." & myReader1("compname") & vbCrLf
                        TextGen += CurBalance.Replicate(" ", 50) & myReader1("street") & vbCrLf
                        TextGen += CurBalance.Replicate(" ", 50) & myReader1("Area") & vbCrLf
                        TextGen += CurBalance.Replicate(" ", 50) & myReader1("place") & " - " & myReader1("pincode") & vbCrLf
                        TextGen += "2. Nama/Surname :" & myReader1("empname") & CurBalance.Replicate(" ", 19) & "5. Statutory rate of Contribution : 12%" & vbCrLf & vbCrLf
                        TextGen += "3. Father's/Husband's Name :" & myReader1("fathername") & CurBalance.Replicate(" ", 18) & "6. Voluntary higher rate of employees : 12%" & vbCrLf & vbCrLf & vbCrLf

                        TextGen += CurBalance.Replicate(" ", 40) & "CONTRIBUTION" & vbCrLf & vbCrLf


                        TextGen += "" & CurBalance.Replicate("-", 100) & vbCrLf

                        ' The header columns are 13, 12, 8, 12, 13, 10, 15 and 10 characters wide
                        ' between separators. Month, blank and total rows are built to follow
                        ' these widths.
                        TextGen += "             |    Worker's Share   |     Employer's Share     |          | No. of days / |          |" & vbCrLf
                        TextGen += "             |------------------------------------------------| Ref. Of  | Period of non-| Remarks  |" & vbCrLf
                        TextGen += "    Month    |   Amount   |  EPF   | EPF diff.  |Pension fund |   Adv.   | Contributing  |          |" & vbCrLf
                        TextGen += "             |  of wages  |        |  between   |contribution |          |    service    |          |" & vbCrLf
                        TextGen += "             |            |        |10/12%&8.33%|    8.33%    |          |    (if any)   |          |" & vbCrLf
                        TextGen += "     (1)     |    (2)     |  (3)   |    (4a)    |    (4b)     |   (5)    |       (6)     |    (7)   |" & vbCrLf

                        TextGen += "" & CurBalance.Replicate("-", 100) & vbCrLf

                        ' A second connection is opened because myConnection is still busy with
                        ' myReader1. A SqlConnection without multiple active result sets cannot
                        ' run another command while a reader is open on it.
                        Using relConnection As New SqlConnection(MyConnString)
                        relConnection.Open()
                        ' Month rows are selected by the current employee's id and the period
                        ' only. Each returned row becomes one month line on the card.
                        Dim relCmd As New SqlCommand("SELECT salstatement1.Date, salstatement1.GrossSalary, salstatement1.EPF, EmpMaster.ApplyPF, EmpMaster.PFNo, EmpMaster.EmpName, CompMaster.CompName, CompMaster.Street, CompMaster.Area, CompMaster.Place, CompMaster.Pincode, CompMaster.State, CompMaster.PF, EmpMaster.FatherName FROM salstatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE (salstatement1.Date BETWEEN @FromDate AND @ToDate) AND salstatement1.EmpID = @EmpID", relConnection)
                        relCmd.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
                        relCmd.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)
                        relCmd.Parameters.AddWithValue("@EmpID", myReader1("empid"))
                        Using relReader As SqlDataReader = relCmd.ExecuteReader(CommandBehavior.CloseConnection)
                        If relReader.HasRows Then
                            While relReader.Read
                                ' Three spaces, the eight-character "MMM yyyy" text and two more
                                ' spaces fill the 13-character Month column exactly.
                                TextGen &= "   " & Format(relReader("date"), "MMM yyyy") & "  " & delim
                                ' Left padding is the target width minus the length of the value's
                                ' plain text. A gross of 15000 has five characters, so 11 - 5 = 6
                                ' spaces come before the formatted value.
                                TextGen &= (CurBalance.Replicate(" ", 11 - CType(relReader("grosssalary").ToString, String).Length)) & Format(relReader("grosssalary"), CSGenDecNos) & delim
                                TextGen &= (CurBalance.Replicate(" ", 8 - CType(relReader("epf").ToString, String).Length)) & Format(relReader("epf"), CSGenDecNos) & delim
                                ' Column 4a is 2.67% of gross and column 4b, on the next line, is
                                ' 8.33%. A gross of 15000 gives 15000 / 100 * 2.67 = 400.5 and
                                ' 15000 / 100 * 8.33 = 1249.5. Here the padding is measured on the
                                ' text after Format with CSGenDecNos.
                                TextGen &= (CurBalance.Replicate(" ", 12 - CType(Format(relReader("grosssalary") / 100 * 2.67, CSGenDecNos), String).ToString.Length)) & Format(relReader("grosssalary") / 100 * 2.67, CSGenDecNos) & delim
                                TextGen &= (CurBalance.Replicate(" ", 13 - CType(Format(relReader("grosssalary") / 100 * 8.33, CSGenDecNos), String).ToString.Length)) & Format(relReader("grosssalary") / 100 * 8.33, CSGenDecNos) & delim
                                ' Columns 5, 6 and 7 are left blank on every month row.
                                TextGen &= "          |               |          |" & vbCrLf

                                ' The totals add the unrounded values rather than the formatted
                                ' text. The Total row therefore comes from the raw sums, not from
                                ' the printed month amounts.
                                Tgross += relReader("grosssalary")
                                TEPF += relReader("epf")
                                TVPF += relReader("grosssalary") / 100 * 2.67
                                TpensionF += relReader("grosssalary") / 100 * 8.33
                                i += 1
                            End While
                        End If
                        End Using
                        End Using
                        ' Pads the table to twelve month lines. With 9 months printed, 12 - 9 = 3
                        ' blank rows follow; at 12 or more, none are added.
                        If i < 12 Then
                            For m As Integer = 1 To 12 - i
                                TextGen &= "             |            |        |            |             |          |               |          |" & vbCrLf
                            Next
                        End If

                        TextGen &= "" & CurBalance.Replicate("-", 100) & vbCrLf
                        ' The "Total" label is padded to 13 characters, the width of the Month
                        ' column.
                        TextGen &= "    Total    " & delim

                        ' Totals are padded like the gross and EPF month values, from the length
                        ' of the plain Decimal text.
                        TextGen &= (CurBalance.Replicate(" ", 11 - CType(Tgross, String).Length)) & Format(Tgross, CSGenDecNos) & delim

                        TextGen &= (CurBalance.Replicate(" ", 8 - CType(TEPF, String).Length)) & Format(TEPF, CSGenDecNos) & delim
                        TextGen &= (CurBalance.Replicate(" ", 12 - CType(TVPF, String).Length)) & Format(TVPF, CSGenDecNos) & delim
                        TextGen &= (CurBalance.Replicate(" ", 13 - CType(TpensionF, String).Length)) & Format(TpensionF, CSGenDecNos) & delim
                        TextGen &= "          |               |          |" & vbCrLf

                        TextGen &= "" & CurBalance.Replicate("-", 100) & vbCrLf & vbCrLf

                        ' The totals and row count are cleared before the next outer row, so each
                        ' card sums only its own months.
                        Tgross = Nothing
                        TEPF = Nothing
                        TVPF = Nothing
                        TpensionF = Nothing
                        i = 0

                        TextGen &= "Certified that the total amount of contributions (both shares) indicated in this card i.e. Rs" & vbCrLf
                        TextGen &= "has already been remitted in full in EPF A/c No.1 and EPF A/c No.10" & vbCrLf
                        TextGen &= "(vide note below)" & vbCrLf & vbCrLf
                        TextGen &= "Certified that the difference between the total of the contribution shown under cols. 3 & 4a & 4b" & vbCrLf
                        TextGen &= "of the above table and that arrived at on the total wages shown in column 2 at the prescribed rate" & vbCrLf
                        TextGen &= "is solely due to rounding off of contributions to the nearest rupee under the rules." & vbCrLf
                        TextGen &= vbCrLf & vbCrLf & vbCrLf
                        TextGen &= "Date" & vbCrLf
                        TextGen &= vbCrLf & vbCrLf & vbCrLf
                        ' The signature caption is indented by the count 55 so it sits on the
                        ' right of the card.
                        TextGen &= CurBalance.Replicate(" ", 55) & "Singnature of the employer with office seal" & vbCrLf & vbCrLf
                        TextGen &= "Note : (1). In respect of the form 3A sent to the Regional Office during the course of the currency" & vbCrLf
                        TextGen &= "            period for the purpose of final settlement of the accounts of the member who has left" & vbCrLf
                        TextGen &= "            service details of the date & reasons for leaving service should be furnished under col 7a & 7b" & vbCrLf & vbCrLf
                        TextGen &= "       (2). In respect of those who are not members of the Pension Fund the employers share of Cont-" & vbCrLf
                        TextGen &= "            ribution of the EPF will be 10% or 12% as the case may be & is to be shown under column 4a" & vbCrLf

                        ' ChrW(12) is a form feed, so each card starts on a new page when the text
                        ' is printed.
                        TextGen &= ChrW(12)

                        ' The bar advances one step per card. DoEvents lets it repaint while this
                        ' loop holds the UI thread.
                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()
                        My.Application.DoEvents()

                    End While
                End If
            End With
            ' The text box is filled once, after all cards are built. With no matching rows it
            ' receives an empty string.
            TextBox1.Text = TextGen
            ProgressBarControl1.Visible = False
        End Using
    End Sub

    ''' <summary>
    ''' Closing disposes the form and calls MemoryManagement.FlushMemory. Escape and both exit
    ''' commands use the same pair of calls.
    ''' </summary>
    Private Sub Form3ADos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub Form3ADos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All setup on open goes through LoadSettings, the same routine the reset button reruns
        ' after rebuilding the controls.
        LoadSettings()
    End Sub

    ''' <summary>
    ''' The ids are reset before the lists load. Setting SelectedIndex to 0 while loading raises the
    ''' selection handlers, which replace the zeros with the first item's id. Setting both pickers
    ''' to CSLastDate raises their change handlers, so DateEdit1 lands on the 1st and DateEdit2 on
    ''' the last day of that month.
    ''' </summary>
    Private Sub LoadSettings()
        EmpID = 0
        CompID = 0

        ' Both pickers are limited to the range CSFromDate through CSToDate.
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate

        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate

        LoadAllCompanies()
        LoadAllEmployees()
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    Private Sub LoadAllEmployees()
        Me.ComboBoxEdit2.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(MyConnString)

            myConnection.Open()

            ' Only employees with PF applied and marked active are listed, ordered by name. Each
            ' LedList item carries the id that the selection handler reads back as ItemData.
            Dim myCommand As New SqlCommand("SELECT empname, empid FROM empmaster WHERE applypf='True' and active='True' ORDER BY empname", myConnection)
            Dim myReader As SqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If myReader.HasRows Then
                    While myReader.Read
                        Me.ComboBoxEdit2.Properties.Items.Add(New LedList(myReader("empname"), myReader("empid")))
                    End While
                    ' Selecting the first item raises SelectedIndexChanged, which sets EmpID. With
                    ' no rows, the index and EmpID are left as they are.
                    Me.ComboBoxEdit2.SelectedIndex = 0
                End If
            End With
        End Using

    End Sub

    Private Sub LoadAllCompanies()
        Me.ComboBoxEdit1.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(MyConnString)

            myConnection.Open()

            ' Every company is listed, ordered by name, with its id carried the same way.
            Dim myCommand As New SqlCommand("SELECT compname, compid FROM compmaster ORDER BY compname", myConnection)
            Dim myReader As SqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If myReader.HasRows Then
                    While myReader.Read
                        Me.ComboBoxEdit1.Properties.Items.Add(New LedList(myReader("compname"), myReader("compid")))
                    End While
                    Me.ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Sizes the progress bar by counting the joined salary rows under the same four filter
    ''' combinations as the card query. COUNT(*) always returns one row, so Maximum is set on every
    ''' call, to 0 when nothing matches.
    ''' </summary>
    Private Sub doSample()
        Dim MyConnString As String
        ProgressBarControl1.Properties.Minimum = 0
        MyConnString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(MyConnString)
            myConnection.Open()
            Dim myCommand As SqlCommand
            Dim TSql As String = ""

            If RadioGroup1.SelectedIndex = 0 Then
                If RadioGroup2.SelectedIndex = 0 Then
                    TSql = _
                    "Select COUNT(*)as RecCount FROM SalStatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.Date BETWEEN @FromDate AND @ToDate"
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    TSql = _
                     "Select COUNT(*)as RecCount FROM SalStatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.empid=@EmpID" & _
                     " and salstatement1.Date BETWEEN @FromDate AND @ToDate"

                End If
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                If RadioGroup2.SelectedIndex = 0 Then
                    TSql = _
                        "Select COUNT(*)as RecCount FROM SalStatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.compid=@CompID" & _
                        " and salstatement1.Date BETWEEN @FromDate AND @ToDate"

                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    TSql = _
                        "Select COUNT(*)as RecCount FROM SalStatement1 INNER JOIN EmpMaster ON salstatement1.EmpID = EmpMaster.EmpID INNER JOIN CompMaster ON salstatement1.CompID = CompMaster.CompID WHERE empmaster.applypf='True' and salstatement1.empid=@EmpID and salstatement1.compid=@CompID" & _
                        " and salstatement1.Date BETWEEN @FromDate AND @ToDate"

                End If
            End If
            myCommand = New SqlCommand(TSql, myConnection)
            myCommand.Parameters.AddWithValue("@EmpID", EmpID)
            myCommand.Parameters.AddWithValue("@CompID", CompID)
            myCommand.Parameters.AddWithValue("@FromDate", DateEdit1.DateTime.Date)
            myCommand.Parameters.AddWithValue("@ToDate", DateEdit2.DateTime.Date)

            Dim myReader As SqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If myReader.HasRows Then
                    myReader.Read()
                    ' reccount is the alias given to COUNT(*). PerformStep advances the bar
                    ' against this count.
                    ProgressBarControl1.Properties.Maximum = myReader("reccount")
                End If
            End With
        End Using
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Rebuilds the form in place. The components and every child control are disposed,
    ''' InitializeComponent recreates them, and LoadSettings refills the lists, ids and dates.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from its parent's collection. Index 0 therefore always
        ' names the next control, and the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' An index below 0 means nothing is selected, as when the list is empty; EmpID then keeps
        ' its value.
        If Me.ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim itm As LedList
        ' The selected item is read back as LedList, and its ItemData becomes the employee id used
        ' by the filters.
        itm = Me.ComboBoxEdit2.Properties.Items(Me.ComboBoxEdit2.SelectedIndex)
        EmpID = itm.ItemData
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Same guard as the employee list; CompID keeps its value when nothing is selected.
        If Me.ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim itm As LedList
        itm = Me.ComboBoxEdit1.Properties.Items(Me.ComboBoxEdit1.SelectedIndex)
        CompID = itm.ItemData
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Snaps to the 1st of the chosen month. The date is built from its year, month and day
        ' directly. Reassigning re-raises this event, but
        ' the second pass gives the same date, so it settles.
        Me.DateEdit1.DateTime = New DateTime(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), 1)
    End Sub

    ''' <summary>
    ''' Snaps to the last day of the chosen month using DateTime.DaysInMonth. The 10th of a 30-day
    ''' month becomes the 30th, and a February in a leap year ends on the 29th. As with DateEdit1,
    ''' the reassignment re-raises the event once and then settles.
    ''' </summary>
    Private Sub DateEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged
        Me.DateEdit2.DateTime = New DateTime(Year(DateEdit2.DateTime), Month(DateEdit2.DateTime), DateTime.DaysInMonth(Year(DateEdit2.DateTime), Month(DateEdit2.DateTime)))
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim ReportDoc As ReportDocument 'This one holds your ReportDocument Object
        Dim table As Table
        Dim tableLogonInfo As TableLogOnInfo
        Dim myFormula As String = ""

        ReportDoc = New ReportDocument
        ' The report definition is loaded from Reports\Claim3A.rpt under the application's startup
        ' folder.
        ReportDoc.FileName = Application.StartupPath & "\Reports\Claim3A.rpt"

        ' Every table in the report gets the same server, database and login, applied table by
        ' table.
        For Each table In ReportDoc.Database.Tables
            tableLogonInfo = table.LogOnInfo
            tableLogonInfo.ConnectionInfo.ServerName = GetServerName()
            tableLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()

            ' Only the exact server name ".\SQLEXPRESS" switches to integrated security with an
            ' empty user and password. Any other name uses the SQLUserName and SQLPassword login.
            If tableLogonInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                tableLogonInfo.ConnectionInfo.Password = ""
                tableLogonInfo.ConnectionInfo.UserID = ""
                tableLogonInfo.ConnectionInfo.IntegratedSecurity = True
            Else
                tableLogonInfo.ConnectionInfo.Password = SQLPassword
                tableLogonInfo.ConnectionInfo.UserID = SQLUserName
                tableLogonInfo.ConnectionInfo.IntegratedSecurity = False
            End If

            table.ApplyLogOnInfo(tableLogonInfo)
        Next table

        ' RptForm's viewer shows the report. Its SelectionFormula follows the same four radio
        ' combinations as the text print, with the ids written straight into the formula text.
        With RptForm
            .Text = "CLAIM FORM 3A..."


            .CrystalReportViewer1.ReportSource = ReportDoc
            If RadioGroup1.SelectedIndex = 0 Then
                If RadioGroup2.SelectedIndex = 0 Then
                    ' This formula tests year and month together as one number. The text print instead
                    ' compares whole dates with BETWEEN.
                    .CrystalReportViewer1.SelectionFormula = " YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) >=" & (Year(DateEdit1.DateTime) * 100 + Month(DateEdit1.DateTime)) & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) <=" & (Year(DateEdit2.DateTime) * 100 + Month(DateEdit2.DateTime))
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    ' For year Y and month M the key is Y * 100 + M. Month 12 gives Y * 100 + 12
                    ' and month 1 of the next year gives (Y + 1) * 100 + 1, which is larger, so
                    ' the range keeps its order across years.
                    .CrystalReportViewer1.SelectionFormula = " {salstatement1.empid}=" & EmpID & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) >=" & (Year(DateEdit1.DateTime) * 100 + Month(DateEdit1.DateTime)) & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) <=" & (Year(DateEdit2.DateTime) * 100 + Month(DateEdit2.DateTime))
                End If
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                If RadioGroup2.SelectedIndex = 0 Then
                    .CrystalReportViewer1.SelectionFormula = " {salstatement1.compid}=" & CompID & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) >=" & (Year(DateEdit1.DateTime) * 100 + Month(DateEdit1.DateTime)) & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) <=" & (Year(DateEdit2.DateTime) * 100 + Month(DateEdit2.DateTime))
                ElseIf RadioGroup2.SelectedIndex = 1 Then
                    .CrystalReportViewer1.SelectionFormula = " {salstatement1.empid}=" & EmpID & " and {salstatement1.compid}=" & CompID & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) >=" & (Year(DateEdit1.DateTime) * 100 + Month(DateEdit1.DateTime)) & " and YEAR({salstatement1.date}) * 100 + MONTH({salstatement1.date}) <=" & (Year(DateEdit2.DateTime) * 100 + Month(DateEdit2.DateTime))
                End If
            End If
            ' Show opens the viewer without waiting, so this handler returns while the report is
            ' displayed.
            .Show()
        End With
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
End Class
