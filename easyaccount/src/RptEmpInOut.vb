' Shows one employee's attendance rows between two dates, chosen from a combo that
' EmpDebits.LoadEmployees fills when the form opens. The report button requires a selection, then
' lists each entry with its kind, times and comments.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptEmpInOut

    Private Sub RptEmpInOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Employee In Out Report")
        EmpDebits.LoadEmployees(ComboBoxEdit1)
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Lists one employee's attendance entries between the two dates with their in and out times.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Without this check, the cast below would index the item list with -1.
        If ComboBoxEdit1.SelectedIndex < 0 Then
            MsgBox("Please Select EMPLOYEE NAME..!!", MsgBoxStyle.Information, "EMPLOYEE NAME..?!")
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
        DataGridView1.Rows.Clear()
        DataGridView1.Columns("DateCol").DefaultCellStyle.Format = CSDateFormat
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Only the employee and the dates filter the rows, so a reversed range simply returns
            ' none; slno orders several entries of the same day.
            Dim Cmd As New SqlCommand("SELECT date, present, intime, outtime, comments FROM attendance WHERE empid=@empid and date>=@fromdate and date<=@todate ORDER BY date, slno", Con)
            ' Each combo entry is a LedList whose ItemData carries the employee's empid.
            Cmd.Parameters.AddWithValue("@empid", CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList).ItemData)
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("date"), Rdr("present"), Rdr("intime"), Rdr("outtime"), Rdr("comments"))
                End While
            End Using
        End Using
    End Sub

End Class
