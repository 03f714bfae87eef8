' Handles data entry for the daily usage grid: loading the saved rows for a date, picking items
' through a lookup grid, and writing the separate editors' text back into grid cells. Enter or Tab
' in the date editor calls LoadData, which fills DataGridView1 from the dailyusage table and sets
' modkey to 2 when rows exist or 1 when none. Each change in TextEdit2 refills the lookup grid
' DGVItemMaster, and Enter there copies the chosen item's code, price, stock and unit settings
' into the current row before focus moves to quantity. The quantity editor then sends focus to the
' godown picker, the unit cell or the cost centre cell. The editors share state with the grid
' through their Visible flag, which CellLeave checks before copying their text.
Imports System.Windows.Forms
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Columns 1 to 5 are each paired with one editor; leaving that cell copies the editor's text
    ''' into it and hides the editor. A hidden editor means nothing is pending, so the handler exits
    ''' without touching the cell, e.g. leaving column 4 while ComboBoxEdit1 is hidden keeps the
    ''' stored unit. Any other column index is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit3.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                TextEdit3.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit4.Text
                TextEdit4.Visible = False
            End If
        End With
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' A fully selected date text is deselected before the key is examined.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' When the reload finds nothing and the grid is empty, a blank first row is added with
        ' olditemidcol 0, so the item-change check in DGVItemMaster_KeyDown treats whatever item
        ' is picked as new and resets its quantity and unit.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            LoadData()
            With DataGridView1
                If .RowCount <= 0 Then
                    .Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                End If
                ' Focus lands on the first item code cell and row 0 gets serial number 1 whether
                ' or not saved rows were loaded.
                .CurrentCell = .Item("itemcodecol", 0)
                .Item("slnocol", 0).Value = 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads every dailyusage row for the chosen date, the current accounting year and the company,
    ''' ordered by slno, and rebuilds the grid from them. The date is sent as MM/dd/yyyy text and a
    ''' null CurAcYear is sent as an empty string. When rows exist the grid is cleared and refilled
    ''' and modkey becomes 2; when none exist the grid is left as it was and modkey becomes 1. Any
    ''' exception is shown in a message box.
    ''' </summary>
    Private Sub LoadData()
        Try
            Dim Total As Decimal = 0
            Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(constring)
            con.Open()
            Dim sql As String = "SELECT * FROM dailyusage WHERE date=@date and year=@year and compid=@compid order by slno"
            Dim da As New SqlCommand(sql, con)
            da.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            da.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            da.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = da.ExecuteReader
            Dim i As Integer
            If dr.HasRows = True Then
                i = 0
                DataGridView1.Rows.Clear()
                ' DGVLoad is True only while the loop adds rows and is set back to False once
                ' every row is read.
                DGVLoad = True
                Do While dr.Read = True
                    modkey = 2
                    With DataGridView1
                        .Rows.Add()
                        ' Serial numbers are renumbered from 1 in read order rather than copied,
                        ' so stored slno values 1, 3, 4 are shown as 1, 2, 3.
                        .Item("slnocol", i).Value = i + 1
                        .Item("itemcodecol", i).Value = dr.Item("itemcode")
                        .Item("itemnamecol", i).Value = dr.Item("itemname")
                        ' The quantity keeps the item's decimal places only when it was recorded
                        ' in the main unit; in any other unit it is shown with no decimals, e.g.
                        ' 2.5 with decplace 3 in the main unit shows as 2.500.
                        If dr.Item("qtyunit") = dr.Item("mainunit") Then
                            .Item("qtycol", i).Value = FormatNumber(dr.Item("qty"), CInt(dr.Item("decplace")))
                        Else
                            .Item("qtycol", i).Value = FormatNumber(dr.Item("qty"), 0)
                        End If
                        .Item("qtyunitcol", i).Value = dr.Item("qtyunit")
                        .Item("itemidcol", i).Value = dr.Item("itemid")
                        .Item("mainunitcol", i).Value = dr.Item("mainunit")
                        .Item("innerunitcol", i).Value = dr.Item("innerunit")
                        .Item("unitnoscol", i).Value = dr.Item("unitnos")
                        .Item("unittypecol", i).Value = dr.Item("unittype")
                        .Item("decplacecol", i).Value = dr.Item("decplace")
                        .Item("pricecol", i).Value = dr.Item("price")
                        .Item("priceunitcol", i).Value = dr.Item("priceunit")
                        .Item("costcentrecol", i).Value = dr.Item("costcentre")
                        .Item("costcentreidcol", i).Value = dr.Item("costcentreid")
                        .Item("godnamecol", i).Value = dr.Item("godname")
                        .Item("godidcol", i).Value = dr.Item("godid")
                        ' olditemidcol remembers the item that came from the database, letting
                        ' DGVItemMaster_KeyDown tell whether the user has swapped the item on a
                        ' saved row.
                        .Item("olditemidcol", i).Value = dr.Item("itemid")
                        i = i + 1
                    End With
                Loop
                DGVLoad = False
                Exit Sub
            Else
                modkey = 1
                Exit Sub
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Number & "- " & Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the lookup grid and sets DGVIndex to 1, so Enter there fills
    ''' this code editor instead of the whole row. Enter or Tab with a blank code skips to the item
    ''' name cell; otherwise a code is required from the lookup grid.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
                DGVIndex = 1
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                With DataGridView1
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                End With
            ElseIf DGVItemMaster.RowCount > 0 Then
                With DataGridView1
                    ' The typed text is replaced by the code on the lookup grid's current row, so
                    ' a partial code becomes the full one.
                    TextEdit1.Text = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' Timer1 runs while the warning is pending; each successful path disables it and
                ' hides the status label.
                ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select ITEM CODE..!!", "ITEM CODE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab commits the lookup grid's current row. DGVIndex 1 only fills TextEdit1 with the
    ''' code; DGVIndex 2 fills the current row of DataGridView1 with code, name, id, price, stock,
    ''' unit settings and possibly a reset quantity.
    ''' </summary>
    Private Sub DGVItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If DGVIndex = 1 Then
                With DataGridView1
                    TextEdit1.Text = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If

            If DGVIndex = 2 Then
                With DataGridView1
                    .Item("itemcodecol", .CurrentRow.Index).Value = DGVItemMaster.Item("itemcodecol1", DGVItemMaster.CurrentRow.Index).Value
                    TextEdit2.Text = DGVItemMaster.Item("itemnamecol1", DGVItemMaster.CurrentRow.Index).Value
                    .Item("itemidcol", .CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                    ' GetLastPurchasePrice returns price-to-unit pairs and each pair overwrites
                    ' the row, so with several pairs the last one enumerated wins, and an empty
                    ' result leaves the earlier price and price unit untouched.
                    Dim MyDic As Dictionary(Of Decimal, String) = GetLastPurchasePrice(CInt(.Item("itemidcol", .CurrentRow.Index).Value), DateEdit1.DateTime)
                    Dim TempPair As KeyValuePair(Of Decimal, String)
                    For Each TempPair In MyDic
                        .Item("pricecol", .CurrentRow.Index).Value = (TempPair.Key)
                        .Item("priceunitcol", .CurrentRow.Index).Value = TempPair.Value
                    Next

                    ' The stock label comes from GetCurStock by item id, or from SingleStock by
                    ' name and code when IsSingleStkSystem is set.
                    If IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit2.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = SingleStock.GetSingleItemStock(TextEdit2.Text, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Dim con As New SqlConnection(constring)
                    Try
                        con.Open()
                        ' The unit settings are matched on item id, trimmed item name and company
                        ' together; when nothing matches, the unit columns keep their previous
                        ' values and the quantity is not reset.
                        Dim txt As String = "SELECT salesper, mainunit, innerunit, unitnos, unittype, decimal, itemid, purper FROM itemmaster WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
                        Dim cmd As New SqlCommand(txt, con)
                        cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit2.Text))
                        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim DRdr As SqlDataReader
                        DRdr = cmd.ExecuteReader
                        If DRdr.HasRows Then
                            DRdr.Read()
                            .Item("mainunitcol", .CurrentRow.Index).Value = DRdr.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = DRdr.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = DRdr.Item("unitnos")
                            .Item("unittypecol", .CurrentRow.Index).Value = DRdr.Item("unittype")
                            .Item("decplacecol", .CurrentRow.Index).Value = DRdr.Item("decimal")

                            ' The quantity editor's mask follows the item's decimal places, so
                            ' TextEdit3 accepts the same precision that LoadData displays.
                            Me.TextEdit3.Properties.Mask.EditMask = CurBalance.TextMask(CByte(DRdr.Item("decimal")))

                            ' Quantity is reset to 0 and the unit set to the item's purper value
                            ' only when the picked item differs from olditemidcol, so picking the
                            ' same item again keeps the entered quantity. A blank godown id is
                            ' normalised to 0 with an empty name.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtycol", .CurrentRow.Index).Value = 0
                                .Item("qtyunitcol", .CurrentRow.Index).Value = DRdr.Item("purper")
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                            End If
                        End If
                    Finally
                        ' The connection is disposed even when the read throws; with no Catch, the
                        ' exception still leaves the handler.
                        If Not con Is Nothing Then con.Dispose()
                    End Try
                    ' Focus moves to quantity, and the lookup grid is hidden after the status
                    ' timer is stopped.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab validates the quantity with Val, which reads only the leading number, so "abc"
    ''' gives 0 and is rejected while "5x" gives 5 and is accepted. A rejected value resets the
    ''' editor to 0 and keeps focus there.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If Val(TextEdit3.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " USAGE QUANTITY..!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " USAGE QUANTITY..!", MsgBoxStyle.Information, "USAGE QUANTITY..?!")
                    TextEdit3.Text = 0
                    TextEdit3.Focus()
                Else
                    .Item("qtycol", .CurrentRow.Index).Value = TextEdit3.Text
                    ' With several godowns in use, GroupControl5 is shown level with the quantity
                    ' editor and prefilled with the row's godown name when its id is above 0.
                    If CSInvUseMultiGodown = True Then
                        GroupControl5.Visible = True
                        GroupControl5.Top = TextEdit3.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' Without godowns, a "Multiple" unit type sends focus to the unit cell so
                        ' a unit can be chosen; any other type skips straight to the cost centre.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("costcentrecol", .CurrentRow.Index)
                        End If
                    End If

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opening the dropdown on focus shows the unit list as soon as the unit cell is reached.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Choosing the inner unit truncates the quantity to a whole number with Int, e.g.
                ' 3.75 becomes 3; other units keep the decimals.
                If ComboBoxEdit1.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                .CurrentCell = .Item("costcentrecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns focus to the first row's item code cell and hides GroupControl3.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        With DataGridView1
            .CurrentCell = .Item("itemcodecol", 0)
        End With
        GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' Every change refills the lookup grid through TAItemMaster, choosing one of eight queries
    ''' from three tests: whether the item filter is on, whether the row already has an item code
    ''' and whether the name text is blank. Filtered queries pass "Daily Usage" twice. A failed fill
    ''' only shows its message, leaving the lookup grid with whatever rows it holds.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                ' A blank code searches by name alone; a present code narrows the search to that
                ' code.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit2.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit2.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit2.Text, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit2.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit2.Text, "Daily Usage", "Daily Usage")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

End Class
