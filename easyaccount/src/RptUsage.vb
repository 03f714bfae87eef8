' Reports the daily usage entries of the company and current accounting year. The load handler
' fixes the date limits. The button validates the range, lists each entry in date and slno order
' with its cost centre, and shows the summed qty.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class RptUsage

    Private Sub RptUsage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Daily Usage Report")
        ' Both dates are limited to the company's accounting period and open on CSLastDate.
        DateEdit1.Properties.MinValue = CSFromDate : DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate : DateEdit2.Properties.MaxValue = CSToDate
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Lists the entries of the company and year between the two dates, both included, and their
    ''' total quantity.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The range is checked before clearing, so a refused range leaves the last results in the
        ' grid.
        If DateEdit1.DateTime > DateEdit2.DateTime Then
            MsgBox("FROM DATE is after TO DATE..!!", MsgBoxStyle.Information, "DATE..?!")
            DateEdit1.Focus()
            Exit Sub
        End If
        Dim Total As Decimal = 0
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Within one date, slno fixes the order of the entries.
            Dim Cmd As New SqlCommand("SELECT date, itemcode, itemname, qty, qtyunit, costcentre FROM dailyusage WHERE compid=@compid and year=@year and date>=@fromdate and date<=@todate ORDER BY date, slno", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A CurAcYear of Nothing becomes an empty string, so the year parameter is always set.
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' Both bounds are sent as MM/dd/yyyy text for the server to convert.
            Cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Format(Rdr("date"), CSDateFormat), Rdr("itemcode"), Rdr("itemname"), Rdr("qty"), Rdr("qtyunit"), Rdr("costcentre"))
                    ' qty is summed across all rows whatever their qtyunit; for example, 5 in one
                    ' unit and 2 in another give "Total : 7".
                    Total += Rdr("qty")
                End While
            End Using
        End Using
        LabelControl3.Text = "Total : " & Total
    End Sub

End Class
