' Lists and prints monthly pay slips, either for all staff or for one chosen employee, for the
' month picked in DateEdit1. LoadSettings runs on load and on refresh. It fills the employee
' combo, which fires the selection handler that sets EmpID and shows the designation. The grid
' query and GeneratePaySlipStr share the same inputs: RadioGroup1 (0 is all employees, 1 is one
' employee), the month and year of DateEdit1, and EmpID. GeneratePaySlipStr builds fixed-width
' text into PStr; the print button writes that text to a temp file and passes it to the
' command-prompt print command. A second print button opens a Crystal report filtered only by
' month and year; every database call opens its own connection from the MyConnectionString app
' setting.
#Region " NAMESPACES "
Imports System.Data.SqlClient
#End Region
Public Class PaySlip

#Region " MY VARIABLES "
    Private EmpID As Integer = 0
    ''' <summary>
    ''' Accumulates the text of every generated slip; GeneratePaySlipStr empties it before
    ''' rebuilding it.
    ''' </summary>
    Private PStr As String = ""
#End Region

#Region " PROCESS DIALOG KEY "
    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so tabbing does not move focus. Escape
    ''' disposes the form and then flushes memory.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Tab
                keyData = Keys.None
            Case Keys.Escape
                Me.Dispose()
                MemoryManagement.FlushMemory()
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
#End Region

    Private Sub PaySlip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadSettings()
    End Sub

    ''' <summary>
    ''' Each combo item is a LedList carrying the name and the empid; the selection handler later
    ''' reads the id back from ItemData. Only rows with active='True' are listed, sorted by name.
    ''' </summary>
    Private Sub LoadEmployees()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim MyConnectionString As String = _
        System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using Con As New SqlConnection(MyConnectionString)
            Con.Open()
            Dim SqlStr As String = _
            "SELECT empname, empid FROM empmaster WHERE active='True' ORDER BY empname"
            Dim ComEmp As New SqlCommand(SqlStr, Con)
            Dim RdEmp As SqlDataReader
            ' CloseConnection ties the connection's close to the reader's; the Using block
            ' disposes the connection either way.
            RdEmp = ComEmp.ExecuteReader(CommandBehavior.CloseConnection)

            With RdEmp
                If .HasRows Then
                    While RdEmp.Read
                        ComboBoxEdit1.Properties.Items. _
                        Add(New LedList(RdEmp("empname"), RdEmp("empid")))

                    End While
                End If
            End With
            ' Setting index 0 raises SelectedIndexChanged, so EmpID and Label1 already match the
            ' first listed employee once loading finishes.
            ComboBoxEdit1.SelectedIndex = 0
        End Using
    End Sub

    ''' <summary>
    ''' Clears EmpID before the employees are loaded, so the value left afterwards is the one set by
    ''' the first item's selection event. The date picker is bounded by CSFromDate and CSToDate and
    ''' starts at CSLastDate.
    ''' </summary>
    Private Sub LoadSettings()
        EmpID = 0
        Call LoadEmployees()
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
        PStr = ""
    End Sub

    ''' <summary>
    ''' Because the RadioGroup1 handler focuses this combo, choosing the single-employee option
    ''' opens the list straight away.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The index is -1 when nothing is selected, and there is then no item to read.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim LE As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        EmpID = LE.ItemData
        Call FindDesignation(EmpID)
    End Sub

    ''' <summary>
    ''' Reads only the first matching row; when no row comes back, Label1 keeps whatever text it
    ''' had.
    ''' </summary>
    Private Sub FindDesignation(ByVal ExEmpID As Integer)
        Dim MyConnectionString As String = System.Configuration. _
        ConfigurationManager.AppSettings("MyConnectionString")

        Using Con As New SqlConnection(MyConnectionString)
            Con.Open()
            Dim ComDS As New SqlCommand("SELECT designation FROM empmaster WHERE empid=@empid", Con)
            ComDS.Parameters.AddWithValue("@empid", ExEmpID)
            Dim RdDS As SqlDataReader
            RdDS = ComDS.ExecuteReader(CommandBehavior.CloseConnection)

            With RdDS
                If .HasRows Then
                    .Read()
                    Label1.Text = RdDS("designation")
                End If
            End With
        End Using
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 1 Then
            ComboBoxEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch, so j equals the index of the row just added. Both queries
    ''' join SalStatement1 to PaySlip on PayID; only the all-employees variant is ordered by payid.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        DataGridView1.Rows.Clear()
        Dim j As Integer = 0
        Dim MyConnectionString As String = _
        System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using Con As New SqlConnection(MyConnectionString)
            Con.Open()

            Dim sqlstr As String = ""
            If RadioGroup1.SelectedIndex = 0 Then
                sqlstr = "SELECT SalStatement1.EmpName, SalStatement1.Designation," & _
                         " SalStatement1.NetSalary, PaySlip.SlipNo FROM SalStatement1" & _
                         " INNER JOIN PaySlip ON SalStatement1.PayID = PaySlip.PayID" & _
                         " WHERE month(salstatement1.date)=@month" & _
                         " and year(salstatement1.date)=@year" & _
                         " ORDER BY salstatement1.payid"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                sqlstr = "SELECT SalStatement1.EmpName, SalStatement1.Designation," & _
                         " SalStatement1.NetSalary, PaySlip.SlipNo FROM SalStatement1" & _
                         " INNER JOIN PaySlip ON SalStatement1.PayID = PaySlip.PayID" & _
                         " WHERE month(salstatement1.date)=@month" & _
                         " and year(salstatement1.date)=@year" & _
                         " and salstatement1.empid=@empid"
            End If
            Dim ComPS As New SqlCommand(sqlstr, Con)
            ' Only the month and year of the picked date count: a date in March sends @month 3,
            ' which matches every statement dated in that month of that year.
            ComPS.Parameters.AddWithValue("@month", Month(DateEdit1.DateTime))
            ComPS.Parameters.AddWithValue("@year", Year(DateEdit1.DateTime))
            ComPS.Parameters.AddWithValue("@empid", EmpID)
            Dim RdPS As SqlDataReader
            RdPS = ComPS.ExecuteReader(CommandBehavior.CloseConnection)

            With RdPS
                If .HasRows Then
                    While RdPS.Read

                        With DataGridView1
                            .Rows.Add()
                            ' The company column takes the same global MyCompanyName on every row,
                            ' and net salary is formatted with CSGenDecNos.
                            .Item("compnamecol", j).Value = MyCompanyName
                            .Item("empnamecol", j).Value = RdPS("empname")
                            .Item("designationcol", j).Value = RdPS("designation")
                            .Item("payslipnocol", j).Value = RdPS("slipno")
                            .Item("netsalarycol", j).Value = Format(RdPS("netsalary"), CSGenDecNos)
                            j = j + 1
                        End With
                    End While
                End If
            End With
        End Using
    End Sub


    ''' <summary>
    ''' Rebuilds the form in place. Disposing a control removes it from its parent's Controls
    ''' collection, so disposing Controls(0) repeatedly empties the list. InitializeComponent then
    ''' recreates the controls, and LoadSettings refills them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        Call LoadSettings()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Reuses the toolbar refresh so both paths reset the form the same way.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Needs the RPrint right for this form's name; without it nothing is generated or printed.
        If Not HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        GroupControl2.Visible = True
        Call GeneratePaySlipStr()
        ' Always writes to payslip.txt in the temp folder, overwriting the previous run. The
        ' quotes around the path in the arguments below keep a temp path with spaces intact. The
        ' started process is not waited on.
        Dim OPrint As New IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "payslip.txt"))
        OPrint.WriteLine(PStr)
        OPrint.Close()
        'Set process to run under command prompt
        Dim UserProcess As New Process
        'this to make sure we run under command prompt
        UserProcess.StartInfo.FileName = "cmd.exe"
        'this is the real commands to execute under cmd prompt
        UserProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "payslip.txt") & """"
        'this is b/c command execute only
        UserProcess.StartInfo.UseShellExecute = False
        'don't display error dialog
        UserProcess.StartInfo.ErrorDialog = False
        'run the dos window minimized
        UserProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        'start execute
        UserProcess.Start()
    End Sub

    ''' <summary>
    ''' Works in two stages. The first query collects the payids for the month, optionally for one
    ''' employee. For each payid, a second command on the same connection fetches the company,
    ''' employee and salary details. Running RdCAdd while RdPS is still open on one connection needs
    ''' the connection string to allow multiple active result sets.
    ''' </summary>
    Private Sub GeneratePaySlipStr()
        Dim j As Integer = 0
        PStr = ""
        Dim MyConnectionString As String = _
        System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(MyConnectionString)
            Con.Open()

            Dim sqlstr As String = ""
            If RadioGroup1.SelectedIndex = 0 Then 'all employees
                sqlstr = "SELECT payid FROM SalStatement1 WHERE month(date)=@month" & _
                         " and year(date)=@year ORDER BY payid"
            ElseIf RadioGroup1.SelectedIndex = 1 Then 'particular employee
                sqlstr = "SELECT payid FROM SalStatement1 WHERE month(date)=@month" & _
                         " and year(date)=@year and empid=@empid"
            End If
            Dim ComPS As New SqlCommand(sqlstr, Con)
            ComPS.Parameters.AddWithValue("@month", Month(DateEdit1.DateTime))
            ComPS.Parameters.AddWithValue("@year", Year(DateEdit1.DateTime))
            ComPS.Parameters.AddWithValue("@empid", EmpID)
            Dim RdPS As SqlDataReader
            RdPS = ComPS.ExecuteReader(CommandBehavior.CloseConnection)

            Dim SqlStr1 As String
            With RdPS
                If .HasRows Then
                    While RdPS.Read
                        'for company address
                        SqlStr1 = "SELECT empmaster.empcode, CompMaster.CompName, CompMaster.Street," & _
                        " CompMaster.Area, CompMaster.Place, EmpMaster.Designation," & _
                        " EmpMaster.EmpName, EmpMaster.AccountNo, PaySlip.SlipID," & _
                        " PaySlip.SlipNo, PaySlip.date, SalStatement.Basic, SalStatement.DA," & _
                        " SalStatement.HRA, SalStatement.TotSalary, SalStatement.LessDebit," & _
                        " SalStatement.LessDeposit, SalStatement.EPF, SalStatement.ESI," & _
                        " SalStatement.OtherDed, SalStatement.NetSalary, SalStatement.LSS," & _
                        " SalStatement.PayID FROM SalStatement1 AS SalStatement" & _
                        " INNER JOIN PaySlip AS PaySlip INNER JOIN EmpMaster AS EmpMaster" & _
                        " ON PaySlip.EmpID = EmpMaster.EmpID" & _
                        " INNER JOIN CompMaster AS CompMaster ON PaySlip.CompID = CompMaster.CompID" & _
                        " AND EmpMaster.CompID = CompMaster.CompID" & _
                        " ON SalStatement.EmpID = EmpMaster.EmpID And SalStatement.CompID = CompMaster.CompID" & _
                        " AND PaySlip.PayID = SalStatement.PayID" & _
                        " WHERE SalStatement.PayID =@payid"

                        Dim ComCAdd As New SqlCommand(SqlStr1, Con)
                        ' Uses the payid of the outer reader's current row, so slips come out in
                        ' the outer query's order.
                        ComCAdd.Parameters.AddWithValue("@payid", RdPS("payid"))
                        Dim RdCAdd As SqlDataReader
                        RdCAdd = ComCAdd.ExecuteReader()

                        With RdCAdd
                            ' Only the first detail row is used; a payid with no matching join row
                            ' adds no text. Company name and address are centred on a 72-column
                            ' line. A name of 20 characters gets CLng((72-20)/2) = 26 leading
                            ' spaces. A name of 21 characters gives 25.5, which CLng rounds to the
                            ' even 26.
                            If RdCAdd.Read() Then
                            'for company address
                            'first----company
                            PStr = PStr + CurBalance.Replicate(" ", CLng((72 - UCase(RdCAdd("compname")).ToString.Length) / 2)) & _
                            UCase(RdCAdd("compname")) + vbCrLf
                            'second---address
                            PStr = PStr + CurBalance.Replicate(" ", CLng((72 - UCase(RdCAdd("street") & " " & _
                            RdCAdd("area") & " " & RdCAdd("Place")).ToString.Length) / 2)) & _
                            UCase(RdCAdd("street") & " " & RdCAdd("area") & " " & RdCAdd("Place")) + vbCrLf
                            'for company address

                            PStr = PStr + vbCrLf
                            ' The month heading comes from the PaySlip date, not from DateEdit1.
                            PStr = PStr + "PAY SLIP FOR THE MONTH OF " & _
                            UCase(Format(RdCAdd("date"), "MMMM yyyy")) & vbCrLf & vbCrLf
                            PStr = PStr + "SLIP NO." & RdCAdd("slipno") & vbTab & "DATE " & _
                            Format(RdCAdd("date"), CSDateFormat) & vbCrLf & vbCrLf
                            PStr = PStr + "NAME        - " & RdCAdd("empname") & _
                            " " & "(" & RdCAdd("empcode") & ")" & vbCrLf
                            PStr = PStr + "DESIGNATION - " & RdCAdd("designation") & vbCrLf & vbCrLf
                            ' Each amount is right-aligned in a 10-character field: the pad count
                            ' is 10 minus the length of the value's text, so "8500.00" gets 3
                            ' spaces.
                            PStr = PStr + "       BASIC     - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("basic").ToString.Length) & RdCAdd("basic") & vbCrLf
                            PStr = PStr + "       D.A.      - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("da").ToString.Length) & RdCAdd("da") & vbCrLf
                            ' After HRA, a second column shows gross pay = basic + DA + HRA, so
                            ' 8500 + 2000 + 1500 prints 12000.
                            PStr = PStr + "       H.R.A.    - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("hra").ToString.Length) & RdCAdd("hra") & _
                            CurBalance.Replicate(" ", 2) & "Rs." & CurBalance.Replicate(" ", 10 - CDec(RdCAdd("basic") + RdCAdd("da") + RdCAdd("hra")).ToString.Length) & _
                            CDec(RdCAdd("basic") + RdCAdd("da") + RdCAdd("hra")) & vbCrLf
                            ' Leave-salary amount (lss) is printed as an addition but is not part
                            ' of the gross column above.
                            PStr = PStr + "ADD :  Lv.Res.Sal- Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("lss").ToString.Length) & RdCAdd("lss") & vbCrLf
                            PStr = PStr + "LESS:  DEBIT     - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("lessdebit").ToString.Length) & RdCAdd("lessdebit") & vbCrLf
                            PStr = PStr + "       DEPOSIT   - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("lessdeposit").ToString.Length) & RdCAdd("lessdeposit") & vbCrLf
                            PStr = PStr + "       P.F.      - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("epf").ToString.Length) & RdCAdd("epf") & vbCrLf
                            PStr = PStr + "       E.S.I.    - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("esi").ToString.Length) & RdCAdd("esi") & vbCrLf
                            ' The second column here totals the five deductions: debit, deposit,
                            ' PF, ESI and other.
                            PStr = PStr + "       OTHER.DED - Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("otherded").ToString.Length) & RdCAdd("otherded") & _
                            CurBalance.Replicate(" ", 2) & "Rs." & _
                            CurBalance.Replicate(" ", 10 - CDec(RdCAdd("lessdebit") + RdCAdd("lessdeposit") + RdCAdd("epf") + RdCAdd("esi") + RdCAdd("otherded")).ToString.Length) & _
                            CDec(RdCAdd("lessdebit") + RdCAdd("lessdeposit") + RdCAdd("epf") + RdCAdd("esi") + RdCAdd("otherded")) & vbCrLf

                            ' Dashed rules above and below frame the net salary line.
                            PStr = PStr + "                      " & CurBalance.Replicate(" ", 15) & CurBalance.Replicate("-", 15) & vbCrLf
                            ' The net figure is read directly from the netsalary column and is not
                            ' recalculated from the lines above.
                            PStr = PStr + "                       NET SALARY Rs." & CurBalance.Replicate(" ", 10 - RdCAdd("netsalary").ToString.Length) & RdCAdd("netsalary") & vbCrLf
                            PStr = PStr + "                      " & CurBalance.Replicate(" ", 15) & CurBalance.Replicate("-", 15) & vbCrLf
                            PStr = PStr + vbCrLf
                            'CALL MODULE TO GET IN WORD THIS NET SALARY
                            PStr = PStr + AmtInWord(RdCAdd("netsalary"), True) & vbCrLf
                            PStr = PStr + vbCrLf
                            PStr = PStr + vbCrLf
                            ' Two 15-dash signature lines are separated by 42 spaces, which fills
                            ' the same 72-column width used for centring.
                            PStr = PStr + CurBalance.Replicate("-", 15) & CurBalance.Replicate(" ", 42) & CurBalance.Replicate("-", 15) & vbCrLf
                            Dim CompTitle As String = "For " & RdCAdd("compname")
                            ' "Receiver's Signature" is 20 characters, so padding of 52 minus the
                            ' title's length ends the company title at column 72.
                            PStr = PStr + "Receiver's Signature" + CurBalance.Replicate(" ", 52 - CompTitle.ToString.Length) + CompTitle
                            PStr = PStr + vbCrLf
                            ' The form feed makes each employee's slip start on a new printed
                            ' page.
                            PStr = PStr + vbFormFeed 'page break
                            End If
                        End With
                        ' Closing the inner reader before the next outer Read frees the connection
                        ' for the following detail query. It was opened without CloseConnection,
                        ' so the connection stays open for RdPS.
                        RdCAdd.Close()
                    End While
                End If
            End With
        End Using
        ' TextBox1 is left empty when no statements match the month.
        TextBox1.Text = PStr
    End Sub

    ''' <summary>
    ''' Loads PrnPaySlip.rpt from the Reports folder under the startup path. It applies the app's
    ''' server, database and SQL credentials to every report table, so the report reads the same
    ''' database as the rest of the form.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Not HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim crtableLogoninfotemp As CrystalDecisions.Shared.TableLogOnInfo
        Dim crtable As CrystalDecisions.CrystalReports.Engine.Table

        rptDocument.FileName = Application.StartupPath & "\Reports\PrnPaySlip.rpt"

        For Each crtable In rptDocument.Database.Tables
            crtableLogoninfotemp = crtable.LogOnInfo
            crtableLogoninfotemp.ConnectionInfo.ServerName = GetServerName()
            crtableLogoninfotemp.ConnectionInfo.DatabaseName = GetDBPathName()
            crtableLogoninfotemp.ConnectionInfo.Password = SQLPassword
            crtableLogoninfotemp.ConnectionInfo.UserID = SQLUserName
            crtable.ApplyLogOnInfo(crtableLogoninfotemp)
        Next

        With RptForm
            .Text = "PAYSLIP LIST..."
            .CrystalReportViewer1.ReportSource = rptDocument
            ' Filters only by month and year on prlateentry.date, with no employee filter; month 3
            ' produces "MONTH({prlateentry.date}) =3 and YEAR({prlateentry.date}) =" followed by
            ' the year.
            .CrystalReportViewer1.SelectionFormula = " MONTH({prlateentry.date}) =" & Month(DateEdit1.DateTime) & _
            " and YEAR({prlateentry.date}) =" & Year(DateEdit1.DateTime)
            .Show()
        End With
    End Sub
End Class
