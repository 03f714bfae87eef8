' Records debit amounts against employees and lists the debits that fall in the month of the
' chosen date. Load fills the employee list, limits the date to the company's period and shows
' that month, and every date change reloads the grid. Save inserts a debit with payid 0, copying
' the employee's name and ledger id from empmaster. Delete removes only an unsettled debit,
' matched by employee, date and amount. Both actions check the user's rights first.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class EmpDebits

    Private Sub EmpDebits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Employee Debit Entry")
        LoadEmployees(ComboBoxEdit1)
        ' Keeps the date within CSFromDate to CSToDate and starts it at CSLastDate.
        DateEdit1.Properties.MinValue = CSFromDate : DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.DateTime = CSLastDate
        TextEdit1.Text = "0"
        LoadDebits()
    End Sub

    ''' <summary>
    ''' Fills a list with the company's active employees; each item carries the employee id.
    ''' </summary>
    Friend Shared Sub LoadEmployees(ByVal Box As DevExpress.XtraEditors.ComboBoxEdit)
        Box.Properties.Items.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT empname, empid FROM empmaster WHERE compid=@compid and active='True' ORDER BY empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' Each item keeps the employee id in ItemData, which Save reads back to
                    ' identify the employee.
                    Box.Properties.Items.Add(New LedList(Rdr("empname"), Rdr("empid")))
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Lists the debits of the month of the date; a debit with a payid is settled by a salary
    ''' statement.
    ''' </summary>
    Private Sub LoadDebits()
        DataGridView1.Rows.Clear()
        DataGridView1.Columns("DateCol").DefaultCellStyle.Format = CSDateFormat
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Matches by month and year of @date, so 15 March shows every March debit of that
            ' year, and only rows of the current accounting year.
            Dim Cmd As New SqlCommand("SELECT date, empname, debitamt, payid, empid FROM empdebit WHERE compid=@compid and year=@year and MONTH(date)=MONTH(@date) and YEAR(date)=YEAR(@date) ORDER BY date, empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' The fourth value is True when payid is above 0 (settled); a null payid
                    ' becomes "" and Val gives 0, so it counts as unsettled.
                    DataGridView1.Rows.Add(Rdr("date"), Rdr("empname"), Rdr("debitamt"), Val(Rdr("payid") & "") > 0, Rdr("empid"))
                End While
            End Using
        End Using
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        LoadDebits()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' SelectedIndex is -1 while no employee is picked.
        If ComboBoxEdit1.SelectedIndex < 0 Then
            MsgBox("Please Select EMPLOYEE NAME..!!", MsgBoxStyle.Information, "EMPLOYEE NAME..?!")
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
        ' Val reads only a leading number, so text such as "abc" gives 0 and is rejected like a
        ' zero or negative amount.
        If Val(TextEdit1.Text) <= 0 Then
            MsgBox("Please Type DEBIT AMOUNT..!!", MsgBoxStyle.Information, "DEBIT AMOUNT..?!")
            TextEdit1.Focus()
            Exit Sub
        End If
        Dim Emp As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' INSERT…SELECT copies empname and ledgerid from empmaster; if no row has that empid,
            ' nothing is inserted. payid 0 marks the debit as unsettled.
            Dim Cmd As New SqlCommand("INSERT INTO [dbo].[empdebit] ([compid], [Date], [debitamt], [empid], [EmpName], [ledgerid], [payid], [year]) SELECT @compid, @date, @debitamt, empid, empname, ledgerid, 0, @year FROM empmaster WHERE empid=@empid", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@debitamt", Val(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@empid", Emp.ItemData)
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Cmd.ExecuteNonQuery()
        End Using
        ' Resets the amount and reloads, so the new debit appears if it falls in the displayed
        ' month.
        TextEdit1.Text = "0"
        LoadDebits()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        With DataGridView1
            ' PaidCol holds the settled flag computed in LoadDebits.
            If CBool(.Item("PaidCol", .CurrentRow.Index).Value) Then
                MsgBox("This Debit is Settled in a Salary Statement..! Not able to Delete..!!", MsgBoxStyle.Information, "DELETE..?!")
                Exit Sub
            End If
            If MsgBox("Are You Sure to DELETE this Debit..??", MsgBoxStyle.YesNo, "DELETE,,?!") = MsgBoxResult.No Then Exit Sub
            Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
                Con.Open()
                ' With no row key, the row is matched on employee, date, amount, payid 0 and
                ' company, so two identical unsettled debits are both removed by one delete.
                Dim Cmd As New SqlCommand("DELETE FROM empdebit WHERE empid=@empid and date=@date and debitamt=@debitamt and payid=0 and compid=@compid", Con)
                Cmd.Parameters.AddWithValue("@empid", .Item("EmpIDCol", .CurrentRow.Index).Value)
                ' The grid date is formatted the same way as on insert, so the comparison matches
                ' the stored value.
                Cmd.Parameters.AddWithValue("@date", Format(CDate(.Item("DateCol", .CurrentRow.Index).Value), "MM/dd/yyyy"))
                Cmd.Parameters.AddWithValue("@debitamt", .Item("AmountCol", .CurrentRow.Index).Value)
                Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                Cmd.ExecuteNonQuery()
            End Using
        End With
        LoadDebits()
    End Sub

End Class
