' Part of the outward-challan form: it lists challans in a date range, exports that list to Excel,
' and drives keyboard picking of a sub-order, line descriptions and godowns into the line-item
' grid DataGridView1. LoadGroupData fills DataGridView3 for the company, year and DateEdit5 to
' DateEdit6 range, and ExportExcel then copies that grid, with the same dates in its title.
' Picking a sub-order stores its id in Label1, seeds the first line row and calls
' SetSubOrderSelectedState to flag that order in the database. The description and godown handlers
' all write into DataGridView1's current row, so they depend on a current row being set. They
' share Timer1 and ToolStripStatusLabel1 for transient warnings.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports Excel = Microsoft.Office.Interop.Excel

Imports easyaccount.CurBalance

Imports easyaccount.CompSetModule

Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds a new, visible Excel workbook from DataGridView3: row 1 holds the company name, row 3
    ''' the date-range title, row 5 the bold shaded headers, and data starts at row 6. The grid's
    ''' last column is left out everywhere. With 7 grid columns, Resize spans ColumnCount - 1 = 6
    ''' columns (A to F), and the loops run j from 0 to 5.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i, j As Integer
        Dim rng As Excel.Range
        Dim excelapp As New Excel.Application
        excelapp.Visible = True
        Dim newworkbook As Excel.Workbook = excelapp.Workbooks.Add
        Dim newWorksheet As Excel.Worksheet = newworkbook.ActiveSheet
        Dim CurRow As Integer = 1

        ' The merged title spans exactly the exported columns, so it stays centred over the table.
        rng = newWorksheet.Range("A" & CurRow, "A" & CurRow).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Font.Size = 16
        rng.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        rng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        rng.Merge()
        rng.Value = MyCompanyName
        rng = Nothing

        ' Skipping two rows leaves a blank row between title blocks; the same step puts the
        ' headers on row 5.
        CurRow = CurRow + 2
        rng = newWorksheet.Range("A" & CurRow, "A" & CurRow).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Font.Size = 12
        rng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        rng.Merge()
        rng.Value = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        rng = Nothing

        CurRow = CurRow + 2
        rng = newWorksheet.Range("A" & CurRow, "A" & CurRow).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        ' Only the header row gets this fill colour; the data rows stay unshaded.
        rng.Interior.ColorIndex = 36
        rng = Nothing

        For j = 0 To DataGridView3.ColumnCount - 2
            newWorksheet.Cells(CurRow, j + 1).value = DataGridView3.Columns(j).HeaderText
        Next j
        CurRow = CurRow + 1

        ' Data rows start at the row after the headers, and each cell value is trimmed before it
        ' is written.
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    newWorksheet.Cells(i + CurRow, j + 1).value = Trim(.Item(j, i).Value)
                Next j
            Next i
        End With

        ' After the loop, i equals RowCount. With 10 data rows the border range starts at header
        ' row 5 and covers 11 rows, fixed to columns A to F.
        rng = newWorksheet.Range("A" & CurRow - 1, "F" & CurRow - 1).Resize(i + 1)
        rng.Borders.Weight = 2

        rng = newWorksheet.Range("E2", "D2")
        rng.NumberFormat = "0.00"

        ' Autofit is applied to every exported column, using row 1 only to select them.
        rng = newWorksheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        rng.EntireColumn.AutoFit()

        ' Handing control to the user keeps Excel open after this method drops its references.
        excelapp.UserControl = True
        excelapp.WindowState = Excel.XlWindowState.xlMaximized

        rng = Nothing
        newWorksheet = Nothing
        newworkbook = Nothing
        excelapp = Nothing
    End Sub
    ''' <summary>
    ''' Reloads DataGridView3 from scratch, with one row per challan whose date falls within the two
    ''' date edits, inclusive. Only the date part of each edit is sent, so the time of day plays no
    ''' part. If no challans match, the grid stays empty.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()

        Dim NetAmt, DiscAmt As Decimal
        NetAmt = 0
        DiscAmt = 0

        ' i is the row index of the grid row just added; it matches because the grid was cleared
        ' first.
        Dim i As Integer = 0

        Dim ConStr As String
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(ConStr)
            MyConnection.Open()
            Dim reader As SqlClient.SqlDataReader
            Dim Mycommand As SqlClient.SqlCommand

            ' Newest challans come first. The left join keeps challans that have no matching
            ' inward challan; the inward challan's number and date fill the bill columns, and
            ' such a challan counts as used.
            Mycommand = New SqlClient.SqlCommand("SELECT SubOutDCMain.DCNo, SubOutDCMain.DCDate, SubOutDCMain.ContractorName, CASE WHEN SubInDCMain.SubDCID IS NULL THEN 'False' ELSE 'True' END AS isdcused, SubInDCMain.DCNo AS salesbillrefno, SubInDCMain.DCDate AS salesdate, SubOutDCMain.SubDCID AS salesdcid FROM SubOutDCMain LEFT OUTER JOIN SubInDCMain ON SubOutDCMain.SubDCID = SubInDCMain.SubDCID WHERE SubOutDCMain.compid=@compid and SubOutDCMain.year=@year and SubOutDCMain.dcdate>=@fromdate and SubOutDCMain.dcdate<=@todate order by SubOutDCMain.dcdate DESC", MyConnection)
            Mycommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Mycommand.Parameters.AddWithValue("@year", CurAcYear)
            Mycommand.Parameters.AddWithValue("@fromdate", DateEdit5.DateTime.Date)
            Mycommand.Parameters.AddWithValue("@todate", DateEdit6.DateTime.Date)
            ' CloseConnection ties the connection to the reader as well as to the Using block.
            reader = Mycommand.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows = True Then
                    Do While .Read
                        DataGridView3.Rows.Add()
                        DataGridView3.Item("dcdatecol", i).Value = Format(reader.Item("dcdate"), CSDateFormat)
                        DataGridView3.Item("dcnocol", i).Value = reader.Item("dcno")
                        DataGridView3.Item("supnamecol", i).Value = reader.Item("contractorname")
                        ' The query returns 'True' or 'False' as text, so this column holds a
                        ' string.
                        DataGridView3.Item("isdcusedcol", i).Value = reader.Item("isdcused")
                        ' If no inward challan matched, both bill columns get an empty string
                        ' rather than DBNull, so display and export show blanks.
                        If Not IsDBNull(reader.Item("salesbillrefno")) Then DataGridView3.Item("purbillnocol", i).Value = reader.Item("salesbillrefno") Else DataGridView3.Item("purbillnocol", i).Value = ""
                        If Not IsDBNull(reader.Item("salesdate")) Then DataGridView3.Item("purbilldatecol", i).Value = Format(reader.Item("salesdate"), CSDateFormat) Else DataGridView3.Item("purbilldatecol", i).Value = ""
                        DataGridView3.Item("purdcidcol", i).Value = reader.Item("salesdcid")
                        i = i + 1
                    Loop
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Enter or Tab in the sub-order popup copies the selected order into the editor. The order's
    ''' item, number and date go to the visible fields, and the order id and job-work item id go to
    ''' Label1 and Label2. SetSubOrderSelectedState reads the id back from Label1.
    ''' </summary>
    Private Sub DGVSubOrderFinishItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVSubOrderFinishItem.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit22.Text = DGVSubOrderFinishItem.Item("jobworkitemcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
            LabelControl17.Text = DGVSubOrderFinishItem.Item("ordernocol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
            LabelControl28.Text = Format(DGVSubOrderFinishItem.Item("orderdatecol2", DGVSubOrderFinishItem.CurrentRow.Index).Value, CSDateFormat)
            Label1.Text = DGVSubOrderFinishItem.Item("orderidcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
            Label2.Text = DGVSubOrderFinishItem.Item("jobworkitemidcol2", DGVSubOrderFinishItem.CurrentRow.Index).Value
            ' An empty line grid gets a first row with zeroed item, godown and lot values, so the
            ' cursor has a row to land on.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add()
                DataGridView1.Item("olditemidcol", 0).Value = 0
                DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                With DataGridView1
                    .Item("godidcol", 0).Value = 0
                    .Item("godnamecol", 0).Value = ""
                    .Item("lotnocol", 0).Value = 0
                End With
            End If
            ' Focus goes to the second column of the first line row, whether or not that row was
            ' just added.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
            DGVSubOrderFinishItem.Visible = False
            ' The order is marked selected only after Label1 holds its id.
            SetSubOrderSelectedState()
            ToolStripStatusLabel1.Visible = False
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Calls GeneralSetting.ReleaseSubOrders, then sets Isselected on the sub-order whose id is in
    ''' Label1, limited to the current contractor and company. When Label1 is 0 or less, the update
    ''' is skipped and an empty transaction is committed.
    ''' </summary>
    Private Sub SetSubOrderSelectedState()
        ' Any error, including non-numeric text in Label1 failing CInt, jumps to err1. There the
        ' transaction is rolled back if it was begun, the connection is disposed and the error is
        ' shown.
        On Error GoTo err1
        Dim ConStr As String
        Dim i As Integer = 0
        Dim MyMsg As String = ""
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlConnection(ConStr)
        MyConnection.Open()

        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        Dim MyTrans As SqlTransaction
        MyTrans = MyConnection.BeginTransaction
        MyCommand.Transaction = MyTrans

        Call GeneralSetting.ReleaseSubOrders()

        If CInt(Label1.Text) > 0 Then
            MyCommand.CommandText = "Update SubOrderMain SET Isselected = 'True' WHERE contractorid=@contractorid and compid=@compid and suborderid=@suborderid"
            MyCommand.Parameters.AddWithValue("@contractorid", ContractorID)
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            MyCommand.Parameters.AddWithValue("@suborderid", CInt(Label1.Text))
            MyCommand.ExecuteNonQuery()
        End If

        MyTrans.Commit()

        MyCommand = Nothing
        MyConnection.Close()
        MyConnection.Dispose()
        Exit Sub
err1:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()

        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Deletes the current line row, but only while more than one row exists, so this command
    ''' always leaves at least one row.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        On Error GoTo err1

        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ' Renumbering right after the removal keeps serial numbers contiguous.
                    Call ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
err1:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Writes 1-based serial numbers in row order. After the second of four rows is deleted, the
    ''' three remaining rows read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim lngIndex As Integer
        With DataGridView1
            For lngIndex = 0 To .RowCount - 1
                .Item("slnocol", lngIndex).Value = lngIndex + 1
            Next
        End With
    End Sub


    ''' <summary>
    ''' When UseSalesDescFrPurchase is set, entering the description box opens the
    ''' purchase-description list for the current line's item. Empty text loads every description
    ''' for that item and company, while typed text loads only matches. Load errors are shown and
    ''' otherwise ignored.
    ''' </summary>
    Private Sub TextEdit29_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.GotFocus
        If UseSalesDescFrPurchase = True Then

            DGVPurBillDetailDesc.Visible = True
            If Trim(TextEdit29.Text) = "" Then
                Try
                    Me.TAPurBillAllDetail.FillByItemDesc(Me.EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillAllDetail.FillByItemDescLike(Me.EasyaccountDataSet1.PurBillAllDetail, TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the description list when it has rows. Enter or Tab takes the
    ''' highlighted description into the current line row, then moves on to the lot number cell.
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
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase = True Then
                With DGVPurBillDetailDesc
                    If .RowCount > 0 Then
                        TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text

                        ' The duplicate check runs only when the current line is not the first
                        ' row. It compares column index 11 of every other row with the current
                        ' row.
                        If DataGridView1.CurrentRow.Index > 0 Then
                            Dim lngIndex As Integer
                            For lngIndex = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, lngIndex).RowIndex Then
                                    If DataGridView1.Item(11, lngIndex).Value = DataGridView1.Item(11, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' On a duplicate, the cell and the box are cleared and
                                        ' focus stays here, so the line keeps no description.
                                        DataGridView1.Item(11, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit29.Text = ""
                                        TextEdit29.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If

                        ' The purchase quantity replaces the line quantity only when it is greater
                        ' than zero; otherwise the existing quantity stays.
                        If CDec(.Item("purqtycol", .CurrentRow.Index).Value) > 0 Then DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                    End If
                End With
            End If
            ' This runs even when the lookup is off, so text typed freely in the box still becomes
            ' the line's description.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.CurrentCell = DataGridView1.Item("lotnoCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        ' Every typed character is replaced by TCase's result for it and the current text before
        ' it reaches the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit29.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus lookup on each text change, so the list narrows as the user types.
    ''' </summary>
    Private Sub TextEdit29_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.TextChanged
        If UseSalesDescFrPurchase = True Then

            DGVPurBillDetailDesc.Visible = True
            If Trim(TextEdit29.Text) = "" Then
                Try
                    Me.TAPurBillAllDetail.FillByItemDesc(Me.EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillAllDetail.FillByItemDescLike(Me.EasyaccountDataSet1.PurBillAllDetail, TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab inside the description list does the same as Enter in the box, with the same
    ''' duplicate check and quantity rule. Here the cursor moves to the quantity cell instead of the
    ''' lot number cell.
    ''' </summary>
    Private Sub DGVPurBillDetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase = True Then
                With DGVPurBillDetailDesc
                    If .RowCount > 0 Then
                        TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text

                        If DataGridView1.CurrentRow.Index > 0 Then
                            Dim lngIndex As Integer
                            For lngIndex = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, lngIndex).RowIndex Then
                                    If DataGridView1.Item(11, lngIndex).Value = DataGridView1.Item(11, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item(11, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit29.Text = ""
                                        TextEdit29.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If

                        If CDec(.Item("purqtycol", .CurrentRow.Index).Value) > 0 Then DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                    End If
                End With
            End If
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only users with the RPrint right for this form pass this check; anyone else gets a message
    ''' and the handler returns.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = True Then

        Else
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Entering the godown box opens the godown list, with all of the company's godowns when the
    ''' box is empty and only matches otherwise.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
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

    ''' <summary>
    ''' Up or Down moves focus into the godown list when it has rows. Enter or Tab writes the
    ''' highlighted godown's id and name into the current line row. An empty list means no godown
    ''' exists, so the user is told to create one or turn off the multi-godown option, and focus
    ''' stays here.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' For a "Multiple" unit item, the cursor moves to the unit cell. For a
                    ' "Single" unit item, the line is complete and the cursor moves to the next
                    ' row's item code. Any other unit type only closes the popup.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        ' On the last row, a new row is added first, with its old item id set to
                        ' 0, so the next line always exists.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentCell has already moved, so this numbers the new row. Leaving row
                        ' index 2 gives row 3 the serial number 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    GroupControl9.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the godown box while the godown list is empty, so a line cannot be
    ''' completed without a godown.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

End Class
