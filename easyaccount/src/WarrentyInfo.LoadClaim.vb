' Handles quantity and unit entry on the claim item grid, and loads a saved warranty claim into
' the form. The quantity editor's KeyDown and Validating handlers both reject zero, negative or
' non-numeric quantities. KeyDown then moves focus either to the godown picker or to the next grid
' cell, depending on CSInvUseMultiGodown and the row's unit type. DataReload reads a claimmain
' header, the customer's address, the claimsub item lines and the claimbills rows, filling the
' header controls and two grids. While it fills them it sets the shared modkey, DataLoad,
' DGVBillLoad, ClaimID and CustomerID members.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only on Enter or Tab. Val returns 0 for empty or non-numeric text, so "", "abc", "0"
    ''' and "-2" all keep the user in the quantity editor.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Val(TextEdit20.Text) <= 0 Then
                ' The status bar and the message box both name the item from itemnamecol of the
                ' grid's current row.
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
                Exit Sub
            End If

            With DataGridView1
                ' With multi-godown on, the godown group is shown at the quantity editor's height.
                ' The picker is prefilled with the row's godown name only when godidcol is above
                ' zero, otherwise it is cleared.
                If CSInvUseMultiGodown = True Then
                    GroupControl6.Visible = True
                    GroupControl6.Top = TextEdit20.Top
                    If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                        ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit21.Text = ""
                    End If
                    ComboBoxEdit21.Focus()
                Else
                    ' Otherwise, "Multiple" unit rows move to the unit cell and "Single" rows to
                    ' the description cell. Any other unittypecol value leaves the current cell as
                    ' it is.
                    Select Case .Item("unittypecol", .CurrentRow.Index).Value
                        Case "Multiple"
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        Case "Single"
                            .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
                    End Select
                End If
                ' Both branches hide the status message once a valid quantity has been entered.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With


        End If
    End Sub

    ''' <summary>
    ''' Uses the same Val test as KeyDown, so leaving the editor by mouse or focus change is also
    ''' blocked while the quantity is not positive.
    ''' </summary>
    Private Sub TextEdit20_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextEdit20.Validating
        If Val(TextEdit20.Text) <= 0 Then
            e.Cancel = True
            TextEdit20.Focus()

        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(sender As Object, e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' Opens the unit list as soon as the combo gets focus, so the user can pick without a
        ' click.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the chosen unit is the row's inner unit, the quantity is cut to its whole
                ' part with Int. For example, 2.75 becomes 2.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Treats SalesNo as a ClaimRefNo when CallFrom is 0 and as a ClaimID when CallFrom is 1. Every
    ''' query is limited to MyCompanyID, and the header and item queries also to CurAcYear. If no
    ''' header row matches, the form is left unchanged.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)

        Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection As New SqlConnection(connstring)
            sqlConnection.Open()
            Dim sqldatareader As SqlDataReader
            Dim sqlquery As String = ""
            Dim sqlcommand As SqlCommand
            ' rowcount is an Integer, so it counts every row of the grid.
            Dim rowcount As Integer
            Dim detailreader As SqlDataReader
            Dim detailquery As String
            Dim billquery As String
            Dim detailcommand As SqlCommand
            Dim partyreader As SqlDataReader
            Dim partycommand As SqlCommand

            If CallFrom = 0 Then
                sqlquery = "SELECT * FROM claimmain WHERE ClaimRefNo=@SalesNo and CompID =@CompID and  year=@Year"
            ElseIf CallFrom = 1 Then
                sqlquery = "SELECT * FROM claimmain WHERE ClaimID=@SalesNo and CompID =@CompID and  year=@Year"
            End If

            sqlcommand = New SqlCommand(sqlquery, sqlConnection)
            sqlcommand.Parameters.AddWithValue("@SalesNo", SalesNo)
            sqlcommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlcommand.Parameters.AddWithValue("@Year", CurAcYear)
            sqldatareader = sqlcommand.ExecuteReader
            If sqldatareader.HasRows = True Then
                ' DataLoad stays True while the controls below are filled, and is reset to False
                ' only at the end of a successful load.
                modkey = 2
                sqldatareader.Read()
                DataLoad = True
                With sqldatareader
                    ClaimID = .Item("ClaimID")
                    Label3.Text = .Item("ClaimRefNo")

                    ' The date is first formatted as text with CSDateFormat, then converted back
                    ' when it is assigned to DateTime.
                    DateEdit1.DateTime = Format(.Item("date"), CSDateFormat)

                    TextEdit2.Text = .Item("Customername")
                    CustomerID = .Item("CustomerID")
                    partycommand = New SqlCommand("SELECT street, area, place, pincode FROM partymast WHERE partyid=@PartyID", sqlConnection)
                    partycommand.Parameters.AddWithValue("@PartyID", CustomerID)
                    ' With CloseConnection, closing this reader also closes sqlConnection. Only
                    ' the first partymast row is used, and if none is found the four address boxes
                    ' keep their previous text.
                    partyreader = partycommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If partyreader.HasRows = True Then
                        partyreader.Read()
                        TextEdit3.Text = partyreader.Item("street")
                        TextEdit4.Text = partyreader.Item("area")
                        TextEdit5.Text = partyreader.Item("place")
                        TextEdit6.Text = partyreader.Item("pincode")
                    End If

                    TextEdit8.Text = .Item("transport")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receipt")
                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")

                    TextEdit10.Text = .Item("remarks")
                End With

                ' The item grid is rebuilt in slno order. rowcount is the index of the row just
                ' added and is used to address its cells.
                DataGridView1.Rows.Clear()
                rowcount = 0
                detailquery = "SELECT * FROM claimsub WHERE ClaimID=@ClaimID and CompID =@CompID and  year=@Year order by slno"
                detailcommand = New SqlCommand(detailquery, sqlConnection)
                detailcommand.Parameters.AddWithValue("@ClaimID", ClaimID)
                detailcommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                detailcommand.Parameters.AddWithValue("@Year", CurAcYear)
                detailreader = detailcommand.ExecuteReader
                If detailreader.HasRows = True Then
                    Do While detailreader.Read() = True
                        With DataGridView1
                            .Rows.Add()
                            ' The serial number is taken from the grid's RowCount right after the
                            ' row is added, not from the stored slno.
                            .Item("slnocol", rowcount).Value = .RowCount
                            .Item("itemcodecol", rowcount).Value = detailreader.Item("itemcode")
                            .Item("itemnamecol", rowcount).Value = detailreader.Item("itemname")
                            'Set Qty
                            If detailreader.Item("qtyunit") = detailreader.Item("mainunit") Then
                                ' Quantities held in the main unit show the item's decplace
                                ' decimals, so 1.5 with decplace 3 shows "1.500". Quantities in
                                ' any other unit use 0 decimals, which matches the whole-number
                                ' rule in ComboBoxEdit4_KeyDown.
                                .Item("qtycol", rowcount).Value = FormatNumber(detailreader.Item("qty"), detailreader.Item("decplace"))
                            Else
                                .Item("qtycol", rowcount).Value = FormatNumber(detailreader.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", rowcount).Value = detailreader.Item("qtyunit")
                            .Item("itemidcol", rowcount).Value = detailreader.Item("itemid")
                            .Item("mainunitcol", rowcount).Value = detailreader.Item("mainunit")
                            .Item("innerunitcol", rowcount).Value = detailreader.Item("innerunit")
                            .Item("unittypecol", rowcount).Value = detailreader.Item("unittype")
                            .Item("decplacecol", rowcount).Value = detailreader.Item("decplace")
                            .Item("unitnoscol", rowcount).Value = detailreader.Item("unitnos")
                            .Item("Salespercol", rowcount).Value = detailreader.Item("Salesper")

                            .Item("descriptioncol", rowcount).Value = detailreader.Item("description")
                            .Item("godidcol", rowcount).Value = detailreader.Item("godid")
                            .Item("godnamecol", rowcount).Value = detailreader.Item("godname")

                            ' A second copy of itemid is kept in olditemidcol next to itemidcol.
                            .Item("olditemidcol", rowcount).Value = detailreader.Item("itemid")
                            ' The return, delivery and supplier-receive flags and their IDs are
                            ' copied from the row without change.
                            .Item("isreturncol", rowcount).Value = detailreader.Item("isreturn")
                            .Item("returnidcol", rowcount).Value = detailreader.Item("returnid")

                            .Item("isdeliverycol", rowcount).Value = detailreader.Item("isdelivery")
                            .Item("deliveryIDCol", rowcount).Value = detailreader.Item("deliveryid")

                            .Item("supreceiveidcol", rowcount).Value = detailreader.Item("supreceiveid")
                            .Item("issupreceivecol", rowcount).Value = detailreader.Item("issupreceive")
                            rowcount += 1
                        End With
                    Loop
                    ' Clearing CurrentCell leaves no cell selected after loading.
                    DataGridView1.CurrentCell = Nothing
                End If

                ' rowcount restarts at 0 for the bills grid. DGVBillLoad is True only while that
                ' grid is being filled.
                rowcount = 0
                DGVBills.Rows.Clear()
                DGVBillLoad = True
                ' Unlike the header and item queries, the bills query is not filtered by year.
                ' Rows come in bill date order.
                billquery = "SELECT * FROM claimbills WHERE (claimbills.ClaimID = @ClaimID) and (claimbills.CompID = @CompID) ORDER BY billdate"
                detailcommand = New SqlCommand(billquery, sqlConnection)
                detailcommand.Parameters.AddWithValue("@ClaimID", ClaimID)
                detailcommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                detailreader = detailcommand.ExecuteReader
                If detailreader.HasRows = True Then
                    Do While detailreader.Read() = True
                        With DGVBills
                            .Rows.Add()
                            .Item("billnocol1", rowcount).Value = detailreader.Item("billno")
                            ' The bill date uses CSDateFormat and the amount uses the CSGenDecNos
                            ' format string, so both are stored in the grid as text.
                            .Item("billdatecol1", rowcount).Value = Format((detailreader.Item("billdate")), CSDateFormat)
                            .Item("billamtcol1", rowcount).Value = Format((detailreader.Item("billamt")), CSGenDecNos)
                            .Item("billidcol1", rowcount).Value = detailreader.Item("billid")

                            rowcount += 1
                        End With
                    Loop
                    DGVBills.CurrentCell = Nothing
                End If
                DGVBillLoad = False

                ' Finishes the load by stopping Timer1, hiding the status label, clearing DataLoad
                ' and putting focus on the claim date.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DataLoad = False
                DateEdit1.Focus()
            End If
        End Using

    End Function

End Class
