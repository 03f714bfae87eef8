' Fills a grid with the sales bills of the current company and year that carry an agent between
' the two chosen dates, and shows the sum of their commission. The load handler limits both
' pickers to the accounting period, the first button rebuilds the grid on each click, and the
' second closes the form.
Imports System.Data.SqlClient
Imports System.Configuration

''' <summary>
''' Agent commission: the sales bills of the chosen dates that carry an agent, with the commission
''' each earned, for MyCompanyID and CurAcYear.
''' </summary>
Public Class RptAgentCom

    Private Sub RptAgentCom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Agent Commission Report")
        ' The limits are set before DateTime, so the starting values are checked against the
        ' accounting period.
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit1.DateTime = CSFromDate
        DateEdit2.DateTime = CSLastDate
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim Total As Decimal = 0
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT agent, salesbillrefno, salesdate, customername, billamount, agentper, agentamt FROM salesbillmain WHERE compid=@compid and year=@year and salesdate>=@fromdate and salesdate<=@todate and agentid>0 ORDER BY agent, salesdate", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' AddWithValue sends no value for Nothing, which makes the query fail for a missing
            ' parameter, so an unset CurAcYear goes in as an empty string.
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' .Date drops the time part, so both ends are whole days and both are included.
            Cmd.Parameters.AddWithValue("@fromdate", DateEdit1.DateTime.Date)
            Cmd.Parameters.AddWithValue("@todate", DateEdit2.DateTime.Date)
            Dim DR As SqlDataReader = Cmd.ExecuteReader
            While DR.Read
                ' FormatNumber shows the percentage with two decimals, for example 2.5 as 2.50.
                DataGridView1.Rows.Add(DR("agent"), DR("salesbillrefno"), Format(DR("salesdate"), CSDateFormat), DR("customername"), Format(DR("billamount"), CSGenDecNos), FormatNumber(DR("agentper"), 2), Format(DR("agentamt"), CSGenDecNos))
                ' The total adds the raw agentamt values, not the formatted text, so display
                ' rounding does not change it.
                Total += DR("agentamt")
            End While
        End Using
        Label1.Text = Format(Total, CSGenDecNos)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
        FlushMemory()
    End Sub
End Class
