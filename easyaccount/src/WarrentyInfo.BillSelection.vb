' Runs the form's bill-selection and item-entry steps. Typing in TextEdit11 filters a lookup grid
' of the customer's sales bills, and Enter copies the highlighted bill into DGVBills. Enter on an
' empty box finishes the selection: it writes the Isselected flags in one transaction and moves
' the cursor into DataGridView1. Picks from DGVSalesBillDetail fill the current item row from
' Itemmaster and refuse duplicates. The claim-reference combo lists ClaimRefNo values and reloads
' a claim through DataReload. ShowPreviousYrBill, CustomerID and the grids are shared by these
' handlers, and Timer1 with ToolStripStatusLabel1 carries status warnings.
Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the bill lookup on focus. ShowPreviousYrBill picks the query family, and empty text
    ''' loads every bill of the customer while non-empty text uses the Like filter. The TextChanged
    ''' handler repeats this logic, so change both together.
    ''' </summary>
    Private Sub TextEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.GotFocus
        DGVSalesBillMain.Visible = True
        ' When ShowPreviousYrBill is False, both queries are limited to CompSetModule.CurAcYear.
        If ShowPreviousYrBill = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TASalesBillMain.FillByYrBillNo(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, CustomerID)
                Catch ex As System.Exception
                    ' Fill errors are only shown, and the handler carries on normally.
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesBillMain.FillByYrBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit11.Text, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TASalesBillMain.FillByBillNo(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesBillMain.FillByBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, TextEdit11.Text, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Up or Down moves focus into the lookup grid only when it has rows, so the user can move
        ' through the bills.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVSalesBillMain.RowCount > 0 Then
                DGVSalesBillMain.Focus()
            Else
                TextEdit11.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab on an empty box means the user wants to finish bill selection.
            If Trim(TextEdit11.Text) = "" Then
                ' Each pick appends a blank trailing row, so more than one row means at least one
                ' bill has been chosen.
                If DGVBills.RowCount > 1 Then
                    Dim rest As MsgBoxResult = MsgBox("Are You FINISH BILL SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If rest = MsgBoxResult.Yes Then
                        ' Removes the row under the cursor. After each pick the cursor sits on the
                        ' blank trailing row, so this normally drops that empty row before the
                        ' flags are written.
                        DGVBills.Rows.RemoveAt(DGVBills.CurrentRow.Index)
                        DGVBills.CurrentCell = Nothing
                        DGVSalesBillMain.Visible = False
                        TextEdit11.Visible = False

                        ' The selected flags are stored before item entry starts.
                        Call SetSalesBillSelectedState()
                        With DataGridView1
                            ' Makes sure a first item row exists so the item code cell can be
                            ' targeted and numbered 1.
                            If .RowCount = 0 Then
                                .Rows.Add()
                            End If
                            .CurrentCell = .Item("itemcodecol", 0)
                            .Item("slnocol", 0).Value = "1"

                        End With
                    Else
                        TextEdit11.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit11.Focus()
                    Exit Sub
                End If

            Else
                ' With text present, the current lookup row is copied into the current DGVBills
                ' row, but only if the lookup has any rows.
                If DGVSalesBillMain.RowCount > 0 Then
                    With DGVBills
                        ' Replaces the typed fragment with the full bill number of the highlighted
                        ' bill.
                        TextEdit11.Text = DGVSalesBillMain.Item("billnocol2", DGVSalesBillMain.CurrentRow.Index).Value
                        .Item("billnocol1", .CurrentRow.Index).Value = DGVSalesBillMain.Item("billnocol2", DGVSalesBillMain.CurrentRow.Index).Value
                        ' The date is stored as text in CSDateFormat, and the amount is formatted
                        ' with CSGenDecNos.
                        .Item("Billdatecol1", .CurrentRow.Index).Value = Format(DGVSalesBillMain.Item("Billdatecol2", DGVSalesBillMain.CurrentRow.Index).Value, CSDateFormat)
                        .Item("Billamtcol1", .CurrentRow.Index).Value = Format(DGVSalesBillMain.Item("Billamtcol2", DGVSalesBillMain.CurrentRow.Index).Value, CSGenDecNos)
                        .Item("billidcol1", .CurrentRow.Index).Value = DGVSalesBillMain.Item("billidcol2", DGVSalesBillMain.CurrentRow.Index).Value
                        ' Appending only on the last row keeps one blank row ready for the next
                        ' pick. Example: with one row (index 0), the pick fills row 0, row 1 is
                        ' added and the cursor moves to row 1.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                        End If
                        .CurrentCell = .Item("billnocol1", .CurrentRow.Index + 1)
                        ' A successful pick stops the warning timer and hides the status label.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                Else
                    ' Timer1 is switched on together with the status text, and the success paths
                    ' switch it off again.
                    ToolStripStatusLabel1.Text = "Please Select SALES BILL NUMBER..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Select SALES BILL NUMBER..!!", "BILL NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit11.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks every bill listed in DGVBills as selected. It opens its own connection from the
    ''' MyConnectionString app setting and begins a transaction. ReleaseSalesBills runs first, then
    ''' each grid row gets its update, and the work commits only after all rows succeed.
    ''' </summary>
    Private Sub SetSalesBillSelectedState()
        ' Any runtime error jumps to PRIVERR, which rolls back the whole set of updates.
        On Error GoTo PRIVERR
        Dim ljj As Integer = 0
        Dim CmdStr As String = ""
        Dim conStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim SqlCon As New SqlClient.SqlConnection(conStr)
        SqlCon.Open()
        Dim sqlcmd As New SqlClient.SqlCommand
        sqlcmd.Connection = SqlCon
        Dim msqltrans As SqlClient.SqlTransaction
        msqltrans = SqlCon.BeginTransaction
        sqlcmd.Transaction = msqltrans

        ReleaseSalesBills()
        With DGVBills
            If .RowCount > 0 Then
                ' Every row is updated, including any with an empty billidcol1. There CDec raises
                ' an error, and all updates are rolled back.
                For ljj = 0 To .RowCount - 1
                    With sqlcmd
                        ' One command object is reused for every row, so old parameters must be
                        ' cleared before new ones are added.
                        .Parameters.Clear()
                        .CommandText = "Update SalesBillMain SET Isselected = 'True' WHERE customerid=@customerid and compid=@compid and salesbillid=@salesbillid"
                        .Parameters.AddWithValue("@customerid", CustomerID)
                        .Parameters.AddWithValue("@compid", MyCompanyID)
                        .Parameters.AddWithValue("@salesbillid", CDec(DGVBills.Item("billidcol1", ljj).Value))
                        .ExecuteNonQuery()
                    End With
                Next
            End If
        End With

        ' The commit comes after the loop, so either all bills are flagged or none are.
        msqltrans.Commit()
        msqltrans = Nothing
        sqlcmd = Nothing
        SqlCon.Close()
        SqlCon.Dispose()
        Exit Sub
