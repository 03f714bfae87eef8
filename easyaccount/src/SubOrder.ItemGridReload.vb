' Handles item picks from the DGVItemMaster lookup grid, checks the item-name and quantity boxes,
' fills the sub-order number list, and reloads a saved sub-order into the form. ItemMasterGridIDX,
' set outside this file, decides where a picked row goes: 1 sets the header code box, 2 sets the
' header item and reads its unit data from Itemmaster, 3 sets the code cell of the current DGVRaw
' row, and 4 fills a DGVRaw row with a duplicate check, the current stock and unit data.
' IMainUnit, IInnerUnit, IUnitNos, IDecPlace and IUnitType are form fields shared by these paths.
' Mode 2 and DataReload write them, and the quantity and unit key handlers read them to pick the
' next focus and to round the quantity.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.GeneralSetting
Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Grid Handling"

    ''' <summary>
    ''' Only Enter or Tab commits a pick, and every mode reads DGVItemMaster.CurrentRow, so a
    ''' current row must exist. Each completed branch turns Timer1 off and hides the status label,
    ''' which removes any warning shown earlier.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterGridIDX = 1 Then
                ' Mode 1 copies only the item code and moves focus to the name box. It reads no
                ' database and leaves the unit fields unchanged.
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                '----------------------------------------- FOR SELECTING ITEM---------------------------------------
                ' The lookup below matches id, code, name and company together. The code box is
                ' taken from the picked row, so it matches the picked item. Setting either box
                ' refills this grid, so the picked row is read before the boxes are set.
                Dim PickedName As String = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' FinishItemID holds the picked id, which is used as the first key of the
                ' Itemmaster lookup below.
                FinishItemID = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Text = PickedName
                TextEdit20.Focus()
                '=================Taking Values refering Itemmaster and Party Master ==============================
                Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim SqlStr As String
                ' The Using block closes the connection at its end, and that also ends the reader
                ' opened on it.
                Using SqlCon As New SqlConnection(myConnectionString)
                    SqlCon.Open()
                    ' All four conditions must match. When no row matches, HasRows is false and
                    ' the unit fields keep the values they had before, with no message.
                    SqlStr = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                    Dim SqlCmd As New SqlCommand(SqlStr, SqlCon)
                    SqlCmd.Parameters.AddWithValue("@itemid", FinishItemID)
                    SqlCmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit18.Text))
                    SqlCmd.Parameters.AddWithValue("@itemname", Trim(TextEdit19.Text))
                    SqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim SqlRd As SqlDataReader
                    SqlRd = SqlCMd.ExecuteReader
                    If SqlRd.HasRows Then
                        SqlRd.Read()
                        ' The sales unit goes into the unit combo only while SubOrdID is 0.
                        ' DataReload sets SubOrdID to the loaded order's id, so a reloaded order
                        ' keeps the unit it was saved with.
                        If SubOrdID = 0 Then ComboBoxEdit4.Text = SqlRd("Salesper")
                        IMainUnit = SqlRd("mainunit")
                        IInnerUnit = SqlRd("innerunit")
                        IUnitNos = SqlRd("unitnos")
                        IDecPlace = SqlRd("decimal")
                        IUnitType = SqlRd("unittype")
                        ' The quantity box mask follows the item's decimal places through
                        ' TextMask, so picking an item with a different decimal value changes
                        ' which inputs the box accepts.
                        TextEdit20.Properties.Mask.EditMask = TextMask(SqlRd("decimal"))
                    End If
                End Using
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 3 Then
                ' Mode 3 writes only the code into the current raw row and moves to its name cell.
                ' It does no duplicate check and writes no item id or unit data.
                DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DGVRaw.CurrentCell = DGVRaw("ItemNameCol2", DGVRaw.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 4 Then
                '----------------------------------------- FOR SELECTING ITEM---------------------------------------
                TextEdit22.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The duplicate check below compares grid columns 1 and 2 by position, not by
                ' name. Reordering the DGVRaw columns changes what counts as a duplicate. The code
                ' and name are written into the row before the check so the current row can be
                ' compared.
                DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The check runs when the current row is the first row too.
                If DGVRaw.CurrentRow.Index >= 0 Then
                    Dim i As Int32
                    For i = 0 To DGVRaw.RowCount - 1
                        ' The current row is skipped, so the row never counts as a duplicate of
                        ' itself.
                        If DGVRaw.CurrentRow.Index <> DGVRaw.Item(1, i).RowIndex Then
                            If DGVRaw(1, i).Value = DGVRaw(1, DGVRaw.CurrentRow.Index).Value Then
                                ' A row is rejected only when both column 1 and column 2 match. An
                                ' item with the same code but a different name passes.
                                If DGVRaw(2, i).Value = DGVRaw(2, DGVRaw.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a duplicate the code cell, the name cell and the name box
                                    ' are cleared, and the sub exits before the item id is written.
                                    DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = ""
                                    DGVRaw.Item(2, DGVRaw.CurrentRow.Index).Value = ""
                                    TextEdit22.Text = ""
                                    TextEdit22.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' The id is written before GetCurStock and the Itemmaster query below, because
                ' both read itemidcol2 from the current row.
                DGVRaw.Item("itemidcol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                DGVRaw.CurrentCell = DGVRaw("qtyCol2", DGVRaw.CurrentRow.Index)
                ' LabelControl29 shows what GetCurStock returns for this item id, the name in
                ' TextEdit22 and CSToDate.
                LabelControl29.Text = GetCurStock(DGVRaw("itemidcol2", DGVRaw.CurrentRow.Index).Value, TextEdit22.Text, CSToDate, False)
                DGVItemMaster.Visible = False
                '=================Taking Values refering Itemmaster and Party Master ==============================
                Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim SqlStr As String
                Using SqlCon As New SqlConnection(myConnectionString)
                    SqlCon.Open()
                    With DGVRaw
                        SqlStr = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim SqlCmd As New SqlCommand(SqlStr, SqlCon)
                        ' The parameters come from the row cells just filled from the picked
                        ' master row, so the lookup uses the same id, code and name.
                        SqlCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol2", .CurrentRow.Index).Value)
                        SqlCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol2", .CurrentRow.Index).Value)
                        SqlCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol2", .CurrentRow.Index).Value)
                        SqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim SqlRd As SqlDataReader
                        SqlRd = SqlCMd.ExecuteReader
                        If SqlRd.HasRows Then
                            SqlRd.Read()
                            ' The qty unit cell is overwritten with the sales unit only when the
                            ' row's item differs from olditemidcol, which DataReload sets to the
                            ' saved item id. Picking the same item again keeps the unit it was
                            ' saved with.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol2", .CurrentRow.Index).Value Then .Item("qtyunitcol2", .CurrentRow.Index).Value = SqlRd("Salesper")
                            .Item("mainunitcol2", .CurrentRow.Index).Value = SqlRd("mainunit")
                            .Item("innerunitcol2", .CurrentRow.Index).Value = SqlRd("innerunit")
                            .Item("unitnoscol2", .CurrentRow.Index).Value = SqlRd("unitnos")
                            .Item("decplacecol2", .CurrentRow.Index).Value = SqlRd("decimal")
                            .Item("unittypecol2", .CurrentRow.Index).Value = SqlRd("unittype")
                            ' The header quantity box mask is also set here, so after a mode 4
                            ' pick TextEdit20 follows the decimal places of the last raw item
                            ' picked.
                            TextEdit20.Properties.Mask.EditMask = TextMask(SqlRd("decimal"))
                        Else
                            ' When no Itemmaster row matches, focus goes back to the name cell and
                            ' the sub exits. The code, name and id already written stay in the
                            ' row, and the unit cells keep their earlier values.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DGVRaw.CurrentCell = DGVRaw("itemnameCol2", DGVRaw.CurrentRow.Index)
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

#End Region
#Region "Text Box Validating"
    ''' <summary>
    ''' Leaving the name box is cancelled while the lookup grid has no rows or the box is blank, so
    ''' focus stays until text is typed and the grid lists at least one item.
    ''' </summary>
    Private Sub TextEdit19_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit19.Validating
        If DGVItemMaster.RowCount <= 0 Or Trim(TextEdit19.Text) = "" Then
            e.Cancel = True
            TextEdit19.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Val reads only the leading number, so "abc" gives 0 and is rejected, while "2.5kg" gives 2.5
    ''' and passes. An accepted quantity sends focus to the unit combo for "Multiple" items and to
    ''' the process combo for "Single" items. Any other IUnitType leaves focus in place, although
    ''' the status is still cleared.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Trim(TextEdit19.Text) & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & TextEdit19.Text & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                If IUnitType = "Multiple" Then
                    ComboBoxEdit4.Focus()
                ElseIf IUnitType = "Single" Then
                    ComboBoxEdit5.Focus()
                End If
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same rule is applied when leaving the box, so a zero or non-numeric quantity also holds
    ''' focus when the user clicks away.
    ''' </summary>
    Private Sub TextEdit20_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit20.Validating
        If Val(TextEdit20.Text) <= 0 Then
            e.Cancel = True
            TextEdit20.Focus()
        End If
    End Sub

#End Region
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' The list opens as soon as the combo gets focus, including when focus arrives from the
        ' quantity key handler.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Choosing the inner unit turns the quantity into a whole number with Int, for example
            ' 2.75 becomes 2, since inner units are counted whole here.
            If ComboBoxEdit4.Text = IInnerUnit Then
                TextEdit20.Text = Int(TextEdit20.Text)
            End If
            ComboBoxEdit5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each click queries again the order numbers for CurAcYear and MyCompanyID, newest first. The
    ''' list is cleared only when rows come back, so with no orders the earlier items remain. An
    ''' error shows its description and number. Finally closes the reader and disposes the
    ''' connection whether or not the query failed.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        '----------------------------------------- To take suborder Nos-------------------------------------------
        Dim myConnectionString As String
        Dim SqlRd As SqlDataReader = Nothing
        Dim SqlCmd As SqlCommand
        Dim SqlCon As SqlConnection = Nothing
        Try
            myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            SqlCon = New SqlConnection(myConnectionString)
            SqlCon.Open()
            SqlCmd = New SqlCommand("SELECT suborderno FROM SubOrderMain WHERE year=@year and compid=@compid order by suborderno DESC", SqlCon)
            SqlCmd.Parameters.AddWithValue("@year", CurAcYear)
            SqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            SqlRd = SqlCMd.ExecuteReader
            If SqlRd.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                Do While SqlRd.Read()
                    ComboBoxEdit1.Properties.Items.Add(SqlRd("suborderno"))
                Loop
            End If
        Catch ex As Exception
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        Finally
            If SqlRd IsNot Nothing Then SqlRd.Close()
            If SqlCon IsNot Nothing Then SqlCon.Dispose()
        End Try
    End Sub
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' CallFrom 0 looks the order up by its number.
        Dim SelRefno As Integer
        ' Text that is not a whole number is ignored, so no reload happens.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub
    ''' <summary>
    ''' Reads one SubOrderMain header, found by number when CallFrom is 0 or by id when it is 1,
    ''' always limited to MyCompanyID and CurAcYear. It fills the header controls and the unit
    ''' fields, then rebuilds DGVRaw from the SubOrderSub rows of that header's id in slno order.
    ''' DataLoad stays True only while DGVRaw is cleared and refilled. The function always returns
    ''' Nothing.
    ''' </summary>
    Private Function DataReload(ByVal SubOrdNo As Int32, ByVal CallFrom As Byte)
        '----------------------------------------- To load the data entry format to show-------------------------------------------
        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlCon1 As New SqlConnection(myConnectionString)
            SqlCon1.Open()
            Dim SqlRd As SqlDataReader, SqlStr As String = "", SqlCmd1 As SqlCommand, indx As Int32
            Dim SqlRd1 As SqlDataReader, MytextStr As String, SqlCmd2 As SqlCommand
            If CallFrom = 0 Then
                SqlStr = "SELECT * FROM SubOrderMain WHERE suborderno=@ordno and CompID =@compid and year=@year"
            ElseIf CallFrom = 1 Then
                SqlStr = "SELECT * FROM SubOrderMain WHERE suborderid=@ordno and CompID =@compid and year=@year"
            End If
            SqlCmd1 = New SqlCommand(SqlStr, SqlCon1)
            SqlCmd1.Parameters.AddWithValue("@ordno", SubOrdNo)
            SqlCmd1.Parameters.AddWithValue("@compid", MyCompanyID)
            SqlCmd1.Parameters.AddWithValue("@year", CurAcYear)
            SqlRd = SqlCmd1.ExecuteReader
            ' If no header matches, the form keeps its current values and rows. Only the hiding
            ' and the focus move at the end still happen.
            If SqlRd.HasRows Then
                SqlRd.Read()
                With SqlRd
                    Label3.Text = .Item("suborderno")
                    SubOrdNumber = .Item("suborderno")
                    ' SubOrdID from the header is the key for the SubOrderSub query below. It also
                    ' makes a later mode 2 pick keep the loaded qty unit.
                    SubOrdID = .Item("SubOrderID")
                    ' The date goes through Format with CSDateFormat as a string and is converted
                    ' back to a date when assigned.
                    DateEdit1.DateTime = Format(.Item("orderdate"), CSDateFormat)
                    TextEdit2.Text = .Item("Contractorname")
                    ' The contractor name cannot be edited once a saved order is loaded.
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    ContractorID = .Item("ContractorID")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit21.Text = .Item("delivery")
                    TextEdit17.Text = .Item("payterms")
                    TextEdit16.Text = .Item("destination")
                    TextEdit15.Text = .Item("remarks")
                    TextEdit11.Text = .Item("preparedby")
                    IsOrdComplete = .Item("iscompleted")
                    ComboBoxEdit5.Text = .Item("Process")
                    TextEdit18.Text = .Item("itemcode")
                    TextEdit19.Text = .Item("itemname")
                    '----------To load decimal places of quantity-------------
                    If .Item("unittype") = "Single" Then
                        TextEdit20.Text = FormatNumber(.Item("qty"), .Item("decimal"))
                    Else
                        TextEdit20.Text = FormatNumber(.Item("qty"), .Item("decimal"))
                    End If
                    ComboBoxEdit4.Text = .Item("qtyunit")
                    IMainUnit = .Item("mainunit")
                    IInnerUnit = .Item("innerunit")
                    IUnitNos = .Item("unitnos")
                    IUnitType = .Item("unittype")
                    IDecPlace = .Item("decimal")
                    TextEdit1.Text = .Item("inputdcno")
                    ReInputDCID = .Item("inputdcid")
                End With
                DataLoad = True
                DGVRaw.Rows.Clear()

                indx = 0
                MytextStr = "SELECT * FROM SubOrderSub WHERE  SubOrderID=@suborderid and CompID =@compid and year=@year order by slno"
                SqlCmd2 = New SqlCommand(MytextStr, SqlCon1)
                SqlCmd2.Parameters.AddWithValue("@suborderid", SubOrdID)
                SqlCmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                SqlCmd2.Parameters.AddWithValue("@year", CurAcYear)
                ' CloseConnection closes the connection when this reader closes. The Using block
                ' disposes the connection in any case.
                SqlRd1 = SqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)
                If SqlRd1.HasRows Then
                    Do While SqlRd1.Read()
                        With DGVRaw
                            .Rows.Add()
                            ' The serial number comes from RowCount right after the add, so rows
                            ' are numbered 1, 2, 3 in slno order, not by the stored slno values.
                            .Item("slnocol2", indx).Value = .RowCount
                            .Item("itemcodecol2", indx).Value = SqlRd1("itemcode")
                            .Item("itemnamecol2", indx).Value = SqlRd1("itemname")
                            '----------To load decimal places of quantity-------------
                            If SqlRd1("qtyunit") = SqlRd1("mainunit") Then
                                .Item("qtycol2", indx).Value = FormatNumber(SqlRd1("qty"), SqlRd1("decimal"))
                            Else
                                .Item("qtycol2", indx).Value = FormatNumber(SqlRd1("qty"), 0)
                            End If
                            .Item("qtyunitcol2", indx).Value = SqlRd1("qtyunit")
                            .Item("itemidcol2", indx).Value = SqlRd1("itemid")
                            .Item("mainunitcol2", indx).Value = SqlRd1("mainunit")
                            .Item("innerunitcol2", indx).Value = SqlRd1("innerunit")
                            .Item("unittypecol2", indx).Value = SqlRd1("unittype")
                            .Item("decplacecol2", indx).Value = SqlRd1("decimal")
                            .Item("unitnoscol2", indx).Value = SqlRd1("unitnos")
                            ' olditemidcol keeps the saved item id, so a later mode 4 pick can
                            ' tell whether the row's item was changed.
                            .Item("olditemidcol", indx).Value = SqlRd1("itemid")
                            indx = indx + 1
                        End With
                    Loop
                    ' Clearing the current cell leaves no raw row selected after the load.
                    DGVRaw.CurrentCell = Nothing
                End If
                DataLoad = False
            End If
        End Using
        ' The lookup grids are hidden and focus moves to the date whether or not an order was
        ' found.
        DGVItemMaster.Visible = False
        DGVPartyMastQuery.Visible = False
        DGVSubOrder.Visible = False
        DateEdit1.Focus()
        Return Nothing
    End Function


    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab on the prepared-by box shows GroupControl5 and moves focus to
            ' SimpleButton1.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the box's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub

End Class
