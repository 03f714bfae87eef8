' Handles the item-name field for the lines of DataGridView1. The arrow keys hand focus to a
' lookup grid. Return or Tab either ends item entry or copies the highlighted lookup row into the
' current line. ComboBoxEdit6 picks the source: "Direct DC" reads DGVItemMaster and records sales
' order id 0, while "PO DC" reads DGVSalesItems and carries that row's sales order id. After a
' pick, the line is checked against the other lines for a duplicate, stock is shown, and units,
' tax and rates are reloaded from Itemmaster for MyCompanyID. A KeyPress handler passes each typed
' character through TCase.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports easydll32.Accounting
Imports System.Security.Permissions



Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The variable i is shared by both duplicate-check loops below. Keys other than Up, Down,
    ''' Return and Tab fall through with no effect.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        Dim i As Integer = 0

        ' Focus goes to a lookup grid only if it has rows. Otherwise it stays here, so the arrow
        ' keys never leave an empty list focused. Any ComboBoxEdit6 text other than "Direct DC"
        ' uses DGVSalesItems, not only "PO DC".
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                If DGVItemMaster.RowCount > 0 Then
                    ' ItemMasterGridIDX is set to the same value in both branches before focus
                    ' moves.
                    ItemMasterGridIDX = 2
                    DGVItemMaster.Focus()
                Else
                    TextEdit19.Focus()
                End If

            Else
                If DGVSalesItems.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVSalesItems.Focus()

                Else
                    TextEdit19.Focus()
                End If
            End If
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' A blank entry (Trim ignores spaces) is read as a request to finish item selection,
            ' not as a search.
            If Trim(TextEdit19.Text) = "" Then
                ' Finishing needs more than one row, so a single row is never removed. With only
                ' one row, or none, focus returns to this field.
                If DataGridView1.RowCount > 1 Then
                    Dim result As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If result = MsgBoxResult.Yes Then
                        ' On Yes, the current line (the blank one being typed into) is removed.
                        ' For example, with three rows and the cursor on the third, two remain.
                        ' Clearing CurrentCell and hiding both lookup grids then leaves the grid
                        ' before focus moves to TextEdit25.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        TextEdit25.Focus()
                        DGVItemMaster.Visible = False
                        DGVSalesItems.Visible = False
                    Else
                        ' On No, the handler stops with focus back in the item field and the grid
                        ' unchanged.
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else


                'For Direct DC
                If ComboBoxEdit6.Text = "Direct DC" Then
                    ' If the lookup grid is empty, Return does nothing at all: no line is filled
                    ' and focus does not move.
                    If DGVItemMaster.RowCount > 0 Then

                        ' Code and name are written into the line before the duplicate check,
                        ' because the loop compares grid cells, not the lookup row.
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                        ' The check runs for every current line, row 0 included, so a first-row
                        ' entry is compared against other rows too.
                        If Not DataGridView1.CurrentRow.Index < 0 Then
                            ' The loop visits every row, including the row for new entries. Only
                            ' the current row is skipped, by comparing row indexes.
                            For i = 0 To DataGridView1.RowCount - 1
                                If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                                    ' A duplicate means columns 1 and 2 both match. The columns
                                    ' are picked by position, so reordering grid columns changes
                                    ' what counts as a duplicate.
                                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then

                                        ' Both column values must be equal for a match. A line
                                        ' with the same code but a different name is accepted.
                                        If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' Only column 2 and the item field are cleared. The
                                            ' item code just copied stays in the row until the
                                            ' next pick overwrites it.
                                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub

                                        End If
                                    End If

                                End If
                            Next
                        End If


                        ' The item id and sales order id are written only after the duplicate
                        ' check passes, so a rejected pick never gets an id from this selection.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        ' A Direct DC line has no source order, so its sales order id is fixed at
                        ' 0. The PO branch copies a real id instead.
                        DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0

                        ' Without item descriptions, the cursor jumps to the quantity cell and any
                        ' old description is wiped. With descriptions, GroupControl10 is shown
                        ' level with the item field, and ComboBoxEdit18 is preloaded with the
                        ' line's existing description for editing.
                        If UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""

                        Else

                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top


                            ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            ComboBoxEdit18.Focus()

                        End If

                        ' IsSingleStkSystem picks the stock lookup. GetCurStock is keyed by the
                        ' lookup row's item id and CSToDate, while GetSingleItemStock uses the
                        ' line's name and code.
                        If IsSingleStkSystem = False Then
                            LabelControl29.Text = GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        DGVItemMaster.Visible = False
                        ' A fresh connection is opened for each pick and disposed in the Finally
                        ' block. That disposal happens on both the success path and the not-found
                        ' Exit Sub path.
                        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Dim sqlConnection As New SqlConnection(connectionString)
                        Dim reader As SqlDataReader

                        Try
                            sqlConnection.Open()
                            With DataGridView1
                                ' The row must match id, code, name and company together, so a
                                ' line whose copied values no longer agree with Itemmaster finds
                                ' no row.
                                Dim SqlCommand = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim cmd As New SqlCommand(SqlCommand, sqlConnection)
                                ' Appending "" turns an empty cell value into an empty string, so
                                ' the parameter is never given Nothing.
                                cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value & "")
                                cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                ' Only the first matching row is read, and only once.
                                reader = cmd.ExecuteReader()
                                If reader.HasRows Then

                                    reader.Read()

                                    ' Qty unit, price unit, godown, free quantity and discount are
                                    ' reset only when the stored old item id differs from the new
                                    ' one. For example, a line loaded with item 12 that is
                                    ' re-picked as 12 keeps the user's values, but picking 15
                                    ' resets them.
                                    If Not .Item("olditemidcol", .CurrentRow.Index).Value = .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = reader.Item("Salesper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = reader.Item("Salesper")

                                        ' A blank godown id is replaced by 0 with an empty name. A
                                        ' godown already on the line is kept even though the item
                                        ' changed.
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""

                                        End If

                                        ' The free quantity restarts at 0 for the new item.
                                        .Item("freecol", .CurrentRow.Index).Value = 0


                                        ' UsePartyDisPer decides whether the customer's discount
                                        ' (CustDisPer) or the item's own disper column fills the
                                        ' discount.
                                        If UsePartyDisPer Then
                                            .Item("discol", .CurrentRow.Index).Value = CustDisPer

                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = reader.Item("disper")
                                        End If

                                    End If
                                    ' These fields are refreshed on every successful pick, even
                                    ' when the item did not change, so they always reflect the
                                    ' current Itemmaster row.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = reader.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = reader.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = reader.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = reader.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = reader.Item("unittype")
                                    .Item("Salespercol", .CurrentRow.Index).Value = reader.Item("Salesper")


                                    ' With sales tax off, every line gets rate "0.00" and duty
                                    ' type "Exempt", whatever Itemmaster holds.
                                    If UseSalesTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = reader.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = reader.Item("dutytype")

                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"

                                    End If


                                    ' The item's decimal column sets the input masks of TextEdit20
                                    ' and TextEdit21 through TextMask. The purchase rate is shown
                                    ' to two decimals, for example 12.5 as "12.50".
                                    LabelControl4.Text = FormatNumber(reader.Item("purchaserate"), 2)
                                    TextEdit20.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))

                                Else

                                    ' No matching master row: the user is warned, the cursor goes
                                    ' back to the item name cell, and the warning state is cleared
                                    ' before leaving. The ids and names already copied into the
                                    ' line stay.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub

                                End If

                            End With

                        Finally
                            ' Disposing the connection also ends the open reader, which is never
                            ' closed on its own.
                            If sqlConnection IsNot Nothing Then
                                sqlConnection.Dispose()
                            End If
                        End Try
                        ' On success, Timer1 is stopped and the status label hidden, so a
                        ' duplicate warning from an earlier attempt does not linger.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    End If
                Else


                    'For PO DC
                    If ComboBoxEdit6.Text = "PO DC" Then
                        ' This branch needs ComboBoxEdit6 to read exactly "PO DC". Any other text
                        ' besides "Direct DC" makes Return do nothing, even though Up/Down still
                        ' move to DGVSalesItems.
                        If DGVSalesItems.RowCount > 0 Then

                            ' The steps mirror the Direct DC branch, with DGVSalesItems and its
                            ' "2" columns as the source. The same position-based duplicate rule
                            ' applies.
                            TextEdit19.Text = DGVSalesItems.Item("ItemnameCol2", DGVSalesItems.CurrentRow.Index).Value
                            DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("ItemCodeCol2", DGVSalesItems.CurrentRow.Index).Value
                            DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("ItemnameCol2", DGVSalesItems.CurrentRow.Index).Value

                            ' Duplicates are judged on columns 1 and 2 only, not on sales order
                            ' id. The same item from two different order lines is therefore still
                            ' rejected.
                            If Not DataGridView1.CurrentRow.Index < 0 Then
                                For i = 0 To DataGridView1.RowCount - 1
                                    If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                                        If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then

                                            If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                                Timer1.Enabled = True
                                                ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                                TextEdit19.Text = ""
                                                TextEdit19.Focus()
                                                Exit Sub

                                            End If
                                        End If

                                    End If
                                Next
                            End If



                            DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("itemidcol2", DGVSalesItems.CurrentRow.Index).Value
                            ' The line is tied to the sales order of the highlighted lookup row,
                            ' unlike the Direct DC branch, which uses 0.
                            DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("salesordidcol2", DGVSalesItems.CurrentRow.Index).Value


                            ' Here stock is fetched before the description step, the reverse of
                            ' the Direct DC order. The result is the same because the two steps
                            ' touch different controls.
                            If IsSingleStkSystem = False Then
                                LabelControl29.Text = GetCurStock(CInt(DGVSalesItems.Item("itemidcol2", DGVSalesItems.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)

                            Else
                                LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                            End If


                            ' The description handling matches the Direct DC branch: it either
                            ' moves the cursor to quantity or opens GroupControl10 with
                            ' ComboBoxEdit18 focused.
                            If UseItemDescription = False Then
                                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                                DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""

                            Else
                                GroupControl10.Visible = True
                                GroupControl10.Top = TextEdit19.Top


                                ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                                ComboBoxEdit18.Focus()


                            End If

                            DGVSalesItems.Visible = False

                            ' The same Itemmaster lookup as the Direct DC branch, using the id,
                            ' code and name just copied from the sales item row.
                            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                            Dim sqlConnection As New SqlConnection(connectionString)
                            Dim reader As SqlDataReader

                            Try
                                sqlConnection.Open()
                                With DataGridView1
                                    Dim SqlCommand = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim cmd As New SqlCommand(SqlCommand, sqlConnection)
                                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value & "")
                                    cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                    cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                    reader = cmd.ExecuteReader()
                                    If reader.HasRows Then

                                        reader.Read()


                                        ' As in Direct DC, the unit, godown, free and discount
                                        ' values reset only when the old item id differs from the
                                        ' new one.
                                        If Not .Item("olditemidcol", .CurrentRow.Index).Value = .Item("itemidcol", .CurrentRow.Index).Value Then
                                            .Item("qtyunitcol", .CurrentRow.Index).Value = reader.Item("salesper")
                                            .Item("priceunitcol", .CurrentRow.Index).Value = reader.Item("Salesper")


                                            If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                                .Item("godidcol", .CurrentRow.Index).Value = 0
                                                .Item("godnamecol", .CurrentRow.Index).Value = ""

                                            End If

                                            .Item("freecol", .CurrentRow.Index).Value = 0


                                            If UsePartyDisPer Then
                                                .Item("discol", .CurrentRow.Index).Value = CustDisPer

                                            Else
                                                .Item("discol", .CurrentRow.Index).Value = reader.Item("disper")


                                            End If


                                        End If

                                        .Item("mainunitcol", .CurrentRow.Index).Value = reader.Item("mainunit")
                                        .Item("innerunitcol", .CurrentRow.Index).Value = reader.Item("innerunit")
                                        .Item("unitnoscol", .CurrentRow.Index).Value = reader.Item("unitnos")
                                        .Item("decplacecol", .CurrentRow.Index).Value = reader.Item("decimal")
                                        .Item("unittypecol", .CurrentRow.Index).Value = reader.Item("unittype")
                                        ' The mainunit to salesper fields are refreshed on every
                                        ' successful pick, whether or not the item changed.
                                        .Item("salespercol", .CurrentRow.Index).Value = reader.Item("salesper")
                                        'For Sales Tax



                                        If UseSalesTax = True Then
                                            .Item("vatpercol", .CurrentRow.Index).Value = reader.Item("vatper")
                                            .Item("dutytypecol", .CurrentRow.Index).Value = reader.Item("dutytype")

                                        Else
                                            .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                            .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"

                                        End If


                                        LabelControl4.Text = FormatNumber(reader.Item("purchaserate"), 2)
                                        TextEdit20.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))
                                        TextEdit21.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))

                                    Else


                                        ' A missing master row ends the pick here. The Finally
                                        ' block still disposes the connection.
                                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                        DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                        Timer1.Enabled = False
                                        ToolStripStatusLabel1.Visible = False
                                        Exit Sub

                                    End If

                                End With

                            Finally
                                If sqlConnection IsNot Nothing Then
                                    sqlConnection.Dispose()
                                End If
                            End Try
                            ' The duplicate-warning timer and status label are cleared only after
                            ' a successful pick, then the lookup grid is hidden.
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False

                            DGVSalesItems.Visible = False
                        End If


                    End If
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Each character is replaced before the control accepts it.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        ' TCase receives both the typed character and the text already in the field, so its result
        ' can depend on the position in the text.
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)

    End Sub

End Class
