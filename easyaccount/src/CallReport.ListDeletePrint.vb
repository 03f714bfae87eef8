' Lists, deletes and prints service call reports for the current company and accounting year. One
' toolbar button toggles a full-size panel whose grid is reloaded from CallReport joined to
' CallMain for the chosen attended-date range. Another button deletes the loaded report,
' identified by the shared ReportID, CallID and stored ledger reference numbers, together with its
' service and receipt ledger postings in one transaction. A third builds a fixed-width text slip
' for CallID into a preview panel, and a separate button sends a text file to the printer through
' the command shell. Those shared values must already describe the loaded report before delete or
' print run.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Office.Interop

Imports System.Drawing.Text
Partial Public Class CallReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Showing the panel stretches it over GroupControl1 at the top-left corner and reloads the
    ''' grid, so each opening reflects current data; hiding it returns focus to the first date
    ''' field.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = GroupControl1.Size
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rows are cleared first, so repeated calls never accumulate duplicates, and an empty result
    ''' leaves an empty grid.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim MyConnectionString As String
        Dim srno As Integer = 0
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection1 = New SqlConnection(MyConnectionString)
            MyConnection1.Open()
            Dim Sqlstr As String
            ' Both date bounds are inclusive, and rows come back oldest attended date first; the
            ' company and year filters keep other companies' and other years' reports out of the
            ' list.
            Sqlstr = "SELECT CallReport.ReportDetail, CallMain.CallNumber, CallReport.AttendedDate, CallMain.CustomerName, CallMain.Complaint, CallReport.ServiceCharge, CallReport.BankCashLedger, CallMain.CallReceivedBy, CallMain.CallType, CallMain.CallID, callreport.paymentby FROM CallReport INNER JOIN CallMain ON CallReport.CallID = CallMain.CallID WHERE callreport.attendeddate >=@FromDate and callreport.attendeddate<=@ToDate and callreport.compid=@CompID and callreport.year=@Year ORDER BY callreport.attendeddate"
            Dim MyCommand As New Data.SqlClient.SqlCommand(Sqlstr, MyConnection1)
            ' Dates go out as month/day/year text but are shown as day/month/year, so day 5 of
            ' month 3 is sent as 03/05 and displayed as 05/03.
            MyCommand.Parameters.AddWithValue("@FromDate", Format(DateEdit6.DateTime, "MM/dd/yyyy"))
            MyCommand.Parameters.AddWithValue("@ToDate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' A Nothing year is replaced by an empty string so the parameter always carries a
            ' value.
            MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            ' CloseConnection ties the connection to the reader, and the Using block still
            ' disposes the connection when the loop ends.
            Dim dr As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                Do While dr.Read
                    With DataGridView3
                        Dim rowIdx As Integer = .Rows.Add()
                        .Item("callnocol", rowIdx).Value = dr("callnumber")
                        .Item("datecol", rowIdx).Value = Format(dr("attendeddate"), "dd/MM/yyyy")
                        .Item("customernamecol", rowIdx).Value = dr("customername")
                        .Item("complaintcol", rowIdx).Value = dr("complaint")
                        .Item("reportdetailcol", rowIdx).Value = dr("reportdetail")
                        .Item("paymentbycol", rowIdx).Value = dr("paymentby")
                        .Item("callrecdbycol", rowIdx).Value = dr("CallReceivedBy")
                        .Item("calltypecol", rowIdx).Value = dr("calltype")
                        .Item("callidcol", rowIdx).Value = dr("callid")
                    End With
                    srno = srno + 1
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Enter or Tab on a blank TextEdit6 copies TextEdit7's text in as a default, while a non-blank
    ''' value is kept; either way focus moves to ComboBoxEdit5, and other keys do nothing.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit6.Text) = "" Then
                TextEdit6.Text = TextEdit7.Text
                ComboBoxEdit5.Focus()
            Else
                ComboBoxEdit5.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' All statements share one command and one transaction, so either the postings and the report
    ''' row all disappear or, on any error, the rollback restores them.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo Err1
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection1 As New SqlConnection(MyConnectionString)
        MyConnection1.Open()
        Dim MyCommand As SqlClient.SqlCommand
        MyCommand = New SqlClient.SqlCommand
        MyCommand.Connection = MyConnection1
        'Start a local transaction
        Dim objTrans As SqlClient.SqlTransaction
        ' A command on a connection with a pending transaction must have its Transaction set or
        ' SqlClient refuses to run it, hence the assignment below.
        objTrans = MyConnection1.BeginTransaction()
        'Assign transaction object for a pending local transaction
        MyCommand.Transaction = objTrans
        ' With ReportID zero or less nothing is deleted: the empty transaction is committed, no
        ' message is shown, and the refresh still runs.
        If ReportID > 0 Then
            MyCommand.Parameters.AddWithValue("@RefNo", If(ExRefNo, ""))
            MyCommand.Parameters.AddWithValue("@EntryRefNo", ExEntryRefNumber)
            MyCommand.Parameters.AddWithValue("@ReceiptEntryRefNo", ExReceiptEntryRefNumber)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            MyCommand.Parameters.AddWithValue("@CallID", CallID)
            MyCommand.Parameters.AddWithValue("@ReportID", ReportID)
            ' Each ledger touched by the service postings is flagged IsModified before those rows
            ' are deleted; the update joins through TransData, so it must run while the rows still
            ' exist, and reversing the order would flag nothing. Only generated rows
            ' (EntryDirectly False) matching both reference numbers, company and year are
            ' affected.
            MyCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @RefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') and (TransData.VoucherName = 'Service') AND (TransData.EntryRefno = @EntryRefNo) AND (TransData.EntryDirectly = 'False') and TransData.CompID =@CompID AND (TransData.Year =@Year)"
            MyCommand.ExecuteNonQuery()
            MyCommand.CommandText = "DELETE from transdata WHERE refno=@RefNo and entrydirectly='False' and entryrefno=@EntryRefNo and vouchername='Service' and vouchertype='Service' and compid=@CompID and year=@Year"
            MyCommand.ExecuteNonQuery()

            ' Same flag-then-delete pair for the receipt posting, matched by the receipt entry
            ' reference number instead.
            MyCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @RefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') and (TransData.VoucherName = 'Receipt') AND (TransData.EntryRefno = @ReceiptEntryRefNo) AND (TransData.EntryDirectly = 'False') and TransData.CompID =@CompID AND (TransData.Year =@Year)"
            MyCommand.ExecuteNonQuery()
            MyCommand.CommandText = "DELETE from transdata WHERE refno=@RefNo and entrydirectly='False' and entryrefno=@ReceiptEntryRefNo and vouchername='Receipt' and vouchertype='Receipt' and compid=@CompID and year=@Year"
            MyCommand.ExecuteNonQuery()
            ' The report row goes last, keyed by both CallID and ReportID, so other reports on the
            ' same call remain.
            MyCommand.CommandText = "DELETE callreport WHERE callid=@CallID and reportid=@ReportID"
            MyCommand.ExecuteNonQuery()
        End If
        objTrans.Commit()
        If ReportID > 0 Then MsgBox("CALL REPORT DELETED SUCCESSFULLY..!!", MsgBoxStyle.OkOnly, "DELETED..!!")
        ' Clearing objTrans after the commit means an error in the refresh below jumps to Err1
        ' without trying to roll back a transaction already committed.
        objTrans = Nothing
        MyCommand = Nothing
        MyConnection1.Close()
        MyConnection1.Dispose()

        ' Runs ToolStripButton1's Click handler only after the connection has been closed.
        ToolStripButton1.PerformClick()
        Exit Sub
Err1:
        ' Any failing statement after On Error lands here: a begun transaction is rolled back, the
        ' connection disposed, and the error number and description shown. If the failure came
        ' before BeginTransaction, objTrans is still Nothing and only the connection is disposed.
        If objTrans IsNot Nothing Then objTrans.Rollback()
        If MyConnection1 IsNot Nothing Then MyConnection1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' The two combo boxes and the date field are usable only while CheckEdit1 is checked.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked = True Then
            ComboBoxEdit6.Enabled = True
            ComboBoxEdit7.Enabled = True
            DateEdit7.Enabled = True
        Else
            ComboBoxEdit6.Enabled = False
            ComboBoxEdit7.Enabled = False
            DateEdit7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When checked, Enter or Tab leads into the first optional field; when unchecked it skips
    ''' them, shows GroupControl5 and focuses SimpleButton1.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit1.Checked = True Then
                ComboBoxEdit6.Focus()
            Else
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the slip for the current CallID as text in TextBox2 and shows it in a panel stretched
    ''' over GroupControl1. Without the RPrint right the handler stops at the message and leaves the
    ''' previous preview untouched. If no callmain row matches, the text box is emptied but the
    ''' panel is still shown.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim MyConnectionString As String, CallReportStr As String = ""
        TextBox2.Text = ""
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection1 = New SqlConnection(MyConnectionString)
            MyConnection1.Open()
            Dim Sqlstr As String = ""
            Sqlstr = "SELECT * FROM callmain WHERE callid=@CallID"
            Dim MyCommand As New Data.SqlClient.SqlCommand(Sqlstr, MyConnection1)
            MyCommand.Parameters.AddWithValue("@CallID", CallID)
            Dim dr As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                dr.Read()
                ' Chr(27) is the escape character and opens the text together with "E"; 78 is the
                ' width passed for the heading lines.
                CallReportStr = CallReportStr & Chr(27) & "E" & CurBalance.Replicate("-", 78) & vbNewLine
                CallReportStr = CallReportStr & FT(2, "SERVICE CALL REPORT", 78) & vbNewLine
                CallReportStr = CallReportStr & CurBalance.Replicate("-", 78) & vbNewLine
                CallReportStr = CallReportStr & vbNewLine
                ' Chr(14) before and Chr(18) after bracket only the call number with control
                ' characters, leaving the surrounding labels outside them.
                CallReportStr += "SERVICE CALL NO : " & Chr(14) & dr("callnumber") & Chr(18) & vbNewLine
                CallReportStr = CallReportStr & "CUSTOMER NAME   : " & FT(1, CStr(dr("customername")), 29) & vbNewLine
                CallReportStr = CallReportStr & "                  " & FT(1, CStr(dr("place")), 29) & vbNewLine
                CallReportStr = CallReportStr & vbNewLine
                CallReportStr = CallReportStr & "CALL REGISTERED DATE & TIME : " & Format(dr("date"), "dd/MM/yyyy hh:mm tt") & vbNewLine
                CallReportStr += "CALL RECEIVED BY            : " & dr("callreceivedby") & vbNewLine
                CallReportStr = CallReportStr & vbNewLine
                CallReportStr = CallReportStr & vbNewLine

                ' The length decides how many continuation lines follow, covering characters 51 to
                ' 250 at most. For a 120-character complaint, the checks for 50 and 100 pass,
                ' adding lines from characters 51–100 and 101–120, three complaint lines in all.
                Dim strlns As Integer = CStr(dr("complaint")).Length
                CallReportStr = CallReportStr & "COMPLAINT DETAILS : " & FT(1, CStr(dr("complaint")), 50) & vbNewLine
                ' A further complaint line is added for each 50 characters beyond the first 50.
                If strlns > 50 Then
                    CallReportStr = CallReportStr & "                   " & FT(1, Mid(CStr(dr("complaint")), 51, 50), 50) & vbNewLine
                End If
                If strlns > 100 Then
                    CallReportStr = CallReportStr & "                   " & FT(1, Mid(CStr(dr("complaint")), 101, 50), 50) & vbNewLine
                End If
                If strlns > 150 Then
                    CallReportStr = CallReportStr & "                   " & FT(1, Mid(CStr(dr("complaint")), 151, 50), 50) & vbNewLine
                End If
                If strlns > 200 Then
                    CallReportStr = CallReportStr & "                   " & FT(1, Mid(CStr(dr("complaint")), 201, 50), 50) & vbNewLine
                End If
                CallReportStr = CallReportStr & vbNewLine
                CallReportStr = CallReportStr & vbNewLine
                ' The call type is passed with the same width of 50 as the complaint lines.
                CallReportStr = CallReportStr & "TYPE OF THE CALL  : " & FT(1, CStr(dr("calltype")), 50) & vbNewLine
            End If
        End Using
        TextBox2.Text = CallReportStr
        GroupControl11.Visible = True
        GroupControl11.Size = GroupControl1.Size
        GroupControl11.Location = New Point(0, 0)

    End Sub

    ''' <summary>
    ''' The shell's type command copies C:\CallReport.txt to the PRN device. The process is started
    ''' minimized, without shell execution or an error dialog, and the handler neither waits for nor
    ''' checks its result.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click

        Dim cmd As New Process
        cmd.StartInfo.FileName = "cmd.exe"
        cmd.StartInfo.Arguments = "/c type C:\CallReport.txt > prn"
        cmd.StartInfo.UseShellExecute = False
        cmd.StartInfo.ErrorDialog = False
        cmd.StartInfo.WindowStyle = ProcessWindowStyle.Minimized

        cmd.Start()
    End Sub

End Class
