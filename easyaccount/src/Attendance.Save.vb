' Saves and deletes one day's attendance rows for the date in DateEdit2, keeping linked leave and
' tour records in step. Saving walks every row of DGVDayAttendance inside a single SQL
' transaction. It inserts rows when modkey is False, and when modkey is True it updates each row
' and inserts it if nothing matched; either way it flags the matching leaveapply, leaveapplysub
' and salesreptour rows. Deleting uses its own transaction and clears leave flags before removing
' unpaid attendance. Each action first checks a right through HaveRight and, after a commit,
' clicks ToolStripButton1.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Every grid row is written through one command and one transaction, so a failure on any row
    ''' undoes the rows already written.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to ErrMessage, which rolls back the transaction and shows the
        ' error number and description.
        On Error GoTo ErrMessage
        Dim ConStr As String
        Dim gridrow, rowsaffected As Integer
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Con As SqlConnection
        Con = New SqlConnection(ConStr)
        Con.Open()
        Dim SqlCmd As New SqlCommand
        SqlCmd.Connection = Con
        Dim sqlTran As SqlTransaction
        ' Leave and tour flag updates for each row join the same transaction, so attendance and
        ' flags commit or roll back together.
        sqlTran = Con.BeginTransaction
        SqlCmd.Transaction = sqlTran
        rowsaffected = 0
        If modkey = False Then
            ' The right is checked after the transaction is open, so this exit rolls it back and
            ' releases the command and connection itself.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqlTran.Rollback()
                sqlTran.Dispose()
                SqlCmd.Dispose()
                Con.Close()
                Con.Dispose()
                Exit Sub
            End If
            With DGVDayAttendance
                For gridrow = 0 To .RowCount - 1
                    ' The command object is reused for every row, so the four parameters are
                    ' cleared first; adding the same names again would make the command fail.
                    SqlCmd.Parameters.Clear()
                    ' Concatenating with an empty string turns a Nothing cell into an empty string
                    ' instead of a null parameter value.
                    SqlCmd.Parameters.AddWithValue("@present", .Item("attendancecol", gridrow).Value & "")
                    SqlCmd.Parameters.AddWithValue("@intime", .Item("incol", gridrow).Value & "")
                    SqlCmd.Parameters.AddWithValue("@outtime", .Item("outcol", gridrow).Value & "")
                    SqlCmd.Parameters.AddWithValue("@comments", .Item("commentscol", gridrow).Value & "")
                    ' New rows always start with ispaid 'False' and paidid '0' and take the year
                    ' from CurAcYear. A grid value that cannot convert to Integer or Decimal
                    ' raises an error, which rolls back the whole save.
                    SqlCmd.CommandText = "INSERT INTO [dbo].[attendance] ([date], [compid], [empid], [present], [intime], [outtime], [comments], [ispaid], [paidid], [leaveappid], [days], [slno], [year], [tourno])" & _
                                         "VALUES ('" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & CType(.Item("compidcol", gridrow).Value, Integer) & ", " & CType(.Item("empidcol", gridrow).Value, Integer) & ", @present, @intime, @outtime, @comments, 'False', '0', " & CType(.Item("leaveappidcol", gridrow).Value, Integer) & ", " & CType(.Item("dayscol", gridrow).Value, Decimal) & ", " & CType(.Item("slnocol", gridrow).Value, Integer) & ", '" & CurAcYear & "', " & CType(.Item("tournocol", gridrow).Value, Integer) & ");"
                    SqlCmd.ExecuteNonQuery()
                    ' A row with leaveappidcol 0 and tournocol 3 skips both leave updates and only
                    ' marks the salesreptour row for that employee, tour 3 and CurAcYear.
                    If CType(.Item("leaveappidcol", gridrow).Value, Integer) > 0 Then
                        SqlCmd.CommandText = "UPDATE leaveapply SET isattendance='True' WHERE empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and leaveapplid=" & CType(.Item("leaveappidcol", gridrow).Value, Integer)
                        SqlCmd.ExecuteNonQuery()
                        ' The sub-table is flagged only for the saved date, while leaveapply is
                        ' flagged for the whole application.
                        SqlCmd.CommandText = "UPDATE leaveapplysub SET isattendance='True' WHERE date='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' and empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and leaveapplid=" & CType(.Item("leaveappidcol", gridrow).Value, Integer)
                        SqlCmd.ExecuteNonQuery()
                    End If
                    If CType(.Item("tournocol", gridrow).Value, Integer) > 0 Then
                        SqlCmd.CommandText = "UPDATE salesreptour SET isattendance='True' WHERE empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and tourno=" & CType(.Item("tournocol", gridrow).Value, Integer) & " and year='" & CurAcYear & "'"
                        SqlCmd.ExecuteNonQuery()
                    End If
                    rowsaffected = 0
                Next gridrow
            End With
        Else
            ' Modify mode needs the RModify right rather than RSave.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqlTran.Rollback()
                sqlTran.Dispose()
                SqlCmd.Dispose()
                Con.Close()
                Con.Dispose()
                Exit Sub
            End If
            With DGVDayAttendance
                For gridrow = 0 To .RowCount - 1
                    SqlCmd.Parameters.Clear()
                    SqlCmd.Parameters.AddWithValue("@present", .Item("attendancecol", gridrow).Value & "")
                    SqlCmd.Parameters.AddWithValue("@intime", .Item("incol", gridrow).Value & "")
                    SqlCmd.Parameters.AddWithValue("@outtime", .Item("outcol", gridrow).Value & "")
                    SqlCmd.Parameters.AddWithValue("@comments", .Item("commentscol", gridrow).Value & "")
                    ' Date, empid and slno identify the existing row; ispaid, paidid and year are
                    ' left unchanged.
                    SqlCmd.CommandText = "UPDATE attendance SET tourno=" & CType(.Item("tournocol", gridrow).Value, Integer) & ", compid=" & CType(.Item("compidcol", gridrow).Value, Integer) & ", present=@present, intime=@intime, outtime=@outtime, comments=@comments, leaveappid=" & CType(.Item("leaveappidcol", gridrow).Value, Integer) & ", days=" & CType(.Item("dayscol", gridrow).Value, Decimal) & " WHERE date='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' and empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and slno=" & CType(.Item("slnocol", gridrow).Value, Integer) & ""
                    rowsaffected = SqlCmd.ExecuteNonQuery()
                    ' A zero count means no row exists yet for this date, employee and serial
                    ' number, so the row is inserted with the same values as in new mode.
                    If rowsaffected = 0 Then
                        SqlCmd.CommandText = "INSERT INTO [dbo].[attendance] ([date], [compid], [empid], [present], [intime], [outtime], [comments], [ispaid], [paidid], [leaveappid], [days], [slno], [year], [tourno])" & _
                                             "VALUES ('" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & CType(.Item("compidcol", gridrow).Value, Integer) & ", " & CType(.Item("empidcol", gridrow).Value, Integer) & ", @present, @intime, @outtime, @comments, 'False', '0', " & CType(.Item("leaveappidcol", gridrow).Value, Integer) & ", " & CType(.Item("dayscol", gridrow).Value, Decimal) & ", " & CType(.Item("slnocol", gridrow).Value, Integer) & ", '" & CurAcYear & "', " & CType(.Item("tournocol", gridrow).Value, Integer) & ");"
                        SqlCmd.ExecuteNonQuery()
                    End If
                    If CType(.Item("leaveappidcol", gridrow).Value, Integer) > 0 Then
                        SqlCmd.CommandText = "UPDATE leaveapply SET isattendance='True' WHERE empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and leaveapplid=" & CType(.Item("leaveappidcol", gridrow).Value, Integer)
                        SqlCmd.ExecuteNonQuery()
                        SqlCmd.CommandText = "UPDATE leaveapplysub SET isattendance='True' WHERE date='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' and empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and leaveapplid=" & CType(.Item("leaveappidcol", gridrow).Value, Integer)
                        SqlCmd.ExecuteNonQuery()
                    End If
                    If CType(.Item("tournocol", gridrow).Value, Integer) > 0 Then
                        SqlCmd.CommandText = "UPDATE salesreptour SET isattendance='True' WHERE empid=" & CType(.Item("empidcol", gridrow).Value, Integer) & " and tourno=" & CType(.Item("tournocol", gridrow).Value, Integer) & " and year='" & CurAcYear & "'"
                        SqlCmd.ExecuteNonQuery()
                    End If
                    rowsaffected = 0
                Next gridrow
            End With
        End If
        ' Commit happens only after every grid row has been processed.
        sqlTran.Commit()
        msg("ATTENDANCE ON " & CType(DateEdit2.DateTime, String) & " SAVED SUCCESSFULLY..!!", "SAVED..!!")
        sqlTran.Dispose()
        SqlCmd.Dispose()
        Con.Close()
        Con.Dispose()
        ' The click is raised only after the connection is released.
        ToolStripButton1.PerformClick()
        Exit Sub
ErrMessage:
        ' Objects still Nothing are skipped, because the error may occur before they are created.
        If sqlTran IsNot Nothing Then sqlTran.Rollback()
        If SqlCmd IsNot Nothing Then SqlCmd.Dispose()
        If Con IsNot Nothing Then Con.Dispose()
        MsgBox(CType(Err.Number, String) & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Returns True when an attendance row exists for the employee and serial number on the
    ''' DateEdit2 date; the present value itself is not used.
    ''' </summary>
    Private Function IsAttFound(ByVal Empid As Integer, ByVal SlNo As Byte) As Boolean
        Dim ConStr As String
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConStr)
            Con.Open()
            ' The date is formatted the same way as in the save and delete queries, so the
            ' comparison matches rows written there.
            Dim StrSql As String = "SELECT present FROM attendance WHERE empid=" & Empid & " and date='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' and slno=" & SlNo
            Dim Cmd As New SqlCommand(StrSql, Con)
            Dim SdrRetrive As SqlDataReader
            ' CloseConnection ties the connection's closing to the reader's, and the Using block
            ' disposes the connection on either return.
            SdrRetrive = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SdrRetrive
                If .HasRows Then
                    .Read()
                    Return True
                Else
                    Return False
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Resets the leave flags for the date and deletes every unpaid attendance row on it, in one
    ''' transaction.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error GoTo ErrMessage
        ' The right is checked before any connection is opened, so this early exit has nothing to
        ' release.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim ConStr As String
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Con As New SqlConnection(ConStr)
        Con.Open()
        Dim SqlCmd As New SqlCommand
        SqlCmd.Connection = Con
        Dim sqlTran As SqlTransaction
        sqlTran = Con.BeginTransaction
        SqlCmd.Transaction = sqlTran
        ' This must run before the delete, because the join finds leave rows through attendance
        ' rows that the delete removes. Only rows whose attendance is unpaid are reset, which
        ' matches the rows the delete removes.
        SqlCmd.CommandText = "Update LeaveApplySub SET IsAttendance = 'False' FROM LeaveApplySub INNER JOIN LeaveApply ON LeaveApplySub.LeaveAppLID = LeaveApply.LeaveAppLID INNER JOIN Attendance ON LeaveApplySub.LeaveAppLID = Attendance.LeaveAppID WHERE Attendance.Date ='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' AND LeaveApplySub.Date ='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' AND Attendance.IsPaid ='False'"
        SqlCmd.ExecuteNonQuery()
        ' Paid rows (ispaid not 'False') stay, so a date with paid attendance is only partly
        ' cleared.
        SqlCmd.CommandText = "DELETE FROM attendance WHERE date='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "' and ispaid='False'"
        SqlCmd.ExecuteNonQuery()
        sqlTran.Commit()
        msg("ATTENDANCE ON " & CType(DateEdit2.DateTime, String) & " DELETED SUCCESSFULLY..!!", "DELETED..!!")
        sqlTran.Dispose()
        SqlCmd.Dispose()
        Con.Close()
        Con.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
ErrMessage:
        If sqlTran IsNot Nothing Then sqlTran.Rollback()
        If SqlCmd IsNot Nothing Then SqlCmd.Dispose()
        Con.Close()
        Con.Dispose()
        MsgBox(CType(Err.Number, String) & " - " & Err.Description)
    End Sub
End Class
