' Shows one calendar's events month by month and lets the user add and delete them. LoadCalendars
' fills the calendar list and is shared with CalEvent. The list button reloads the grid for the
' month of the chosen date, and both adding and deleting end by clicking that button again, so the
' grid is refreshed from the table after a change.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class CalendarSchedule

    Private Sub CalendarSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Calendar Schedule")
        LoadCalendars(ComboBoxEdit1)
        DateEdit1.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Fills a list with the year's active calendars that are shared or belong to this user, as
    ''' CalendarNew saves them.
    ''' </summary>
    Friend Shared Sub LoadCalendars(ByVal Box As DevExpress.XtraEditors.ComboBoxEdit)
        ' Cleared first so repeated calls replace the list instead of appending to it.
        Box.Properties.Items.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT calendarid, calendar FROM calendarmast WHERE year=@year and active='True' and (shared='True' or userid=@userid) ORDER BY calendar", Con)
            ' A missing current year is sent as empty text.
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Cmd.Parameters.AddWithValue("@userid", MyUserID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    Box.Properties.Items.Add(New LedList(Rdr("calendar"), Rdr("calendarid")))
                End While
            End Using
        End Using
        ' Only a non-empty list gets a selection here.
        If Box.Properties.Items.Count > 0 Then Box.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists the chosen calendar's events in the month of the date.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        DataGridView1.Rows.Clear()
        If ComboBoxEdit1.SelectedIndex < 0 Then
            MsgBox("Please Select CALENDAR..!! Create it in Calendar first.", MsgBoxStyle.Information, "CALENDAR..?!")
            Exit Sub
        End If
        ' The range runs from the first of the month up to, but not including, the first of the
        ' next month. Any date in December queries from the first of December to the first of
        ' January of the following year, and AddMonths handles that change of year.
        Dim FrDate As New Date(DateEdit1.DateTime.Year, DateEdit1.DateTime.Month, 1)
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT eventid, eventdate, subject FROM eventtable WHERE calendarid=@calendarid and eventdate>=@fromdate and eventdate<@todate ORDER BY eventdate", Con)
            Cmd.Parameters.AddWithValue("@calendarid", CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList).ItemData)
            Cmd.Parameters.AddWithValue("@fromdate", Format(FrDate, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(FrDate.AddMonths(1), "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' The third value holds eventid, which the delete button reads back from the
                    ' current row.
                    DataGridView1.Rows.Add(Format(Rdr("eventdate"), CSDateFormat), Rdr("subject"), Rdr("eventid"))
                End While
            End Using
        End Using
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If HaveRight(CalEvent.Name, "RView") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Both lists are filled by LoadCalendars with the same query and ordering, so this index
        ' names the same calendar as long as calendarmast is unchanged.
        CalEvent.LoadFrom(ComboBoxEdit1.SelectedIndex, DateEdit1.DateTime)
        CalEvent.ShowDialog()
        ' Reloads the month once the modal dialog closes, whether or not an event was saved.
        SimpleButton1.PerformClick()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Are You Sure to DELETE this Event..??", MsgBoxStyle.YesNo, "DELETE,,?!") = MsgBoxResult.No Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("DELETE FROM eventtable WHERE eventid=@eventid", Con)
            ' Grid rows come only from the list button, so the current row's event id is one that
            ' button loaded.
            Cmd.Parameters.AddWithValue("@eventid", DataGridView1.Item("EventIDCol", DataGridView1.CurrentRow.Index).Value)
            Cmd.ExecuteNonQuery()
        End Using
        SimpleButton1.PerformClick()
    End Sub

End Class
