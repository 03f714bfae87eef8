' Lists attendance entries with employee names for a chosen date range. Loading presets the range
' from CSFromDate and CSLastDate. The button checks the range, refills the grid from attendance
' joined to empmaster, and shows how many entries were found.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class InOutRpt

    Private Sub InOutRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("In Out Report")
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Lists the attendance entries between the two dates with their in and out times.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Equal dates pass this check, and the query includes both ends, so a single day can be
        ' listed.
        If DateEdit1.DateTime > DateEdit2.DateTime Then
            MsgBox("FROM DATE is after TO DATE..!!", MsgBoxStyle.Information, "DATE..?!")
            DateEdit1.Focus()
            Exit Sub
        End If
        Dim Total As Decimal = 0
        DataGridView1.Rows.Clear()
        ' The format is set before any rows arrive, so every date cell shows in CSDateFormat.
        DataGridView1.Columns("DateCol").DefaultCellStyle.Format = CSDateFormat
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Within each date, entries follow the employee's slno and then the entry's own slno.
            Dim Cmd As New SqlCommand("SELECT attendance.date, empmaster.empname, attendance.present, attendance.intime, attendance.outtime FROM attendance INNER JOIN empmaster ON attendance.empid=empmaster.empid WHERE attendance.compid=@compid and attendance.date>=@fromdate and attendance.date<=@todate ORDER BY attendance.date, empmaster.slno, attendance.slno", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' Both bounds are sent as month/day/year text rather than as date values.
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("date"), Rdr("empname"), Rdr("present"), Rdr("intime"), Rdr("outtime"))
                End While
            End Using
        End Using
        ' The total is the grid's row count, one row per attendance entry returned.
        LabelControl3.Text = "Total : " & DataGridView1.RowCount
    End Sub

End Class
