' Lists saved sales orders for a date range with a totals row, prints or exports the current
' order, and fills the item grid from a chosen kit. Kit selection runs in a fixed order. TextEdit1
' (code) and then TextEdit26 (name) refilter ItemMasterQueryDataGridView through TAItemMasterQuery
' on every focus and text change. Up/Down moves into that lookup grid and sets KitIDX, so the
' grid's Enter handler knows which box it is filling. Picking a name stores the kit id in
' LabelControl25 and calls LoadKitItems, which appends the kit's lines to DataGridView1 and reruns
' the tax ledger and total calculations.
Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DataGridView3 with orders whose orderdate falls between DateEdit4 and DateEdit5,
    ''' newest first, limited to the current company and year. It then appends one yellow totals
    ''' row. Because the grid is cleared first, the counter i follows the index of each row that
    ''' Rows.Add creates.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim connstring As String
        Dim SQLstring As String
        ' FromTotal sums the subtotal column and ToTotal sums the salesorderamount column;
        ' together they feed the totals row.
        Dim FromTotal As Decimal = 0
        Dim ToTotal As Decimal = 0
        Dim i As Integer = 0
        connstring = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlClient.SqlConnection(connstring)
            MyConn.Open()
            SQLstring = "SELECT orderdate, salesorderNo, customerName, SubTotal, SalesORderAmount, salesOrdID " & _
                            " FROM salesorderMain WHERE orderdate>=@FromDate and orderdate<=@ToDate" & _
                            " and year=@Year and compid=@CompID ORDER BY orderdate DESC"
            Dim da1 As New SqlClient.SqlCommand(SQLstring, MyConn)
            ' Both bounds are taken at midnight of the chosen days, and both comparisons in the
            ' query are inclusive.
            da1.Parameters.AddWithValue("@FromDate", DateEdit4.DateTime.Date)
            da1.Parameters.AddWithValue("@ToDate", DateEdit5.DateTime.Date)
            ' When CurAcYear is Nothing, an empty string is sent in its place.
            da1.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
            da1.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dr1 As SqlClient.SqlDataReader
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' disposes the connection on exit as well.
            dr1 = da1.ExecuteReader(CommandBehavior.CloseConnection)
            With dr1
                If dr1.HasRows Then
                    Do While dr1.Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(dr1("orderdate"), CSDateFormat)
                            .Item("BillNoCol", i).Value = dr1("salesorderno")
                            .Item("BillNameCol", i).Value = dr1("customername")
                            .Item("subtotalcol", i).Value = Format(dr1("subtotal"), CSGenDecNos)
                            ' The total adds the raw database value, not the formatted text, so
                            ' display rounding does not build up. A NULL subtotal would make CDec
                            ' throw out of this method.
                            FromTotal += CDec(dr1("subtotal"))
                            .Item("billamountcol", i).Value = Format(dr1("salesorderamount"), CSGenDecNos)
                            ToTotal += CDec(dr1("salesorderamount"))
                            .Item("billidcol", i).Value = dr1("salesordid")
                            i += 1
                        End With
                    Loop
                End If
                ' The totals row is added even when no order matched. In that case it becomes row
                ' 0 and shows zero for both sums. For example, orders with subtotals 100 and 250
                ' put 350 in this row.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", i).Value = "Total..."
                    .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                    .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", i).Value = Format(FromTotal, CSGenDecNos)
                    .Item("billamountcol", i).Value = Format(ToTotal, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Excel export runs only when the user holds the RExcel right for this form.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Return
        End If
        ExportExcel()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Enter or Tab opens the highlighted order by its billidcol id. e.Handled keeps the grid from
    ''' moving to another cell. The totals row has no billidcol value, so Enter on it passes that
    ''' empty value on.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            DataReload(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        ' The combo path passes 0 as DataReload's second argument, while the order list passes 1.
        If Integer.TryParse(ComboBoxEdit3.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub

    ''' <summary>
    ''' Prints the current order only with the RPrint right. It loads SalesOrdRpt.rpt from the
    ''' Reports folder under the startup path and repoints every report table at the current server
    ''' and database. SalesOrderID is passed both as a report parameter and as a selection formula.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Return
        End If
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        report.FileName = Application.StartupPath & "\Reports\SalesOrdRpt.rpt"
        ' Not saving data with the report makes it query the database when shown, instead of
        ' reusing rows stored in the file.
        report.ReportOptions.EnableSaveDataWithReport = False
        Dim Table As CrystalDecisions.CrystalReports.Engine.Table
        Dim logoninfo As CrystalDecisions.Shared.TableLogOnInfo
        For Each Table In report.Database.Tables
            logoninfo = Table.LogOnInfo
            logoninfo.ConnectionInfo.ServerName = GetServerName()
            logoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
            ' This is an exact string match. Only this server name gets Windows integrated login;
            ' every other name logs on with the stored SQL user and password.
            If logoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                logoninfo.ConnectionInfo.Password = ""
                logoninfo.ConnectionInfo.UserID = ""
                logoninfo.ConnectionInfo.IntegratedSecurity = True
            Else
                logoninfo.ConnectionInfo.Password = SQLPassword
                logoninfo.ConnectionInfo.UserID = SQLUserName
                logoninfo.ConnectionInfo.IntegratedSecurity = False
            End If
            ' The edited logon details take effect on the table only once they are applied.
            Table.ApplyLogOnInfo(logoninfo)
        Next
        report.SetParameterValue("SalesOrdID1", SalesOrderID)
        With RptForm
            .Text = "SALES ORDER NUMBER : " & Label3.Text & " PRINT"
            ' The selection formula limits the report to the single order whose SalesOrdID equals
            ' SalesOrderID.
            .CrystalReportViewer1.SelectionFormula = " {SalesOrderMain.SalesOrdID}=" & SalesOrderID
            .CrystalReportViewer1.ReportSource = report
            .Show()
        End With
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The right is checked against LedgerMast's own name, not this form's.
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Removes the current row of DataGridView1 only when the grid has more than one row, so at
    ''' least one row always remains. Totals and serial numbers are then recalculated. Any runtime
    ''' error jumps to L0, which shows its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        On Error GoTo L0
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
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Numbers every row of DataGridView1 from 1 in grid order. For example, after the second of
    ''' four rows is deleted, the three rows left read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next i
        End With
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked = True Then
            GroupControl6.Visible = True
        Else
            GroupControl6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Focusing the code box refreshes the lookup list: with a blank box it loads every kit code,
    ''' otherwise only codes matching the typed text. The same fill runs on every text change.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ItemMasterQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAItemMasterQuery.FillByKitItemCode(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMasterQuery.FillByKitItemCodeLike(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Up or Down hands focus to the lookup grid when it has rows, and KitIDX = 1 records that the
    ''' code box started it. Enter or Tab either takes the highlighted code or warns that no kit
    ''' matches.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterQueryDataGridView.RowCount > 0 Then
                KitIDX = 1
                ItemMasterQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterQueryDataGridView.RowCount > 0 Then
                With ItemMasterQueryDataGridView
                    TextEdit1.Text = .Item("kitcodecol", .CurrentRow.Index).Value
                    TextEdit26.Focus()
                    ' Timer1 and the status label carry the warning started in the no-rows branch,
                    ' and both are switched off once a code is chosen.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Select KIT CODE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select KIT CODE..!!", "KIT CODE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing the text raises TextEdit1_TextChanged, which reloads the full list of
                ' kit codes.
                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Picks one of four fills based on which boxes are blank. Both blank loads all names. Only a
    ''' name loads names like it. Only a code loads by that code. Both loads by code and a name like
    ''' the typed text. The CodeName fills take the code before CurAcYear, while the others take
    ''' CurAcYear first.
    ''' </summary>
    Private Sub TextEdit26_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit26.GotFocus
        ItemMasterQueryDataGridView.Visible = True
        With DataGridView1
            If Trim(TextEdit1.Text) = "" Then
                If Trim(TextEdit26.Text) = "" Then
                    Try
                        Me.TAItemMasterQuery.FillByKitItemName(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMasterQuery.FillByKitItemnameLike(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit26.Text)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit26.Text) = "" Then
                    Try
                        Me.TAItemMasterQuery.FillByKitItemCodeName(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMasterQuery.FillByKitItemCodeNameLike(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear, TextEdit26.Text)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' KitIDX = 2 tells the lookup grid that the name box started navigation. Enter or Tab with
    ''' rows commits the kit: it stores the kit id, hides the kit panel, appends the kit's items,
    ''' and puts the cursor in the item grid.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterQueryDataGridView.RowCount > 0 Then
                KitIDX = 2
                ItemMasterQueryDataGridView.Focus()
            Else
                TextEdit26.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterQueryDataGridView.RowCount > 0 Then
                With ItemMasterQueryDataGridView
                    TextEdit26.Text = .Item("kitnamecol", .CurrentRow.Index).Value
                    LabelControl25.Text = .Item("kitidcol", .CurrentRow.Index).Value
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    GroupControl6.Visible = False
                    LoadKitItems(CInt(LabelControl25.Text))
                    ' A kit with no item rows leaves the grid empty, so a single blank line is
                    ' added. It gets old item id 0 and serial number 1, because the new row
                    ' becomes current row 0.
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        DataGridView1.Item("olditemidcol", 0).Value = 0
                        DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                    End If
                    ' Places the cursor on the second column of the first row, ready for item
                    ' entry.
                    DataGridView1.CurrentCell = DataGridView1(1, 0)
                    ItemMasterQueryDataGridView.Visible = False
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Select KIT CODE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select KIT CODE..!!", "KIT CODE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' With no matching kit, the code box is cleared and refocused, so selection
                ' restarts from the code.
                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit26.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit26.Text)
    End Sub

    ''' <summary>
    ''' Does the same fill as TextEdit1_GotFocus on every keystroke, so the list follows the typed
    ''' code.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        ItemMasterQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TAItemMasterQuery.FillByKitItemCode(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMasterQuery.FillByKitItemCodeLike(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextEdit26_GotFocus, so the list follows both boxes on every change.
    ''' </summary>
    Private Sub TextEdit26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit26.TextChanged
        ItemMasterQueryDataGridView.Visible = True
        With DataGridView1
            If Trim(TextEdit1.Text) = "" Then
                If Trim(TextEdit26.Text) = "" Then
                    Try
                        Me.TAItemMasterQuery.FillByKitItemName(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMasterQuery.FillByKitItemnameLike(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, CurAcYear, TextEdit26.Text)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit26.Text) = "" Then
                    Try
                        Me.TAItemMasterQuery.FillByKitItemCodeName(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMasterQuery.FillByKitItemCodeNameLike(Me.EasyaccountDataSet.ItemMasterQuery, MyCompanyID, True, TextEdit1.Text, CurAcYear, TextEdit26.Text)
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab on the kit checkbox branches on its state. When checked, it opens the kit panel
    ''' at the code box. Otherwise it hides the panel and makes sure the item grid has at least one
    ''' blank numbered row before moving into it.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit1.Checked = True Then
                GroupControl6.Visible = True
                TextEdit1.Focus()
            Else
                GroupControl6.Visible = False
                If DataGridView1.RowCount = 0 Then
                    DataGridView1.Rows.Add()
                    DataGridView1.Item("olditemidcol", 0).Value = 0
                    DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                End If
                DataGridView1.CurrentCell = DataGridView1(1, 0)
            End If
        End If
    End Sub

    Private Sub ItemMasterQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterQueryDataGridView.KeyDown
        ' The CurrentRow guard keeps Enter on an empty lookup grid from reading a missing row.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterQueryDataGridView.CurrentRow IsNot Nothing Then
            If KitIDX = 1 Then
                With ItemMasterQueryDataGridView
                    TextEdit1.Text = .Item("kitcodecol", .CurrentRow.Index).Value
                    ' Moving focus raises TextEdit26_GotFocus, which refills the lookup with names
                    ' for the chosen code.
                    TextEdit26.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
            ' This path does the same commit as Enter in TextEdit26, using the row highlighted in
            ' the lookup grid.
            If KitIDX = 2 Then
                With ItemMasterQueryDataGridView
                    TextEdit26.Text = .Item("kitnamecol", .CurrentRow.Index).Value
                    LabelControl25.Text = .Item("kitidcol", .CurrentRow.Index).Value
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    LoadKitItems(CInt(LabelControl25.Text))
                    GroupControl6.Visible = False
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        DataGridView1.Item("olditemidcol", 0).Value = 0
                        DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                    End If
                    DataGridView1.CurrentCell = DataGridView1(1, 0)
                    ItemMasterQueryDataGridView.Visible = False
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends the lines of kit EXKitID for the current company to DataGridView1, ordered by slno.
    ''' Numbering starts at the current RowCount, so existing rows are kept. For example, with 2
    ''' rows present and a 3-item kit, the new rows land at indexes 2–4 and get serial numbers 3, 4
    ''' and 5.
    ''' </summary>
    Private Sub LoadKitItems(ByVal EXKitID As Integer)
        Dim SlNo As Integer = DataGridView1.RowCount
        Dim connstring As String
        connstring = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlClient.SqlConnection(connstring)
            Dim SQLstring As String
            MyConn.Open()
            SQLstring = "SELECT * FROM kitmaster WHERE kitid=@KitID and compid=@CompID ORDER BY slno"
            Dim da As New SqlClient.SqlCommand(SQLstring, MyConn)
            da.Parameters.AddWithValue("@KitID", EXKitID)
            da.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dr As SqlClient.SqlDataReader
            dr = da.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows Then
                Do While dr.Read
                    Dim TaxDetails As Dictionary(Of Decimal, String)
                    With DataGridView1
                        .Rows.Add()
                        .Item("slnocol", SlNo).Value = SlNo + 1
                        .Item("itemcodecol", SlNo).Value = dr("itemcode")
                        .Item("itemnamecol", SlNo).Value = dr("itemname")
                        ' A quantity in the item's main unit is shown with its decimal places; any
                        ' other unit shows no decimals. For example, qty 1.25 with decimal 2 in
                        ' the main unit reads 1.25.
                        If dr("qtyunit") = dr("mainunit") Then
                            .Item("qtycol", SlNo).Value = FormatNumber(dr("qty"), dr("decimal"))
                        Else
                            .Item("qtycol", SlNo).Value = FormatNumber(dr("qty"), 0)
                        End If
                        .Item("qtyunitcol", SlNo).Value = dr("qtyunit")
                        .Item("pricecol", SlNo).Value = Format(dr("price"), CSGenDecNos)
                        .Item("priceunitcol", SlNo).Value = dr("priceunit")
                        .Item("amountcol", SlNo).Value = Format(dr("amount"), CSGenDecNos)
                        .Item("itemidcol", SlNo).Value = dr("itemid")
                        .Item("mainunitcol", SlNo).Value = dr("mainunit")
                        .Item("innerunitcol", SlNo).Value = dr("innerunit")
                        .Item("unitnoscol", SlNo).Value = dr("unitnos")
                        .Item("unittypecol", SlNo).Value = dr("unittype")
                        .Item("decplacecol", SlNo).Value = dr("decimal")
                        .Item("salespercol", SlNo).Value = dr("purper")
                        ' Discount and free quantity always start at 0 for kit lines.
                        .Item("discol", SlNo).Value = 0
                        .Item("freecol", SlNo).Value = 0
                        .Item("olditemidcol", SlNo).Value = dr("itemid")
                        ' Each pair in the tax dictionary overwrites the VAT and duty cells, so
                        ' the last pair wins. An empty dictionary leaves both cells blank.
                        TaxDetails = GetTaxDetails(CInt(dr("itemid")))
                        Dim KeyValue As KeyValuePair(Of Decimal, String)
                        For Each KeyValue In TaxDetails
                            .Item("vatpercol", SlNo).Value = KeyValue.Key
                            .Item("dutytypecol", SlNo).Value = KeyValue.Value
                        Next
                        SlNo = SlNo + 1
                    End With
                Loop
                ' Tax ledger lookup and totals run only when the kit returned rows, so an empty
                ' kit leaves the existing totals as they were.
                FindTaxLedger()
                TotalCalc()
            End If
        End Using
    End Sub
End Class
