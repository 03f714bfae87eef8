' Lets the user enter each employee's other deductions in a salary statement grid, recomputes net
' pay, and saves the month's statement to SQL Server. Pressing Enter or Tab in TxtDed1 writes the
' value to the current row, refreshes its net through CalcSalary, and moves down the grid; on the
' last row the save group is shown instead. SimpleButton1 rewrites the whole month in one
' transaction and links attendance, debits and payslips to each new statement row. The payslips it
' creates carry slip number 0, so after the commit ArrangeSlipNumbers numbers them through
' GetLastPaySlipNumber and UpdatePaySlipNos.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports easResourceHandler
Imports System.Configuration
Imports System.Data.SqlTypes

Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reacts only to Enter and Tab. A negative value is reset to 0.00 and focus stays in the box;
    ''' any other value is stored in the current row's otherdedcol before the row's net is
    ''' recomputed.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDed1.KeyDown
        ' With Resume Next, a failing conversion such as CDec on non-numeric text skips only that
        ' statement. For example, "abc" gives Val 0, so it takes the Else branch, and the CDec
        ' calls there fail silently.
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only the leading number: "-5" gives -5 and lands here, while an empty box
            ' gives 0 and is accepted.
            If Val(TxtDed1.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type EMPLOYEE OTHER DEDUCTIONS IF ANY..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type EMPLOYEE OTHER DEDUCTIONS IF ANY..!!", "OTHER DEDUCTIONS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtDed1.Text = "0.00"
                TxtDed1.Focus()
            Else
                ' Rounds to a whole number with group separators, so "1234.6" is shown as "1,235"
                ' and stored as 1235 in the cell below.
                TxtDed1.Text = FormatNumber(CDec(TxtDed1.Text), 0)
                With DGVSalaryStatement
                    .Item("otherdedcol", .CurrentRow.Index).Value = Format(CDec(TxtDed1.Text), 0)
                    ' Must come after the otherdedcol write, because CalcSalary reads the
                    ' deduction back from the grid rather than from the text box.
                    .Item("nettcol", .CurrentRow.Index).Value = Format(CalcSalary(), 0)
                    ' On the last row, the editor is hidden and focus moves to the save button.
                    ' Otherwise the next row's lessdebitcol becomes current, so entry continues
                    ' row by row.
                    If .RowCount - 1 = .CurrentRow.Index Then
                        GroupControl6.Visible = True
                        SimpleButton1.Focus()
                        TxtDed1.Visible = False
                    Else
                        .CurrentCell = .Item("lessdebitcol", .CurrentRow.Index + 1)
                    End If
                End With
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the group shown after the last row without saving anything.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        SimpleButton3.Focus()
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Covers focus changes other than Enter or Tab: while the value is negative, focus cannot
    ''' leave the box.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDed1.Validating
        If Val(TxtDed1.Text) < 0 Then
            e.Cancel = True
            TxtDed1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Net for the current row is gross minus debit, deposit, EPF, ESI and other deductions; for
    ''' example, 20000 - 1000 - 500 - 1800 - 150 - 250 = 16300. If any cell fails to convert, the
    ''' whole assignment is skipped and the function returns 0.
    ''' </summary>
    Private Function CalcSalary() As Decimal
        On Error Resume Next
        With DGVSalaryStatement
            CalcSalary = CDec(.Item("grosssalarycol", .CurrentRow.Index).Value) - CDec(.Item("lessdebitcol", .CurrentRow.Index).Value) - CDec(.Item("lessdepositcol", .CurrentRow.Index).Value) - CDec(.Item("epfcol", .CurrentRow.Index).Value) - CDec(.Item("esicol", .CurrentRow.Index).Value) - CDec(.Item("otherdedcol", .CurrentRow.Index).Value)
        End With
    End Function

    ''' <summary>
    ''' The whole month is saved inside one transaction. The company's previous statement, payslips
    ''' and paid marks for the month are cleared, then every grid row is inserted again. Any failure jumps to L0,
    ''' which rolls all of it back.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on, including during parameter conversion, jumps to L0.
        On Error GoTo L0
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Con As SqlConnection = New SqlConnection(ConnectionString)
        Dim Cmd As SqlCommand
        Con.Open()
        Dim dbTrans As SqlTransaction
        Cmd = New SqlCommand
        Cmd.Connection = Con
        dbTrans = Con.BeginTransaction
        Cmd.Transaction = dbTrans

        ' The user needs at least one of the two rights. The already opened transaction is rolled
        ' back before leaving.
        If HaveRight(Me.Name, "RSave") = False And HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            dbTrans.Rollback()
            Con.Dispose()
            Exit Sub
        End If
        ' With an empty grid nothing is written, but the empty transaction is still committed and
        ' ArrangeSlipNumbers and the refresh still run.
        If DGVSalaryStatement.RowCount > 0 Then
            ' When this is True, only the refusal message appears and the month's data is left as
            ' it was.
            If IsLastMonthAcFound = False Then
                ' The queries match on MONTH and YEAR only, so the day part of the date has no
                ' effect. Only the current company's rows of the month are cleared.
                Cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                Cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                ' Unmarking debits and attendance comes before the deletes so that no rows stay
                ' pointing at statement IDs about to vanish; the loop below re-marks them.
                Cmd.CommandText = "UPDATE empdebit SET payid='0' WHERE (MONTH(empdebit.Date) = MONTH(@date)) and (YEAR(empdebit.Date) = YEAR(@date)) and empdebit.compid=@CompID"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "UPDATE attendance SET ispaid='False', paidid='0' WHERE (MONTH(attendance.Date) = MONTH(@date)) and (YEAR(attendance.Date) = YEAR(@date)) and attendance.compid=@CompID"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "DELETE FROM payslip WHERE (MONTH(payslip.Date) = MONTH(@date)) and (YEAR(payslip.Date) = YEAR(@date)) and payslip.compid=@CompID"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "DELETE FROM salstatement1 WHERE (MONTH(salstatement1.Date) = MONTH(@date)) and (YEAR(salstatement1.Date) = YEAR(@date)) and salstatement1.compid=@CompID"
                Cmd.ExecuteNonQuery()
                ' SalID holds the PayID returned for each inserted row and links that row's
                ' attendance, debits and payslip.
                Dim i, SalID As Integer
                With Me.DGVSalaryStatement
                    For i = 0 To .RowCount - 1
                        ' Clears the previous row's parameters, including @salid and the
                        ' month-clearing @CompID, so names are not added twice.
                        Cmd.Parameters.Clear()
                        Cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        ' A Nothing year or name is sent as an empty string rather than as a
                        ' missing parameter.
                        Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        ' The company ID comes from each grid row, not from MyCompanyID.
                        Cmd.Parameters.AddWithValue("@compid", CInt(.Item("compidcol", i).Value))
                        Cmd.Parameters.AddWithValue("@empname", If(CStr(.Item("empnamecol", i).Value), ""))
                        Cmd.Parameters.AddWithValue("@empid", CInt(.Item("empidcol", i).Value))
                        Cmd.Parameters.AddWithValue("@designation", If(CStr(.Item("designcol", i).Value), ""))
                        Cmd.Parameters.AddWithValue("@presentdays", CDec(.Item("presentdayscol", i).Value))
                        Cmd.Parameters.AddWithValue("@weekoffs", CDec(.Item("weekoffcol", i).Value))
                        Cmd.Parameters.AddWithValue("@lvereserve", CDec(.Item("lverescol", i).Value))
                        Cmd.Parameters.AddWithValue("@lvedays", CDec(.Item("lvedayscol", i).Value))
                        Cmd.Parameters.AddWithValue("@lop", CDec(.Item("lopcol", i).Value))
                        Cmd.Parameters.AddWithValue("@salarydays", CDec(.Item("salarydayscol", i).Value))
                        Cmd.Parameters.AddWithValue("@basic", CDec(.Item("basiccol", i).Value))
                        Cmd.Parameters.AddWithValue("@da", CDec(.Item("dacol", i).Value))
                        Cmd.Parameters.AddWithValue("@hra", CDec(.Item("hracol", i).Value))
                        Cmd.Parameters.AddWithValue("@totsalary", CDec(.Item("totsalarycol", i).Value))
                        Cmd.Parameters.AddWithValue("@grosssalary", CDec(.Item("grosssalarycol", i).Value))
                        Cmd.Parameters.AddWithValue("@lessdebit", CDec(.Item("lessdebitcol", i).Value))
                        Cmd.Parameters.AddWithValue("@lessdeposit", CDec(.Item("lessdepositcol", i).Value))
                        Cmd.Parameters.AddWithValue("@epf", CDec(.Item("epfcol", i).Value))
                        Cmd.Parameters.AddWithValue("@esi", CDec(.Item("esicol", i).Value))
                        Cmd.Parameters.AddWithValue("@otherded", CDec(.Item("otherdedcol", i).Value))
                        Cmd.Parameters.AddWithValue("@netsalary", CDec(.Item("nettcol", i).Value))
                        Cmd.Parameters.AddWithValue("@reservecleared", CBool(.Item("isclearreservecol", i).Value))
                        Cmd.Parameters.AddWithValue("@lss", CDec(.Item("lsscol", i).Value))
                        ' OUTPUT INSERTED.PayID returns the new row's PayID, which ExecuteScalar
                        ' reads as SalID.
                        Cmd.CommandText = "INSERT INTO [dbo].[salstatement1] ([date], [year], [compid], [empname], [empid], [designation], [presentdays], [weekoffs], [lvereserve], [lvedays], [lop], [salarydays], [basic], [da], [hra], [totsalary], [grosssalary], [lessdebit], [lessdeposit], [epf], [esi], [otherded], [netsalary], [reservecleared], [lss])" & _
                                        "OUTPUT INSERTED.PayID VALUES (@date, @year, @compid, @empname, @empid, @designation, @presentdays, @weekoffs, @lvereserve, @lvedays, @lop, @salarydays,  @basic, @da, @hra,@totsalary, @grosssalary, @lessdebit, @lessdeposit,  @epf, @esi, @otherded, @netsalary, @reservecleared, @lss);"
                        SalID = CInt(Cmd.ExecuteScalar)
                        ' Added only after the insert, because its value exists only once the row
                        ' has been inserted.
                        Cmd.Parameters.AddWithValue("@salid", SalID)
                        ' Marks this employee's attendance for the month as paid by the new
                        ' statement row, then does the same for debits.
                        Cmd.CommandText = "UPDATE attendance SET ispaid='True', paidid=@salid WHERE empid=@empid and (MONTH(attendance.Date) = MONTH(@date)) and (YEAR(attendance.Date) = YEAR(@date))"
                        Cmd.ExecuteNonQuery()
                        Cmd.CommandText = "UPDATE empdebit SET payid=@salid WHERE empid=@empid and (MONTH(empdebit.Date) = MONTH(@date)) and (YEAR(empdebit.Date) = YEAR(@date))"
                        Cmd.ExecuteNonQuery()
                        ' Slip number '0' marks the payslip as unnumbered until ArrangeSlipNumbers
                        ' runs.
                        Cmd.CommandText = "INSERT INTO [dbo].[payslip] ([slipno], [empid], [compid], [date], [payid], [year])" & "VALUES ('0', @empid, @compid, @date, @salid, @year);"
                        Cmd.ExecuteNonQuery()
                    Next
                End With
            Else
                msg("SALARY STATEMENT FOR " & Month(DateAdd(DateInterval.Month, -1, DateEdit1.DateTime)) & " - " & Year(DateAdd(DateInterval.Month, -1, DateEdit1.DateTime)) & " FOUND..! NOT ABLE TO MODIFY/DELETE " & DateEdit1.Text & " SALARY STATEMENT..!!", "NO PERMISSION..!!")
            End If
        End If
        ' Also reached on the refusal path, where the transaction holds no changes.
        dbTrans.Commit()
        If DGVSalaryStatement.RowCount > 0 And IsLastMonthAcFound = False Then msg("SALARY STATEMENT FOR " & DateEdit1.Text & " SAVED SUCCESFULLY..!!", "SAVED..!!")
        dbTrans.Dispose()
        dbTrans = Nothing
        Cmd.Dispose()
        Con.Close()
        Con.Dispose()
        ' Numbering runs on its own connections once this one is closed, so it sees the committed
        ' payslips.
        ArrangeSlipNumbers()
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' dbTrans is Nothing if the error came before BeginTransaction, for example when Open
        ' fails.
        If dbTrans IsNot Nothing Then dbTrans.Rollback()
        Con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


    ''' <summary>
    ''' Returns the highest slip number for the company in the current accounting year plus one, or
    ''' 1 if there is none; for example, 41 gives 42. Only the first row of the descending list is
    ''' read.
    ''' </summary>
    Private Function GetLastPaySlipNumber(ByVal ExCompID As Integer) As Integer
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As SqlConnection = New SqlConnection(ConnectionString)
            Con.Open()
            Dim myReader As SqlDataReader
            Dim mysqlCommand As SqlCommand
            mysqlCommand = New SqlCommand("SELECT slipno FROM payslip WHERE compid=@compid and year=@year ORDER BY slipno DESC", Con)
            mysqlCommand.Parameters.AddWithValue("@compid", ExCompID)
            mysqlCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            myReader = mysqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then
                    .Read()
                    GetLastPaySlipNumber = .Item("slipno") + 1
                Else
                    GetLastPaySlipNumber = 1
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Every payslip with slip number 0 in the current year, whatever its company, gets the next
    ''' number for its company. Each update commits before the next lookup, so three unnumbered
    ''' slips after 41 become 42, 43 and 44.
    ''' </summary>
    Private Sub ArrangeSlipNumbers()
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As SqlConnection = New SqlConnection(ConnectionString)
            Con.Open()
            Dim myReader As SqlDataReader
            ' Grouping by slipid returns each unnumbered slip once.
            Dim mysqlCommand As SqlCommand = New SqlCommand("SELECT slipid, compid, empid FROM payslip WHERE slipno=0 and year=@year GROUP BY slipid, compid, empid", Con)
            mysqlCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            myReader = mysqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then
                    Do While .Read
                        ' Each call opens its own connections while this reader stays open on Con.
                        UpdatePaySlipNos(GetLastPaySlipNumber(.Item("Compid")), .Item("slipid"))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Sets one slip's number in a transaction of its own. A failure rolls back only that slip and
    ''' shows the error, and the loop in ArrangeSlipNumbers carries on.
    ''' </summary>
    Private Sub UpdatePaySlipNos(ByVal SLIPNumber As Integer, ByVal SlipID As Integer)
        On Error GoTo L0
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Con As SqlConnection = New SqlConnection(ConnectionString)
        Dim Cmd As SqlCommand
        Con.Open()
        Dim dbTrans As SqlTransaction
        Cmd = New SqlCommand
        Cmd.Connection = Con
        dbTrans = Con.BeginTransaction
        Cmd.Transaction = dbTrans
        Cmd.CommandText = "UPDATE payslip SET slipno=@slipno WHERE slipid=@slipid"
        Cmd.Parameters.AddWithValue("@slipno", SLIPNumber)
        Cmd.Parameters.AddWithValue("@slipid", SlipID)
        Cmd.ExecuteNonQuery()
        dbTrans.Commit()
        dbTrans.Dispose()
        Cmd.Dispose()
        Con.Close()
        Con.Dispose()
        Exit Sub
L0:
        If dbTrans IsNot Nothing Then dbTrans.Rollback()
        Con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Returns True when any statement row of the current company exists in the month and year of
    ''' the selected date.
    ''' </summary>
    Private Function IsSalStatementFound() As Boolean
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As SqlConnection = New SqlConnection(ConnectionString)
            Con.Open()
            Dim myReader As SqlDataReader
            Dim mysqlCommand As SqlCommand
            ' Matches on month and year only, like the save queries, so the day of the selected
            ' date has no effect.
            mysqlCommand = New SqlCommand("SELECT date FROM salstatement1 WHERE (MONTH(salstatement1.Date) = MONTH(@date)) and (YEAR(salstatement1.Date) = YEAR(@date)) and salstatement1.compid=@CompID", Con)
            mysqlCommand.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            mysqlCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            myReader = mysqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                ' Only the presence of a row matters; the date read is never used.
                If .HasRows Then
                    .Read()
                    IsSalStatementFound = True
                Else
                    IsSalStatementFound = False
                End If
            End With
        End Using
    End Function

End Class
