' Reloads a saved sub-out delivery challan into the form, using the reference number typed in
' ComboBoxEdit1 together with the current company and accounting year. DataReload reads one header
' row into the editors and form fields, then uses the header's Subdcid and dcno to fill the item
' grid and the party grid over the same connection. It returns Nothing, so callers get the result
' only through the form's state. DataLoad is True only while the two grids are being filled. Two
' key handlers on TextEdit11 pass focus to TextEdit15 and adjust typed characters.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    Private Function DataReload(ByVal SalesNo As Integer)

        Dim rowIndex As Integer = 0

        ' The connection string is read from the MyConnectionString app setting on each reload, so
        ' a missing key would leave the connection without a target.
        Dim adpstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con = New SqlConnection(adpstring)
            con.Open()

            Dim sqlstring As String
            sqlstring = "SELECT * FROM SubOutDCMain WHERE dcrefno=@dcrefno and CompID =@compid and year=@year"
            Dim cmd As SqlCommand = New SqlCommand(sqlstring, con)
            ' Val keeps only the leading numeric part of the text, so "15 " queries dcrefno 15,
            ' while the later grid queries pass the raw text unchanged.
            cmd.Parameters.AddWithValue("@dcrefno", Val(ComboBoxEdit1.Text))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            Dim dr As SqlDataReader = cmd.ExecuteReader()

            ' If no header matches, every editor and grid keeps its previous contents and only
            ' DGVAllItemMaster is hidden.
            If dr.HasRows Then
                dr.Read()

                ' Fields are read without DBNull checks, so each column read here must hold a
                ' value for the implicit conversions to succeed.
                With dr
                    Label3.Text = .Item("dcrefno")
                    ' SubDCNumber and SubDCID stay on the form after the load; SubDCID also
                    ' selects the item and party rows below.
                    SubDCNumber = .Item("dcrefno")
                    SubDCID = .Item("Subdcid")


                    ' The date is formatted to a string with CSDateFormat and implicitly converted
                    ' back to DateTime, so that format must parse under the current culture.
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("Contractorname") : TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    ContractorID = .Item("ContractorID")

                    TextEdit7.Text = .Item("dcno") : TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = .Item("dcdate")
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit15.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")
                    ComboBoxEdit6.Text = .Item("dctype")
                    TextEdit22.Text = .Item("itemname")
                    TextEdit21.Text = .Item("itemcode")
                    Label2.Text = .Item("itemid")
                    TextEdit17.Text = .Item("orderqty")
                    ComboBoxEdit9.Text = .Item("orderunit")
                    ComboBoxEdit10.Text = .Item("process")
                    LabelControl17.Text = .Item("orderno")
                    LabelControl28.Text = Format(.Item("orderdate"), "dd/MM/yyyy")
                    Label1.Text = .Item("orderid")
                    CheckEdit1.Checked = .Item("isotherparty")

                End With

                DataLoad = True

                DataGridView1.Rows.Clear()
                sqlstring = "SELECT * FROM SubOutDCSub WHERE Subdcid=@subdcid and dcrefno=@dcrefno and dcno=@dcno and CompID =@compid and year=@year order by slno"
                Dim dr1 As SqlDataReader
                Dim cmd1 As SqlCommand = New SqlCommand(sqlstring, con)
                cmd1.Parameters.AddWithValue("@subdcid", SubDCID)
                cmd1.Parameters.AddWithValue("@dcrefno", ComboBoxEdit1.Text)
                ' dcno is taken from TextEdit7, which was just filled from the header, and is
                ' trimmed so trailing spaces do not break the match.
                cmd1.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                cmd1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                cmd1.Parameters.AddWithValue("@year", CurAcYear)
                dr1 = cmd1.ExecuteReader
                If dr1.HasRows Then
                    Do While dr1.Read
                        With DataGridView1
                            .Rows.Add()

                            ' The serial number comes from the grid's RowCount right after the
                            ' add, not from rowIndex.
                            .Item("slnocol", rowIndex).Value = .RowCount
                            .Item("itemcodecol", rowIndex).Value = dr1.Item("itemcode")
                            .Item("itemnamecol", rowIndex).Value = dr1.Item("itemname")
                            ' Quantities in the item's main unit use the stored decimal places,
                            ' e.g. qty 4 with decimal 2 shows "4.00"; quantities in any other unit
                            ' show no decimals, e.g. "4".
                            If dr1.Item("qtyunit") = dr1.Item("mainunit") Then
                                .Item("qtycol", rowIndex).Value = FormatNumber(dr1.Item("qty"), dr1.Item("decimal"))
                            Else
                                .Item("qtycol", rowIndex).Value = FormatNumber(dr1.Item("qty"), 0)
                            End If

                            .Item("qtyunitcol", rowIndex).Value = dr1.Item("qtyunit")
                            .Item("itemidcol", rowIndex).Value = dr1.Item("itemid")
                            .Item("mainunitcol", rowIndex).Value = dr1.Item("mainunit")
                            .Item("innerunitcol", rowIndex).Value = dr1.Item("innerunit")
                            .Item("unittypecol", rowIndex).Value = dr1.Item("unittype")
                            .Item("decplacecol", rowIndex).Value = dr1.Item("decimal")
                            .Item("unitnoscol", rowIndex).Value = dr1.Item("unitnos")
                            .Item("descriptioncol", rowIndex).Value = dr1.Item("description")
                            .Item("godidcol", rowIndex).Value = dr1.Item("godid")
                            .Item("godnamecol", rowIndex).Value = dr1.Item("godname")
                            .Item("lotnocol", rowIndex).Value = dr1.Item("lot")
                            ' A second copy of the item id is kept, so itemidcol can change while
                            ' this column holds the value read from the database.
                            .Item("olditemidcol", rowIndex).Value = dr1.Item("itemid")
                            rowIndex = rowIndex + 1

                        End With
                    Loop
                    ' Clearing the current cell leaves no row selected after the fill.
                    DataGridView1.CurrentCell = Nothing
                End If

                ' rowIndex is reset because the party grid is addressed from its own first row.
                rowIndex = 0
                'PARTY
                DGVParty.Rows.Clear()
                sqlstring = "SELECT * FROM suboutdcparty WHERE Subdcid=@subdcid and dcrefno=@dcrefno and CompID =@compid and year=@year ORDER BY slno"
                Dim cmd3 As SqlCommand = New SqlCommand(sqlstring, con)
                cmd3.Parameters.AddWithValue("@subdcid", SubDCID)
                cmd3.Parameters.AddWithValue("@dcrefno", ComboBoxEdit1.Text)
                cmd3.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                cmd3.Parameters.AddWithValue("@year", CurAcYear)
                ' CloseConnection ties the connection's lifetime to this last reader; End Using
                ' disposes the connection in any case.
                Dim dr3 As SqlDataReader = cmd3.ExecuteReader(CommandBehavior.CloseConnection)

                If dr3.HasRows Then
                    Do While dr3.Read
                        DGVParty.Rows.Add()
                        DGVParty.Item("partynamecol1", rowIndex).Value = dr3.Item("partyname")
                        DGVParty.Item("processcol1", rowIndex).Value = dr3.Item("process")
                        DGVParty.Item("partyidcol1", rowIndex).Value = dr3.Item("partyid")
                        DGVParty.Item("ledgeridcol1", rowIndex).Value = dr3.Item("ledgerid")
                        DGVParty.Item("pcscol1", rowIndex).Value = dr3.Item("pcs")
                        DGVParty.Item("qtycol1", rowIndex).Value = dr3.Item("qty")

                        rowIndex = rowIndex + 1
                    Loop
                End If
                DGVParty.CurrentCell = Nothing

                DataLoad = False
            End If
            ' The item lookup grid is hidden whether or not a challan was found.
            DGVAllItemMaster.Visible = False

        End Using

        ' Focus goes to the challan date after every reload attempt.
        DateEdit1.Focus()

        Return Nothing
    End Function

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Enter or Tab both move focus from TextEdit11 to TextEdit15.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub

    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' Each typed character is replaced by the value CurBalance.TCase returns for that
        ' character and the current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit11.Text)
    End Sub
End Class