PRIVERR:
        ' msqltrans is still Nothing if the failure came before BeginTransaction, so rollback is
        ' guarded.
        If msqltrans IsNot Nothing Then msqltrans.Rollback()
        If SqlCon IsNot Nothing Then SqlCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' Each typed character is passed through TCase together with the current box text.
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub

    Private Sub TextEdit11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.TextChanged
        ' Re-runs the same query choice as the GotFocus handler, so the lookup narrows as each
        ' character is typed.
        DGVSalesBillMain.Visible = True
        If ShowPreviousYrBill = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TASalesBillMain.FillByYrBillNo(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesBillMain.FillByYrBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit11.Text, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    Me.TASalesBillMain.FillByBillNo(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesBillMain.FillByBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, GeneralSetting.MyCompanyID, TextEdit11.Text, CustomerID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub DGVSalesBillDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVSalesBillDetail.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' ItemMasterGridIDX tells which column the detail lookup was opened for. A value of 1
            ' means item code: only the code is copied, and the cursor moves to the name cell.
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVSalesBillDetail.Item("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVSalesBillDetail.Item("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail.Item("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail.Item("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value

                Dim i As Integer
                ' The duplicate check is skipped when the current row is the first row.
                If DataGridView1.CurrentRow.Index > 0 Then
                    For i = 0 To DataGridView1.RowCount - 1
                        ' A duplicate is any other row whose columns 0 and 1, taken by position,
                        ' both equal the current row's. Example: if row 0 and row 2 hold the same
                        ' code and name, picking on row 2 is refused.
                        If (DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex) AndAlso (DataGridView1(0, i).Value = DataGridView1(0, DataGridView1.CurrentRow.Index).Value) AndAlso (DataGridView1(1, i).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value) Then
                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                            Timer1.Enabled = True
                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Clears the name cell and the name box and returns focus so the user
                            ' can pick again.
                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                            TextEdit19.Text = ""
                            TextEdit19.Focus()
                            Exit Sub
                        End If
                    Next
                End If
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail.Item("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value


                If IsSingleStkSystem = False Then
                    ' The stock label comes from GetCurStock up to CSToDate, or from
                    ' GetSingleItemStock when IsSingleStkSystem is set.
                    LabelControl29.Text = GetCurStock(DGVSalesBillDetail.Item("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If

                ' The cursor moves to quantity before the Itemmaster lookup. If the lookup fails,
                ' it is sent back to the name cell.
                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                DGVSalesBillDetail.Visible = False

                Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                ' The Using block closes the connection even on the early Exit Sub below.
                Using SqlConAcc As New SqlClient.SqlConnection(ConStr)
                    SqlConAcc.Open()
                    With DataGridView1
                        ' The row must match item id, code, name and company together. Any
                        ' mismatch counts as a missing master record.
                        Dim SelCmd As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim ObjSqlDataCmd As New SqlClient.SqlCommand(SelCmd, SqlConAcc)
                        ObjSqlDataCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        ObjSqlDataCmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        ObjSqlDataCmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        ObjSqlDataCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim ObjReader As SqlClient.SqlDataReader = ObjSqlDataCmd.ExecuteReader()
                        If ObjReader.HasRows = True Then
                            ObjReader.Read()
                            ' Quantity unit, godown and the return, delivery and supplier-receive
                            ' links are reset only when the item differs from olditemidcol.
                            ' Re-picking the same item keeps those links.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = ObjReader.Item("Salesper")
                                ' A blank godown id is set to 0 with an empty name, and an
                                ' existing godown is kept.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("isreturncol", .CurrentRow.Index).Value = "False"
                                .Item("returnIDCol", .CurrentRow.Index).Value = 0
                                .Item("isdeliverycol", .CurrentRow.Index).Value = "False"
                                .Item("deliveryIDCol", .CurrentRow.Index).Value = 0

                                .Item("issupreceivecol", .CurrentRow.Index).Value = "False"
                                .Item("supreceiveIDCol", .CurrentRow.Index).Value = 0

                            End If
                            ' Unit, decimal, tax and duty fields are refreshed from Itemmaster on
                            ' every successful pick, whether or not the item changed.
                            .Item("mainunitcol", .CurrentRow.Index).Value = ObjReader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = ObjReader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = ObjReader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = ObjReader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = ObjReader.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = ObjReader.Item("Salesper")
                            .Item("vatpercol", .CurrentRow.Index).Value = ObjReader.Item("vatper")
                            .Item("dutytypecol", .CurrentRow.Index).Value = ObjReader.Item("dutytype")

                            ' The quantity editor's mask follows the item's decimal setting.
                            TextEdit20.Properties.Mask.EditMask = TextMask(ObjReader.Item("decimal"))

                        Else

                            ' If no matching Itemmaster row is found, the item fields stay as
                            ' picked and the cursor returns to the name cell.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVSalesBillDetail.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the combo with the current year's ClaimRefNo values for the company, newest first,
    ''' every time it is clicked.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click


        Dim ConStr As String
        Dim SelCmd As String
        Dim ObjReader As SqlClient.SqlDataReader
        Dim ObjSqlDataCmd As SqlClient.SqlCommand
        Try
            ConStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using SqlCon As New SqlClient.SqlConnection(ConStr)
            SqlCon.Open()
            SelCmd = "SELECT ClaimRefNo FROM claimmain WHERE year=@year and compid=@compid order by ClaimRefNo DESC"
            ObjSqlDataCmd = New SqlClient.SqlCommand(SelCmd, SqlCon)
            ' A Nothing year is sent as an empty string.
            ObjSqlDataCmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            ObjSqlDataCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ObjReader = ObjSqlDataCmd.ExecuteReader()
            ' The item list is cleared only when rows come back. With no rows, the old entries
            ' stay in the combo.
            If ObjReader.HasRows = True Then
                Me.ComboBoxEdit1.Properties.Items.Clear()
                While ObjReader.Read
                    Me.ComboBoxEdit1.Properties.Items.Add(ObjReader.Item("ClaimRefNo"))
                End While
            End If
            ObjReader.Close()
            End Using
        Catch ex As Exception
            ' The message is built from the Err object set by the caught exception.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opens the dropdown as soon as the combo gets focus.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        ' Only text that parses as an integer triggers DataReload, with a second argument of 0.
        ' The date box gets focus either way.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then Call DataReload(SelRefno, 0)
        DateEdit1.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marking the key handled stops the grid's own Enter move, so the current row stays
            ' the chosen bill.
            e.Handled = True
            ' Reloads using the billidcol value of the current row with a second argument of 1,
            ' then hides GroupControl7.
            Call DataReload(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo PRIVERR
        With DataGridView1
            ' At least one item row is always kept. The remaining rows are then renumbered.
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    Call ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
PRIVERR:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Renumbers slnocol from 1 in row order. Example: after a delete, rows 0, 1 and 2 get 1, 2 and
    ''' 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim ljj As Integer
        With DataGridView1
            For ljj = 0 To .RowCount - 1
                .Item("slnocol", ljj).Value = ljj + 1
            Next
        End With
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Enter on the last row appends a new one. Its olditemidcol is set to 0, so the
                ' first item pick counts as a change and resets the row's links.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0

                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                ' CurrentRow is already the next row here. Example: leaving row 2 moves the cursor
                ' to row 3, which gets serial 4.
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If

    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' Each typed character is passed through TCase together with the combo's current text.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)

    End Sub

    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus

        ' Shows the godown lookup and fills it with all godowns when the box is empty, or with the
        ' Like filter on the typed text.
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)

            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)

            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

End Class
