' Adds one event to a calendar. The caller first runs LoadFrom, which fills the calendar list
' through CalendarSchedule.LoadCalendars and preselects the caller's calendar and date, and then
' shows the form. The save button checks rights and input, inserts one eventtable row for the
' current company and year, and closes the form.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class CalEvent

    ''' <summary>
    ''' Called by CalendarSchedule before each showing: the calendar index and date to start on.
    ''' </summary>
    Friend Sub LoadFrom(ByVal CalendarIndex As Integer, ByVal EventDate As Date)
        Me.Text = FText("Calendar Event")
        CalendarSchedule.LoadCalendars(ComboBoxEdit1)
        ' LoadCalendars has already selected the first entry when any exist. An out-of-range
        ' index, such as -1 from a caller with nothing selected, keeps that choice.
        If CalendarIndex >= 0 AndAlso CalendarIndex < ComboBoxEdit1.Properties.Items.Count Then ComboBoxEdit1.SelectedIndex = CalendarIndex
        DateEdit1.DateTime = EventDate
        ' Cleared so that an earlier subject does not carry over into the next event.
        TextEdit1.Text = ""
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If ComboBoxEdit1.SelectedIndex < 0 Then
            MsgBox("Please Select CALENDAR..!!", MsgBoxStyle.Information, "CALENDAR..?!")
            Exit Sub
        End If
        If Trim(TextEdit1.Text) = "" Then
            MsgBox("Please Type EVENT..!!", MsgBoxStyle.Information, "EVENT..?!")
            TextEdit1.Focus()
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("INSERT INTO [dbo].[eventtable] ([calendarid], [eventdate], [subject], [compid], [year]) VALUES (@calendarid, @eventdate, @subject, @compid, @year)", Con)
            ' ItemData of the chosen LedList is the calendarid that LoadCalendars read from
            ' calendarmast.
            Cmd.Parameters.AddWithValue("@calendarid", CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList).ItemData)
            Cmd.Parameters.AddWithValue("@eventdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@subject", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Saved Successfully..!!")
        Me.Close()
    End Sub

End Class
