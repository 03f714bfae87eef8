' Drives keyboard entry on the godown transfer form. The user picks the from godown, then the to
' godown, then items row by row in DataGridView1, then a remark. Typing in a text box refills a
' lookup grid (DGVGodownMast or DGVItemMaster) through table adapters. Up/Down moves focus into
' that grid, and Enter/Tab copies the highlighted row back into the form. GodFocus and
' ItemMasterGridIDX record which box opened a grid. FrGodID must be set before the to godown is
' chosen, because the to-godown check compares against it.
Imports easyaccount
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Namespace Global.easyaccount
Partial Public Class GodownTransfer
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FROM GODOWN, TO GODOWN PROPERTIES"

    ''' <summary>
    ''' Handles the to-godown box. Enter/Tab takes the highlighted DGVGodownMast row, rejects it if
    ''' it matches FrGodID, and otherwise starts the item grid. This logic is repeated in
    ''' DGVGodownMast_KeyDown under GodFocus = 2, so a change here must be made there as well.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown

        ' Up/Down hands focus to the lookup grid only when it has rows, so arrow keys on an empty
        ' list leave the cursor in the box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVGodownMast.RowCount > 0 Then
                DGVGodownMast.Focus()
                ' Value 2 tells DGVGodownMast_KeyDown to fill the to-godown fields rather than the
                ' from-godown fields when Enter is pressed inside the grid.
                GodFocus = 2
            Else
                TextEdit8.Focus()
            End If
        End If

        ' Whatever row is current in DGVGodownMast is taken, even if the typed text only partly
        ' matches it. The grid holds rows from the last FillByGodown or FillByGodownLike run by
        ' TextEdit8_TextChanged.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If DGVGodownMast.RowCount > 0 Then

                With DGVGodownMast
                    ' The id is read before validation so it can be compared with the from godown
                    ' chosen earlier through TextEdit1 or the grid.
                    ToGodID = DGVGodownMast("godownidcol", DGVGodownMast.CurrentRow.Index).Value

                    'VALIDATIONS CODE STARTS
                    If ToGodID = FrGodID Then
                        ' ToGodID is reset to 0 so no stale equal id stays stored after the
                        ' selection is rejected.
                        ToGodID = 0
                        Me.ToolStripStatusLabel1.Text = "Please Select DIFFERENT TO GODOWN NAME..!!"
                        Me.Timer1.Enabled = True
                        XtraMessageBox.Show(ToolStripStatusLabel1.Text, "WRONG SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Clearing the text fires TextEdit8_TextChanged, which reloads the full
                        ' godown list for the company and shows the grid again.
                        TextEdit8.Text = ""
                        TextEdit8.Focus()
                        Exit Sub
                    End If
                    'VALIDATIONS CODE ENDS

                    TextEdit8.Text = DGVGodownMast("godownnamecol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit7.Text = DGVGodownMast("streetcol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit6.Text = DGVGodownMast("areacol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit5.Text = DGVGodownMast("placecol", DGVGodownMast.CurrentRow.Index).Value
                End With

                ' On a valid choice, Timer1 is stopped and the status label hidden, the reverse of
                ' what the error branches do.
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False

                DGVGodownMast.Visible = False

                ' The first item row is created only when the grid is empty. Choosing a to godown
                ' again later keeps the existing rows and just returns the cursor to row 0.
                If DataGridView1.RowCount = 0 Then
                    DataGridView1.Rows.Add()
                    ' Column 0 holds the serial number. Here the new row is at index 0, so the
                    ' cell gets 0 + 1 = 1.
                    DataGridView1(0, 0).Value = DataGridView1.CurrentRow.Index + 1 'Serial number Increment
                End If
                ' Column 1 of row 0 is where item selection starts.
                DataGridView1.CurrentCell = DataGridView1(1, 0)
            Else
                ' Reached when the filter text matched no godown. The box is cleared, which
                ' reloads the unfiltered list.
                Me.ToolStripStatusLabel1.Text = "Please Select TO GODOWN NAME..!!"
                Me.Timer1.Enabled = True
                XtraMessageBox.Show(ToolStripStatusLabel1.Text, "GODOWN NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit8.Text = ""
                TextEdit8.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the text
        ' typed so far. The same pattern is used for every text box in this file.
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub
#End Region

#Region "ITEM NAME, CODE PROPERTIES"
    ''' <summary>
    ''' Fills the item lookup grid when the item-code box gets focus. CSUseItemFilter chooses
    ''' between the plain queries and the F queries, which take "Godown Transfer" twice as extra
    ''' arguments. Blank text loads every item for the company and year. Otherwise the Like query
    ''' uses the typed text. A failed fill only shows the message and leaves the grid with its
    ''' previous rows.
    ''' </summary>
    Private Sub TextEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.GotFocus
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit11.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Godown Transfer", "Godown Transfer")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit11.Text, "Godown Transfer", "Godown Transfer")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub

    ''' <summary>
    ''' Fills the item-name lookup for the current item row. There are 2 × 2 × 2 = 8 cases. The
    ''' filter flag picks plain or F queries. A blank item code cell in the row searches by name
    ''' alone, otherwise the search is limited to that code. Blank name text loads all matches,
    ''' otherwise a Like query uses the typed name.
    ''' </summary>
    Private Sub TextEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit12.GotFocus
        DGVItemMaster.Visible = True

        With DataGridView1
            If CSUseItemFilter = False Then
                ' Reads the current row of DataGridView1, so a row must be current when this box
                ' gets focus.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit12.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit12.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit12.Text, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit12.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit12.Text, "Godown Transfer", "Godown Transfer")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles item selection into the current row of DataGridView1. With Enter on blank text, the
    ''' entry can be finished. Otherwise the highlighted item is copied in, checked for duplicates,
    ''' its stock is shown, and its unit details are loaded from Itemmaster.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ' Value 2 marks that the item grid was entered from the item-name box.
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit12.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Blank text on Enter means no further item. It can only finish the entry when at
            ' least one earlier row exists, so the first row can never be removed here.
            If Trim(TextEdit12.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim AskDelLastRow As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If AskDelLastRow = MsgBoxResult.Yes Then
                        ' Removes the current row, the empty row the user was on, and hands focus
                        ' to the remark box TextEdit9. For example, with rows 0 to 2 and row 2
                        ' blank, rows 0 and 1 remain.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        TextEdit9.Focus()

                        DGVItemMaster.Visible = False

                    Else
                        TextEdit12.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit12.Focus()
                    Exit Sub
                End If
            ElseIf DGVItemMaster.RowCount > 0 Then

                ' Code and name are written into the row before the duplicate check below, so they
                ' are present when compared against other rows.
                TextEdit12.Text = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                'ADDING ITEM FROM BELOW LINE----------------------------
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' The item id is written only after this loop, so a rejected duplicate never
                    ' sets the id cell. The code and name cells above are already filled by then,
                    ' and only column 1 is cleared on rejection. The first row is checked too.
                    For i = 0 To DataGridView1.RowCount - 1
                        ' Item(1, i).RowIndex is i, so this skips only the current row. With the
                        ' current row 2, rows 0 and 1 are compared. A match needs both the code
                        ' and the name to be equal.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1.Item("itemcodecol", i).Value = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value AndAlso _
                                DataGridView1.Item("itemnamecol", i).Value = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value Then

                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit12, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show(ToolStripStatusLabel1.Text, "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                TextEdit12.Text = ""
                                TextEdit12.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                'ADDING ITEM ABOVE LINE---------------------------

                DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                ' IsSingleStkSystem chooses the stock source. GetCurStock works from the item id,
                ' the name and CSToDate. GetSingleItemStock works from the row's name and code.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = CurStockFunctions.GetCurStock(DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit12.Text, CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If


                ' The cursor moves to the quantity column before the Itemmaster lookup. If the
                ' lookup fails, it is moved back to the item name column.
                DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)

                DGVItemMaster.Visible = False

                ' A separate connection from the MyConnectionString app setting is used to read
                ' the unit fields. The typed table adapter's ItemMaster table has no role here.
                Dim MyDB As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim MyCon As New SqlConnection(MyDB)
                Try
                    MyCon.Open()
                    With DataGridView1
                        Dim MyStr As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim MyCmd As New SqlCommand(MyStr, MyCon)
                        MyCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        ' Appending "" turns a Nothing cell value into an empty string, so the
                        ' parameter always has a string value.
                        MyCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                        MyCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                        MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim MyDR As SqlDataReader

                        MyDR = MyCmd.ExecuteReader
                        ' Only the first matching row is read. id, code, name and company together
                        ' are expected to pick one item.
                        If MyDR.HasRows Then
                            MyDR.Read()
                            .Item("qtyunitcol", .CurrentRow.Index).Value = MyDR.Item("purper")
                            .Item("mainunitcol", .CurrentRow.Index).Value = MyDR.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = MyDR.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = MyDR.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = MyDR.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = MyDR.Item("unittype")
                            ' The quantity box's mask is built by TextMask from the item's decimal
                            ' count, so quantities follow the item's decimal places.
                            TextEdit13.Properties.Mask.EditMask = TextMask(CByte(MyDR.Item("decimal")))
                        Else
                            ' No Itemmaster row matched. The code, name, id and stock already
                            ' written to the row stay in place, and the cursor goes back to the
                            ' name column.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                Finally
                    ' Dispose also closes the connection. This runs on both the found and the
                    ' not-found exit.
                    If MyCon IsNot Nothing Then
                        MyCon.Dispose()
                    End If
                End Try

                ' Reached only after the unit fields were loaded. It clears any leftover
                ' duplicate-warning state in the status label.
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False

                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit12.Text)
    End Sub
#End Region

#Region "ENTER PROPERTY OF REMARK TEXT CONTROL"
    ''' <summary>
    ''' Enter/Tab in the remark box shows GroupControl5 and moves focus to SimpleButton1, the last
    ''' step of keyboard entry.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub
#End Region

#Region "FROM GODOWN, TO GODOWN CODE, NAME PROPERTIES"
    ''' <summary>
    ''' Every text change refills GodownMast for the company: the full list when the text is blank,
    ''' otherwise the Like query with the typed text. TextEdit8_TextChanged fills the same table, so
    ''' both boxes share one lookup grid, which holds whichever box changed last.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        DGVGodownMast.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles the from-godown box. The same grid-row copy is done in DGVGodownMast_KeyDown under
    ''' GodFocus = 1.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVGodownMast.RowCount > 0 Then
                DGVGodownMast.Focus()
                ' Value 1 tells DGVGodownMast_KeyDown to fill the from-godown fields.
                GodFocus = 1
            Else
                TextEdit1.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' No to-godown comparison is made here. The clash is checked only when the to godown
            ' is chosen.
            If DGVGodownMast.RowCount > 0 Then
                With DGVGodownMast
                    TextEdit1.Text = DGVGodownMast("godownnamecol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit2.Text = DGVGodownMast("streetcol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit3.Text = DGVGodownMast("areacol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit4.Text = DGVGodownMast("placecol", DGVGodownMast.CurrentRow.Index).Value
                    ' Setting the text above fires TextEdit1_TextChanged and refills the grid, so
                    ' the id is read after the refill. The current row is then the first row of
                    ' the refreshed list.
                    FrGodID = DGVGodownMast("godownidcol", DGVGodownMast.CurrentRow.Index).Value
                End With

                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False

                DGVGodownMast.Visible = False

                ' Moving straight to the to-godown box keeps the from-then-to order that the
                ' equality check relies on.
                TextEdit8.Focus()
            Else
                Me.ToolStripStatusLabel1.Text = "Please Select FROM GODOWN NAME..!!"
                Me.Timer1.Enabled = True
                XtraMessageBox.Show(ToolStripStatusLabel1.Text, "GODOWN NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter/Tab inside the godown grid commits the highlighted row to whichever box opened the
    ''' grid, as recorded in GodFocus. Neither block changes GodFocus, so at most one of them runs.
    ''' </summary>
    Private Sub DGVGodownMast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGodownMast.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' The from-godown branch sets the text before FrGodID, as TextEdit1_KeyDown does, so
            ' the id comes from the current row after TextChanged refills the grid.
            If GodFocus = 1 Then

                With DGVGodownMast
                    TextEdit1.Text = DGVGodownMast("godownnamecol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit2.Text = DGVGodownMast("streetcol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit3.Text = DGVGodownMast("areacol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit4.Text = DGVGodownMast("placecol", DGVGodownMast.CurrentRow.Index).Value
                    FrGodID = DGVGodownMast("godownidcol", DGVGodownMast.CurrentRow.Index).Value
                End With

                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False

                DGVGodownMast.Visible = False

                TextEdit8.Focus()

            End If

            ' In the to-godown branch the id is read and checked first. The name is written only
            ' after the check passes.
            If GodFocus = 2 Then
                With DGVGodownMast
                    ToGodID = DGVGodownMast("godownidcol", DGVGodownMast.CurrentRow.Index).Value

                    'VALIDATIONS CODE STARTS
                    If ToGodID = FrGodID Then
                        ToGodID = 0
                        Me.ToolStripStatusLabel1.Text = "Please Select DIFFERENT TO GODOWN NAME..!!"
                        Me.Timer1.Enabled = True
                        XtraMessageBox.Show(ToolStripStatusLabel1.Text, "WRONG SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextEdit8.Text = ""
                        TextEdit8.Focus()
                        Exit Sub
                    End If
                    'VALIDATIONS CODE ENDS

                    TextEdit8.Text = DGVGodownMast("godownnamecol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit7.Text = DGVGodownMast("streetcol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit6.Text = DGVGodownMast("areacol", DGVGodownMast.CurrentRow.Index).Value
                    TextEdit5.Text = DGVGodownMast("placecol", DGVGodownMast.CurrentRow.Index).Value

                End With

                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False

                DGVGodownMast.Visible = False

                ' The serial is 1 because the single new row has index 0. An existing grid only
                ' has its cursor reset to row 0, column 1.
                If DataGridView1.RowCount = 0 Then
                    DataGridView1.Rows.Add()
                    DataGridView1(0, 0).Value = DataGridView1.CurrentRow.Index + 1 'Serial number Increment
                End If
                DataGridView1.CurrentCell = DataGridView1(1, 0)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Refills the shared godown lookup from the to-godown box's text, in the same way as
    ''' TextEdit1_TextChanged.
    ''' </summary>
    Private Sub TextEdit8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.TextChanged
        DGVGodownMast.Visible = True
        If Trim(TextEdit8.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, TextEdit8.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
#End Region


End Class
End Namespace
