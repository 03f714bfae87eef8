' Shows a wage register for the company between two chosen dates. The form opens on the period
' dates, and the button checks the range, reads the salary statement rows in date and employee
' order into the grid, and adds their net salary into the label.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptRegWages

    Private Sub RptRegWages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Register of Wages")
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' The salary statements between the two dates: days, gross, deductions and net salary of each employee.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' A reversed range is refused before the grid is cleared, so the previous results stay on
        ' screen.
        If DateEdit1.DateTime > DateEdit2.DateTime Then
            MsgBox("FROM DATE is after TO DATE..!!", MsgBoxStyle.Information, "DATE..?!")
            DateEdit1.Focus()
            Exit Sub
        End If
        Dim Total As Decimal = 0
        DataGridView1.Rows.Clear()
        DataGridView1.Columns("DateCol").DefaultCellStyle.Format = CSDateFormat
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Only the company is filtered, not the accounting year. Deductions are summed in SQL,
            ' so if any of the five parts is NULL, the whole deductions value comes back NULL.
            Dim Cmd As New SqlCommand("SELECT date, empname, salarydays, grosssalary, lessdebit + lessdeposit + epf + esi + otherded AS deductions, netsalary FROM salstatement1 WHERE compid=@compid and date>=@fromdate and date<=@todate ORDER BY date, empname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' Both bounds are sent as MM/dd/yyyy text for the server to convert.
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Format(Rdr("date"), "MMM yyyy"), Rdr("empname"), Rdr("salarydays"), Rdr("grosssalary"), Rdr("deductions"), Rdr("netsalary"))
                    ' Appending an empty string turns a NULL net salary into text that Val reads
                    ' as 0, so such a row adds nothing to the total instead of failing.
                    Total += Val(Rdr("netsalary") & "")
                End While
            End Using
        End Using
        LabelControl3.Text = "Total : " & Total
    End Sub

End Class
