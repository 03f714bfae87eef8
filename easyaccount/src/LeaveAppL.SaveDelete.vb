' Saves, modifies and deletes one employee's leave application and mirrors it into the attendance
' table, with one SQL transaction for each button click. SimpleButton1 saves a new application
' when modkey is 1 and modifies one when modkey is 2. In both cases it writes a leaveapply header,
' one leaveapplysub row for each grid line, and marks each date's attendance slots (slno 1 and 2)
' with the leave. ToolStripButton2 reverses this: it restores the attendance slots tied to
' LeaveApplicationID, then removes the sub rows and the header. Both handlers check a right
' through GeneralSetting.HaveRight, and modify and delete write nothing when IsAccountClosed is
' True.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class LeaveAppL
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves when modkey is 1 and modifies when modkey is 2; any other value commits an empty
    ''' transaction. Every command goes through mycmd and its transaction, so all writes of one
    ''' click commit or roll back together.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any runtime error jumps to err1, which rolls back the whole click. That includes a
        ' failed SQL command and a grid cell that CDate or CDec cannot convert.
        On Error GoTo err1

        Dim mystr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnetion As New SqlConnection(mystr)
        myConnetion.Open()

        Dim mytrans As SqlTransaction
        Dim mycmd As New SqlCommand

        mycmd.Connection = myConnetion
        ' mycmd must carry the transaction before its first execute, because SqlClient rejects
        ' commands on a connection that has a pending local transaction unless they are enlisted
        ' in it.
        mytrans = myConnetion.BeginTransaction()
        mycmd.Transaction = mytrans

        Dim reasons As String = ""
        Dim IsAppr As Boolean
        Dim LeaveAtt As String = ""

        ' reasons becomes the prefix of each attendance comment: an approved leave of type Sick
        ' with grid reason fever gives "Approved Sick For fever". LeaveAtt marks the leave slots
        ' as Leave when approved and Absent otherwise.
        If CheckEdit1.Checked = True Then
            IsAppr = CheckEdit1.Checked
            LeaveAtt = "Leave"
            reasons = "Approved " & ComboBoxEdit2.Text & " For "
        Else
            IsAppr = CheckEdit1.Checked
            LeaveAtt = "Absent"
            reasons = "NOT Approved " & ComboBoxEdit2.Text & " For "
        End If

        ' The number goes into LabelControl5, which the inserts below read. It is placed in the
        ' SQL unquoted, so it has to be numeric text.
        If modkey = 1 Then
            LabelControl5.Text = NextLeaveNo()
        End If

        ' check modkey for operations
        If modkey = 1 Then
            ' The right is checked after the connection and transaction are already open, so the
            ' refusal path disposes them itself before leaving.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                mytrans.Dispose()
                mycmd.Dispose()
                myConnetion.Dispose()
                Exit Sub
            End If

            mycmd.Parameters.Clear()
            ' OUTPUT INSERTED.LeaveApplID returns the new header key as a one-row result.
            ' CheckEdit1.Checked is concatenated as the text True or False, and isattendance
            ' starts as False.
            mycmd.CommandText = "INSERT INTO [dbo].[leaveapply] ([leaveappno], [leavedate], [empid], [empcode], [empname], [designation], [remarks], [emptitle], [isapproved], [approveby], [approveid], [approveon], [comments], [leavetype], [isattendance], [year])OUTPUT INSERTED.LeaveApplID VALUES(" & LabelControl5.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & EmpID & ", @empcode, @empname, @designation, @remarks, @emptitle, '" & CheckEdit1.Checked & "', @approveby, '0', '" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "', @comments, @leavetype, 'False', '" & CurAcYear & "');"
            mycmd.Parameters.AddWithValue("@empcode", Trim(TextEdit1.Text))
            mycmd.Parameters.AddWithValue("@empname", Trim(TextEdit3.Text))
            mycmd.Parameters.AddWithValue("@designation", Trim(TextEdit5.Text))
            mycmd.Parameters.AddWithValue("@remarks", Trim(TextEdit9.Text))
            mycmd.Parameters.AddWithValue("@emptitle", Trim(TextEdit2.Text))
            mycmd.Parameters.AddWithValue("@approveby", ComboBoxEdit7.Text)
            mycmd.Parameters.AddWithValue("@comments", Trim(TextEdit7.Text))
            mycmd.Parameters.AddWithValue("@leavetype", ComboBoxEdit2.Text)
            ' LeaveAppId links every sub row and every marked attendance slot to this header. The
            ' modify and delete resets later find the slots through it.
            Dim LeaveAppId As Integer = mycmd.ExecuteScalar()
            ' Each grid row becomes one leaveapplysub row with slno i + 1, so a three-row grid
            ' gets slno 1, 2 and 3.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' Clearing is needed because the header's parameters are still attached to mycmd
                ' from the insert above.
                mycmd.Parameters.Clear()
                mycmd.CommandText = "INSERT INTO [dbo].[leaveapplysub] ([leaveapplid], [leaveappno], [empid], [date], [days], [assign], [reason], [slno], [isattendance])VALUES(" & LeaveAppId & ", " & LabelControl5.Text & ", " & EmpID & ", '" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "', " & CDec(DataGridView1.Item("dayscol", i).Value) & ", @assign, @reason, " & i + 1 & ", 'False');"
                mycmd.Parameters.AddWithValue("@assign", Convert.ToString(DataGridView1.Item("assigncol", i).Value))
                mycmd.Parameters.AddWithValue("@reason", Convert.ToString(DataGridView1.Item("reasoncol", i).Value))
                mycmd.ExecuteNonQuery()
                ' Each attendance date has two slots, slno 1 and slno 2, and the assign text
                ' decides which of them take the leave. An assign value other than the three
                ' handled here writes the sub row but leaves attendance untouched.
                If DataGridView1.Item("assigncol", i).Value = "Full Day" Then
                    For k As Byte = 1 To 2
                        mycmd.Parameters.Clear()
                        ' This update has no slno filter, so it marks both slots of the date with
                        ' days 0. A full-day leave therefore counts nothing worked on that date.
                        mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & LeaveAtt & "', intime='00:00 AM', outtime='00:00 AM', comments=@comments, leaveappid=" & LeaveAppId & ", days='0' WHERE date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                        mycmd.Parameters.AddWithValue("@comments", reasons & DataGridView1.Item("reasoncol", i).Value)
                        mycmd.ExecuteNonQuery()
                    Next
                ElseIf DataGridView1.Item("assigncol", i).Value = "First Half" Then
                    mycmd.Parameters.Clear()
                    ' For First Half, slot 1 takes the leave with days 0. Slot 2 is set present as
                    ' Second Half from 2:30 PM to 8:00 PM with days 0.5, so the date totals 0.5
                    ' day.
                    mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & LeaveAtt & "', intime='00:00 AM', outtime='00:00 AM', comments=@comments, leaveappid=" & LeaveAppId & ", days='0' WHERE slno=" & 1 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                    mycmd.Parameters.AddWithValue("@comments", reasons & DataGridView1.Item("reasoncol", i).Value)
                    mycmd.ExecuteNonQuery()
                    mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & "Second Half" & "', intime='2:30 PM', outtime='8:00 PM', comments='', leaveappid='0', days='0.5' WHERE slno=" & 2 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                    mycmd.ExecuteNonQuery()
                ElseIf DataGridView1.Item("assigncol", i).Value = "Second Half" Then
                    ' Second Half mirrors the First Half case. Slot 1 is set present from 9:00 AM
                    ' to 1:30 PM with days 0.5 and slot 2 takes the leave, again totalling 0.5
                    ' day.
                    mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & "First Half" & "', intime='9:00 AM', outtime='1:30 PM', comments='', leaveappid='0', days='0.5' WHERE slno=" & 1 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                    mycmd.ExecuteNonQuery()
                    ' In this branch the parameters are cleared only here, before the one command
                    ' that uses @comments.
                    mycmd.Parameters.Clear()
                    mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & LeaveAtt & "', intime='00:00 AM', outtime='00:00 AM', comments=@comments, leaveappid=" & LeaveAppId & ", days='0' WHERE slno=" & 2 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                    mycmd.Parameters.AddWithValue("@comments", reasons & DataGridView1.Item("reasoncol", i).Value)
                    mycmd.ExecuteNonQuery()
                End If

            Next

        ElseIf modkey = 2 Then
            ' Modify needs the RModify right. The refusal path disposes the already open
            ' transaction, command and connection before leaving.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                mytrans.Dispose()
                mycmd.Dispose()
                myConnetion.Dispose()
                Exit Sub
            End If

            ' When IsAccountClosed is True nothing is written, but control still reaches Commit
            ' and the ToolStripButton1 click below; only the success message is withheld.
            If IsAccountClosed = False Then

                ' A modify replaces all sub rows of this application with the grid contents. slno
                ' is renumbered from 1 in grid order.
                ' Attendance of the old sub rows is reset first; the grid rows set it again below.
                mycmd.CommandText = "Update Attendance SET Present = 'First Half', Intime = '9:00 AM', OutTime = '1:30 PM', Comments = '', Days = '0.5', leaveappid = '0' FROM Attendance INNER JOIN LeaveApplySub ON Attendance.EmpID = LeaveApplySub.EmpID AND Attendance.Date = LeaveApplySub.Date WHERE attendance.slno=1 and LeaveApplySub.Assign IN ('First Half', 'Full Day') AND Attendance.EmpID =" & EmpID & " AND Attendance.leaveappid =" & LeaveApplicationID
                mycmd.ExecuteNonQuery()
                ' Slot 2 is restored the same way as Second Half, 2:30 PM to 8:00 PM, for old rows
                ' assigned Second Half or Full Day.
                mycmd.CommandText = "Update Attendance SET Present = 'Second Half', Intime = '2:30 PM', OutTime = '8:00 PM', Comments = '', Days = '0.5', leaveappid = '0' FROM Attendance INNER JOIN LeaveApplySub ON Attendance.EmpID = LeaveApplySub.EmpID AND Attendance.Date = LeaveApplySub.Date WHERE attendance.slno=2 and LeaveApplySub.Assign IN ('Second Half', 'Full Day') AND Attendance.EmpID =" & EmpID & " AND Attendance.leaveappid =" & LeaveApplicationID
                mycmd.ExecuteNonQuery()
                mycmd.CommandText = "DELETE FROM leaveapplysub WHERE leaveapplid=" & LeaveApplicationID & " and empid=" & EmpID
                mycmd.ExecuteNonQuery()

                mycmd.Parameters.Clear()
                ' The header keeps its leaveapplid and leaveappno. The WHERE also requires the
                ' year to equal CurAcYear, so an application stored under another year is left
                ' unchanged.
                mycmd.CommandText = "UPDATE leaveapply SET isapproved='" & CheckEdit1.Checked & "', approveby=@approveby, approveon='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "', comments=@comments, leavedate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', empid=" & EmpID & ", empcode=@empcode, empname=@empname, remarks=@remarks, emptitle=@emptitle, leavetype=@leavetype WHERE year='" & CurAcYear & "' and leaveapplid=" & LeaveApplicationID & " and empid=" & EmpID
                mycmd.Parameters.AddWithValue("@approveby", ComboBoxEdit7.Text)
                mycmd.Parameters.AddWithValue("@comments", Trim(TextEdit7.Text))
                mycmd.Parameters.AddWithValue("@empcode", Trim(TextEdit1.Text))
                mycmd.Parameters.AddWithValue("@empname", Trim(TextEdit3.Text))
                mycmd.Parameters.AddWithValue("@remarks", Trim(TextEdit9.Text))
                mycmd.Parameters.AddWithValue("@emptitle", Trim(TextEdit2.Text))
                mycmd.Parameters.AddWithValue("@leavetype", ComboBoxEdit2.Text)
                mycmd.ExecuteNonQuery()


                ' Sub rows are inserted again under the existing LeaveApplicationID. leaveappno
                ' comes from LabelControl5, which a modify does not renumber.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    mycmd.Parameters.Clear()
                    mycmd.CommandText = "INSERT INTO [dbo].[leaveapplysub] ([leaveapplid], [leaveappno], [empid], [date], [days], [assign], [reason], [slno], [isattendance])VALUES(" & LeaveApplicationID & ", " & LabelControl5.Text & ", " & EmpID & ", '" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "', " & CDec(DataGridView1.Item("dayscol", i).Value) & ", @assign, @reason, " & i + 1 & ", 'False');"
                    mycmd.Parameters.AddWithValue("@assign", Convert.ToString(DataGridView1.Item("assigncol", i).Value))
                    mycmd.Parameters.AddWithValue("@reason", Convert.ToString(DataGridView1.Item("reasoncol", i).Value))
                    mycmd.ExecuteNonQuery()

                    ' Attendance marking repeats the save path, with LeaveApplicationID in place
                    ' of a newly returned key.
                    If DataGridView1.Item("assigncol", i).Value = "Full Day" Then
                        For k As Byte = 1 To 2
                            mycmd.Parameters.Clear()
                            mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & LeaveAtt & "', intime='00:00 AM', outtime='00:00 AM', comments=@comments, leaveappid=" & LeaveApplicationID & ", days='0' WHERE date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                            mycmd.Parameters.AddWithValue("@comments", reasons & DataGridView1.Item("reasoncol", i).Value)
                            mycmd.ExecuteNonQuery()
                        Next
                    ElseIf DataGridView1.Item("assigncol", i).Value = "First Half" Then
                        mycmd.Parameters.Clear()
                        mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & LeaveAtt & "', intime='00:00 AM', outtime='00:00 AM', comments=@comments, leaveappid=" & LeaveApplicationID & ", days='0' WHERE slno=" & 1 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                        mycmd.Parameters.AddWithValue("@comments", reasons & DataGridView1.Item("reasoncol", i).Value)
                        mycmd.ExecuteNonQuery()
                        mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & "Second Half" & "', intime='2:30 PM', outtime='8:00 PM', comments='', leaveappid='0', days='0.5' WHERE slno=" & 2 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                        mycmd.ExecuteNonQuery()
                    ElseIf DataGridView1.Item("assigncol", i).Value = "Second Half" Then
                        mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & "First Half" & "', intime='9:00 AM', outtime='1:30 PM', comments='', leaveappid='0', days='0.5' WHERE slno=" & 1 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                        mycmd.ExecuteNonQuery()
                        mycmd.Parameters.Clear()
                        mycmd.CommandText = "UPDATE attendance SET tourno='0', present='" & LeaveAtt & "', intime='00:00 AM', outtime='00:00 AM', comments=@comments, leaveappid=" & LeaveApplicationID & ", days='0' WHERE slno=" & 2 & " and date='" & Format(CDate(DataGridView1.Item("datecol", i).Value), "MM/dd/yyyy") & "' and empid=" & EmpID
                        mycmd.Parameters.AddWithValue("@comments", reasons & DataGridView1.Item("reasoncol", i).Value)
                        mycmd.ExecuteNonQuery()
                    End If

                Next
            Else
                ' Only the closed-account message is shown here. The empty transaction is still
                ' committed afterwards.
                CurBalance.msg("SALARY ACCOUNT CLOSED FOR THIS EMPLOYEE..! NOT ABLE TO MODIFY/DELETE..!!", "WRONG ENTRY..!!")
            End If

        End If

        ' Commit comes before any success message, so a message appears only after every write of
        ' the click has succeeded.
        mytrans.Commit()
        If modkey = 1 Then CurBalance.msg("New LEAVE DETAILS SAVED Successfully..!!", "SAVED..!!")
        If modkey = 2 And IsAccountClosed = False Then CurBalance.msg("LEAVE DETAILS MODIFIED Successfully..!!", "MODIFIED..!!")
        mytrans.Dispose()
        mycmd.Dispose()

        myConnetion.Close()
        myConnetion.Dispose()

        ' After a commit, the ToolStripButton1 click handler runs. The refusal and error paths
        ' leave before this line, so they skip it.
        ToolStripButton1.PerformClick()
        Exit Sub

