' Lists, for each item of the current company, the price on its latest purchase or sales bill
' dated on or before the picked date. Load sets the title and defaults the date. The first button
' picks one of two queries, runs it with the company and date as parameters, and refills the grid.
' The second button disposes the form.
Imports System.Data.SqlClient
Imports System.Configuration

''' <summary>
''' Last purchase price list and last sales report: for each item of MyCompanyID, the price of its
''' latest purchase bill (or sales bill) up to the chosen date, with the party and the bill date.
''' </summary>
Public Class PurSalesPrePrice

    Private Sub PurSalesPrePrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Last Purchase/Sales Price")
        DateEdit1.DateTime = CSLastDate
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim StrSQL As String
        ' Index 1 selects sales. Any other index falls to purchases.
        If RadioGroup1.SelectedIndex = 1 Then
            ' The subquery finds each item's latest bill date up to @todate. An item with several
            ' lines on that date gives several rows.
            StrSQL = "SELECT d.itemcode, d.itemname, m.customername as partyname, m.salesdate as billdate, d.price, d.priceunit FROM salesbilldetail d INNER JOIN salesbillmain m ON d.salesbillid = m.salesbillid WHERE d.compid=@compid and m.salesdate = (SELECT MAX(m2.salesdate) FROM salesbilldetail d2 INNER JOIN salesbillmain m2 ON d2.salesbillid = m2.salesbillid WHERE d2.itemid = d.itemid and d2.compid=@compid and m2.salesdate<=@todate) ORDER BY d.itemname"
        Else
            StrSQL = "SELECT d.itemcode, d.itemname, m.suppliername as partyname, m.purchasedate as billdate, d.price, d.priceunit FROM purbilldetail d INNER JOIN purbillmain m ON d.purbillid = m.purbillid WHERE d.compid=@compid and m.purchasedate = (SELECT MAX(m2.purchasedate) FROM purbilldetail d2 INNER JOIN purbillmain m2 ON d2.purbillid = m2.purbillid WHERE d2.itemid = d.itemid and d2.compid=@compid and m2.purchasedate<=@todate) ORDER BY d.itemname"
        End If
        ' Clearing first keeps repeated clicks from adding to earlier results.
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand(StrSQL, Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' Only the date part is sent, so the picker's time is not compared.
            Cmd.Parameters.AddWithValue("@todate", DateEdit1.DateTime.Date)
            Dim DR As SqlDataReader = Cmd.ExecuteReader
            While DR.Read
                ' Date and price are formatted to text before being added.
                DataGridView1.Rows.Add(DR("itemcode"), DR("itemname"), DR("partyname"), Format(DR("billdate"), CSDateFormat), Format(DR("price"), CSGenDecNos), DR("priceunit"))
            End While
        End Using
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
        FlushMemory()
    End Sub
End Class
