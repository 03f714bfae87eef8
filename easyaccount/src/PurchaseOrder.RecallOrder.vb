' Recalls a saved purchase order into the form and keeps its totals current while it is edited.
' Clicking ComboBoxEdit1 lists the order numbers for the current company and year, and choosing
' one calls DataReload. DataReload fills the header fields, the supplier address, the item grid
' (DataGridView1) and the add/less ledger grid (DataGridView2). While it loads it sets the shared
' LoadingExData flag, so TotalCalc and the DataGridView2 cell handlers do nothing. Editors are
' laid over DataGridView2 cells on click or enter and write their text back on cell leave, while
' the discount editor recomputes the current item row and moves to the next row.
Imports System
Imports System.ComponentModel
Imports DevExpress.Utils.Menu
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports System.Data
Imports System.data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextEdit23 edits the discount of DataGridView1's current row. Enter or Tab either refuses a
    ''' negative value or recomputes the row amount and totals, then moves on to the next row.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val reads only leading numeric text, so blank or non-numeric input counts as 0
                ' and passes; only a negative discount is refused and focus stays in the editor.
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    ' Timer1 and the status label are switched off again at the end of a valid
                    ' entry.
                    Timer1.Enabled = True
                    MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                Else
                    TextEdit23.Properties.Mask.EditMask = TextMask(2)
                    ' Blank text is turned into "0" before it is passed to AmountCalc as the
                    ' discount.
                    If Trim(TextEdit23.Text) = "" Then TextEdit23.Text = "0"
                    ' The row amount comes from the row's quantity, price and their units, main
                    ' and inner units, unit count, unit type and decimal places, plus this
                    ' discount. DisType is the supplier's discount type that DataReload read from
                    ' partymast.
                    DataGridView1.Item("amountcol", DataGridView1.CurrentRow.Index).Value = AmountCalc(DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("unitnoscol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("unittypecol", DataGridView1.CurrentRow.Index).Value, TextEdit23.Text, 0, DataGridView1.Item("decplacecol", DataGridView1.CurrentRow.Index).Value, DisType)
                    DataGridView1.Item("amountcol", DataGridView1.CurrentRow.Index).Style.Format = GridMask(2)
                    ' FindTaxLedger runs before TotalCalc, so the totals are computed after it has
                    ' finished.
                    Call FindTaxLedger()
                    TotalCalc()
                    ' When the edited row is the last one, a new row is appended so the move below
                    ' always has a target. New rows get olditemidcol 0, while rows loaded by
                    ' DataReload hold their stored itemid.
                    If DataGridView1.CurrentRow.Index = DataGridView1.RowCount - 1 Then
                        DataGridView1.Rows.Add()
                        DataGridView1.Item("olditemidcol", DataGridView1.CurrentRow.Index + 1).Value = 0
                    End If
                    ' Moving the current cell also moves CurrentRow, so the next line numbers the
                    ' new row. For example, after editing index 2 the current row becomes index 3
                    ' and slnocol is set to 4.
                    DataGridView1.CurrentCell = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index + 1)
                    DataGridView1.Item("slnocol", DataGridView1.CurrentRow.Index).Value = DataGridView1.CurrentRow.Index + 1
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the gross and net labels from the grids. The loop counter is an Integer, so each
    ''' loop covers every row.
    ''' </summary>
    Private Function TotalCalc()
        Dim i As Integer = 0
        Dim GrossTotal As Decimal = 0
        Dim NetTotal As Decimal = 0
        ' While DataReload fills the grids nothing is recomputed, so the labels keep the stored
        ' subtotal and order amount it wrote.
        If LoadingExData = False Then
            For i = 0 To DataGridView1.RowCount - 1 Step 1
                ' amountcol holds text formatted by DataReload or a value from AmountCalc; VB
                ' converts it implicitly when adding to the Decimal.
                GrossTotal += DataGridView1.Item("amountcol", i).Value
            Next
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, (GrossTotal))
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1 Step 1
                    ' Add rows raise the total and Less rows lower it; rows with any other
                    ' add/less value are ignored.
                    If DataGridView2.Item("addlessCol", i).Value = "Add" Then
                        NetTotal += CDec(DataGridView2.Item("amountcol1", i).Value)
                    ElseIf DataGridView2.Item("addlesscol", i).Value = "Less" Then
                        NetTotal -= CDec(DataGridView2.Item("amountcol1", i).Value)
                    End If
                Next
            End If
            ' TextEdit17 is the round-off that DataReload fills from roff. For example, gross 1000
            ' with Add 50, Less 20 and round-off 0.5 gives 1030.5.
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, (GrossTotal + NetTotal + CDec(TextEdit17.Text)))
        End If
        ' Callers use this function as a statement; its return value carries nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Clicking a DataGridView2 cell opens the same overlay editor that CellEnter opens, so both
    ''' mouse and keyboard reach it. Column 0 gets the Add/Less combo, and columns 1 and 2 get
    ''' TextEdit24 and TextEdit25 seeded with the cell value.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If LoadingExData = False Then
            With DataGridView2
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        ComboBoxEdit6.Properties.Items.Clear()
                        ComboBoxEdit6.Properties.Items.Add("Add")
                        ComboBoxEdit6.Properties.Items.Add("Less")
                        ' A row with a positive amount shows its stored add/less value, read from
                        ' the current row; any other row defaults to "Add". CDec fails on an empty
                        ' amount cell.
                        If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                            ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit6.Text = "Add"
                        End If
                        ' GetCellDisplayRectangle is relative to the grid, so adding the grid's
                        ' Left and Top places the editor over the cell in the grid's container. It
                        ' is sized to the current cell.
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
    ''' Mirrors CellClick so that arriving by Tab, by arrow keys or by a code change of CurrentCell
    ''' opens the same editor. It is gated by LoadingExData, so DataReload's CurrentCell changes
    ''' open nothing.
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
    ''' Writes the open editor's text back into the cell it covered and hides it. If that column's
    ''' editor is not visible, the cell is left unchanged, which covers cells left during loading.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opening the list on focus lets the user pick Add or Less at once.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab with a choice moves to detailscol in the same row. That fires CellLeave on the
    ''' add/less cell, which stores the choice and hides the combo, and CellEnter then opens the
    ''' next editor.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty choice keeps focus in the combo.
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each click reloads the list from purordermain for CurAcYear and MyCompanyID, highest number
    ''' first. Items are cleared only when rows exist, so with no orders the old list stays. Errors
    ''' appear as a message with Err's description and number, and the reader and connection are
    ''' closed in Finally.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Dim MyConnectionString As String
        Dim sqlReader As SqlDataReader
        Dim sqlComm As SqlCommand
        Dim sqlconn As SqlConnection
        Try
            MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            sqlconn = New SqlConnection(MyConnectionString)
            sqlconn.Open()
            sqlComm = New SqlCommand("SELECT purorderno FROM purordermain WHERE year=@year and compid=@compid order by purorderno DESC", sqlconn)
            sqlComm.Parameters.AddWithValue("@year", CurAcYear)
            sqlComm.Parameters.AddWithValue("@compid", MyCompanyID)
            sqlReader = sqlComm.ExecuteReader()
            If sqlReader.HasRows Then
                With ComboBoxEdit1
                    .Properties.Items.Clear()
                    While (sqlReader.Read())
                        .Properties.Items.Add((sqlReader.Item("purorderno")))
                    End While
                End With
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If sqlReader IsNot Nothing Then sqlReader.Close()
            If sqlconn IsNot Nothing Then sqlconn.Dispose()
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Only text that parses as an Integer triggers a reload; CallFrom 0 makes DataReload search by
    ''' order number.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then Call DataReload(SelRefno, 0)
    End Sub

    ''' <summary>
    ''' Loads one saved order by order number when CallFrom is 0, or by purordid otherwise, always
    ''' limited to MyCompanyID and CurAcYear. The header sets PurOrderNumber and PurchaseOrderID,
    ''' and both then filter the detail and add/less queries, ordered by slno. It ends by focusing
    ''' DateEdit1.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Integer, ByVal CallFrom As Byte)
        Dim i As Integer = 0
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(MyConnectionString)
            Dim sqlquery As String
            conn.Open()
            sqlquery = ""
            If CallFrom = 0 Then
                sqlquery = "SELECT * FROM purordermain WHERE purorderno=@no and CompID =@compid and year=@year"
            Else
                sqlquery = "SELECT * FROM purordermain WHERE purordid=@no and CompID =@compid and year=@year"
            End If
            Dim sqlComm As New SqlCommand(sqlquery, conn)
            sqlComm.Parameters.AddWithValue("@no", PurchaseNo)
            sqlComm.Parameters.AddWithValue("@compid", MyCompanyID)
            sqlComm.Parameters.AddWithValue("@year", CurAcYear)
            Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader()
            Dim str, str2 As String
            Dim s1, s2, s3 As SqlDataReader
            Dim sq1, sq2, Sq3 As SqlCommand
            ' When no header row matches, the form is left as it was, apart from clearing
            ' LoadingExData and moving focus.
            If sqlReader.HasRows Then
                sqlReader.Read()
                ' Set before any field or grid changes so TotalCalc and the DataGridView2 enter
                ' and click handlers stay idle; it is cleared after the Using block's load.
                LoadingExData = True
                With sqlReader
                    TextEdit1.Text = .Item("purorderno")
                    PurOrderNumber = .Item("purorderno")
                    PurchaseOrderID = .Item("purordid")
                    DateEdit1.DateTime = Format(.Item("orderdate"), CSDateFormat)
                    TextEdit2.Text = .Item("suppliername")
                    TextEdit2.Properties.ReadOnly = True
                    LedgerID = .Item("ledgerid")
                    SupplierID = .Item("supplierid")
                    ' The supplier's current address, discount type and price group come from
                    ' partymast. If the party is not found, the address comes from the order
                    ' header and DisType and PriceGrp keep their earlier values.
                    Sq3 = New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@partyid", conn)
                    Sq3.Parameters.AddWithValue("@partyid", SupplierID)
                    Dim s4 As SqlDataReader = Sq3.ExecuteReader(CommandBehavior.CloseConnection)
                    If s4.HasRows Then
                        s4.Read()
                        TextEdit3.Text = s4.Item("street")
                        TextEdit4.Text = s4.Item("area")
                        TextEdit5.Text = s4.Item("place")
                        TextEdit6.Text = s4.Item("pincode")
                        DisType = s4.Item("distype")
                        PriceGrp = s4.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If
                    TextEdit7.Text = .Item("kindattn")
                    TextEdit8.Text = .Item("subject")
                    TextEdit9.Text = .Item("refer")
                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    ' The labels show the saved order amount and subtotal rather than a fresh
                    ' TotalCalc.
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, (.Item("purorderamount")))
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, (.Item("subtotal")))
                    TextEdit10.Text = .Item("tcprice")
                    TextEdit11.Text = .Item("tctax")
                    TextEdit12.Text = .Item("tcfreight")
                    TextEdit13.Text = .Item("tcdelivery")
                    TextEdit14.Text = .Item("tcpayterms")
                    TextEdit15.Text = .Item("tcremarks")
                    TextEdit16.Text = .Item("tcdestination")
                    ComboBoxEdit7.Text = .Item("currency")
                    TextEdit26.Text = .Item("orderby")
                End With
                ' The grid is emptied and its column types set by LoadPurGridColsType before any
                ' detail row is added.
                Me.DataGridView1.Rows.Clear()
                Call LoadPurGridColsType()
                str = "SELECT * FROM purorderdetail WHERE purordid=@ordid and purorderno=@no and CompID =@compid and year=@year order by slno"
                sq1 = New SqlCommand(str, conn)
                sq1.Parameters.AddWithValue("@ordid", PurchaseOrderID)
                sq1.Parameters.AddWithValue("@no", PurOrderNumber)
                sq1.Parameters.AddWithValue("@compid", MyCompanyID)
                sq1.Parameters.AddWithValue("@year", CurAcYear)
                s1 = sq1.ExecuteReader()
                If s1.HasRows Then
                    While (s1.Read())
                        With Me.DataGridView1
                            .Rows.Add()
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = (s1.Item("itemcode"))
                            .Item("itemnamecol", i).Value = s1.Item("itemname")
                            ' Quantity and free are shown with the item's decimal places only when
                            ' entered in its main unit; otherwise they are whole numbers. For
                            ' example, qty 12 with decplace 2 shows "12.00" in the main unit and
                            ' "12" otherwise.
                            If s1.Item("qtyunit") = s1.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(s1.Item("qty"), CInt((s1.Item("decplace"))))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(s1.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", i).Value = s1.Item("qtyunit")
                            If s1.Item("qtyunit") = s1.Item("mainunit") Then
                                .Item("freecol", i).Value = FormatNumber(s1.Item("free"), CInt((s1.Item("decplace"))))
                            Else
                                .Item("freecol", i).Value = FormatNumber(s1.Item("free"), 0)
                            End If
                            .Item("pricecol", i).Value = Format(s1.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", i).Value = s1.Item("priceunit")
                            .Item("discol", i).Value = Format(s1.Item("dis"), CSGenDecNos)
                            .Item("amountcol", i).Value = Format(s1.Item("amount"), CSGenDecNos)
                            .Item("itemidcol", i).Value = s1.Item("itemid")
                            .Item("mainunitcol", i).Value = s1.Item("mainunit")
                            .Item("innerunitcol", i).Value = s1.Item("innerunit")
                            .Item("unittypecol", i).Value = s1.Item("unittype")
                            .Item("decplacecol", i).Value = s1.Item("decplace")
                            .Item("unitnoscol", i).Value = s1.Item("unitnos")
                            .Item("purpercol", i).Value = s1.Item("purper")
                            .Item("vatpercol", i).Value = s1.Item("vatper")
                            .Item("dutytypecol", i).Value = s1.Item("dutytype")
                            .Item("descriptioncol", i).Value = s1.Item("description")
                            ' Keeps the stored itemid beside itemidcol; rows added later by the
                            ' discount handler carry 0 here.
                            .Item("olditemidcol", i).Value = s1.Item("itemid")
                            i += 1
                        End With
                    End While
                    ' Clearing the current cell leaves no row selected after loading.
                    Me.DataGridView1.CurrentCell = Nothing
                End If
                'Add On Ledgers
                i = 0
                DataGridView2.Rows.Clear()
                str2 = "SELECT * FROM purordersub WHERE purorderno=@no and purordid=@ordid and CompID =@compid and year=@year order by slno"
                sq2 = New SqlCommand(str2, conn)
                sq2.Parameters.AddWithValue("@no", PurOrderNumber)
                sq2.Parameters.AddWithValue("@ordid", PurchaseOrderID)
                sq2.Parameters.AddWithValue("@compid", MyCompanyID)
                sq2.Parameters.AddWithValue("@year", CurAcYear)
                s2 = sq2.ExecuteReader()
                If s2.HasRows Then
                    While (s2.Read())
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", i).Value = s2.Item("addless")
                            .Item("detailscol", i).Value = s2.Item("ledgername")
                            ' The display format is set before the value so the amount shows with
                            ' the grid mask.
                            .Item("amountcol1", i).Style.Format = GridMask(2)
                            .Item("amountcol1", i).Value = s2.Item("amount")
                            .Item("ledgeridcol1", i).Value = s2.Item("ledgerid")
                            .Item("taxtypecol", i).Value = s2.Item("taxtype")
                            .Item("taxpercol", i).Value = s2.Item("taxper")
                            ' Each CurrentCell change fires CellEnter, which does nothing while
                            ' LoadingExData is true, and CellLeave, which writes only when an
                            ' editor is visible.
                            DataGridView2.CurrentCell = .Item("amountcol1", i)
                            i += 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                ' Label2 is aligned again using fixed left and width arguments and its current
                ' text.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
            End If
            ' Cleared whether or not a header row was found, so the grid handlers and TotalCalc
            ' work again after any reload attempt.
            LoadingExData = False
        End Using
        DateEdit1.Focus()
    End Function

End Class