err1:
        ' mytrans can be Nothing if the error came before BeginTransaction, for example when Open
        ' fails. Rollback runs before the disposals because it works on the open connection.
        If mytrans IsNot Nothing Then mytrans.Rollback()
        If mycmd IsNot Nothing Then mycmd.Dispose()
        If myConnetion IsNot Nothing Then myConnetion.Dispose()
        ' The failing step's error number and text are shown, and nothing is retried.
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Deletes the loaded application, but only when modkey is 2. Otherwise it commits an empty
    ''' transaction and runs the ToolStripButton1 click.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo err1
        ' Unlike the save handler, this one checks the right before opening any connection, so the
        ' refusal path has nothing to dispose.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim mystr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnetion As New SqlConnection(mystr)
        myConnetion.Open()

        Dim mytrans As SqlTransaction
        Dim mycmd As New SqlCommand

        mycmd.Connection = myConnetion
        mytrans = myConnetion.BeginTransaction()
        mycmd.Transaction = mytrans

        If modkey = 2 Then
            If IsAccountClosed = False Then
                ' Each reset restores one slot for one assign kind. Through the join on employee
                ' and date, every reset is limited to slots whose leaveappid still equals
                ' LeaveApplicationID.
                mycmd.CommandText = "Update Attendance SET Present = 'First Half', Intime = '9:00 AM', OutTime = '1:30 PM', Comments = '', Days = '0.5' FROM Attendance INNER JOIN LeaveApplySub ON Attendance.EmpID = LeaveApplySub.EmpID AND Attendance.Date = LeaveApplySub.Date WHERE attendance.slno=1 and LeaveApplySub.Assign = 'First Half' AND Attendance.EmpID =" & EmpID & " AND Attendance.leaveappid =" & LeaveApplicationID
                mycmd.ExecuteNonQuery()
                mycmd.CommandText = "Update Attendance SET Present = 'Second Half', Intime = '2:30 PM', OutTime = '8:00 PM', Comments = '', Days = '0.5' FROM Attendance INNER JOIN LeaveApplySub ON Attendance.EmpID = LeaveApplySub.EmpID AND Attendance.Date = LeaveApplySub.Date WHERE attendance.slno=2 and LeaveApplySub.Assign = 'Second Half' AND Attendance.EmpID =" & EmpID & " AND Attendance.leaveappid =" & LeaveApplicationID
                mycmd.ExecuteNonQuery()
                ' A Full Day row holds both slots, so slot 1 is reset here and slot 2 after it.
                mycmd.CommandText = "Update Attendance SET Present = 'First Half', Intime = '9:00 AM', OutTime = '1:30 PM', Comments = '', Days = '0.5' FROM Attendance INNER JOIN LeaveApplySub ON Attendance.EmpID = LeaveApplySub.EmpID AND Attendance.Date = LeaveApplySub.Date WHERE attendance.slno=1 and LeaveApplySub.Assign = 'Full Day' AND Attendance.EmpID =" & EmpID & " AND Attendance.leaveappid =" & LeaveApplicationID
                ' The Full Day second slot (slno 2) is reset only when the first-slot update
                ' touched at least one row.
                Dim result As Integer = mycmd.ExecuteNonQuery()
                If result > 0 Then
                    mycmd.CommandText = "Update Attendance SET Present = 'Second Half', Intime = '2:30 PM', OutTime = '8:00 PM', Comments = '', Days = '0.5' FROM Attendance INNER JOIN LeaveApplySub ON Attendance.EmpID = LeaveApplySub.EmpID AND Attendance.Date = LeaveApplySub.Date WHERE attendance.slno=2 and LeaveApplySub.Assign = 'Full Day' AND Attendance.EmpID =" & EmpID & " AND Attendance.leaveappid =" & LeaveApplicationID
                    mycmd.ExecuteNonQuery()
                End If


                ' Sub rows are deleted only after the attendance resets, because those resets find
                ' their dates through leaveapplysub. Deleting first would leave the slots marked
                ' as leave.
                mycmd.CommandText = "DELETE FROM leaveapplysub WHERE leaveapplid=" & LeaveApplicationID & " and empid=" & EmpID
                mycmd.ExecuteNonQuery()
                ' The header goes last, and only when its year equals CurAcYear.
                mycmd.CommandText = "DELETE FROM leaveapply WHERE year='" & CurAcYear & "' and leaveapplid=" & LeaveApplicationID & " and empid=" & EmpID
                mycmd.ExecuteNonQuery()
            Else
                CurBalance.msg("SALARY ACCOUNT CLOSED FOR THIS EMPLOYEE..! NOT ABLE TO MODIFY/DELETE..!!", "WRONG ENTRY..!!")
            End If
        End If

        ' As in the save handler, this commit also runs when nothing was written, that is when
        ' modkey is not 2 or the account is closed.
        mytrans.Commit()
        If modkey = 2 And IsAccountClosed = False Then CurBalance.msg("LEAVE DETAILS DELETED Successfully..!!", "DELETED..!!")
        mytrans.Dispose()
        mycmd.Dispose()

        myConnetion.Close()
        myConnetion.Dispose()

        ToolStripButton1.PerformClick()
        Exit Sub
err1:
        ' Any error undoes every reset and delete of this click together, the same way as in the
        ' save handler.
        If mytrans IsNot Nothing Then mytrans.Rollback()
        If mycmd IsNot Nothing Then mycmd.Dispose()
        If myConnetion IsNot Nothing Then myConnetion.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub


End Class
