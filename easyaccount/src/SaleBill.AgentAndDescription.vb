' Handles keyboard-driven data entry on the sale bill form for the agent commission, sales company
' details, delivery references and line-item descriptions, plus a few lookups and menu actions.
' Enter or Tab in each field moves focus to the next one. The branch taken depends on which tab
' pages are visible, the tax type in ComboBoxEdit11 and the CSUseDiffSalesCompany setting, and it
' ends at GroupControl5 with focus on SimpleButton1. The description text box and the
' DGVPurBillDetailDesc list share one flow: typing refills the list from past purchase
' descriptions of the current grid row's item, and choosing an entry writes it into that row,
' rejects duplicates and moves to the quantity or sub-unit cell. Two helpers query SQL Server
' through the connection string in the app settings, one for the next journal entry number and one
' for the last purchase price of an item.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Imports easyaccount.CurBalance
Imports System.ComponentModel
Imports easyaccount.AccountingInterface
Imports easyaccount.DevModule
Imports easyaccount.StockModule
Imports DevExpress.XtraEditors

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves on from the agent commission ledger box. With XtraTabPage1 shown, the third tab is
    ''' selected and TextEdit8 gets focus. Otherwise an "Excise" tax type opens GroupControl6 at
    ''' DateEdit2, and CSUseDiffSalesCompany opens the sales company panel at ComboBoxEdit13. In any
    ''' other case that panel is hidden and GroupControl5 is shown with focus on SimpleButton1.
    ''' </summary>
    Private Sub ComboBoxEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If XtraTabPage1.PageVisible = True Then
                XtraTabControl1.SelectedTabPageIndex = 2
                TextEdit8.Focus()
            Else
                If ComboBoxEdit11.Text = "Excise" Then
                    GroupControl6.Visible = True
                    DateEdit2.Focus()
                Else
                    If CSUseDiffSalesCompany = True Then
                        GroupControl9.Visible = True
                        ComboBoxEdit13.Focus()
                    Else
                        GroupControl9.Visible = False
                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                    End If


                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the ledger ID carried by the chosen LedList item in AgentComLedgerID. A negative
    ''' index, as when the list has no selection, returns early and leaves the previous ID in place.
    ''' </summary>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        Dim B As LedList
        If ComboBoxEdit17.SelectedIndex < 0 Then Exit Sub
        B = ComboBoxEdit17.Properties.Items(ComboBoxEdit17.SelectedIndex)
        AgentComLedgerID = B.ItemData
    End Sub

    ''' <summary>
    ''' While an agent is set, a negative commission value keeps focus in the box. Val reads
    ''' non-numeric text as 0, so such text is not blocked here.
    ''' </summary>
    Private Sub TextEdit15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit15.Validating
        If AgentLedgerID > 0 Then
            If Val(TextEdit15.Text) < 0 Then
                e.Cancel = True
                TextEdit15.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works out the next journal entry number for the current company and accounting year: the
    ''' highest entryrefno among Journal rows plus one, or 1 when there are none. For example, if
    ''' the top journal row holds 41, the result is 42.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Dim cmd As SqlCommand
        Dim StrQuery As String
        Dim dr As SqlDataReader
        Dim LJourNo As Integer
        Dim sqlconstr As String
        Try
            sqlconstr = ConfigurationManager.AppSettings("MyConnectionString")
            Using Conn As New SqlConnection(sqlconstr)
                Conn.Open()
                ' Sorting descending and taking the top row gives the highest existing number
                ' without reading the whole set.
                StrQuery = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=@compid and year=@year order by entryrefno DESC"
                cmd = New SqlCommand(StrQuery, Conn)
                cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                dr = cmd.ExecuteReader
                Using dr
                    If dr.HasRows Then
                        dr.Read()
                        LJourNo = dr.Item("entryrefno") + 1
                    Else
                        LJourNo = 1
                    End If
                End Using
                Conn.Close()
            End Using
        Catch ex As Exception
            ' On any failure the error is shown and the function falls through to return LJourNo,
            ' which is still 0 unless it was set before the fault.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return LJourNo
    End Function
    ''' <summary>
    ''' Confirms the agent commission amount when an agent is set. Missing, non-numeric or
    ''' non-positive text shows a prompt, starts Timer1 and refills the box with TextEdit15 times
    ''' the value in Label1 divided by 100, formatted with CSGenDecNos; for example, 2 and 5000 give
    ''' 100. A valid amount clears the status message and sends focus to ComboBoxEdit17.
    ''' </summary>
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If AgentLedgerID > 0 Then
                ' OrElse keeps CDbl from running on text that IsNumeric has already rejected.
                If Not IsNumeric(TextEdit16.Text) OrElse CDbl(TextEdit16.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION AMOUNT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION AMOUNT..!!", "AGENT COMMISSION AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit16.Text = Format(((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100), CSGenDecNos)
                    TextEdit16.Focus()
                Else
                    ' A valid amount is shown with two decimals, while the default fill above uses
                    ' CSGenDecNos.
                    TextEdit16.Text = FormatNumber(TextEdit16.Text, 2)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ComboBoxEdit17.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the KeyDown check whenever focus leaves the box by any means. While
    ''' an agent is set, the box cannot be left until it holds a positive number.
    ''' </summary>
    Private Sub TextEdit16_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit16.Validating
        If AgentLedgerID > 0 Then
            If Not IsNumeric(TextEdit16.Text) OrElse CDbl(TextEdit16.Text) <= 0 Then
                e.Cancel = True
                TextEdit16.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the grid's current row, then recalculates totals and renumbers the serial numbers so
    ''' they stay consecutive. Nothing is removed while the grid has one row or fewer, and any error
    ''' is shown with its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo ToolStripMenuItem4ClickErr
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    TotalCalc()
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
ToolStripMenuItem4ClickErr:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rewrites the slnocol cell of every row as its position plus one, so after deleting the
    ''' second of four rows the remaining rows read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With DataGridView1
            Dim i As Integer
            For i = 0 To .RowCount - 1 Step 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' A blank or space-only entry keeps focus here; any other text moves on to ComboBoxEdit14.
    ''' </summary>
    Private Sub ComboBoxEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit13.Text) <> "" Then
                ComboBoxEdit14.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces each typed character with what CurBalance.TCase returns for it and the text already
    ''' in the box. The other KeyPress handlers below do the same for their own boxes.
    ''' </summary>
    Private Sub ComboBoxEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit13.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit13.Text)
    End Sub

    ''' <summary>
    ''' ComboBoxEdit14 and ComboBoxEdit15 accept an empty value and pass focus straight on.
    ''' </summary>
    Private Sub ComboBoxEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit15.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit16.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is the last step of the sales company panel. Once ComboBoxEdit16 holds text, the panel
    ''' closes and GroupControl5 opens with focus on SimpleButton1, the same end point as the other
    ''' entry paths.
    ''' </summary>
    Private Sub ComboBoxEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit16.Text) <> "" Then
                GroupControl9.Visible = False
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit16.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit16.Text)
    End Sub

    Private Sub ComboBoxEdit14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit14.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit14.Text)
    End Sub

    Private Sub ComboBoxEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit15.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit15.Text)
    End Sub

    ''' <summary>
    ''' Closes GroupControl11 and clears TextBox2 and the shared PStr string, then runs
    ''' ToolStripButton1's click handler as if the user had pressed it.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Prints SalesBill.txt from the user's temp folder by having cmd.exe copy it to the prn
    ''' device. The process is started without waiting for it to finish, and the Using block only
    ''' releases the Process object.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Using P As New Process()

        P.StartInfo.FileName = "cmd.exe"
        ' The path is wrapped in quotes so a temp folder containing spaces still reaches the type
        ' command as one argument.
        P.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """ > prn"
        P.StartInfo.UseShellExecute = False
        P.StartInfo.ErrorDialog = False
        P.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        P.Start()
        End Using
        SimpleButton6.Focus()
    End Sub

    ''' <summary>
    ''' Returns the item's price on the most recent purchase bill dated on or before ExDate for the
    ''' current company. When no such bill exists it falls back to the item master's purchaserate,
    ''' and to 0 when the item is not found either.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExITemID As Integer, ByVal ExDate As Date) As Decimal
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim QStr As String
        Dim sqlconstr As String
        sqlconstr = ConfigurationManager.AppSettings("MyConnectionString")
        Using SqlConn As New SqlConnection(sqlconstr)
            SqlConn.Open()
            ' Ordering by PurchaseDate descending with TOP 1 picks the latest bill. Bills that
            ' share that date are not ordered further, so which one wins among them is not fixed.
            QStr = "SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE PurBillMain.PurchaseDate <=@purdate AND (PurBillDetail.ItemID = @itemid) AND (PurBillMain.CompID = @compid) ORDER BY PurBillMain.PurchaseDate DESC"
            cmd = New SqlCommand(QStr, SqlConn)
            ' Only the date part of ExDate is passed, so bills are compared against midnight of
            ' that day.
            cmd.Parameters.AddWithValue("@purdate", ExDate.Date)
            cmd.Parameters.AddWithValue("@itemid", ExITemID)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows Then
                dr.Read()
                GetPurchasePrice = dr.Item("price")
            Else
                ' The fallback reads purchaserate from itemmaster for the same item and company.
                Dim cmd1 As SqlCommand
                Dim dr1 As SqlDataReader
                cmd1 = New SqlCommand("SELECT purchaserate FROM itemmaster where itemid=@itemid and compid=@compid", SqlConn)
                cmd1.Parameters.AddWithValue("@itemid", ExITemID)
                cmd1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                If dr1.HasRows Then
                    dr1.Read()
                    GetPurchasePrice = dr1.Item("purchaserate")
                Else
                    GetPurchasePrice = 0
                End If
            End If
        End Using
    End Function
    ''' <summary>
    ''' Opens the dropdown list whenever the box receives focus.
    ''' </summary>
    Private Sub ComboBoxEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit19.GotFocus
        ComboBoxEdit19.ShowPopup()
    End Sub

    ''' <summary>
    ''' Picks the next field from the bill kind in ComboBoxEdit10. DC and PO bills go to
    ''' CheckedComboBoxEdit1, and a direct bill shows PanelManPODC and starts at TextEdit10. Any
    ''' other text leaves focus where it is.
    ''' </summary>
    Private Sub ComboBoxEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit19.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Or ComboBoxEdit10.Text = "PO Bill" Then
                CheckedComboBoxEdit1.Focus()
            ElseIf ComboBoxEdit10.Text = "Direct Bill" Then
                PanelManPODC.Visible = True
                TextEdit10.Focus()
            End If

        End If
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit10.Text)
    End Sub
    Private Sub TextEdit27_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit27.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit13.Focus()
        End If
    End Sub
    Private Sub TextEdit27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit27.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit27.Text)
    End Sub
    ''' <summary>
    ''' Uses the same routing as ComboBoxEdit17's KeyDown, with one extra first step: when
    ''' XtraTabPage2 is visible, the second tab is selected and focus goes to ComboBoxEdit12 before
    ''' any other page is considered.
    ''' </summary>
    Private Sub TextEdit28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit28.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If XtraTabPage2.PageVisible = True Then
                XtraTabControl1.SelectedTabPageIndex = 1
                ComboBoxEdit12.Focus()
            ElseIf XtraTabPage1.PageVisible = True Then
                XtraTabControl1.SelectedTabPageIndex = 2
                TextEdit8.Focus()
            Else
                If ComboBoxEdit11.Text = "Excise" Then

                    GroupControl6.Visible = True
                    DateEdit2.Focus()
                Else
                    If CSUseDiffSalesCompany = True Then
                        GroupControl9.Visible = True
                        ComboBoxEdit13.Focus()
                    Else
                        GroupControl9.Visible = False
                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                    End If


                End If
            End If
        End If
    End Sub

    Private Sub TextEdit28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit28.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit28.Text)
    End Sub

    ''' <summary>
    ''' Opens the item master as a modal dialog only when HaveRight grants the RView right for that
    ''' form's name; otherwise a no-rights message is shown.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' When purchase descriptions are used for sales, this shows DGVPurBillDetailDesc and loads
    ''' PurBillAllDetail with descriptions for the item in the current grid row. An empty box loads
    ''' all of that item's entries, and any text loads only the entries matched by
    ''' FillByItemDescLike.
    ''' </summary>
    Private Sub TextEdit29_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.GotFocus
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            If Trim(TextEdit29.Text) = "" Then
                Try
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    ' FillByItemDescLike takes the search text before the company and item IDs,
                    ' unlike FillByItemDesc, so the argument order must be kept as written.
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the description list when it has rows, so the user can pick from
    ''' it with the arrow keys. With an empty list, focus stays in the box.
    ''' </summary>
    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If UseSalesDescFrPurchase = True Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    DGVPurBillDetailDesc.Focus()
                Else
                    TextEdit29.Focus()
                End If
            End If
        End If
        ' Enter or Tab commits the description. With the list in use and not empty, the selected
        ' purchase description replaces the typed text and is written to the current grid row
        ' before the duplicate check below.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVPurBillDetailDesc
                If UseSalesDescFrPurchase = True Then
                    If .RowCount > 0 Then
                        TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
                        ' The duplicate check runs for every current row, the first included.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            Dim j As Integer
                            For j = 0 To DataGridView1.RowCount - 1
                                ' Compares the description column of every other row with the
                                ' current row's. A match clears that cell and the text and stops
                                ' before the quantity is copied or focus moves on.
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, j).RowIndex Then
                                    If DataGridView1.Item("descriptioncol", j).Value = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit29.Text = ""
                                        TextEdit29.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' The chosen entry's purchase quantity is copied into the row only when it
                        ' is above zero, so a zero quantity leaves the row's existing quantity.
                        If CDec(DGVPurBillDetailDesc.Item("purqtycol", .CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", .CurrentRow.Index).Value
                        End If
                    End If
                End If
            End With
            ' Writes the box text into the row again. This also covers the case where the list is
            ' not in use and the typed text is kept as it is.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            ' The next cell to edit is the quantity, or the sub-unit when UseSubUnit is on.
            If UseSubUnit = False Then
                DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            Else
                DataGridView1.CurrentCell = DataGridView1("subunitCol", DataGridView1.CurrentRow.Index)
            End If

            ' Closes the description panel and list and stops the status message, which ends the
            ' description entry for this row.
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit29.Text)
    End Sub
    ''' <summary>
    ''' Reruns the same list refresh as GotFocus on each change of the text, narrowing the list to
    ''' matching descriptions as the user types.
    ''' </summary>
    Private Sub TextEdit29_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.TextChanged
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            If Trim(TextEdit29.Text) = "" Then
                Try
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the highlighted description from the list with Enter or Tab. It runs the same copy,
    ''' duplicate check, quantity copy and cell move as the text box path.
    ''' </summary>
    Private Sub DGVPurBillDetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase = True Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    With DGVPurBillDetailDesc
                        TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            Dim j As Integer
                            For j = 0 To DataGridView1.RowCount - 1
                                ' As in the text box path, every other row is compared. A
                                ' duplicate clears this row's description and returns focus to
                                ' TextEdit29 rather than to this list.
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, j).RowIndex Then
                                    If DataGridView1.Item("descriptioncol", j).Value = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit29.Text = ""
                                        TextEdit29.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' Only a positive purchase quantity is carried into the row's quantity
                        ' cell.
                        If CDec(DGVPurBillDetailDesc.Item("purqtycol", .CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", .CurrentRow.Index).Value
                        End If
                    End With
                End If
            End If
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            ' Like the text box path, the next cell is the quantity, or the sub-unit when
            ' sub-units are in use.
            If UseSubUnit = False Then
                DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
            Else
                DataGridView1.CurrentCell = DataGridView1("subunitCol", DataGridView1.CurrentRow.Index)
            End If
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit12.Text)
    End Sub

    ''' <summary>
    ''' Converts a price that includes tax into the price before tax, using the current row's
    ''' vatpercol as a percentage: the entered price divided by 100 plus the rate, times 100. For
    ''' example, 118 at 18 percent gives 100.00, which goes to TextEdit22. A value Val reads as zero
    ''' or less is refused, and the box is reset to 0.00.
    ''' </summary>
    Private Sub TextEdit30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit30.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit30.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PRICE INCLUDE TAX..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type PRICE INCLUDE TAX..!!", "PRICE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit30.Text = "0.00"
                TextEdit30.Focus()
            Else
                With DataGridView1
                    TextEdit22.Text = FormatNumber(((CDec(TextEdit30.Text) / (100 + CDec(.Item("vatpercol", .CurrentRow.Index).Value))) * 100))
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                GroupControl12.Visible = False
                TextEdit22.Focus()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Toggles LabelControl48 on every tick, so the label blinks at the timer's interval while
    ''' Timer3 runs.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If LabelControl48.Visible = False Then
            LabelControl48.Visible = True
        Else
            LabelControl48.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Runs ToolStripButton10's click handler, so this menu item and that button do the same thing.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ToolStripButton10.PerformClick()
    End Sub

End Class
