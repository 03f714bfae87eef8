' Handles line-amount entry, totalling and recall of a saved order on the sales order form.
' Pressing Enter or Tab in the discount box recomputes the current item row's amount, then
' TotalCalc rebuilds the gross total and the grand total from both grids and the round-off box.
' The add/less grid is edited through editors placed over its cells on click or entry, and each
' editor's value is written back when the cell is left. Recalling an order fills a combo with
' order numbers for the current year and company; choosing one makes DataReload refill the header,
' party address, item grid and add/less grid. The shared LoadingExData flag is set during that
' reload so TotalCalc and the cell-entry handlers do nothing while rows are being filled.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar

Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the discount percentage for the current item row, recalculates that row's amount,
    ''' refreshes totals and moves entry to the item code of the next row.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val reads only the leading numeric part of the text, so blank text counts as 0
                ' and passes this check; only a negative discount is rejected and the user is kept
                ' in the box.
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                Else
                    With DataGridView1
                        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        ' Blank text is turned into "0" here so that the CDec conversion in the
                        ' amount calculation below has a number to convert.
                        If Trim(TextEdit23.Text) = "" Then TextEdit23.Text = "0"
                        ' The row's quantity, price, their units, unit conversion data and decimal
                        ' places are passed with the discount and the form's DisType, which
                        ' DataReload takes from the party record.
                        .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, CDec(TextEdit23.Text), 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                        ' The tax ledger lookup runs before TotalCalc, so the totals are built
                        ' after it has had its effect on the form.
                        FindTaxLedger()
                        TotalCalc()
                        ' On the last row a blank row is appended so there is always a next row to
                        ' move to; its olditemidcol is set to 0, unlike recalled rows, which carry
                        ' their item id there.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        ' Moving the current cell makes CurrentRow the next row, so the serial
                        ' number on the following line goes to that new row, e.g. row index 3 gets
                        ' serial 4.
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub

#Region "TOTALCALC"

    ''' <summary>
    ''' Does nothing while LoadingExData is set, so during a reload the labels keep the stored
    ''' subtotal and order amount that DataReload writes.
    ''' </summary>
    Private Function TotalCalc()
        If LoadingExData = False Then
            Dim I As Integer = 0
            Dim TGrsAmt As Decimal = 0.0
            Dim TExAmt As Decimal = 0.0
            With DataGridView1
                ' Every row of the item grid is added, including the trailing blank row the
                ' discount handler appends.
                For I = 0 To .RowCount - 1
                    TGrsAmt = TGrsAmt + .Item("amountcol", I).Value
                Next
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, TGrsAmt)
            End With
            ' Add rows raise the extras total and Less rows lower it; a row with any other
            ' add/less value is skipped. E.g. gross 1000, one Add of 50, one Less of 20 and
            ' round-off 0.40 give a grand total of 1030.40.
            If DataGridView2.RowCount > 0 Then
                With DataGridView2
                    For I = 0 To .RowCount - 1
                        If .Item("addlessCol", I).Value = "Add" Then
                            TExAmt = TExAmt + CDec(.Item("amountcol1", I).Value)
                        ElseIf .Item("addlesscol", I).Value = "Less" Then
                            TExAmt = TExAmt - CDec(.Item("amountcol1", I).Value)
                        End If
                    Next
                End With
            End If
            ' The grand total is the gross plus the net extras plus the round-off amount typed in
            ' TextEdit17.
            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, TGrsAmt + TExAmt + CDec(TextEdit17.Text))
        End If
        ' The function is used only for its side effects on the labels and always returns Nothing.
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Places an editor over the clicked add/less grid cell: column 0 gets the Add/Less combo,
    ''' column 1 TextEdit24 and column 2 TextEdit25, each preloaded with the cell's value and given
    ''' focus.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If LoadingExData = False Then
            With DataGridView2
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        ComboBoxEdit6.Properties.Items.Clear()
                        ComboBoxEdit6.Properties.Items.Add("Add")
                        ComboBoxEdit6.Properties.Items.Add("Less")
                        ' When the row's amount is above zero the combo shows the current row's
                        ' stored Add/Less choice; otherwise it defaults to "Add".
                        If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                            ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit6.Text = "Add"
                        End If
                        ' The cell rectangle is relative to the grid, so the grid's Left and Top
                        ' are added to place the editor in the grid's parent; it is sized to the
                        ' current cell.
                        ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit6.Visible = True
                        ComboBoxEdit6.Focus()
                    End If

                    If e.ColumnIndex = 1 Then
                        TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit24.Visible = True
                        TextEdit24.Focus()
                    End If
                    If e.ColumnIndex = 2 Then
                        TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit25.Visible = True
                        TextEdit25.Focus()
                    End If

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Does the same editor placement as the click handler, so the editor also appears when a cell
    ''' is reached by keyboard or by code, as long as no reload is in progress.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If LoadingExData = False Then
            With DataGridView2
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        ComboBoxEdit6.Properties.Items.Clear()
                        ComboBoxEdit6.Properties.Items.Add("Add")
                        ComboBoxEdit6.Properties.Items.Add("Less")
                        If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                            ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit6.Text = "Add"
                        End If
                        ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit6.Visible = True
                        ComboBoxEdit6.Focus()
                    End If
                    If e.ColumnIndex = 1 Then
                        TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit24.Visible = True
                        TextEdit24.Focus()
                    End If
                    If e.ColumnIndex = 2 Then
                        TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit25.Visible = True
                        TextEdit25.Focus()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Writes the visible editor's text back into the cell being left and hides the editor; if that
    ''' column's editor is not visible, nothing is written.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            ' Unlike the click and enter handlers this one is not gated by LoadingExData, but it
            ' only acts on an editor that is showing.
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                    ComboBoxEdit6.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                    TextEdit24.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                    TextEdit25.Visible = False
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the Add/Less list as soon as the combo receives focus, which happens right after it is
    ''' placed over a cell.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' On Enter or Tab with a non-blank choice, moving the current cell to the details column of
    ''' the same row raises CellLeave, which stores the choice, and then CellEnter for the new cell.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then
                Exit Sub
            Else
                With DataGridView2
                    .CurrentCell = .Item("detailscol", .CurrentRow.Index)
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the order-number combo with saved order numbers for the current accounting year and
    ''' company, newest number first.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using myConnection As New SqlConnection(Constr)
            myConnection.Open()

            Dim DSr As SqlDataReader
            Dim DSCmd As SqlCommand = New SqlCommand("SELECT salesorderno FROM salesordermain WHERE year=@year and compid=@compid order by salesorderno DESC", myConnection)
            DSCmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            DSCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)

            DSr = DSCmd.ExecuteReader()
            ' The list is cleared only when the query returns rows, so with no saved orders the
            ' combo keeps whatever items it already had.
            If DSr.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                While (DSr.Read() = True)
                    ComboBoxEdit1.Properties.Items.Add(DSr("salesorderno"))
                End While
            End If
            End Using
        Catch ex As Exception
            ' Any failure while connecting or reading is reported in a message box with the error
            ' description and number instead of being raised.
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        End Try
    End Sub

    ''' <summary>
    ''' Drops the combo's list open when it gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Reloads the chosen order by its order number (CallFrom 0); text that is not a whole number
    ''' is ignored.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub

    ''' <summary>
    ''' Loads one saved order into the form: header fields, party address, item rows and add/less
    ''' rows, all limited to the current company and accounting year. CallFrom 0 looks the order up
    ''' by order number and 1 by its internal order id.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)
        Dim I As Integer = 0
        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(Constr)
            myConnection.Open()
            Dim DSr As SqlDataReader
            Dim sql As String = ""
            Dim DSCmd As SqlCommand
            If CallFrom = 0 Then
                sql = "SELECT * FROM salesordermain WHERE salesorderno=@salesno and CompID =@compid and year=@year"
            ElseIf CallFrom = 1 Then
                sql = "SELECT * FROM salesordermain WHERE salesordid=@salesno and CompID =@compid and year=@year"
            End If

            DSCmd = New SqlCommand(sql, myConnection)
            DSCmd.Parameters.AddWithValue("@salesno", SalesNo)
            DSCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            DSCmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            DSr = DSCmd.ExecuteReader
            ' If no order matches, the form is left as it is apart from the date box getting
            ' focus.
            If DSr.HasRows Then
                DSr.Read()
                ' Set before any control is filled so TotalCalc and the add/less grid's cell
                ' handlers stay inactive while values and current cells change.
                LoadingExData = True
                With DSr
                    Label3.Text = .Item("salesorderno")
                    ' The order number and id are kept in form fields; the id is what the detail
                    ' and add/less queries below use.
                    SalesOrderNumber = (.Item("salesorderno"))
                    SalesOrderID = (.Item("salesordid"))
                    DateEdit1.DateTime = Format(.Item("orderdate"), CompSetModule.CSDateFormat)
                    TextEdit2.Text = .Item("Customername")
                    TextEdit2.Properties.ReadOnly = True
                    LedgerID = (.Item("ledgerid"))
                    CustomerID = (.Item("Customerid"))
                    Dim DSr1 As SqlDataReader
                    ' The customer's current address, price group and discount type are read from
                    ' the party master using the customer id stored on the order.
                    Dim DSCmd1 As SqlCommand = New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@partyid", myConnection)
                    DSCmd1.Parameters.AddWithValue("@partyid", CustomerID)
                    DSr1 = DSCmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    If DSr1.HasRows Then
                        DSr1.Read()
                        TextEdit3.Text = DSr1.Item("street")
                        TextEdit4.Text = DSr1.Item("area")
                        TextEdit5.Text = DSr1.Item("place")
                        TextEdit6.Text = DSr1.Item("pincode")
                        ' DisType and PriceGrp change only when the party is found; otherwise they
                        ' keep their previous values while the address falls back to the copy
                        ' saved with the order.
                        DisType = DSr1.Item("distype")
                        PriceGrp = DSr1.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If

                    TextEdit7.Text = (.Item("kindattn"))
                    TextEdit8.Text = (.Item("subject"))
                    TextEdit9.Text = (.Item("refer"))
                    ' The subtotal and order amount are shown from the stored values rather than
                    ' recomputed, since TotalCalc is suppressed during the load.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))

                    TextEdit17.Text = Format(.Item("roff"), CompSetModule.CSGenDecNos)
                    Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("Salesorderamount"))

                    TextEdit10.Text = (.Item("tcprice"))
                    TextEdit11.Text = (.Item("tctax"))
                    TextEdit12.Text = (.Item("tcfreight"))
                    TextEdit13.Text = (.Item("tcdelivery"))
                    TextEdit14.Text = (.Item("tcpayterms"))
                    TextEdit15.Text = (.Item("tcremarks"))
                    TextEdit16.Text = (.Item("tcdestination"))
                    ComboBoxEdit7.Text = (.Item("salesexname"))
                    SalesExID = (.Item("salesexid"))
                End With
                DataGridView1.Rows.Clear()
                Dim DSr2 As SqlDataReader
                Dim DSCmd2 As SqlCommand = New SqlCommand("SELECT * FROM salesorderdetail WHERE salesordid=@ordid  and CompID =@compid and year=@year order by slno", myConnection)
                DSCmd2.Parameters.AddWithValue("@ordid", SalesOrderID)
                DSCmd2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                DSCmd2.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                DSr2 = DSCmd2.ExecuteReader
                If DSr2.HasRows Then
                    While DSr2.Read
                        With DataGridView1
                            .Rows.Add()

                            ' RowCount right after Add gives a 1-based serial, e.g. the third row
                            ' read gets 3.
                            .Item("slnocol", I).Value = .RowCount
                            .Item("itemcodecol", I).Value = DSr2.Item("itemcode")
                            .Item("itemnamecol", I).Value = DSr2.Item("itemname")
                            ' Quantity uses the item's decimal places only when it is in the main
                            ' unit; in any other unit it is shown with no decimals, e.g. 12 with 2
                            ' places shows as 12.00 in the main unit and 12 otherwise.
                            If DSr2.Item("qtyunit") = DSr2.Item("mainunit") Then
                                .Item("qtycol", I).Value = FormatNumber(DSr2.Item("qty"), DSr2.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                .Item("qtycol", I).Value = FormatNumber(DSr2.Item("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If

                            .Item("qtyunitcol", I).Value = DSr2.Item("qtyunit")
                            ' The free quantity follows the same rule as the quantity.
                            If DSr2.Item("qtyunit") = DSr2.Item("mainunit") Then
                                .Item("freecol", I).Value = FormatNumber(DSr2.Item("free"), DSr2.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Else
                                .Item("freecol", I).Value = FormatNumber(DSr2.Item("free"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            .Item("pricecol", I).Value = Format(DSr2.Item("price"), CompSetModule.CSGenDecNos)
                            .Item("priceunitcol", I).Value = DSr2.Item("priceunit")
                            .Item("discol", I).Value = Format(DSr2.Item("dis"), CompSetModule.CSGenDecNos)
                            .Item("amountcol", I).Value = Format(DSr2.Item("amount"), CompSetModule.CSGenDecNos)
                            .Item("itemidcol", I).Value = DSr2.Item("itemid")
                            .Item("mainunitcol", I).Value = DSr2.Item("mainunit")
                            .Item("innerunitcol", I).Value = DSr2.Item("innerunit")
                            .Item("unittypecol", I).Value = DSr2.Item("unittype")
                            .Item("decplacecol", I).Value = DSr2.Item("decplace")
                            .Item("unitnoscol", I).Value = DSr2.Item("unitnos")
                            .Item("Salespercol", I).Value = DSr2.Item("Salesper")
                            .Item("vatpercol", I).Value = DSr2.Item("vatper")
                            .Item("dutytypecol", I).Value = DSr2.Item("dutytype")
                            ' Recalled rows record their item id here, while rows appended by the
                            ' discount handler get 0.
                            .Item("olditemidcol", I).Value = DSr2.Item("itemid")

                            I = I + 1
                        End With
                    End While
                    ' Clearing the current cell leaves no item cell selected after the load.
                    DataGridView1.CurrentCell = Nothing
                End If
                I = 0
                Dim DSr3 As SqlDataReader
                DataGridView2.Rows.Clear()
                Dim DSCmd3 As SqlCommand = New SqlCommand("SELECT * FROM salesordersub WHERE salesordid=@ordid and CompID =@compid and year=@year order by slno", myConnection)
                DSCmd3.Parameters.AddWithValue("@ordid", SalesOrderID)
                DSCmd3.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                DSCmd3.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                DSr3 = DSCmd3.ExecuteReader
                If DSr3.HasRows Then
                    While DSr3.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", I).Value = DSr3.Item("addless")
                            .Item("detailscol", I).Value = DSr3.Item("ledgername")
                            .Item("amountcol1", I).Value = Format(DSr3.Item("amount"), CompSetModule.CSGenDecNos)
                            .Item("ledgeridcol1", I).Value = DSr3.Item("ledgerid")
                            .Item("taxtypecol", I).Value = DSr3.Item("taxtype")
                            .Item("taxpercol", I).Value = DSr3.Item("taxper")
                            ' Making each amount cell current while loading triggers CellEnter,
                            ' but the LoadingExData flag keeps it from placing an editor.
                            DataGridView2.CurrentCell = .Item("amountcol1", I)

                            I = I + 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                ' The subtotal label is laid out again at a fixed position and width using the
                ' text already set from the stored subtotal.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)
            End If
            ' The flag is cleared whether or not an order was found, so later edits recompute
            ' totals and open editors again.
            LoadingExData = False
        End Using
        ' Focus goes to the order date after every reload, found or not.
        DateEdit1.Focus()
        Return Nothing
    End Function


End Class
