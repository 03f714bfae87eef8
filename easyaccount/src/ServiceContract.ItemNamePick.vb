' Fills the current line of DataGridView1 with an item picked through two editors, TextEdit18 for
' the item code and TextEdit19 for the item name, with DGVItemMaster as the lookup list between
' them. Each change to the name text refills EasyaccountDataSet.ItemMaster, which DGVItemMaster
' shows. Up or Down moves focus into that grid and sets ItemMasterGridIDX to 1 from the code
' editor or 2 from the name editor. Enter or Tab on the name editor copies the highlighted lookup
' row into the line, rejects duplicates, then reads Itemmaster to fill units, price and tax. Enter
' on an empty name can end selection and bring up DataGridView4.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Strings
Imports System.Globalization.CultureInfo
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Imports System.Math
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid only when it has rows, otherwise focus stays here.
    ''' Enter or Tab does one of two things: with blank text it offers to finish selection, and with
    ''' text it commits the lookup grid's current row into DataGridView1's current row.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' Finishing needs more than one row, because the current row is removed on Yes.
                ' For example, with three rows and the blank third row current, Yes leaves two
                ' item rows. With a single row the key is ignored and focus returns to the editor.
                If DataGridView1.RowCount > 1 Then
                    Dim msgboxres As MsgBoxResult
                    msgboxres = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If msgboxres = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' DataGridView1 is left with no current cell before the month columns are
                        ' generated and DataGridView4 is laid over it at the same location.
                        DataGridView1.CurrentCell = Nothing
                        GenerateServiceMonthCols()
                        GenerateColData()
                        DataGridView4.Location = DataGridView1.Location
                        DataGridView4.Visible = True
                        ' Item(3, 0) throws if DataGridView4 has fewer than four columns or no
                        ' rows, so GenerateColData must leave at least one row.
                        DataGridView4.CurrentCell = DataGridView4.Item(3, 0)
                        DGVItemMaster.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else : TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' With text typed but an empty lookup grid, Enter or Tab changes nothing and shows
                ' no message.
                If DGVItemMaster.RowCount > 0 Then
                    ' The three values are captured before TextEdit19.Text is assigned, because
                    ' that assignment raises TextChanged, which refills the lookup grid and can
                    ' move its current row.
                    Dim selName As Object = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    Dim selCode As Object = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    Dim selId As Object = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                    TextEdit19.Text = selName
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = selCode
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = selName
                    Dim j As Integer
                    ' The duplicate check runs for every current row, the first included:
                    ' every other row is compared on columns 1 and 2 by position. The code and
                    ' name written just above are already in the row, so a match means the same
                    ' item is already selected.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        For j = 0 To DataGridView1.RowCount - 1
                            ' Item(1, j).RowIndex is j itself, so only the current row is skipped.
                            ' Equality on the Object values is late-bound.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, j).RowIndex Then
                                If DataGridView1.Item(1, j).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(2, j).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' On a duplicate only column 2 is blanked. Item id, price
                                        ' and units are not written for this row because the sub
                                        ' exits here.
                                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' These lines run only when no duplicate was found. Sales order id and
                    ' purchase price always start at zero for a picked item.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = selId
                    DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0
                    DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = 0

                    ' Without item descriptions, the cursor jumps straight to the quantity cell
                    ' and any old description is cleared. With them, GroupControl10 is shown level
                    ' with TextEdit19, and TextEdit29 is loaded with the row's current description
                    ' for editing.
                    If UseItemDescription = False Then
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top
                        TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        TextEdit29.Focus()
                    End If

                    ' The label shows GetLastPrice for this customer and item id under "Service".
                    ' It is filled before the Itemmaster check, so it is set even when that check
                    ' fails.
                    LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Service")

                    ' The lookup grid was made visible again by the TextChanged raised at the name
                    ' assignment above, so it is hidden here.
                    DGVItemMaster.Visible = False

                    Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    ' The Using block closes the connection on every path out, including the Exit
                    ' Sub in the not-found branch.
                    Using MyCOn As New SqlConnection(ConString)

                        MyCOn.Open()


                        With DataGridView1
                            ' The item must match on id, code, name and company together. A row
                            ' that differs in any one of them counts as missing and takes the
                            ' restore branch below.
                            Dim st6 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim Scom6 As SqlCommand = New SqlCommand(st6, MyCOn)
                            Scom6.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            Scom6.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                            Scom6.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                            Scom6.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            Dim SdrItmFind As SqlDataReader = Scom6.ExecuteReader()
                            If SdrItmFind.HasRows = True Then
                                SdrItmFind.Read()
                                ' Units, price, free quantity and discounts are reset only when
                                ' the item id differs from olditemidcol. Re-picking the item the
                                ' line already held keeps its entered price and discounts. The
                                ' unit and tax fields below are refreshed either way.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = SdrItmFind("Salesper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = SdrItmFind("Salesper")


                                    ' The price source is chosen in this order: a non-empty
                                    ' PriceGrp uses that group's price, otherwise the customer's
                                    ' pricetype in partymast. For example, with PriceGrp empty and
                                    ' pricetype "MRP Price", pricecol gets the item's mrp
                                    ' formatted with CSGenDecNos.
                                    If PriceGrp <> "" Then
                                        Dim st7 As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                        Dim Scom7 As SqlCommand = New SqlCommand(st7, MyCOn)
                                        Scom7.Parameters.AddWithValue("@groupname", PriceGrp)
                                        Scom7.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                        Scom7.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                        Scom7.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                        Scom7.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                        Dim Sdr7 As SqlDataReader = Scom7.ExecuteReader
                                        If Sdr7.HasRows Then
                                            Sdr7.Read()
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(Sdr7("price"), CSGenDecNos)
                                        Else
                                            ' The customer has a price group but the item has no
                                            ' row in it, so the item's own sales rate is used.
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(SdrItmFind("Salesrate"), CSGenDecNos)
                                        End If
                                    Else
                                        Dim st8 As String = "SELECT pricetype FROM partymast WHERE partyid=@partyid"
                                        Dim Scom8 As SqlCommand = New SqlCommand(st8, MyCOn)
                                        Scom8.Parameters.AddWithValue("@partyid", CustomerID)
                                        ' CloseConnection makes closing Sdr8 also close MyCOn. The
                                        ' Using block still disposes the connection at its end.
                                        Dim Sdr8 As SqlDataReader = Scom8.ExecuteReader(CommandBehavior.CloseConnection)
                                        If Sdr8.HasRows Then
                                            Sdr8.Read()
                                            ' A pricetype other than these three strings leaves
                                            ' pricecol unchanged.
                                            If Sdr8("pricetype") = "Purchase Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(SdrItmFind("purchaserate"), CSGenDecNos)

                                            ElseIf Sdr8("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(SdrItmFind("salesrate"), CSGenDecNos)
                                            ElseIf Sdr8("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(SdrItmFind("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            ' No partymast row for CustomerID falls back to the
                                            ' sales rate.
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(SdrItmFind("salesrate"), CSGenDecNos)
                                        End If
                                    End If
                                    ' Free quantity is set numerically to 0, while both discount
                                    ' columns hold the text "0.00".
                                    .Item("freecol", .CurrentRow.Index).Value = 0
                                    .Item("discol", .CurrentRow.Index).Value = "0.00"
                                    .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                End If
                                ' The unit layout, decimal places and Salesper are copied on every
                                ' successful lookup, whichever price branch ran.
                                .Item("mainunitcol", .CurrentRow.Index).Value = SdrItmFind("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = SdrItmFind("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = SdrItmFind("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = SdrItmFind("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = SdrItmFind("unittype")
                                .Item("Salespercol", .CurrentRow.Index).Value = SdrItmFind("Salesper")

                                ' With sales tax off, every item gets "0.00" VAT and duty type
                                ' "Exempt", whatever Itemmaster holds.
                                If UseSalesTax = True Then
                                    .Item("vatpercol", .CurrentRow.Index).Value = SdrItmFind("vatper")
                                    .Item("dutytypecol", .CurrentRow.Index).Value = SdrItmFind("dutytype")
                                Else
                                    .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                    .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                End If


                                ' The masks for TextEdit20 and TextEdit21 are built by TextMask
                                ' from the item's decimal places just stored in decplacecol.
                                ' TextEdit22 and TextEdit23 always use 2.
                                TextEdit20.Properties.Mask.EditMask = TextMask(DataGridView1.Item("decplacecol", DataGridView1.CurrentRow.Index).Value)
                                TextEdit21.Properties.Mask.EditMask = TextMask(DataGridView1.Item("decplacecol", DataGridView1.CurrentRow.Index).Value)
                                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                TextEdit23.Properties.Mask.EditMask = TextMask(2)
                            Else
                                ' On a missing item the line keeps the code, name, id and zeroed
                                ' fields written above, and the cursor goes back to the item-name
                                ' column.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using


                    ' This success path stops Timer1, hides the status label and hides the lookup
                    ' grid.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each typed character is replaced by TCase's result for that character and the editor's
    ''' current text.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Every text change shows the lookup grid and refills the ItemMaster table through one of
    ''' eight adapter queries. CSUseItemFilter adds ComboBoxEdit11.Text and "Service" as filters. A
    ''' non-blank code in the current row adds that code, and non-blank text switches to the Like
    ''' variant. For example, with the filter off, code "A1" and text "sc", FillByItemCodeNameLike
    ''' is called with company, "A1", year and "sc". A failed fill only shows the exception message.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                ' A blank or Nothing code cell selects the queries that do not filter by code.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' The code and year arguments come in a different order here than in
                            ' the filtered query at 249, so each call must keep its own adapter's
                            ' parameter order.
                            Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(Me.TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Service")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Service")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Service")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Service")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Typed characters in the code editor pass through TCase the same way as in the name editor.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Up or Down moves into the lookup grid with ItemMasterGridIDX set to 1. On Enter or Tab,
    ''' blank text moves the cursor to the item-name column without any lookup. Text with lookup
    ''' rows replaces the typed text with the current row's code and also moves to the name column.
    ''' Only the editor receives that code, not DataGridView1. An empty lookup clears the text,
    ''' shows the status and a message, and keeps focus here.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVItemMaster.Focus()

            Else
                TextEdit18.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVItemMaster.RowCount > 0 Then
                    TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            End If
        End If

    End Sub


End Class
