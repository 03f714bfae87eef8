' Drives keyboard entry of line items into DataGridView1: item code in TextEdit18, a pick from a
' lookup grid, then quantity and unit, plus the list of delivery reference numbers in
' ComboBoxEdit1. ComboBoxEdit6 picks the lookup grid: "Direct DC" uses DGVAllItemMaster and "Order
' DC" uses DGVItemMaster. AllItemGridIDX and ItemMasterGridIDX record which field opened a grid,
' and the grid's key handler uses that value to decide what to fill. After an item is picked, its
' unit details are read from the Itemmaster table into hidden row columns. Those columns then
' steer the quantity and unit handlers to the godown panel, the unit cell or the next row. Timer1
' and ToolStripStatusLabel1 are switched on together with each warning and off again after each
' successful step.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Up or Down moves focus into the lookup grid for the current mode, or keeps it in TextEdit18
    ''' if that grid has no rows. Enter or Tab commits a code, and any ComboBoxEdit6 text other than
    ''' the two modes does nothing.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        ' itemcode keydown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                If DGVAllItemMaster.RowCount > 0 Then
                    ' ItemMasterGridIDX is set to 1 on the Order DC path below. That tells
                    ' ItemMasterDataGridView_KeyDown to copy only the code back into TextEdit18,
                    ' not to fill the whole row as it does for value 2.
                    AllItemGridIDX = 2
                    DGVAllItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If

            ElseIf ComboBoxEdit6.Text = "Order DC" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            End If
        End If
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                ' A blank code is accepted and the cursor moves to the item name column, so the
                ' item can be chosen by name instead.
                If Trim(TextEdit18.Text) = "" Then
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                ElseIf DGVAllItemMaster.RowCount > 0 Then
                    ' The typed text is replaced by the code in the lookup grid's current row,
                    ' which may differ from what was typed.
                    TextEdit18.Text = Me.DGVAllItemMaster.Item("ItemCodeCol2", DGVAllItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' A code typed while the lookup grid is empty is cleared and rejected, and
                    ' focus stays here until a valid entry or a blank is given.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            ElseIf ComboBoxEdit6.Text = "Order DC" Then
                If Trim(TextEdit18.Text) = "" Then
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                ElseIf DGVItemMaster.RowCount > 0 Then
                    TextEdit18.Text = Me.DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' On Enter or Tab with a current row, mode 1 returns the code to TextEdit18. Mode 2 writes the
    ''' picked item into DataGridView1's current row, rejects duplicates, shows stock and loads the
    ''' unit settings.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown

        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab)) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = Me.DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = Me.DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' Code and name go into the line row before the duplicate loop, because that loop
                ' compares the current row's own cells with every other row.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For J As Integer = 0 To DataGridView1.RowCount - 1
                        ' Rows are compared by position on columns 1 and 2, the item code and
                        ' name. Index J is the row itself, so the current row is skipped. The
                        ' check runs for every current row, the first one included.
                        If (DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, J).RowIndex) AndAlso DataGridView1.Item(2, J).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value AndAlso DataGridView1.Item(1, J).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                            Timer1.Enabled = True
                            Me.ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' On a duplicate, only the cell at position 1 and TextEdit19 are
                            ' cleared. Exit Sub then leaves itemidcol, the stock label and the
                            ' unit columns as they were.
                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                            TextEdit19.Text = ""
                            TextEdit19.Focus()
                            Exit Sub
                        End If
                    Next
                End If
                ' itemidcol is set only after the duplicate check passes, and the Itemmaster query
                ' below filters on it.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                ' current stock get
                If GeneralSetting.IsSingleStkSystem = False Then
                    ' With separate stock tracking, stock is looked up by item id, name and
                    ' CSToDate. The single-stock branch uses the name and code from the row
                    ' instead, and either result is shown as text.
                    LabelControl29.Text = CurStockFunctions.GetCurStock(Me.DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' UseItemDescription picks the next stop. Either the quantity cell, with any
                ' description cleared, or the description panel placed level with TextEdit19 and
                ' preloaded with the row's description.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If
                DGVItemMaster.Visible = False
                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using mySqlConnection As New SqlClient.SqlConnection(connectionString)
                    mySqlConnection.Open()
                    With DataGridView1
                        ' The master row must match id, code, name and company together. If any of
                        ' the four has changed in Itemmaster since the lookup grid was filled, no
                        ' row comes back and the else branch runs.
                        Dim mySQLquery As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim rowItemSet As SqlCommand = New SqlCommand(mySQLquery, mySqlConnection)
                        rowItemSet.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        rowItemSet.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        rowItemSet.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        rowItemSet.Parameters.AddWithValue("@compid", MyCompanyID)

                        Dim myItemReader As SqlDataReader = rowItemSet.ExecuteReader()

                        If myItemReader.HasRows Then
                            myItemReader.Read()
                            ' mainunit, innerunit, unitnos, unittype, decplace
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = myItemReader("Salesper")
                                ' A blank godown id becomes 0 with an empty name, while a godown
                                ' already chosen is kept.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("lotnocol", .CurrentRow.Index).Value = 0
                            End If

                            .Item("mainunitcol", .CurrentRow.Index).Value = myItemReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = myItemReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = myItemReader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = myItemReader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = myItemReader("unittype")
                            ' The quantity editor's mask follows the item's decimal places, so the
                            ' quantity typed next is limited to that precision.
                            TextEdit20.Properties.Mask.EditMask = TextMask(myItemReader("decimal"))
                        Else
                            ' Exit Sub here still leaves through the Using block, so the
                            ' connection is disposed. The cursor returns to the item name so
                            ' another item can be chosen.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If

                    End With


                End Using


                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False


            End If
        End If
    End Sub

    ''' <summary>
    ''' Val turns text that is not numeric into 0, so "abc", "0" and "-2" are all rejected. A
    ''' positive quantity is routed by priority: the multi-godown panel first when enabled, then the
    ''' unit cell for "Multiple" items, then the next row for "Single" items.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown

        ' quantity keydown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()

            Else
                'qty is enter
                With DataGridView1
                    If CSInvUseMultiGodown = True Then
                        GroupControl9.Visible = True
                        GroupControl9.Top = TextEdit20.Top
                        ' The saved godown name is shown only for a godown id above 0. The 0
                        ' written by the item pick shows an empty box.
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()


                    ElseIf (.Item("unittypecol", .CurrentRow.Index).Value = "Multiple") Then
                        ' Any unittypecol value other than "Multiple" or "Single" matches no
                        ' branch, so focus stays in the quantity box and only the warning is
                        ' cleared.
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf (.Item("unittypecol", .CurrentRow.Index).Value = "Single") Then
                        ' A new row is added only from the last row. Its olditemidcol of 0 makes
                        ' the next item pick reset units, godown and lot.
                        If .CurrentRow.Index = (.RowCount - 1) Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0

                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentCell has already moved, so this serial number goes to the new
                        ' current row as its index plus 1. Leaving row 0 puts 2 into row 1.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If

        End If


    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus

        ' The dropdown opens as soon as the unit box gets focus, so a unit can be chosen with the
        ' arrow keys.
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Choosing the row's inner unit drops the fraction from the quantity with Int, so 2.75 becomes
    ''' 2. The handler then moves on to the next row the same way the Single path does.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        ' unit keydown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With DataGridView1
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                If .CurrentRow.Index = (.RowCount - 1) Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0

                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

            End With

        End If

    End Sub

    Private Sub ComboBoxEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Dim connectionString As String
        Dim myreader As SqlDataReader = Nothing
        Dim mycommand As SqlCommand
        Dim sqlCnn As SqlConnection = Nothing
        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            sqlCnn = New SqlConnection(connectionString)
            sqlCnn.Open()
            ' Reference numbers for the current year and company are listed in descending dcrefno
            ' order, so the combo's positions follow that order.
            mycommand = New SqlCommand("SELECT dcrefno FROM SubOutDCMain WHERE year=@year and compid=@compid order by dcrefno DESC", sqlCnn)
            ' A Nothing year is sent as an empty string, because a Nothing parameter value would
            ' leave @year unsupplied.
            mycommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mycommand.Parameters.AddWithValue("@compid", MyCompanyID)
            myreader = mycommand.ExecuteReader()
            ' The list is cleared only when rows come back, so an empty result keeps whatever
            ' items were already there.
            If myreader.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                While myreader.Read()
                    ComboBoxEdit1.Properties.Items.Add(myreader("dcrefno"))
                End While
            End If
        Catch ex As Exception
            ' Any failure is shown in a message box with its description and number, and the
            ' Finally block closes the reader and disposes the connection in every case.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If myreader IsNot Nothing Then myreader.Close()
            If sqlCnn IsNot Nothing Then sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()

    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Only the position in the list is passed on, and that position follows the descending
        ' order loaded by the click handler.
        DataReload(ComboBoxEdit1.SelectedIndex)
    End Sub

End Class
