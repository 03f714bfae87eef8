' Maintains per-company sales price groups, where each named group stores one price per item in
' the salespricegroup table. Loading fills the group combo with the distinct group names. Pressing
' Enter or Tab on a name fills the grid with every item of the current accounting year, using the
' group's stored price where one exists and the item master's sales rate otherwise. A floating
' TextEdit1 edits the price cell at column index 2 row by row, and after the last row
' SimpleButton1 saves the changed rows in one transaction. Delete removes a whole group, and both
' save and delete rebuild the form through ToolStripButton1. The DGVLoad field keeps the
' cell-editor handlers idle while the grid is being filled.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors
Public Class SalePriceGrp
    ''' <summary>
    ''' Every exit path (closing, ToolStripButton3, the Exit menu and Escape) uses the same pair of
    ''' steps: dispose the form, then call FlushMemory.
    ''' </summary>
    Private Sub SalePriceGrp_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Giving focus to the combo also opens its dropdown, through ComboBoxEdit1_GotFocus.
    ''' </summary>
    Private Sub SalePriceGrp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form to its designer state by destroying every control and rebuilding them with
    ''' InitializeComponent, then reloading the group names. Save, delete and the new-group menu
    ''' item all end here, so the grid, the typed group name and the panels are all cleared.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a child control removes it from Controls, so index 0 points to a different
        ' control on each pass until the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadData()
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Sets the caption and lists the company's group names in the combo. Called on load and after
    ''' every reset; it always returns Nothing.
    ''' </summary>
    Private Function LoadData()
        Me.Text = FText("Customer Price Group")

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection3 As New SqlConnection(MyConnectionString)
            MyConnection3.Open()
            Dim MySqlCmd As String
            Dim MyCmd As SqlCommand
            Dim MyReader As SqlDataReader
            ' GROUP BY collapses the many item rows of one group into a single name, so each group
            ' appears once in the list.
            MySqlCmd = "SELECT groupname FROM Salespricegroup WHERE CompID =@compid GROUP BY Groupname"
            MyCmd = New SqlCommand(MySqlCmd, MyConnection3)
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            MyReader = MyCmd.ExecuteReader
            ' The list is cleared before refilling so repeated calls don't add duplicates. If the
            ' company has no groups the list stays empty, and a new name can still be typed.
            ComboBoxEdit1.Properties.Items.Clear()
            If MyReader.HasRows Then
                While MyReader.Read
                    With MyReader
                        ComboBoxEdit1.Properties.Items.Add(.Item("groupname"))
                    End With
                End While
            End If
        End Using
        ' Display format for the price column; the cell values themselves are set as formatted
        ' text further down.
        Me.DataGridView.Columns("purpricecol").DefaultCellStyle.Format = "N2"
        Return Nothing
    End Function

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab on a blank name keeps focus in the combo. Any other name rebuilds the grid for
    ''' that group, even one with no stored rows yet.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit1.Text) = "" Then
                ComboBoxEdit1.Focus()
            Else
                ' i is the index of the next grid row to fill. It is advanced after each Rows.Add,
                ' so it always addresses the row just added.
                Dim i = 0
                Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                Using MyConnection3 As New SqlConnection(MyConnectionString)
                    MyConnection3.Open()
                    'add data in dgv by using existing Database
                    Dim MySqlCmd3 As String
                    Dim MyCmd3 As SqlCommand
                    Dim MyReader3 As SqlDataReader

                    DataGridView.Rows.Clear()
                    ' Every item that has an itemmasteryear row for CurAcYear, sorted by name,
                    ' becomes at least one grid row; items without such a row never appear.
                    MySqlCmd3 = "SELECT itemmaster.itemid, itemmaster.itemcode, itemmaster.itemname, itemmaster.salesrate, itemmaster.salesper FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmasteryear.year=@year and itemmaster.CompID =@compid order by itemmaster.itemname"
                    MyCmd3 = New SqlCommand(MySqlCmd3, MyConnection3)
                    MyCmd3.Parameters.AddWithValue("@year", CurAcYear)
                    MyCmd3.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyReader3 = MyCmd3.ExecuteReader
                    If MyReader3.HasRows Then
                        ' While DGVLoad is True, CellClick and CellEnter return at once, so the
                        ' editor isn't placed over rows that are still being added.
                        DGVLoad = True
                        While MyReader3.Read
                            ' For each item, looks up the selected group's stored record, matched
                            ' on group name, item name, item code and company.
                            Dim MySqlCmd4 As String = "SELECT itemid, itemcode, itemname, price, unit FROM salespricegroup WHERE groupname=@groupname and itemname=@itemname and itemcode=@itemcode and CompID =@compid order by itemname"
                            Dim MyCmd4 As New SqlCommand(MySqlCmd4, MyConnection3)
                            MyCmd4.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
                            MyCmd4.Parameters.AddWithValue("@itemname", MyReader3("itemname"))
                            MyCmd4.Parameters.AddWithValue("@itemcode", MyReader3("itemcode"))
                            MyCmd4.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim MyReader4 As SqlDataReader = MyCmd4.ExecuteReader
                            ' A group record gives one grid row per matching record, with its
                            ' price and unit. With no record, one row is built from the item
                            ' master's salesrate and salesper. Example: if group Retail stores a
                            ' price only for item A, row A shows that price and row B shows B's
                            ' master sales rate.
                            If MyReader4.HasRows Then
                                While MyReader4.Read
                                    With DataGridView
                                        .Rows.Add()
                                        .Item("itemcodecol", i).Value = MyReader4("itemcode")
                                        .Item("itemnamecol", i).Value = MyReader4("itemname")
                                        .Item("itemidcol", i).Value = MyReader4("itemid")
                                        ' purpricecol and oldpricecol get the same formatted
                                        ' price. Saving writes only the rows where the two differ,
                                        ' so an unedited fallback row never creates a group
                                        ' record.
                                        .Item("purpricecol", i).Value = Format(MyReader4("price"), CSGenDecNos)
                                        .Item("perunitcol", i).Value = MyReader4("unit")
                                        .Item("oldpricecol", i).Value = Format(MyReader4("price"), CSGenDecNos)
                                        i += 1
                                    End With
                                End While
                            Else
                                With DataGridView
                                    .Rows.Add()
                                    .Item("itemcodecol", i).Value = MyReader3("itemcode")
                                    .Item("itemnamecol", i).Value = MyReader3("itemname")
                                    .Item("itemidcol", i).Value = MyReader3("itemid")
                                    .Item("purpricecol", i).Value = Format(MyReader3("salesrate"), CSGenDecNos)
                                    .Item("perunitcol", i).Value = MyReader3("salesper")
                                    .Item("oldpricecol", i).Value = Format(MyReader3("salesrate"), CSGenDecNos)
                                    i += 1
                                End With
                            End If
                        End While
                        ' The flag is cleared before the current cell is set, so the CellEnter
                        ' raised by that assignment opens the editor on the first row.
                        DGVLoad = False
                        If DataGridView.RowCount > 0 Then
                            DataGridView.CurrentCell = DataGridView.Item(2, 0)
                            TextEdit1.Text = DataGridView.Item(2, 0).Value
                        End If
                    End If
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever TCase returns for it, given the text already in
    ''' the combo.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    ''' <summary>
    ''' Clicking a data row's cell at column index 2 copies its value into TextEdit1, lays the
    ''' editor over the cell and focuses it. The header row (index -1) and other columns are
    ''' ignored.
    ''' </summary>
    Private Sub DataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DGVLoad = True Then
            Exit Sub
        End If
        With DataGridView
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid. Adding the grid's Left and
                    ' Top moves the editor into the coordinates of the grid's container; width and
                    ' height come from the current cell.
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same placement as CellClick, but this also runs on keyboard moves and when code sets
    ''' CurrentCell, such as the move to the next row in TextEdit1_KeyDown.
    ''' </summary>
    Private Sub DataGridView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellEnter
        If DGVLoad = True Then
            Exit Sub
        End If

        With DataGridView
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving the edited cell writes the editor text back unformatted and hides the editor. The
    ''' Visible check skips this when the editor was already hidden, for example on the last row.
    ''' </summary>
    Private Sub DataGridView_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellLeave
        With DataGridView
            If e.ColumnIndex = 2 Then
                If TextEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab commits a valid price formatted to two decimals (for example "12.5" becomes
    ''' "12.50") and moves down one row. On the last row it instead hides the editor, shows
    ''' GroupControl5 and puts focus on the save button.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A negative or non-numeric entry is reset to "0.00" and the cursor stays on the row.
            ' Validating below also refuses to let focus leave on a negative value.
            If Val(TextEdit1.Text) < 0.0 OrElse Not IsNumeric(TextEdit1.Text) Then
                TextEdit1.Text = "0.00"
            Else
                TextEdit1.Text = FormatNumber(TextEdit1.Text, 2)
                DataGridView.Item(2, DataGridView.CurrentRow.Index).Value = FormatNumber(TextEdit1.Text, 2)
                If DataGridView.CurrentRow.Index = DataGridView.RowCount - 1 Then
                    TextEdit1.Visible = False
                    DataGridView.Item(2, DataGridView.CurrentRow.Index).Value = FormatNumber(TextEdit1.Text, 2)
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                    ' With no current cell, no cell stays selected. The editor is already hidden,
                    ' so the CellLeave raised here changes nothing.
                    DataGridView.CurrentCell = Nothing
                Else
                    ' Moving the current cell raises CellLeave, which writes the value back, and
                    ' then CellEnter on the next row, which moves the editor there.
                    DataGridView.CurrentCell = DataGridView.Item(2, DataGridView.CurrentRow.Index + 1)
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Val reads non-numeric text as 0, so only a negative number blocks focus from leaving
        ' here.
        If Val(TextEdit1.Text) < 0.0 Then
            e.Cancel = True
            TextEdit1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A blank group name can't lose focus, so the grid is always tied to a named group.
    ''' </summary>
    Private Sub ComboBoxEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit1.Validating
        If Trim(ComboBoxEdit1.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit1.Focus()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The menu items only forward to the toolbar buttons, so each action has one implementation.
    ''' </summary>
    Private Sub NewSalesPriceGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesPriceGroupToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteSalesPriceGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSalesPriceGroupToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Deletes every salespricegroup row with the typed group name for the company, inside a
    ''' transaction, after a rights check and a Yes/No confirmation. Any error jumps to RBck.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo RBck
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim str As String
        Dim result As MsgBoxResult
        Dim i As Integer

        result = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        i = 0

        str = ConfigurationManager.AppSettings("MyConnectionString")

        Dim Cmd As SqlCommand
        Dim Cnn As New SqlConnection(str)

        Cnn.Open()
        Cmd = New SqlCommand()
        Cmd.Connection = Cnn
        Dim Trn As SqlTransaction = Cnn.BeginTransaction
        Cmd.Transaction = Trn

        ' The whole group goes at once; there is no per-item delete in this form.
        Cmd.CommandText = "DELETE FROM salespricegroup WHERE groupname=@groupname and compid=@compid"
        Cmd.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
        Cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
        Cmd.ExecuteNonQuery()
        Trn.Commit()

        MsgBox("DELETED Successfully..!!")
        ' Trn is set to Nothing after the commit, so an error raised later, for example during the
        ' reset, skips the rollback in RBck.
        Trn = Nothing
        Cmd = Nothing
        Cnn.Close()
        Cnn.Dispose()

        ' The reset reloads the combo, so the deleted group no longer appears in it.
        ToolStripButton1.PerformClick()
        Exit Sub
RBck:
        ' Rolls back only when the error came before the commit, closes the connection, and shows
        ' the error number and description.
        If Trn IsNot Nothing Then Trn.Rollback()
        If Cnn IsNot Nothing Then Cnn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation and then disposes the form. Tab is turned into Keys.None before
    ''' the base call, so the form's default Tab focus movement is not applied.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Dim response As MsgBoxResult

            response = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If response = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        ElseIf keyData = Keys.Tab Then
            keyData = Keys.None
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Saves edited prices. The connection and transaction open before the rights check, so a
    ''' refusal rolls them back. Any runtime error jumps to TrnBck, which rolls back the whole save.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo TrnBck
        Dim i As Integer = 0
        Dim cmdrecs As Integer

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Dim MyCmd2 As SqlCommand
        Dim MySqlTrans As SqlTransaction

        Dim MyConnection2 As New SqlConnection(MyConnectionString)
        MyConnection2.Open()
        MyCmd2 = New SqlCommand()
        MyCmd2.Connection = MyConnection2
        MySqlTrans = MyConnection2.BeginTransaction
        MyCmd2.Transaction = MySqlTrans

        ' Either RSave or RModify is enough; the command is refused only when both are missing.
        If HaveRight(Me.Name, "RSave") = False And HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            MySqlTrans.Rollback()
            MyConnection2.Dispose()
            Exit Sub
        End If

        For i = 0 To DataGridView.RowCount - 1
            With DataGridView
                ' Only rows whose current price text differs from the text loaded for that row are
                ' written.
                If .Item("purpricecol", i).Value <> .Item("oldpricecol", i).Value Then
                    'code for add database
                    MyCmd2.Parameters.Clear()
                    ' Tries to update the group's existing record for this item first.
                    MyCmd2.CommandText = "UPDATE salespricegroup SET price=@price WHERE groupname=@groupname and itemname=@itemname and itemid=@itemid and compid=@compid"
                    MyCmd2.Parameters.AddWithValue("@price", CDec(.Item("purpricecol", i).Value))
                    MyCmd2.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
                    MyCmd2.Parameters.AddWithValue("@itemname", .Item("itemnamecol", i).Value)
                    MyCmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    MyCmd2.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                    cmdrecs = MyCmd2.ExecuteNonQuery()
                    ' Zero rows affected means the group has no record for this item yet, so one
                    ' is inserted with the item's code and unit. Example: changing a fallback row
                    ' from 10.00 to 12.00 updates 0 rows and then inserts a new record.
                    If cmdrecs = 0 Then
                        MyCmd2.Parameters.Clear()
                        MyCmd2.CommandText = "INSERT INTO [dbo].[salespricegroup] ([groupname], [itemname], [itemcode], [price], [compid], [itemid], [unit]) VALUES (@groupname, @itemname, @itemcode, @price, @compid, @itemid, @unit);"
                        MyCmd2.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
                        MyCmd2.Parameters.AddWithValue("@itemname", .Item("itemnamecol", i).Value)
                        MyCmd2.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", i).Value)
                        MyCmd2.Parameters.AddWithValue("@price", CDec(.Item("purpricecol", i).Value))
                        MyCmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                        MyCmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                        MyCmd2.Parameters.AddWithValue("@unit", .Item("perunitcol", i).Value)
                        MyCmd2.ExecuteNonQuery()
                    End If
                End If
            End With
        Next i
        ' All updates and inserts commit together, or none of them do.
        MySqlTrans.Commit()
        MsgBox("Saved Successfully..!!")
        ' After the commit the transaction reference is cleared, so TrnBck won't try to roll back
        ' work already committed.
        MySqlTrans = Nothing
        MyCmd2 = Nothing
        MyConnection2.Close()
        MyConnection2.Dispose()
        ' The reset clears the grid and reloads the group names, so a newly created group now
        ' shows in the combo.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
TrnBck:
        If MySqlTrans IsNot Nothing Then MySqlTrans.Rollback()
        If MyConnection2 IsNot Nothing Then MyConnection2.Dispose()
        'just to show err msg acc to Err number
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView)
    End Sub

    ''' <summary>
    ''' Starts a visible Excel instance with a new workbook. Row 1 holds the company name and row 3
    ''' a title, each merged across ColumnCount - 2 columns; row 5 holds the headers and the data
    ''' starts at row 6. The last two grid columns are not exported.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim Row As Integer = 0
        Dim Col As Integer = 0

        Dim RngToFormat As Excel.Range

        Dim ExcelObj As Excel.Application = CreateObject("Excel.Application")
        ExcelObj.Visible() = True

        Dim ExcelWkBk As Excel.Workbook = ExcelObj.Workbooks.Add
        Dim ExcelWkSht As Excel.Worksheet = ExcelWkBk.ActiveSheet

        Dim CurRow As Integer = 1

        ' Resize widens the single cell to ColumnCount - 2 columns before merging. Example: a
        ' 6-column grid gives A1:D1.
        Dim TRange As Excel.Range = ExcelWkSht.Range("A" & CurRow, "A" & CurRow).Resize(, DGV.ColumnCount - 2)
        With TRange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4108
            .Merge()
            .Value = MyCompanyName
        End With
        TRange = Nothing

        ' Adding 2 leaves one blank row between blocks.
        CurRow += 2

        Dim TRange1 As Excel.Range = ExcelWkSht.Range("A" & CurRow, "A" & CurRow).Resize(, DGV.ColumnCount - 2)
        With TRange1
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = -4108
            .Merge()
            .Value = "SALES PRICE GROUP " & ComboBoxEdit1.Text & " DETAILS..."
        End With
        TRange1 = Nothing

        CurRow += 2

        With DGV
            ' An upper bound of ColumnCount - 3 covers the first ColumnCount - 2 columns, matching
            ' the merged title width.
            For Col = 0 To .ColumnCount - 3
                ExcelWkSht.Cells(CurRow, Col + 1).value = .Columns(Col).HeaderText
                'set font bold
                ExcelWkSht.Cells(CurRow, Col + 1).font.bold = True
                ExcelWkSht.Cells(CurRow, Col + 1).Interior.ColorIndex = 36
            Next

            CurRow += 1

            With DGV
                For Row = 0 To .RowCount - 1
                    For Col = 0 To .ColumnCount - 3
                        ' Trim turns each cell value into text before it goes into the sheet.
                        ExcelWkSht.Cells(Row + CurRow, Col + 1).value = Trim(.Item(Col, Row).Value)
                    Next
                Next
            End With

            ' After the loop, Row equals RowCount. Example: 10 grid rows give a bordered block of
            ' 11 rows, starting at the header row.
            RngToFormat = ExcelWkSht.Range("A" & CurRow - 1, "D" & CurRow - 1).Resize(Row + 1)

            RngToFormat.Borders.Weight = Excel.XlBorderWeight.xlThin

            ' Applies the number format to column C from the header row down Row + 2 rows, so it
            ' covers every data row.
            RngToFormat = ExcelWkSht.Range("C" & CurRow - 1, "C" & CurRow - 1).Resize(Row + 2)
            RngToFormat.NumberFormat = "0.00"

            ' AutoFit runs on the first ColumnCount - 1 sheet columns.
            RngToFormat = ExcelWkSht.Range("A1", "A1").Resize(, .ColumnCount - 1)
            RngToFormat.EntireColumn.AutoFit()
        End With

        ' UserControl keeps Excel open for the user after the references below are released, and
        ' the window is minimized.
        ExcelObj.UserControl = True
        ExcelObj.WindowState = Excel.XlWindowState.xlMinimized
        RngToFormat = Nothing
        ExcelWkSht = Nothing
        ExcelWkBk = Nothing
        ExcelObj = Nothing
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Builds the report text and the temp file, then hides the price editor so it doesn't
        ' cover the report panel.
        PrintLedgerBook(DataGridView)
        Me.TextEdit1.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text report with a header and at most recount lines per page, and a
    ''' footer after each page. On Error Resume Next skips any failing statement and goes on; for
    ''' example, reading row 0 of an empty grid.
    ''' </summary>
    Private Sub PrintLedgerBook(ByVal PDGV As DataGridView)
        On Error Resume Next
        Dim drtotal As Decimal
        Dim crtotal As Decimal
        Dim i, recount As Integer
        Dim totalpages As Integer = 0
        Dim gtotal As String
        Dim FileW As StreamWriter

        drtotal = 0
        crtotal = 0
        ' GroupControl2 shows the report; SimpleButton5 hides it again.
        GroupControl2.Visible = True
        gtotal = ""
        recount = 47

        ' This splits the report into pages of recount rows, rounding up. Example: with 94 rows,
        ' 94 mod 47 = 0, giving 2 pages. With 95 rows, 95 \ 47 + 1 = 3 pages. An empty grid gets 1 page.
        If PDGV.RowCount Mod recount = 0 AndAlso PDGV.RowCount > 0 Then
            totalpages = PDGV.RowCount \ recount
        Else
            totalpages = PDGV.RowCount \ recount + 1
        End If

        i = 0

        With PDGV
            ' Row 0's cell at index 2, or failing that at index 3, supplies the two totals that
            ' are passed to the header and footer.
            If Trim(.Item(2, 0).Value) <> "" Then
                drtotal = .Item(2, 0).Value
                crtotal = 0
            ElseIf Trim(.Item(3, 0).Value) <> "" Then
                crtotal = .Item(3, 0).Value
                drtotal = 0
            End If
        End With

        ' i is shared across pages, so each page continues where the last one stopped. Example: 50
        ' rows put rows 0–46 on page 1 and rows 47–49 on page 2.
        For k = 1 To totalpages
            gtotal = gtotal & DayBookHeader(k, drtotal, crtotal)
            With PDGV
                For j = 1 To recount
                    If Trim(.Item(0, i).Value) <> "" Then
                        gtotal = gtotal & FT(1, Trim(.Item(0, i).Value), 15)
                    Else
                        gtotal = gtotal & FT(15)
                    End If
                    If Trim(.Item(1, i).Value) <> "" Then
                        gtotal = gtotal & FT(1, Trim(.Item(1, i).Value), 30)
                    Else
                        gtotal = gtotal & FT(30)
                    End If
                    If Trim(.Item(2, i).Value) <> "" Then
                        gtotal = gtotal & FT(3, Format(.Item(2, i).Value, CSGenDecNos), 12)
                    Else
                        gtotal = gtotal & FT(12)
                    End If
                    If Trim(.Item(3, i).Value) <> "" Then
                        gtotal = gtotal & " " & FT(1, Trim(.Item(3, i).Value), 12)
                    Else
                        gtotal = gtotal & FT(13)
                    End If
                    gtotal = gtotal & vbNewLine
                    ' Stops at the last grid row, so the final page can have fewer than recount
                    ' lines.
                    If i = .RowCount - 1 Then
                        Exit For
                    End If
                    i = i + 1
                Next j
            End With
            ' Only the last page gets the closing footer variant.
            If k = totalpages Then
                gtotal = gtotal & DayBookFooter(True, drtotal, crtotal)
            Else
                gtotal = gtotal & DayBookFooter(False, drtotal, crtotal)
            End If
        Next k

        ' The report is shown in TextBox1, which SimpleButton3 also saves to a file.
        TextBox1.Text = gtotal
        ' The printout is also written to LBText.txt in the temp folder, and the Print button sends that file to
        ' the printer. Printing therefore reflects the most recent report built here.
        FileW = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        FileW.WriteLine(TextBox1.Text)
        FileW.Close()
    End Sub

    ''' <summary>
    ''' Returns the page header: company name, address, a title line with the page number, and the
    ''' column headings between two 80-character rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim header, exstr, exstr1 As String

        header = ""
        exstr1 = Chr(14) & UCase$(MyCompanyName) & Chr(18)

        header = header & vbNewLine
        header = header & FT(2, exstr1, 80) & vbNewLine
        header = header & FT(2, GetCompanyAddress, 80) & vbNewLine
        header = header & vbNewLine
        exstr1 = "SALES PRICE GROUP " & ComboBoxEdit1.Text & "  Details..."
        exstr = "Page No : " & PgNumber
        ' The padding is 80 minus both text lengths, which pushes the page number to the right
        ' edge. Example: a 40-character title and "Page No : 3" (11 characters) are separated by
        ' 29 spaces.
        header = header & Chr(27) & "E" & exstr1 & Replicate(" ", 80 - (exstr1.Length + exstr.Length)) & exstr & Chr(27) & "F" & vbNewLine

        header = header & Replicate("-", 80) & vbNewLine
        header = header & "ITEM GROUP" & Replicate(" ", 5) & "ITEM NAME" & Replicate(" ", 24) & "PUR.PRICE/UNIT" & vbNewLine
        header = header & Replicate("-", 80) & vbNewLine
        DayBookHeader = header
    End Function

    ''' <summary>
    ''' Returns one 80-character rule, drawn with "=" on the last page and "-" on every other page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim footer As String
        footer = ""
        If IsLastPage = False Then
            footer = footer & Replicate("-", 80) & vbNewLine
        Else
            footer = footer & Replicate("=", 80) & vbNewLine
        End If

        DayBookFooter = footer
    End Function

    ''' <summary>
    ''' Sends the temp report file to the Windows print command through a hidden cmd.exe. The
    ''' process is not awaited, so printing errors are not reported here.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim proc As New Process()
        proc.StartInfo.FileName = "cmd.exe"
        proc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        proc.StartInfo.UseShellExecute = False
        proc.StartInfo.ErrorDialog = False
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        proc.Start()
        proc.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the current report text to a .txt file chosen by the user. The suggested name is the
    ''' form name followed by today's date as ddMMyyyy; cancelling writes nothing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim WriteFile As StreamWriter = Nothing

        Dim FilePath As String = ""
        Try
            Dim fd As SaveFileDialog = SaveFileDialog1

            fd.FileName = Me.Name & Format(Today, "ddMMyyyy")
            fd.Filter = "Text files (*.txt)|*.txt"

            If fd.ShowDialog() = DialogResult.OK Then
                FilePath = fd.FileName
                WriteFile = New StreamWriter(fd.FileName)
                WriteFile.Write(TextBox1.Text)
            End If
            fd = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so the file handle is released even when the write
            ' fails.
            If WriteFile IsNot Nothing Then
                WriteFile.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        GroupControl2.Visible = False
    End Sub

    ''' <summary>
    ''' Closes GroupControl5 without saving and puts the editor back on the first row, so the prices
    ''' can be revised again.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If DataGridView.RowCount > 0 Then
            DataGridView.CurrentCell = DataGridView.Item(2, 0)
            TextEdit1.Text = DataGridView.Item(2, 0).Value
        End If
        GroupControl5.Visible = False
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub DataGridView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView.CellContentClick

    End Sub

    ''' <summary>
    ''' True only while ComboBoxEdit1_KeyDown fills the grid; CellClick and CellEnter return at once
    ''' while it is set.
    ''' </summary>
    Dim DGVLoad As Boolean

End Class
