' Part of a warranty claim form: handlers that move the cursor through a line-item grid once a
' quantity or unit is entered, and a loader that fills the form from a saved claim. The quantity
' editor's KeyDown and Validating handlers both refuse a quantity that is zero or less. Valid
' entries then go on to a godown picker or to the row's unit or description cell. DataReload reads
' the claim header, the supplier's address, the claim lines and the attached bills, all on one
' connection, and sets shared flags such as DataLoad, DGVBillLoad and modkey while it fills the
' controls.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.Office.Interop

Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab commits the quantity. Val reads only the leading number, so blank or
    ''' non-numeric text counts as 0 and is rejected, while "3kg" is read as 3 and accepted.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The warning names the item in the current row and puts focus back on the editor so
            ' the quantity can be typed again.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' With multiple godowns in use, the godown panel is shown at the height of the
                    ' quantity editor. Its combo is prefilled with the row's saved godown only
                    ' when that row has a godown id above 0.
                    If CSInvUseMultiGodown = True Then
                        GroupControl6.Visible = True
                        GroupControl6.Top = TextEdit20.Top
                        If CInt(.Item("godidcol", .CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else

                        ' Without godowns, a "Multiple" unit item goes to its unit cell and a
                        ' "Single" unit item skips straight to description. Any other unit type
                        ' leaves the current cell where it is.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                            .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)

                        End If
                    End If

                    ' A quantity was accepted, so the warning state set by an earlier rejection is
                    ' cleared.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps focus in the quantity editor while its value is zero or less, by the same Val test as
    ''' the KeyDown handler, so the field cannot be left by mouse either.
    ''' </summary>
    Private Sub TextEdit20_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit20.Validating
        If Val(TextEdit20.Text) <= 0 Then
            e.Cancel = True
            TextEdit20.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the chosen unit is the item's inner unit, the quantity is cut down to a
                ' whole number with Int, for example 2.75 becomes 2.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' Moves on to the description cell, clears any selected bill and hides the
                ' purchase bill list.
                .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
                Me.DGVBills.CurrentCell = Nothing
                DGVPurBillMain.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Always returns Nothing. If no claim matches, no control or flag is changed.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con = New SqlConnection(constr)
            con.Open()
            Dim reader As SqlDataReader
            Dim CN As String = ""
            ' CallFrom picks the lookup key: 0 matches the claim reference number and 1 matches
            ' the internal ClaimID. Both are limited to the current company and accounting year.
            If CallFrom = 0 Then
                CN = "SELECT * FROM claimsubmitmain WHERE ClaimRefNo=@SalesNo and CompID =@CompID" & _
                " and  year=@Year"
            ElseIf CallFrom = 1 Then
                CN = "SELECT * FROM claimsubmitmain WHERE ClaimID=@SalesNo and CompID =@CompID" & _
                " and  year=@Year"
            End If
            Dim cmd As New SqlCommand(CN, con)
            cmd.Parameters.AddWithValue("@SalesNo", SalesNo)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            reader = cmd.ExecuteReader()
            If reader.HasRows = True Then
                ' modkey becomes 2 and DataLoad stays True while the controls are filled. DataLoad
                ' is reset to False at the end.
                modkey = 2
                reader.Read()
                DataLoad = True
                With reader
                    ClaimID = .Item("ClaimID")
                    Label3.Text = .Item("ClaimRefNo")

                    ' The date goes through the CSDateFormat string before it is assigned back to
                    ' DateTime.
                    DateEdit1.DateTime = Format(.Item("date"), CSDateFormat)

                    TextEdit2.Text = .Item("suppliername")
                    SupplierID = .Item("SupplierID")
                    ' The supplier's address comes from partymast by SupplierID. If no party row
                    ' is found, the four address boxes keep their previous text.
                    Dim conadds As New SqlCommand("SELECT street, area, place, pincode FROM partymast WHERE partyid=@PartyID", con)
                    conadds.Parameters.AddWithValue("@PartyID", SupplierID)
                    ' The claim header reader is still open here, so this second reader on the
                    ' same connection relies on it allowing multiple active result sets.
                    Dim readeradds As SqlDataReader = conadds.ExecuteReader(CommandBehavior.CloseConnection)
                    If readeradds.HasRows = True Then
                        readeradds.Read()
                        TextEdit3.Text = readeradds.Item("street")
                        TextEdit4.Text = readeradds.Item("area")
                        TextEdit5.Text = readeradds.Item("place")
                        TextEdit6.Text = readeradds.Item("pincode")
                    End If
                    TextEdit8.Text = .Item("transport")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receipt")
                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                End With
                Me.DataGridView1.Rows.Clear()
                Dim I As Integer = 0
                Dim PMCmd As SqlCommand
                Dim SqlText1 = "SELECT * FROM claimsubmitsub WHERE ClaimID=@ClaimID and CompID =@CompID" & _
                " and  year=@Year order by slno"
                PMCmd = New SqlCommand(SqlText1, con)
                PMCmd.Parameters.AddWithValue("@ClaimID", ClaimID)
                PMCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                PMCmd.Parameters.AddWithValue("@Year", CurAcYear)
                Dim PMreader As SqlDataReader
                PMreader = PMCmd.ExecuteReader
                If PMreader.HasRows = True Then
                    Do While PMreader.Read
                        With Me.DataGridView1
                            .Rows.Add()
                            .Item("slnocol", I).Value = .RowCount
                            .Item("itemcodecol", I).Value = PMreader.Item("itemcode")
                            .Item("itemnamecol", I).Value = PMreader.Item("itemname")
                            ' The quantity shows the item's decimal places only when it is stored
                            ' in the main unit, so 4 with decplace 2 shows "4.00". In any other
                            ' unit it is shown as a whole number.
                            If PMreader.Item("qtyunit") = PMreader.Item("mainunit") Then
                                .Item("qtycol", I).Value = FormatNumber(PMreader.Item("qty"), PMreader.Item("decplace"))
                            Else
                                .Item("qtycol", I).Value = FormatNumber(PMreader.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", I).Value = PMreader.Item("qtyunit")
                            .Item("itemidcol", I).Value = PMreader.Item("itemid")
                            .Item("mainunitcol", I).Value = PMreader.Item("mainunit")
                            .Item("innerunitcol", I).Value = PMreader.Item("innerunit")
                            .Item("unittypecol", I).Value = PMreader.Item("unittype")
                            .Item("decplacecol", I).Value = PMreader.Item("decplace")
                            .Item("unitnoscol", I).Value = PMreader.Item("unitnos")
                            ' Salespercol is filled from the purper column.
                            .Item("Salespercol", I).Value = PMreader.Item("purper")
                            .Item("descriptioncol", I).Value = PMreader.Item("description")
                            .Item("godidcol", I).Value = PMreader.Item("godid")
                            .Item("godnamecol", I).Value = PMreader.Item("godname")
                            ' The loaded item id is copied into olditemidcol as well as itemidcol.
                            .Item("olditemidcol", I).Value = PMreader.Item("itemid")
                            .Item("isreturncol", I).Value = PMreader.Item("isreturn")
                            .Item("returnidcol", I).Value = PMreader.Item("returnid")
                            .Item("isdeliverycol", I).Value = PMreader.Item("isdelivery")
                            .Item("deliveryIDCol", I).Value = PMreader.Item("deliveryid")

                            I = I + 1
                        End With

                    Loop
                    ' No cell is left selected after loading, so no cell begins in edit focus.
                    DataGridView1.CurrentCell = Nothing


                End If
                ' Bills are reloaded by ClaimID and company only, not year, and ordered by bill
                ' date. Dates and amounts go in as strings formatted with CSDateFormat and
                ' CSGenDecNos.
                I = 0
                Me.DGVBills.Rows.Clear()
                DGVBillLoad = True
                Dim SqlTextBL = "SELECT * FROM claimsubmitbills WHERE (claimsubmitbills.ClaimID = @ClaimID) and (claimsubmitbills.CompID = @CompID) ORDER BY billdate"
                PMCmd = New SqlCommand(SqlTextBL, con)
                PMCmd.Parameters.AddWithValue("@ClaimID", ClaimID)
                PMCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                PMreader = PMCmd.ExecuteReader
                If PMreader.HasRows = True Then
                    Do While PMreader.Read
                        With Me.DGVBills
                            .Rows.Add()
                            .Item("billnocol1", I).Value = PMreader.Item("billno")
                            .Item("billdatecol1", I).Value = Format(PMreader.Item("billdate"), CSDateFormat)
                            .Item("billamtcol1", I).Value = Format(PMreader.Item("billamt"), CSGenDecNos)
                            .Item("billidcol1", I).Value = PMreader.Item("billid")
                            I = I + 1
                        End With
                    Loop
                    DGVBills.CurrentCell = Nothing
                    ' DGVBillLoad goes back to False only when at least one bill row was read.
                    DGVBillLoad = False
                End If
                ' Once loading ends, the status warning is cleared, focus goes to the date, and
                ' the party lookup grid is hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DataLoad = False
                DateEdit1.Focus()
                PartyMastQueryDataGridView.Visible = False
            End If
        End Using
        Return Nothing

    End Function
End Class
