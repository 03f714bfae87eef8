' Loads a saved sales delivery challan back into the form. Clicking the reference combo fills it
' with reference numbers for the current company and year. Picking one calls DataReload, which
' reads the Salesdcmain header row and fills the header controls. It then takes the address from
' partymast, falling back to the address stored on the header, and adds the Salesdcsub lines to
' the grid. Fields set from the header (SalesDCNumber, SalesDCID, LedgerID, CustomerID) are then
' used to select the detail rows. The key handlers at the end move focus from the remarks field to
' the next field and then to the button.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list is rebuilt on every click, but only when the query returns rows. If nothing
    ''' matches, the previous items stay. Any error is shown as the Err description and number in a
    ''' message box.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using SqlConnectionOBJ = New SqlConnection(ConnectionString)
            SqlConnectionOBJ.Open()

            ' Sorting descending puts the newest reference number at the top of the dropdown.
            Dim SQLHead As SqlCommand = New SqlCommand("SELECT dcrefno FROM Salesdcmain WHERE year=@Year and compid=@CompID order by dcrefno DESC", SqlConnectionOBJ)
            SQLHead.Parameters.AddWithValue("@Year", CurAcYear)
            SQLHead.Parameters.AddWithValue("@CompID", MyCompanyID)

            Dim SQVHead As SqlDataReader = SQLHead.ExecuteReader

            If SQVHead.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                While SQVHead.Read
                    ComboBoxEdit1.Properties.Items.Add(SQVHead.Item("dcrefno"))
                End While
            End If
            SqlConnectionOBJ.Close()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the popup on focus lets the user pick a reference without a further click.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Passing 0 makes DataReload match it against dcrefno.
        Dim SelRefno As Integer
        ' TryParse stops a reload when the text is not a whole number, such as when it is empty or
        ' has been typed partly.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub

    ''' <summary>
    ''' CallFrom chooses the key column: 0 matches dcrefno and 1 matches salesdcid. Both queries are
    ''' also limited to the current company and year. The function always returns Nothing; its work
    ''' is done by setting form controls and fields.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)
        Dim i As Integer = 0
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection1 As New SqlClient.SqlConnection(ConnectionString)
            sqlConnection1.Open()
            Dim reader As SqlClient.SqlDataReader
            Dim sql As String = ""
            If CallFrom = 0 Then
                sql = "SELECT * FROM Salesdcmain WHERE dcrefno=" & SalesNo & " and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 1 Then
                sql = "SELECT * FROM Salesdcmain WHERE salesdcid=" & SalesNo & " and CompID =@CompID and year=@Year"
            End If
            Dim cmd As New SqlClient.SqlCommand(sql, sqlConnection1)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            reader = cmd.ExecuteReader()
            ' Only the first matching header row is read. If no row matches, no control is
            ' changed, but focus still moves to DateEdit1 at the end.
            If reader.HasRows Then
                reader.Read()

                With reader
                    ' The reference box is disabled so the loaded record's number cannot be
                    ' edited. The number is also kept in SalesDCNumber for the detail query.
                    TextEdit15.Text = .Item("dcrefno")
                    TextEdit15.Enabled = False
                    SalesDCNumber = .Item("dcrefno")
                    SalesDCID = .Item("Salesdcid")
                    ' The date is formatted with CSDateFormat into a string, which is then
                    ' converted back when it is assigned to DateTime.
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("Customername")
                    TextEdit2.Properties.ReadOnly = True
                    LedgerID = .Item("ledgerid")
                    CustomerID = .Item("CustomerID")

                    'Fetch Values from Party Master
                    Dim SQLHead As SqlCommand = New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, sqlConnection1)
                    ' Only street, area, place, pincode and distype from this row are copied to
                    ' the form.
                    Dim SQVHead As SqlDataReader = SQLHead.ExecuteReader(CommandBehavior.CloseConnection)

                    ' The party master address takes priority. If no party row is found, the
                    ' address saved on the header is used and DisType keeps whatever value it
                    ' already had.
                    If SQVHead.HasRows Then
                        SQVHead.Read()
                        TextEdit3.Text = SQVHead.Item("street")
                        TextEdit4.Text = SQVHead.Item("area")
                        TextEdit5.Text = SQVHead.Item("place")
                        TextEdit6.Text = SQVHead.Item("pincode")
                        DisType = SQVHead.Item("distype")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If
                    TextEdit7.Text = .Item("dcno")
                    TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = CDate(.Item("dcdate"))
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")
                    DCUsed = .Item("isdcused")

                    ComboBoxEdit6.Text = .Item("dctype")
                    ' The dctype value decides which control shows ponos: "Direct DC" uses the
                    ' plain text box and "PO DC" uses the checked combo. Any other value leaves
                    ' both controls' visibility as it was.
                    If .Item("dctype") = "Direct DC" Then
                        CheckedComboBoxEdit1.Visible = False
                        TextEdit1.Visible = True
                        TextEdit1.Text = .Item("ponos")

                    ElseIf .Item("dctype") = "PO DC" Then
                        CheckedComboBoxEdit1.Visible = True
                        TextEdit1.Visible = False
                        CheckedComboBoxEdit1.Text = .Item("ponos")
                    End If
                End With
                ' DGVLoad is set True only while the grid is cleared and refilled below, and set
                ' False once that block ends.
                DataGridView1.Rows.Clear()
                DGVLoad = True
                ' Detail rows must match the header's id and reference number, the trimmed DC
                ' number from TextEdit7, the company and the year. They are ordered by slno so the
                ' grid keeps the saved line order.
                Dim datareadersql1 As String = "SELECT * FROM Salesdcsub WHERE Salesdcid=" & SalesDCID & " and dcrefno=" & SalesDCNumber & " and dcno=@DCNo and CompID =@CompID and year=@Year order by slno"
                Dim sqlcmddatareadersql1 As New SqlClient.SqlCommand(datareadersql1, sqlConnection1)
                sqlcmddatareadersql1.Parameters.AddWithValue("@DCNo", Trim(TextEdit7.Text))
                sqlcmddatareadersql1.Parameters.AddWithValue("@CompID", MyCompanyID)
                sqlcmddatareadersql1.Parameters.AddWithValue("@Year", CurAcYear)
                Dim datareadersql As SqlClient.SqlDataReader = sqlcmddatareadersql1.ExecuteReader
                If datareadersql.HasRows Then

                    Do While datareadersql.Read()
                        With DataGridView1
                            .Rows.Add()
                            ' i addresses the row just added, starting at 0 after the Clear. The
                            ' serial column takes the grid's row count right after each add.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = datareadersql("itemcode")
                            .Item("itemnamecol", i).Value = datareadersql("itemname")
                            ' Quantities get the item's decimal places only when entered in the
                            ' main unit. For example, qty 12 with decimal 3 shows as "12.000" in
                            ' the main unit and as "12" in any other unit.
                            If datareadersql("qtyunit") = datareadersql("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(datareadersql("qty"), datareadersql("decimal"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(datareadersql("qty"), 0)
                            End If

                            .Item("qtyunitcol", i).Value = datareadersql("qtyunit")
                            If datareadersql("qtyunit") = datareadersql("mainunit") Then
                                .Item("freecol", i).Value = FormatNumber(datareadersql("free"), datareadersql("decimal"))
                            Else
                                ' In a unit other than the main unit, the free quantity is shown
                                ' as stored, with no formatting.
                                .Item("freecol", i).Value = datareadersql("free")
                            End If

                            .Item("pricecol", i).Value = FormatNumber(datareadersql("price"), 2)
                            .Item("priceunitcol", i).Value = datareadersql("priceunit")
                            .Item("discol", i).Value = FormatNumber(datareadersql("dis"), 2)

                            .Item("amountcol", i).Value = FormatNumber(datareadersql("amount"), 2)

                            .Item("itemidcol", i).Value = datareadersql("itemid")
                            .Item("mainunitcol", i).Value = datareadersql("mainunit")
                            .Item("innerunitcol", i).Value = datareadersql("innerunit")
                            .Item("unittypecol", i).Value = datareadersql("unittype")
                            .Item("decplacecol", i).Value = datareadersql("decimal")
                            .Item("unitnoscol", i).Value = datareadersql("unitnos")
                            .Item("Salespercol", i).Value = datareadersql("Salesper")
                            .Item("vatpercol", i).Value = datareadersql("vatper")
                            .Item("dutytypecol", i).Value = datareadersql("dutytype")
                            .Item("descriptioncol", i).Value = datareadersql("description")
                            .Item("salesordidcol", i).Value = datareadersql("salesordid")
                            .Item("godidcol", i).Value = datareadersql("godid")
                            .Item("godnamecol", i).Value = datareadersql("godname")
                            ' The item id is stored a second time in olditemidcol, so the id as
                            ' loaded stays in the row even if itemidcol is later changed.
                            .Item("olditemidcol", i).Value = datareadersql("itemid")

                            i += 1
                        End With
                    Loop
                    ' Clearing the current cell leaves no cell selected after the lines load.
                    DataGridView1.CurrentCell = Nothing
                End If

                DGVLoad = False
            End If
        End Using
        ' Focus goes to the first date field whether or not a record was found.
        DateEdit1.Focus()
        Return Nothing
    End Function

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        ' Enter or Tab in the remarks box moves focus to TextEdit11.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            TextEdit11.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by the result of TCase, which is given the key and the
        ' text typed so far.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab here shows GroupControl5 and then focuses SimpleButton1.
            GroupControl5.Visible = True
            SimpleButton1.Focus()

        End If
    End Sub

    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' Same character replacement as the remarks box, using this box's current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub
End Class
