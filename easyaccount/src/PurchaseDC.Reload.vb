' Reloads a saved purchase delivery challan into the form and drives keyboard movement through the
' grid and footer fields. Clicking the reference dropdown fills it with dcrefno values from
' purdcmain for the current company and year. Picking one calls DataReload, which reads the header
' row into the form fields and then the purdcsub lines into DataGridView1. DataReloadByID does the
' same, keyed by purdcid. Both loaders set the shared fields PurDCID, PurDCNumber, LedgerID,
' SupplierID and DCUsed, and hold DGVLoad True while grid rows are being added.
Imports easyaccount
Imports System.Data.SqlClient
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports evtalix.CurBalance
Imports evtalix.GeneralSetting
Imports evtalix.CompSetModule


Namespace Global.easyaccount
Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

#Region "TextChanged"
    ''' <summary>
    ''' Enter or Tab in the unit combo finishes the unit choice for the current grid row, then moves
    ''' the cursor to the next cell to fill.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the chosen unit is the row's inner unit, the quantity is cut to a whole
                ' number with Int, which rounds down: 2.75 becomes 2, and -2.5 becomes -3.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' With the dealer option on, the next stop is the free-quantity cell; otherwise
                ' the free cell is skipped and the cursor goes to the price.
                If CSInvUseDealerOpt = True Then .CurrentCell = .Item("freecol", .CurrentRow.Index) Else .CurrentCell = .Item("pricecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val reads the leading number of the text, so "abc" or an empty box counts as 0
                ' and is accepted; only a negative value is refused here.
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    ' Timer1 is switched on together with the status message, and both are
                    ' switched off again on the accepted path below.
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With DataGridView1
                        ' Unlike the unit combo handler, this compares the row's stored qtyunitcol
                        ' with its inner unit, so the free quantity is truncated to a whole number
                        ' with Int whenever the row is counted in inner units.
                        If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                            .Item("freecol", .CurrentRow.Index).Value = Int(.Item("freecol", .CurrentRow.Index).Value)
                        End If
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The list is rebuilt on every click, so challans saved since the last click appear.
    ''' Descending order puts the newest reference number first. Any exception is shown as a message
    ''' with its description and number, and the list stays as it was.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim MyconnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim cn As New System.Data.SqlClient.SqlConnection(MyconnectionString)
            cn.Open()
            Dim strsql As String = "SELECT dcrefno FROM purdcmain WHERE year=@year and compid=@compid order by dcrefno DESC"
            Dim cmd As New SqlCommand(strsql, cn)
            ' If CurAcYear is Nothing, an empty string is sent instead, so the query then matches
            ' rows whose year is empty.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim rs As SqlDataReader
            rs = cmd.ExecuteReader
            If rs.HasRows = True Then
                ' The old items are cleared only when the query returns rows, so an empty result
                ' leaves the previous list in place.
                ComboBoxEdit1.Properties.Items.Clear()
                While rs.Read
                    ComboBoxEdit1.Properties.Items.Add(rs.Item("dcrefno"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Receiving focus opens the dropdown at once, so the user can pick a reference without an
    ''' extra click.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' DataReload takes an Integer, so the selected text is converted to a number when it is
        ' passed.
        DataReload(ComboBoxEdit1.Text)
    End Sub

    ''' <summary>
    ''' Loads one challan by reference number. The header comes first because the line query reuses
    ''' values the header just wrote into the form. The grid is then cleared and refilled from
    ''' purdcsub.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Integer)
        Dim i As Integer = 0
        Dim MyconnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New System.Data.SqlClient.SqlConnection(MyconnectionString)
            MyConnection.Open()
            Dim strsql As String = "SELECT * FROM purdcmain WHERE dcrefno=@dcrefno and CompID =@compid and year=@year"
            Dim cmd As New SqlCommand(strsql, MyConnection)
            cmd.Parameters.AddWithValue("@dcrefno", PurchaseNo)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim rs As SqlDataReader
            rs = cmd.ExecuteReader
            If rs.HasRows = True Then
                ' Only the first matching header row is read, even if the company and year hold
                ' more than one with this reference number.
                rs.Read()
                With rs
                    Label3.Text = .Item("dcrefno")
                    PurDCNumber = .Item("dcrefno")
                    PurDCID = .Item("purdcid")
                    ' The stored date is formatted to a string in CSDateFormat and then converted
                    ' back to a DateTime on assignment, so the round trip relies on that format
                    ' being parseable.
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("suppliername")
                    ' The supplier name and, below, the supplier's DC number are made read-only on
                    ' reload, so a saved challan keeps its supplier and DC number.
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    SupplierID = .Item("supplierid")
                    TextEdit7.Text = .Item("dcno")
                    TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = Format(.Item("dcdate"), CSDateFormat)
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")
                    DCUsed = .Item("isdcused")
                    ComboBoxEdit6.Text = .Item("dctype")
                    CheckedComboBoxEdit1.Text = .Item("ponos")
                    CheckedComboBoxEdit1.Tag = .Item("ponosid")
                End With
                ' Rows are cleared before the column types are set up again. DGVLoad is True
                ' exactly while rows are being added, so other code on the form can read it to
                ' tell this fill apart from user edits.
                DataGridView1.Rows.Clear()
                LoadPurGridColsType()
                DGVLoad = True
                ' Lines are matched on five keys at once, so a line is loaded only if its purdcid,
                ' reference number, DC number, company and year all agree with the header.
                Dim strsql2 As String = "SELECT * FROM purdcsub WHERE purdcid=@purdcid and dcrefno=@dcrefno and dcno=@dcno and CompID =@compid and year=@year order by slno"
                Dim cmd2 As New SqlCommand(strsql2, MyConnection)
                cmd2.Parameters.AddWithValue("@purdcid", PurDCID)
                ' The reference number comes from the combo text here, and the DC number comes
                ' from TextEdit7, which the header just filled, trimmed of spaces.
                cmd2.Parameters.AddWithValue("@dcrefno", If(ComboBoxEdit1.Text, ""))
                cmd2.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                cmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Dim rs2 As SqlDataReader
                rs2 = cmd2.ExecuteReader
                If rs2.HasRows = True Then
                    While rs2.Read

                        With DataGridView1
                            .Rows.Add()
                            ' i is the index of the row just added. Serial numbers come from the
                            ' grid's RowCount after each add, not from the stored slno, although
                            ' the rows arrive in slno order.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = rs2.Item("itemcode")
                            .Item("itemnamecol", i).Value = rs2.Item("itemname")
                            ' Quantities in the main unit keep the item's stored decimal places,
                            ' for example 12.5 with 3 places shows as 12.500. Quantities in any
                            ' other unit are shown with no decimals, for example 12.4 shows as 12.
                            If rs2.Item("qtyunit") = rs2.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(rs2.Item("qty"), rs2.Item("decimal"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(rs2.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", i).Value = rs2.Item("qtyunit")
                            ' The free quantity follows the same rule as the quantity, using the
                            ' same qtyunit against mainunit test.
                            If rs2.Item("qtyunit") = rs2.Item("mainunit") Then
                                .Item("freecol", i).Value = FormatNumber(rs2.Item("free"), rs2.Item("decimal"))
                            Else
                                .Item("freecol", i).Value = FormatNumber(rs2.Item("free"), 0)
                            End If
                            ' The price is always shown with two decimals here, for example 45
                            ' becomes 45.00.
                            .Item("pricecol", i).Value = FormatNumber(rs2.Item("price"), 2)
                            .Item("priceunitcol", i).Value = rs2.Item("priceunit")
                            .Item("itemidcol", i).Value = rs2.Item("itemid")
                            .Item("mainunitcol", i).Value = rs2.Item("mainunit")
                            .Item("innerunitcol", i).Value = rs2.Item("innerunit")
                            .Item("unittypecol", i).Value = rs2.Item("unittype")
                            .Item("decplacecol", i).Value = rs2.Item("decimal")
                            .Item("unitnoscol", i).Value = rs2.Item("unitnos")
                            .Item("purpercol", i).Value = rs2.Item("purper")
                            .Item("vatpercol", i).Value = rs2.Item("vatper")
                            .Item("dutytypecol", i).Value = rs2.Item("dutytype")
                            .Item("purordidcol", i).Value = rs2.Item("purordid")

                            .Item("godidcol", i).Value = rs2.Item("godid")
                            .Item("godnamecol", i).Value = rs2.Item("godname")
                            ' olditemidcol keeps the item id the line was loaded with, while
                            ' itemidcol holds the row's item.
                            .Item("olditemidcol", i).Value = rs2.Item("itemid")
                            i += 1
                        End With
                    End While
                    ' Clearing the current cell leaves no cell selected after the fill. The Enter
                    ' and Tab handlers above read CurrentRow, so they need a row to be selected
                    ' again first.
                    DataGridView1.CurrentCell = Nothing
                End If
                DGVLoad = False
            End If
        End Using
        DateEdit1.Focus()
    End Function

    ''' <summary>
    ''' Loads a challan by its purdcid instead of its reference number, with the same
    ''' header-then-lines order. The parameter shares its name with the form field, so the bare name
    ''' refers to the parameter, and the field is set through Me.
    ''' </summary>
    Private Function DataReloadByID(ByVal PurDCID As Integer)
        Dim i As Integer = 0
        Dim MyconnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New System.Data.SqlClient.SqlConnection(MyconnectionString)
            MyConnection.Open()
            Dim strsql As String = "SELECT * FROM purdcmain WHERE purdcid=@purdcid and CompID =@compid and year=@year"
            Dim cmd As New SqlCommand(strsql, MyConnection)
            cmd.Parameters.AddWithValue("@purdcid", PurDCID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Dim rs As SqlDataReader
            rs = cmd.ExecuteReader
            If rs.HasRows = True Then
                rs.Read()
                With rs
                    Label3.Text = .Item("dcrefno")
                    PurDCNumber = .Item("dcrefno")
                    ' This writes the form-level PurDCID. The bare PurDCID used in the queries is
                    ' still the argument, and both hold the same value once the header row
                    ' matches.
                    Me.PurDCID = .Item("purdcid")
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("suppliername")
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    SupplierID = .Item("supplierid")
                    TextEdit7.Text = .Item("dcno")
                    TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = Format(.Item("dcdate"), CSDateFormat)
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")
                    DCUsed = .Item("isdcused")
                    ComboBoxEdit6.Text = .Item("dctype")
                    CheckedComboBoxEdit1.Text = .Item("ponos")
                    CheckedComboBoxEdit1.Tag = .Item("ponosid")
                End With
                DataGridView1.Rows.Clear()
                LoadPurGridColsType()
                DGVLoad = True
                Dim strsql2 As String = "SELECT * FROM purdcsub WHERE purdcid=@purdcid and dcrefno=@dcrefno and dcno=@dcno and CompID =@compid and year=@year order by slno"
                Dim cmd2 As New SqlCommand(strsql2, MyConnection)
                cmd2.Parameters.AddWithValue("@purdcid", PurDCID)
                ' Here the reference number comes from PurDCNumber, just read from the header,
                ' rather than from the combo text, so the method works whatever the combo shows.
                cmd2.Parameters.AddWithValue("@dcrefno", PurDCNumber)
                cmd2.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                cmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Dim rs2 As SqlDataReader
                rs2 = cmd2.ExecuteReader
                If rs2.HasRows = True Then
                    While rs2.Read

                        With DataGridView1
                            .Rows.Add()
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = rs2.Item("itemcode")
                            .Item("itemnamecol", i).Value = rs2.Item("itemname")
                            If rs2.Item("qtyunit") = rs2.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(rs2.Item("qty"), rs2.Item("decimal"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(rs2.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", i).Value = rs2.Item("qtyunit")
                            If rs2.Item("qtyunit") = rs2.Item("mainunit") Then
                                .Item("freecol", i).Value = FormatNumber(rs2.Item("free"), rs2.Item("decimal"))
                            Else
                                .Item("freecol", i).Value = FormatNumber(rs2.Item("free"), 0)
                            End If
                            ' The price is copied as stored, without the two-decimal formatting
                            ' that DataReload applies.
                            .Item("pricecol", i).Value = rs2.Item("price")
                            .Item("priceunitcol", i).Value = rs2.Item("priceunit")
                            .Item("itemidcol", i).Value = rs2.Item("itemid")
                            .Item("mainunitcol", i).Value = rs2.Item("mainunit")
                            .Item("innerunitcol", i).Value = rs2.Item("innerunit")
                            .Item("unittypecol", i).Value = rs2.Item("unittype")
                            .Item("decplacecol", i).Value = rs2.Item("decimal")
                            .Item("unitnoscol", i).Value = rs2.Item("unitnos")
                            .Item("purpercol", i).Value = rs2.Item("purper")
                            .Item("vatpercol", i).Value = rs2.Item("vatper")
                            .Item("dutytypecol", i).Value = rs2.Item("dutytype")
                            .Item("purordidcol", i).Value = rs2.Item("purordid")

                            ' On this path olditemidcol is not filled, and itemidcol is written
                            ' again with the same item id.
                            .Item("godnamecol", i).Value = rs2.Item("godname")
                            .Item("godidcol", i).Value = rs2.Item("godid")
                            .Item("itemidcol", i).Value = rs2.Item("itemid")
                            i += 1
                        End With
                    End While
                    DataGridView1.CurrentCell = Nothing
                End If
                DGVLoad = False
            End If
        End Using
        DateEdit1.Focus()
    End Function


    ''' <summary>
    ''' Enter or Tab in the remarks box moves the cursor on to TextEdit11.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is passed to CurBalance.TCase together with the box's current text,
        ' and the returned character replaces the one typed.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Enter or Tab in the last footer field shows GroupControl5 and puts focus on
        ' SimpleButton1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' The same TCase handling as TextEdit10 is applied to this field.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit11.Text)

    End Sub
End Class
End Namespace
