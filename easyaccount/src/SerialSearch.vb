' Searches the current company's purchase and sales bill lines for a typed serial text and lists
' the matches in DataGridView1. The click handler checks the input, runs one UNION ALL query and
' warns when nothing matched.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class SerialSearch

    Private Sub SerialSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Serial Search")
    End Sub

    ''' <summary>
    ''' Lists the purchase and sales bill lines whose description (the serial number typed with the
    ''' item) holds the typed text.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Blank input exits before the grid is cleared, so earlier results stay on screen.
        If Trim(TextEdit1.Text) = "" Then
            MsgBox("Please Type SERIAL NUMBER..!!", MsgBoxStyle.Information, "SERIAL NUMBER..?!")
            TextEdit1.Focus()
            Exit Sub
        End If
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' The sales bill number is converted to nvarchar so that both halves of the UNION have
            ' a matching billno column. ORDER BY date sorts the combined result, so purchases and
            ' sales are mixed in date order.
            Dim Cmd As New SqlCommand("SELECT 'Purchase' AS entry, purbillmain.purbillno AS billno, purbillmain.purchasedate AS date, purbillmain.suppliername AS party, purbilldetail.itemname, purbilldetail.description FROM purbilldetail INNER JOIN purbillmain ON purbilldetail.purbillid=purbillmain.purbillid WHERE purbilldetail.description LIKE @serial and purbillmain.compid=@compid " & _
                                      "UNION ALL SELECT 'Sales', CONVERT(nvarchar(50), salesbillmain.salesbillrefno), salesbillmain.salesdate, salesbillmain.customername, salesbilldetail.itemname, salesbilldetail.description FROM salesbilldetail INNER JOIN salesbillmain ON salesbilldetail.salesbillid=salesbillmain.salesbillid WHERE salesbilldetail.description LIKE @serial and salesbillmain.compid=@compid ORDER BY date", Con)
            ' The % on both sides makes this a substring match. For example, "A12" matches
            ' "XA123".
            Cmd.Parameters.AddWithValue("@serial", "%" & Trim(TextEdit1.Text) & "%")
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("entry"), Rdr("billno"), Format(Rdr("date"), CSDateFormat), Rdr("party"), Rdr("itemname"), Rdr("description"))
                End While
            End Using
        End Using
        If DataGridView1.RowCount = 0 Then MsgBox("Serial Number Not Found..!!", MsgBoxStyle.Information, "SERIAL NUMBER..?!")
    End Sub

End Class
