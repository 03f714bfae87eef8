' Builds one date-ordered list of the holidays and active employees' birthdays that fall between
' two dates. Holiday rows come straight from the table. Birthdays are computed from each date of
' birth for every calendar year the range touches. Both kinds are then merged, sorted and shown
' with a count.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptBDH

    Private Sub RptBDH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Birthdays and Holidays")
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate.AddMonths(1)
    End Sub

    ''' <summary>
    ''' Lists the holidays between the two dates and the active employees whose birthday falls in
    ''' them (the birthday of the dates' years), in date order.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If DateEdit1.DateTime > DateEdit2.DateTime Then
            MsgBox("FROM DATE is after TO DATE..!!", MsgBoxStyle.Information, "DATE..?!")
            DateEdit1.Focus()
            Exit Sub
        End If
        ' .Date drops the time, so a birthday on the first day, which is built at midnight, is not
        ' left out.
        Dim FrDate As Date = DateEdit1.DateTime.Date, ToDate As Date = DateEdit2.DateTime.Date
        Dim Rows As New List(Of Object())
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT date, holiname FROM holimaster WHERE date>=@fromdate and date<=@todate", Con)
            Cmd.Parameters.AddWithValue("@fromdate", Format(FrDate, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(ToDate, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    Rows.Add(New Object() {CDate(Rdr("date")), Rdr("holiname"), "Holiday"})
                End While
            End Using
            ' The first reader is closed by its Using block before this command runs, since a
            ' SqlConnection normally allows one open reader at a time.
            Cmd = New SqlCommand("SELECT empname, dob FROM empmaster WHERE compid=@compid and active='True' and dob IS NOT NULL", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    Dim Dob As Date = Rdr("dob")
                    ' For 20 Dec 2023 to 10 Jan 2024 and a birth date of 5 Jan 1990, the 2023
                    ' birthday falls outside the range and the 2024 one is kept. A 29 Feb birth
                    ' date is skipped in non-leap years.
                    For Yr As Integer = FrDate.Year To ToDate.Year
                        If Dob.Month = 2 AndAlso Dob.Day = 29 AndAlso Not Date.IsLeapYear(Yr) Then Continue For
                        Dim Bd As New Date(Yr, Dob.Month, Dob.Day)
                        If Bd >= FrDate AndAlso Bd <= ToDate Then Rows.Add(New Object() {Bd, Rdr("empname"), "Birthday"})
                    Next
                End While
            End Using
        End Using
        ' List.Sort is not stable, so a holiday and a birthday on the same date may appear in
        ' either order.
        Rows.Sort(Function(a, b) CDate(a(0)).CompareTo(CDate(b(0))))
        DataGridView1.Rows.Clear()
        DataGridView1.Columns("DateCol").DefaultCellStyle.Format = CSDateFormat
        For Each R As Object() In Rows
            DataGridView1.Rows.Add(R)
        Next
        LabelControl3.Text = "Total : " & DataGridView1.RowCount
    End Sub

End Class
