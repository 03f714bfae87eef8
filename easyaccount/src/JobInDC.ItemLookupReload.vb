' Handles keyboard-driven entry of item lines into the job-in DC grid, and reloading a saved DC by
' its reference number. An item picked in the DGVItemMaster lookup is written into the current
' DataGridView1 row and checked against the other rows for duplicates. Its unit details are then
' read from Itemmaster, and focus moves on to the quantity box and then to the unit combo or
' godown panel before the next row. The reference-number combo lists saved DCs from JobInDCMain,
' and choosing one refills the header fields and grid lines from JobInDCMain and JobInDCSub. The
' handlers share the hidden grid columns (olditemidcol, unit and godown columns) and the
' Timer1/ToolStripStatusLabel1 pair. Errors turn the timer on with a status message, and success
' turns it off and hides the label.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Configuration
Imports easyaccount.ReportClass
Imports easyaccount.CurrenyConversion
Partial Public Class JobInDC
    Inherits System.Windows.Forms.Form

#Region "user Defined Variables"

#End Region


#Region "DataGridView KeyDown Subs"

    ''' <summary>
    ''' Reacts to Enter or Tab in the item lookup grid. ItemMasterGridIDX selects what the pick
    ''' fills: 2 copies only the code into TextEdit18 and moves on to the name cell. 3 commits a
    ''' full item into the current DataGridView1 row and reloads that row's unit data.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGVItemMaster.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ''Fetching Item Details to Grid......
            If ItemMasterGridIDX = 2 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 3 Then
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The row's previous code and name are kept so a rejected duplicate can be rolled
                ' back to exactly what the row held before.
                Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                ' The row's code and name were written above, so the current row already holds the
                ' new pick when it is compared. A match on columns 1 and 2 (code and name) of any
                ' other row rejects it. This check is skipped while the grid has a single row.
                If DataGridView1.RowCount > 1 Then
                    For Z As Integer = 0 To DataGridView1.RowCount - 1
                        ' The cell's RowIndex is Z itself, so this just skips the current row when
                        ' comparing.
                        If DataGridView1.CurrentRow.Index <> DataGridView1(1, Z).RowIndex Then
                                If DataGridView1.Item(1, Z).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(2, Z).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' Rollback keeps the grid free of duplicates: the row
                                        ' returns to its old item, and the name box is cleared and
                                        ' refocused for another pick.
                                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                        End If
                    Next
                End If

                ' The item id is written only after the duplicate check passes, so a rejected pick
                ' never changes itemidcol.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                ' Stock shown in LabelControl12 comes from GetCurStock (by item id, name and
                ' CSToDate) or from GetSingleItemStock (by name and code), depending on
                ' GeneralSetting.IsSingleStkSystem.
                If Not GeneralSetting.IsSingleStkSystem Then
                    Me.LabelControl12.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    Me.LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If

                ' When item descriptions are not used, the description is blanked and entry jumps
                ' straight to quantity. Otherwise the description panel is placed level with the
                ' name box and filled from the row's current description.
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If


                DGVItemMaster.Visible = False

                ''''Fetching Unit System, Inner Unit, Main Unit, and Unit Nos  by CURREPT Item ID
                Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim MySqlConnection As New SqlConnection(myConnectionString)
                Try
                    MySqlConnection.Open()
                    Dim MySqlCommand As SqlCommand
                    ' The lookup must match id, code, name and company together. A row whose item
                    ' no longer matches all four falls into the Else branch and is sent back to
                    ' the name cell.
                    Dim MySelectQuery As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                    MySqlCommand = New SqlCommand(MySelectQuery, MySqlConnection)
                    MySqlCommand.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value & "")
                    MySqlCommand.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value & "")
                    MySqlCommand.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & "")
                    MySqlCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim MyDataReader As SqlDataReader
                    MyDataReader = MySqlCommand.ExecuteReader
                    If MyDataReader.HasRows = True Then
                        MyDataReader.Read()

                        With DataGridView1
                            ' olditemidcol holds the item id the row had when loaded or last
                            ' committed (0 for a new row). Only when the item actually changes are
                            ' the quantity unit reset to the item's purper and the description
                            ' flag cleared. Re-picking the same item keeps what the user set.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then

                                .Item("qtyunitcol", .CurrentRow.Index).Value = MyDataReader("purper")

                                ''Assigning Default Godown, only that time
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If


                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                            End If
                            ' Unit, decimal and unit-type columns are refreshed on every pick,
                            ' changed item or not, so they always describe the row's current item.
                            .Item("mainunitcol", .CurrentRow.Index).Value = MyDataReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = MyDataReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = MyDataReader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = MyDataReader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = MyDataReader("unittype")

                            ' The quantity box's edit mask follows the item's decimal places
                            ' through TextMask, so a 2-decimal item accepts fractional input.
                            Me.TextEdit20.Properties.Mask.EditMask = TextMask(MyDataReader("decimal"))

                        End With
                    Else
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If
                Finally
                    ' Disposing the connection also ends the still-open reader. The Exit Sub in
                    ' the Else branch still passes through here.
                    If MySqlConnection IsNot Nothing Then
                        MySqlConnection.Dispose()
                    End If
                End Try

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks leaving the name box while the lookup grid has no rows or the box is blank, and puts
    ''' focus back on it.
    ''' </summary>
    Private Sub TextEdit19_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If DGVItemMaster.RowCount <= 0 Or Trim(TextEdit19.Text) = "" Then
            e.Cancel = True
            TextEdit19.Focus()
        End If
    End Sub
#End Region

#Region "All TextBoxs KeyDown and Checking"
#Region "Others Textboxs KeyDown Events"
    ''4th Textbox Quantity
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit20.KeyDown
        ' Commits the typed quantity on Enter or Tab. Val reads the leading number, so text such
        ' as "abc" gives 0 and is rejected along with zero and negatives.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " OK QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " OK QUANTITY..!!", MsgBoxStyle.Information, "OK QUANTITY..?!")
                TextEdit20.Focus()
                Exit Sub
            End If
            With DataGridView1
                ' Multi-godown mode opens the godown panel first, prefilled only when the row
                ' already has a positive godown id; the quantity is not written to the grid here.
                ' Otherwise the row's unit type decides the path: "Multiple" goes on to the unit
                ' cell, "Single" finishes the row.
                If CSInvUseMultiGodown = True Then
                    GroupControl6.Visible = True
                    GroupControl6.Top = TextEdit20.Top
                    If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value Else ComboBoxEdit21.Text = ""
                    ComboBoxEdit21.Focus()
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    .Item("qtycol", .CurrentRow.Index).Value = TextEdit20.Text
                    ' A new row is appended only when the current row is the last one. Its
                    ' olditemidcol is set to 0 so the first item picked there counts as a change
                    ' at the item-change check.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If
                    ' After the move, CurrentRow is the next row, so the serial number lands on
                    ' that row: moving to index 3 gives it slno 4.
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                End If


                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub
#End Region
#Region "DataGridView ComboBoxs GotFocus"

    ''' <summary>
    ''' Opens the drop-down as soon as the unit combo gets focus, so the user can pick with the
    ''' keyboard straight away.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        Me.ComboBoxEdit4.ShowPopup()
    End Sub
#End Region
#Region "DataGridView ComboBoxs KeyDown"

    ''' <summary>
    ''' Commits the chosen quantity unit and advances to the next row, the same way as the Single
    ''' path in the quantity handler.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Inner units are counted whole: if the chosen text equals the row's inner unit,
                ' the quantity is cut to its integer part, so 2.75 becomes 2.
                If Me.ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                .Item("qtyunitcol", .CurrentRow.Index).Value = Me.ComboBoxEdit4.Text
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If

    End Sub
#End Region
#End Region

#Region "Selecting Reference No from ComboBox"
    ''' <summary>
    ''' Fills the reference-number list with the current year's and company's DC numbers, newest
    ''' first. The list is cleared only when rows come back, so an empty result leaves the earlier
    ''' items in place.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim MySqlConnection As SqlConnection
            Dim MySqlCommand As SqlCommand
            Dim MyDataReader As SqlDataReader
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            MySqlConnection = New SqlConnection(MyConnectionString)
            Using MySqlConnection
            MySqlConnection.Open()
            MySqlCommand = New SqlCommand("SELECT dcrefno FROM JobInDCMain WHERE year=@year and compid=@compid order by dcrefno DESC", MySqlConnection)
            MySqlCommand.Parameters.AddWithValue("@year", CurAcYear & "")
            MySqlCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyDataReader = MySqlCommand.ExecuteReader
            If MyDataReader.HasRows = True Then
                Me.ComboBoxEdit1.Properties.Items.Clear()
                Do While MyDataReader.Read = True
                    ComboBoxEdit1.Properties.Items.Add(MyDataReader("dcrefno"))
                Loop
            End If
            MyDataReader.Close()
            End Using

        Catch ex As Exception
            ' Any failure, including connection errors, is shown as a message with its error
            ' number instead of being raised.
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Opens the reference list on focus, like the unit combo.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno)
    End Sub

    ''' <summary>
    ''' Loads one saved DC by reference number, company and current year. The header goes into the
    ''' form fields and module state (JobInDCNumber, JobInDCID, LedgerID, CustomerID), then the
    ''' lines refill DataGridView1. Nothing changes if no header row is found, but focus still moves
    ''' to DateEdit1. The return value is always Nothing.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Integer)
        Dim Itms As Integer = 0
        Dim MySqlCommand As SqlCommand
        Dim MyDataReader As SqlDataReader
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MySqlConnection As New SqlConnection(MyConnectionString)
            MySqlConnection.Open()
            Dim SqlSelect As String = "SELECT * FROM JobInDCMain WHERE dcrefno=@dcrefno and CompID =@compid and year=@year"
            MySqlCommand = New SqlCommand(SqlSelect, MySqlConnection)
            MySqlCommand.Parameters.AddWithValue("@dcrefno", PurchaseNo)
            MySqlCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MySqlCommand.Parameters.AddWithValue("@year", CurAcYear & "")
            MyDataReader = MySqlCommand.ExecuteReader
            If MyDataReader.HasRows = True Then
                MyDataReader.Read()
                With MyDataReader
                    Label3.Text = .Item("dcrefno")
                    JobInDCNumber = .Item("dcrefno")
                    JobInDCID = .Item("jobindcid")

                    ' Dates go through Format with CSDateFormat, and the formatted string is
                    ' converted back to a date when assigned.
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("Customername")
                    ' Customer and job-out number become read-only for a reloaded DC, since the
                    ' line query below is keyed on the job-out number.
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    CustomerID = .Item("CustomerID")
                    TextEdit7.Text = .Item("dcno")  'JobOut No
                    TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = Format(.Item("dcdate"), CSDateFormat) 'JobOut Date
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")

                    TextEdit7.Properties.ReadOnly = True
                    TextEdit2.Properties.ReadOnly = True
                End With

                ' DataLoad stays True only while the grid is cleared and refilled, and is reset
                ' once the lines are in.
                DataLoad = True
                DataGridView1.Rows.Clear()

                Dim MySelectQuery1 As String = "SELECT * FROM JobInDCSub WHERE jobindcid=@jobindcid and dcno=@dcno and CompID =@compid and year=@year order by slno"
                Dim MySqlCommand1 As SqlCommand
                Dim MyDataReader1 As SqlDataReader
                MySqlCommand1 = New SqlCommand(MySelectQuery1, MySqlConnection)
                MySqlCommand1.Parameters.AddWithValue("@jobindcid", JobInDCID)
                ' The lines are filtered by the job-out number just written into TextEdit7, so the
                ' header must be read before this query.
                MySqlCommand1.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                MySqlCommand1.Parameters.AddWithValue("@compid", MyCompanyID)
                MySqlCommand1.Parameters.AddWithValue("@year", CurAcYear & "")

                MyDataReader1 = MySqlCommand1.ExecuteReader
                If MyDataReader1.HasRows = True Then
                    Do While MyDataReader1.Read = True
                        With DataGridView1
                            .Rows.Add()
                            ' The grid was cleared first, so RowCount after each Add is Itms + 1,
                            ' giving serial numbers 1, 2, 3 in slno order.
                            .Item("slnocol", Itms).Value = .RowCount
                            .Item("itemcodecol", Itms).Value = MyDataReader1("itemcode")
                            .Item("itemnamecol", Itms).Value = MyDataReader1("itemname")

                            ' Quantities in the main unit are shown with the item's decimal
                            ' places, for example 3 with 2 decimals shows as 3.00. Other units are
                            ' shown with no decimals, in line with the whole-number rule for inner
                            ' units.
                            If MyDataReader1("qtyunit") = MyDataReader1("mainunit") Then
                                .Item("qtycol", Itms).Value = FormatNumber(MyDataReader1("qty"), MyDataReader1("decimal"))
                            Else
                                .Item("qtycol", Itms).Value = FormatNumber(MyDataReader1("qty"), 0)
                            End If
                            .Item("qtyunitcol", Itms).Value = MyDataReader1("qtyunit")
                            .Item("itemidcol", Itms).Value = MyDataReader1("itemid")
                            .Item("mainunitcol", Itms).Value = MyDataReader1("mainunit")
                            .Item("innerunitcol", Itms).Value = MyDataReader1("innerunit")

                            .Item("unittypecol", Itms).Value = MyDataReader1("unittype")
                            .Item("decplacecol", Itms).Value = MyDataReader1("decimal")
                            .Item("unitnoscol", Itms).Value = MyDataReader1("unitnos")
                            .Item("descriptioncol", Itms).Value = MyDataReader1("description")
                            .Item("isdescselectedcol", Itms).Value = MyDataReader1("isdescselected")
                            .Item("godidcol", Itms).Value = MyDataReader1("godid")
                            .Item("godnamecol", Itms).Value = MyDataReader1("godname")
                            ' olditemidcol is seeded with the saved item id, so editing a reloaded
                            ' row with the same item keeps its saved unit, godown and description
                            ' flag.
                            .Item("olditemidcol", Itms).Value = MyDataReader1("itemid")
                        End With
                        Itms = Itms + 1
                    Loop
                    ' Clearing the current cell leaves no row selected after the reload.
                    DataGridView1.CurrentCell = Nothing
                End If


                DataLoad = False
            End If
        End Using

        Me.DateEdit1.Focus()
        Return Nothing
    End Function


#Region "Remarks and DcBY Key Down"

    ''' <summary>
    ''' Enter or Tab in remarks moves on to the DC-by field.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit11.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the box. The same is done for the DC-by field below.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Finishing the DC-by field shows GroupControl5 and focuses SimpleButton1, ending the
            ' keyboard path through the form.
            Me.GroupControl5.Visible = True
            Me.SimpleButton1.Focus()
        End If
    End Sub
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub
#End Region

End Class
