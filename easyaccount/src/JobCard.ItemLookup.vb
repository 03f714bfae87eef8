' Item lookup and quantity entry for the job card form. Typing in the item code box (TextEdit18)
' or the name box (TextEdit19) refills the ItemMaster table in EasyaccountDataSet, which
' DGVItemMaster shows. Keys in the code box and in that grid copy the chosen item into a
' destination picked by ItemMasterGridIDX: the header code or name box, TextEdit10, or the current
' DGVRaw row. Once a name is picked, the item row is read again from the Itemmaster table. Its
' unit details go into the form fields IMainUnit, IInnerUnit, IUnitNos, IDecPlace and IUnitType,
' or into the row's unit cells, and they govern the quantity checks on TextEdit20 and
' ComboBoxEdit4. The job card number combo lists the numbers for the current year and company and
' passes the chosen one to DataReload.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Configuration

Partial Public Class JobCard
   Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the lookup list on every change to the name text, so DGVItemMaster always shows the
    ''' result of the last keystroke.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVItemMaster.Visible = True
        With DGVRaw

            ' Picks one of eight fill queries from three conditions: the filter setting, a blank
            ' code and a blank name. For example, with the filter off, code "A1" and an empty
            ' name, FillByItemCodeName runs with the code "A1".
            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' The name is passed as typed, while the code is always trimmed before
                            ' it is passed.
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                    ' Leaves here so the code-based queries below never run with a blank code.
                    Exit Sub
                End If

                If Trim(TextEdit19.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, Trim(TextEdit18.Text), CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, Trim(TextEdit18.Text), CurAcYear, TextEdit19.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            ElseIf CSUseItemFilter = True Then

                If Trim(TextEdit18.Text) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' The filtered queries take the literal "Job Card" twice as extra
                            ' arguments, after the company and year.
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Job Card", "Job Card")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Job Card", "Job Card")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                    Exit Sub
                End If

                If Trim(TextEdit19.Text) = "" Then
                    Try
                        ' Argument order differs from the unfiltered FillByItemCodeName: here the
                        ' year comes before the code, and there it comes after.
                        Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Trim(TextEdit18.Text), "Job Card", "Job Card")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Trim(TextEdit18.Text), TextEdit19.Text, "Job Card", "Job Card")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            End If
        End With
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' The typed character is replaced by what TCase returns for that key and the text already
        ' in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        ' Up or Down moves into the grid only when it has rows. It sets ItemMasterGridIDX to 1 so
        ' that Enter in the grid writes the pick back into the code box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVItemMaster.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount > 0 Then
                ' Takes the code from the grid's current row, which needs a current row to exist.
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' With no rows there is nothing to pick. The code is cleared, Timer1 is started
                ' with the status text set, and focus stays in the code box.
                TextEdit18.Text = ""
                ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                TextEdit18.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the lookup grid copies the current row to the destination chosen by
    ''' ItemMasterGridIDX. Values 1 and 2 fill the header code and name boxes, 3 fills TextEdit10,
    ''' and 4 fills the current DGVRaw row.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' RawItemID keeps the picked id for the query below.
                RawItemID = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit20.Focus()

                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using sqlConn As New SqlConnection(connectionString)
                    sqlConn.Open()
                    ' The item row is read again by id, code (when one is typed), name and company, so the unit
                    ' details come from the stored item and not from the grid.
                    Dim stSQL As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and (@itemcode = '' or itemcode=@itemcode) and itemname=@itemname and  CompID =@compid"
                    Dim selectCmd As New SqlCommand(stSQL, sqlConn)
                    selectCmd.Parameters.AddWithValue("@itemid", RawItemID)
                    selectCmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit18.Text))
                    selectCmd.Parameters.AddWithValue("@itemname", Trim(TextEdit19.Text))
                    selectCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim reader As SqlDataReader = selectCmd.ExecuteReader
                    If reader.HasRows = True Then
                        reader.Read()
                        ' Salesper is copied into the unit combo only when JobCardID is 0, so a
                        ' job card that is already loaded keeps its chosen unit.
                        If JobCardID = 0 Then
                            ComboBoxEdit4.Text = reader.Item("Salesper")
                        End If

                        ' These fields are read later by TextEdit20_KeyDown and
                        ' ComboBoxEdit4_KeyDown to check the quantity against the item's units.
                        IMainUnit = reader.Item("mainunit")
                        IInnerUnit = reader.Item("innerunit")
                        IUnitNos = reader.Item("unitnos")
                        IDecPlace = reader.Item("decimal")
                        IUnitType = reader.Item("unittype")
                        ' TextMask builds the quantity box's edit mask from the item's decimal
                        ' column.
                        TextEdit20.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))

                    End If
                End Using
                ' If the query found no row, the unit fields keep the values of the item picked
                ' before, yet the grid is still hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False


            ElseIf ItemMasterGridIDX = 3 Then
                TextEdit10.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                ' Sends the raw grid to the name cell of its current row after the code is copied.
                DGVRaw.CurrentCell = DGVRaw.Item("ItemNameCol2", DGVRaw.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            ElseIf ItemMasterGridIDX = 4 Then
                ' The name also goes into the header box TextEdit22, which GetCurStock reads
                ' below.
                TextEdit22.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                ' Code and name are written before the duplicate check, which compares the row's
                ' own cells. The id is written after the check passes, so a rejected pick leaves
                ' the code and name cells cleared and the id unchanged.
                DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' Every grid row, the first included, is compared with every other
                ' row on columns 1 and 2.
                If DGVRaw.CurrentRow.Index >= 0 Then
                    Dim J As Integer
                    ' J runs over every row, including the new-row placeholder if the grid shows
                    ' one.
                    For J = 0 To DGVRaw.RowCount - 1
                        If Not DGVRaw.CurrentRow.Index = DGVRaw.Item(1, J).RowIndex Then
                            If DGVRaw.Item(1, J).Value = DGVRaw.Item(1, DGVRaw.CurrentRow.Index).Value Then
                                If DGVRaw.Item(2, J).Value = DGVRaw.Item(2, DGVRaw.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
                ' The id is written only after the duplicate check, so the row's id still names
                ' the item picked before until a pick succeeds.
                DGVRaw.Item("itemidcol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                DGVRaw.CurrentCell = DGVRaw.Item("lotCol2", DGVRaw.CurrentRow.Index)
                ' The stock label is worked out from the new id, the name in TextEdit22 and
                ' CSToDate, with False as the last argument.
                LabelControl29.Text = GetCurStock(DGVRaw.Item("itemidcol2", DGVRaw.CurrentRow.Index).Value, TextEdit22.Text, CSToDate, False)

                DGVItemMaster.Visible = False


                ' This read needs an exact code match, unlike the grid value 2 query, which
                ' accepts a blank code.
                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using sqlConn As New SqlConnection(connectionString)
                    sqlConn.Open()
                    With DGVRaw
                        Dim stSQL As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim selectCmd As New SqlCommand(stSQL, sqlConn)
                        selectCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol2", .CurrentRow.Index).Value)
                        selectCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol2", .CurrentRow.Index).Value)
                        selectCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol2", .CurrentRow.Index).Value)
                        selectCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim reader As SqlDataReader = selectCmd.ExecuteReader
                        If reader.HasRows = True Then
                            reader.Read()
                            ' The row's unit is replaced by Salesper only when olditemidcol
                            ' differs from the new id. For example, with olditemidcol 15, picking
                            ' item 15 again keeps the unit, while picking item 22 replaces it.
                            If Not .Item("olditemidcol", .CurrentRow.Index).Value = .Item("itemidcol2", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol2", .CurrentRow.Index).Value = reader.Item("Salesper")
                            End If
                            .Item("mainunitcol2", .CurrentRow.Index).Value = reader.Item("mainunit")
                            .Item("innerunitcol2", .CurrentRow.Index).Value = reader.Item("innerunit")
                            .Item("unitnoscol2", .CurrentRow.Index).Value = reader.Item("unitnos")
                            .Item("decplacecol2", .CurrentRow.Index).Value = reader.Item("decimal")
                            .Item("unittypecol2", .CurrentRow.Index).Value = reader.Item("unittype")

                            ' Although the pick went into a grid row, the mask is set on the
                            ' header quantity box TextEdit20.
                            TextEdit20.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))

                        Else
                            ' No matching item row was found. The id, code and name already
                            ' written to the row stay as they are, the grid is already hidden, and
                            ' focus returns to the row's name cell.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DGVRaw.CurrentCell = DGVRaw.Item("itemnameCol2", DGVRaw.CurrentRow.Index)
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

    Private Sub TextEdit19_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit19.Validating
        ' Keeps focus in the name box until the lookup list has at least one row and the name is
        ' not blank.
        If DGVItemMaster.RowCount <= 0 Or Trim(TextEdit19.Text) = "" Then
            e.Cancel = True
            TextEdit19.Focus()
        End If
    End Sub

    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number of the text, so "abc" gives 0 and is rejected, while
            ' "2.5" gives 2.5.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Trim(TextEdit19.Text) & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & TextEdit19.Text & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DGVRaw
                    ' For a Multiple unit order item entered in its main unit, the value DecExtract
                    ' returns must be less than the item's unit count. Otherwise the quantity is
                    ' reset to 0 and must be typed again.
                    If IUnitType = "Multiple" Then
                        If IMainUnit = ComboBoxEdit4.Text Then
                            If DecExtract(TextEdit20.Text, 0) >= IUnitNos Then
                                TextEdit20.Text = "0"
                                ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                                Timer1.Enabled = True
                                MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information, "WRONG QUANTITY..!?")
                                TextEdit20.Focus()
                                Exit Sub
                            End If
                        End If
                    End If

                End With

                ' A Single item goes straight to ComboBoxEdit5. Any other unit type leaves focus
                ' where it is.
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

    Private Sub TextEdit20_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit20.Validating
        ' An empty or non-numeric quantity gives Val 0, so focus cannot leave until a positive
        ' number is typed.
        If Val(TextEdit20.Text) <= 0 Then
            e.Cancel = True
            TextEdit20.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' The unit list drops open as soon as the combo gets focus.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A quantity in the inner unit is cut to a whole number. Int floors, so "12.75"
            ' becomes 12.
            If ComboBoxEdit4.Text = IInnerUnit Then
                TextEdit20.Text = Int(TextEdit20.Text)
            End If
            ComboBoxEdit5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each click reloads the job card numbers for the current year and company, newest number
    ''' first.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Dim connectionString As String
        Dim sqlConnection As SqlConnection = Nothing
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader = Nothing
        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            sqlConnection = New SqlConnection(connectionString)
            sqlConnection.Open()
            cmd = New SqlCommand("SELECT JobCardNo FROM JobCardMain WHERE year=@year and compid=@compid order by JobCardNo DESC", sqlConnection)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            reader = cmd.ExecuteReader()
            ' The old items are cleared only when rows come back, so an empty result leaves the
            ' previous list in place.
            If reader.HasRows = True Then
                ComboBoxEdit1.Properties.Items.Clear()
                While reader.Read()
                    ComboBoxEdit1.Properties.Items.Add(reader.Item("JobCardNo"))
                End While
            End If
        Catch ex As Exception
            ' Shows the error through Err, with its description followed by its number.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' The reader is closed and the connection disposed whether or not the query failed.
            If reader IsNot Nothing Then reader.Close()
            If sqlConnection IsNot Nothing Then sqlConnection.Dispose()
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Text that does not parse as an integer skips the reload. A number is passed to
        ' DataReload with 0 as the second argument.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub

End Class
