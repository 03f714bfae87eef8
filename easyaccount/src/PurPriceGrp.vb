' Maintains the purchase prices of one supplier price group at a time. The combo box lists the
' stored group names, and Enter or Tab in it loads every item of the current accounting year into
' the grid. Each item shows the group's stored price when a matching purpricegroup row exists, and
' the item master's purchase rate otherwise. Prices are edited in a text editor laid over the
' price column (index 2). Saving writes only rows whose price differs from the hidden old-price
' copy, and the toolbar also deletes a whole group, exports to Excel or builds a fixed-width print
' preview.
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Configuration

Public Class PurPriceGrp
    ''' <summary>
    ''' True while the grid is being filled, so that CellEnter and CellClick do not pop up the
    ''' overlay editor each time a row is added during the load.
    ''' </summary>
    Dim DGVLoad As Boolean
    Private Sub PurPriceGrp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
        FlushMemory()
    End Sub

    Private Sub PurPriceGrp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        ' Focusing the combo raises its GotFocus handler, which opens the dropdown, so the group
        ' list is shown as soon as the form loads.
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the form by disposing the designer components, removing every control and
        ' rerunning InitializeComponent, so all controls return to their designer state.
        ' Reassigning the WithEvents fields reattaches the Handles clauses. Save and delete click
        ' this button to refresh after they succeed.
        components.Dispose()
        Controls.Clear()
        Call InitializeComponent()
        LoadData()
        ComboBoxEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Fills the combo with the group names stored for the current company and sets the price
    ''' column's display format.
    ''' </summary>
    Private Function LoadData()
        Me.Text = FText("Supplier Price Group")
        Dim somecon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using Connexion As New SqlClient.SqlConnection(somecon)
            Connexion.Open()
            ' purpricegroup holds one row per item per group, so GROUP BY collapses these to one
            ' entry per group name.
            Dim MyCommand As String = "SELECT groupname FROM purpricegroup WHERE CompID =" & MyCompanyID & " GROUP BY Groupname"
            Dim myCommand2 As New SqlClient.SqlCommand(MyCommand, Connexion)
            Dim myReader2 As SqlClient.SqlDataReader
            myReader2 = myCommand2.ExecuteReader
            ' Cleared first so that a reload does not list each group twice.
            ComboBoxEdit1.Properties.Items.Clear()
            If myReader2.HasRows Then
                Do While myReader2.Read
                    With myReader2
                        ComboBoxEdit1.Properties.Items.Add(.Item("groupname"))
                    End With
                Loop
            End If
        End Using
        DataGridView.Columns.Item("purpricecol").DefaultCellStyle.Format = "N2"
    End Function

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab loads the grid for the typed or chosen group. A name with no stored rows takes
    ''' the item-master branch for every item, so a new group starts from the master purchase rates.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim part As String
            Dim bb As Integer = 0
            ' A blank group name keeps focus in the combo and loads nothing.
            If Trim(ComboBoxEdit1.Text) = "" Then
                ComboBoxEdit1.Focus()
                Exit Sub
            End If
            Dim somecon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

            Using Connexion As New SqlClient.SqlConnection(somecon)
                Connexion.Open()

                ' The grid is emptied before rebuilding, so bb, which starts at 0, always equals
                ' the index of the row just added.
                DataGridView.Rows.Clear()

                Dim myCommand1 As New SqlClient.SqlCommand("SELECT itemmaster.itemid, itemmaster.itemcode, itemmaster.itemname, itemmaster.purchaserate, itemmaster.purper FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmasteryear.year=@year and itemmaster.CompID =" & MyCompanyID & " order by itemmaster.itemname", Connexion)
                ' The binary If passes an empty string when CurAcYear is Nothing, so the year
                ' parameter is never null.
                myCommand1.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Dim myReader1 As SqlClient.SqlDataReader
                myReader1 = myCommand1.ExecuteReader
                If myReader1.HasRows Then
                    DGVLoad = True
                    Do While myReader1.Read
                        ' Runs one lookup per item on the same connection while myReader1 is still
                        ' open. SqlClient allows this only when the connection string enables
                        ' multiple active result sets.
                        part = ("SELECT itemid, itemcode, itemname, price, unit FROM purpricegroup WHERE groupname=@groupname and itemname=@itemname and itemcode=@itemcode and CompID =" & MyCompanyID & " order by itemname")
                        Dim myCommand1part As SqlClient.SqlCommand = New SqlClient.SqlCommand(part, Connexion)
                        myCommand1part.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
                        myCommand1part.Parameters.AddWithValue("@itemname", myReader1("itemname"))
                        myCommand1part.Parameters.AddWithValue("@itemcode", myReader1("itemcode"))
                        Dim myReader1part As SqlClient.SqlDataReader
                        myReader1part = myCommand1part.ExecuteReader
                        ' Every purpricegroup row that matches this group, name and code becomes a
                        ' grid row, so duplicate stored rows show up as duplicate grid rows.
                        If myReader1part.HasRows Then
                            Do While myReader1part.Read
                                With DataGridView
                                    .Rows.Add()
                                    .Item("itemcodecol", bb).Value = myReader1part("itemcode")
                                    .Item("itemnamecol", bb).Value = myReader1part("itemname")
                                    .Item("itemidcol", bb).Value = myReader1part("itemid")
                                    ' The same formatted price goes into oldpricecol, and Save
                                    ' compares the two columns to find the rows the user changed.
                                    .Item("purpricecol", bb).Value = Format(myReader1part("price"), CSGenDecNos)
                                    .Item("perunitcol", bb).Value = myReader1part("unit")
                                    .Item("oldpricecol", bb).Value = Format(myReader1part("price"), CSGenDecNos)
                                    bb = bb + 1
                                End With
                            Loop
                        Else
                            ' No stored price for this group, so the item's master purchase rate
                            ' and purper unit are shown instead.
                            With DataGridView
                                .Rows.Add()
                                .Item("itemcodecol", bb).Value = myReader1("itemcode")
                                .Item("itemnamecol", bb).Value = myReader1("itemname")
                                .Item("itemidcol", bb).Value = myReader1("itemid")
                                .Item("purpricecol", bb).Value = Format(myReader1("purchaserate"), CSGenDecNos)
                                .Item("perunitcol", bb).Value = myReader1("purper")
                                .Item("oldpricecol", bb).Value = Format(myReader1("purchaserate"), CSGenDecNos)
                                bb = bb + 1
                            End With
                        End If
                    Loop
                    ' Cleared before the current cell is set, so the CellEnter raised by the next
                    ' line positions the editor over the first price. If the item query returned
                    ' no rows, the grid stays empty.
                    DGVLoad = False
                    If DataGridView.RowCount > 0 Then
                        DataGridView.CurrentCell = DataGridView.Item(2, 0)
                        TextEdit1.Text = DataGridView.Item(2, 0).Value
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        ' Replacing e.KeyChar changes the character that the combo actually inserts, so each
        ' keystroke is passed through TCase together with the current text.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub
    ''' <summary>
    ''' Clicking a price cell (column 2) copies its value into TextEdit1 and moves the editor over
    ''' the cell. The cell rectangle is relative to the grid, so adding the grid's Left and Top
    ''' converts it into the coordinates of the grid's container. The editor's size comes from the
    ''' current cell.
    ''' </summary>
    Private Sub DataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DGVLoad = True Then Exit Sub
        With DataGridView
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = 2 Then
                TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit1.Visible = True
                TextEdit1.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same overlay logic as CellClick, so keyboard moves between price cells, including those set
    ''' in code, also bring up the editor.
    ''' </summary>
    Private Sub DataGridView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellEnter
        If DGVLoad = True Then Exit Sub
        With DataGridView
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = 2 Then
                TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit1.Visible = True
                TextEdit1.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the editor text back into the cell being left. The visibility check stops a hidden
    ''' editor, such as after the last row is finished, from overwriting the cell.
    ''' </summary>
    Private Sub DataGridView_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellLeave
        With DataGridView
            If e.ColumnIndex = 2 Then
                If TextEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab commits a price. Negative or non-numeric text becomes "0.00" and the cell stays
    ''' put. Otherwise the text is reformatted, for example "12.5" to "12.50", and written to the
    ''' row, and focus moves to the next row's price. That move raises CellLeave and then CellEnter
    ''' for the new cell.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' OrElse tests Val first. For example, "-3" gives Val -3 and is reset. "abc" gives Val
            ' 0, passes the first test and is reset by IsNumeric.
            If Val(TextEdit1.Text) < 0 OrElse Not IsNumeric(TextEdit1.Text) Then
                TextEdit1.Text = "0.00"
            Else
                TextEdit1.Text = FormatNumber(TextEdit1.Text, 2)
                DataGridView(2, DataGridView.CurrentRow.Index).Value = FormatNumber(TextEdit1.Text, 2)
                ' On the last row the editor is hidden and the save panel is shown with its button
                ' focused, so a further Enter saves.
                If DataGridView.CurrentRow.Index = DataGridView.RowCount - 1 Then
                    TextEdit1.Visible = False
                    DataGridView(2, DataGridView.CurrentRow.Index).Value = FormatNumber(TextEdit1.Text, 2)
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                    ' Clearing the current cell raises CellLeave, but the editor is already
                    ' hidden, so the value just written is not overwritten.
                    DataGridView.CurrentCell = Nothing
                Else
                    DataGridView.CurrentCell = DataGridView(2, DataGridView.CurrentRow.Index + 1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks focus from leaving the editor while it holds a negative number. Text with no leading
    ''' number passes, because Val returns 0 for it.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Val(TextEdit1.Text) < 0 Then
            e.Cancel = True
            TextEdit1.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in the combo while no group name is entered.
    ''' </summary>
    Private Sub ComboBoxEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit1.Validating
        If Trim(ComboBoxEdit1.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Forwards to the reset button.
    ''' </summary>
    Private Sub NewSalesPriceGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesPriceGroupToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the delete button.
    ''' </summary>
    Private Sub DeleteSalesPriceGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSalesPriceGroupToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, deletes every row of the group named in the combo for this company
    ''' inside one transaction, then resets the form. Any runtime error jumps to the tran label.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo tran
        Dim cnt As Byte
        Dim SQLstr As String
        'Delete Check
        Dim retval As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If retval = MsgBoxResult.No Then
            Exit Sub
        End If
        cnt = 0
        SQLstr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim mycon As New SqlClient.SqlConnection(SQLstr)
        mycon.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = mycon
        Dim Mytran As SqlClient.SqlTransaction = mycon.BeginTransaction
        cmd.Transaction = Mytran
        ' The delete runs only when the grid has rows. An empty grid still commits the empty
        ' transaction and shows the success message.
        If DataGridView.RowCount > 0 Then
            cmd.CommandText = "DELETE FROM purpricegroup WHERE groupname=@groupname and compid=" & Val(MyCompanyID)
            cmd.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
            cmd.ExecuteNonQuery()
        End If
        Mytran.Commit()
        MsgBox("DELETED Successfully..!!")
        Mytran = Nothing
        cmd = Nothing
        mycon.Close()
        mycon.Dispose()
        ' Rebuilds the form so the deleted group drops out of the combo list.
        ToolStripButton1.PerformClick()
        Exit Sub
' Rolls back if the transaction was opened, releases the connection and shows the error number and
' text.
tran:   If Mytran IsNot Nothing Then Mytran.Rollback()
        If mycon IsNot Nothing Then mycon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None so the base class does not move focus to the next control.
    ''' Escape asks for confirmation and disposes the form on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim retval As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If retval = MsgBoxResult.Yes Then
                Dispose()
                FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Saves the edited prices in one transaction. Holding either the RSave or the RModify right is
    ''' enough. The connection and transaction are opened before the rights check, so that branch
    ''' disposes them before leaving.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo tran
        Dim Retval, bb, b As Integer
        Dim SQLstr As String
        bb = 0
        SQLstr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim mycon As New SqlClient.SqlConnection(SQLstr)
        mycon.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = mycon
        Dim Mytran As SqlClient.SqlTransaction = mycon.BeginTransaction
        cmd.Transaction = Mytran
        If HaveRight(Me.Name, "RSave") = False And HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Mytran.Dispose()
            mycon.Dispose()
            Exit Sub
        End If

        ' Only rows whose price cell differs from its old-price copy are written. Each such row is
        ' first updated, and when no row matched it is inserted.
        For b = 0 To DataGridView.RowCount - 1
            With DataGridView
                If .Item("purpricecol", b).Value <> .Item("oldpricecol", b).Value Then
                    ' The one command is reused for every row, and the insert path adds @itemcode
                    ' and @unit to the update's parameters, so all parameters must be cleared per
                    ' row.
                    cmd.Parameters.Clear()
                    ' CDec turns the displayed text, such as "1,250.00", back into a Decimal under
                    ' the current culture. Text it cannot convert raises an error, which rolls
                    ' back the whole save.
                    cmd.Parameters.AddWithValue("@price", CDec(.Item("purpricecol", b).Value))
                    cmd.Parameters.AddWithValue("@groupname", ComboBoxEdit1.Text)
                    cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", b).Value)
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", b).Value)
                    cmd.CommandText = "UPDATE purpricegroup SET price=@price WHERE groupname=@groupname and itemname=@itemname and itemid=@itemid and compid=" & Val(MyCompanyID)
                    Retval = cmd.ExecuteNonQuery()
                    ' Zero affected rows means the group has no stored price for this item yet, so
                    ' a new row is inserted with the grid's code and unit.
                    If Retval = 0 Then
                        cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", b).Value)
                        cmd.Parameters.AddWithValue("@unit", .Item("perunitcol", b).Value)
                        cmd.CommandText = "INSERT INTO [dbo].[purpricegroup] ([groupname], [itemname], [itemcode], [price], [compid], [itemid], [unit]) VALUES (@groupname, @itemname, @itemcode, @price, " & MyCompanyID & ",  @itemid, @unit);"
                        cmd.ExecuteNonQuery()
                    End If
                End If
            End With
        Next
        ' Commits only after every changed row is written, so the save is all or nothing.
        Mytran.Commit()
        MsgBox("Saved Successfully..!!")
        Mytran = Nothing
        cmd = Nothing
        mycon.Close()
        mycon.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub

tran:   If Mytran IsNot Nothing Then Mytran.Rollback()
        If mycon IsNot Nothing Then mycon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Opens a new Excel workbook through COM and leaves it visible. It writes the company name in
    ''' row 1 and a title in row 3, both merged across ColumnCount - 2 columns. Headers go in row 5
    ''' and data from row 6, with the grid's last two columns left out.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim rowno, columnno As Integer
        Dim xlrange As Excel.Range
        Dim xlsheet As Excel.Worksheet
        Dim xlbook As Excel.Workbook
        rowno = 0
        columnno = 0
        Dim xlApp As Excel.Application = CreateObject("Excel.Application")
        xlApp.Visible = True
        xlbook = xlApp.Workbooks.Add
        xlsheet = xlbook.ActiveSheet
        Dim rno As Integer = 1
        xlrange = xlsheet.Range("A" & rno, "A" & rno).Resize(, DGV.ColumnCount - 2)
        With xlrange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        rno = rno + 2
        xlrange = xlsheet.Range("A" & rno, "A" & rno).Resize(, DGV.ColumnCount - 2)
        With xlrange
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "PURCHASE PRICE GROUP " & ComboBoxEdit1.Text & " DETAILS..."
        End With
        rno = rno + 2
        ' Example: a six-column grid exports columns 0 to 3 into sheet columns A to D.
        For rowno = 0 To DGV.ColumnCount - 3
            xlsheet.Cells(rno, rowno + 1).value = DGV.Columns(rowno).HeaderText
            xlsheet.Cells(rno, rowno + 1).font.bold = True
            xlsheet.Cells(rno, rowno + 1).Interior.ColorIndex = 36
        Next
        ' rno now points at the first data row, one below the header row.
        rno = rno + 1
        With DGV
            For rowno = 0 To .RowCount - 1
                For columnno = 0 To .ColumnCount - 3
                    xlsheet.Cells(rowno + rno, columnno + 1).value = Trim(.Item(columnno, rowno).Value)
                Next
            Next
        End With
        ' After the data loop, rowno equals RowCount. For 10 data rows, the border covers the
        ' header plus 10 rows from column A to D.
        xlrange = xlsheet.Range("A" & rno - 1, "D" & rno - 1).Resize(rowno + 1)
        xlrange.Borders.Weight = Excel.XlBorderWeight.xlThin
        ' Column C holds the price, so it gets a two-decimal number format.
        xlrange = xlsheet.Range("C" & rno - 1, "C" & rno - 1).Resize(rowno + 2)
        xlrange.NumberFormat = "0.00"
        xlrange = xlsheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        xlrange.EntireColumn.AutoFit()
        ' Hands Excel over to the user, so it stays open after the references below are released.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMinimized
        xlrange = Nothing
        xlsheet = Nothing
        xlbook = Nothing
        xlApp = Nothing
    End Sub
    ''' <summary>
    ''' Excel export requires the RExcel right.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(Me.DataGridView)
    End Sub

    ''' <summary>
    ''' Printing requires the RPrint right. It builds the preview text and file, then hides the
    ''' price editor.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Call PrintLedgerBook(Me.DataGridView)
        TextEdit1.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text report of 47 item rows per page and shows it in TextBox1 on the
    ''' GroupControl2 panel. It also writes the text to LBText.txt in the temp folder, which
    ''' SimpleButton6 prints.
    ''' </summary>
    Private Sub PrintLedgerBook(ByVal PDGV As DataGridView)
        Dim dramt, cramt As Decimal
        Dim MaxPgNo, MaxRpP, DtRowNo As Integer
        Dim pgno, rowno As Integer
        Dim FooterText As String
        Dim strmwrt As StreamWriter
        dramt = 0
        cramt = 0
        MaxPgNo = 0
        GroupControl2.Visible = True
        FooterText = ""
        MaxRpP = 47
        ' Pages are rounded up. For example, 100 rows gives 100 \ 47 + 1 = 3 pages, and 94 rows
        ' gives exactly 2. An empty grid gives 0 pages, so the row loop never reads a cell.
        If PDGV.RowCount Mod MaxRpP = 0 Then
            MaxPgNo = PDGV.RowCount \ MaxRpP
        Else
            MaxPgNo = PDGV.RowCount \ MaxRpP + 1
        End If
        With PDGV
            If .RowCount = 0 Then
                dramt = 0
            ElseIf Trim(.Item(2, 0).Value) <> "" Then
                dramt = .Item(2, 0).Value
                cramt = 0
            ElseIf Trim(.Item(3, 0).Value) <> "" Then
                cramt = .Item(3, 0).Value
                dramt = 0
            End If
        End With
        DtRowNo = 0
        ' DtRowNo carries on across pages, and the inner loop stops early once the last grid row
        ' is written.
        For pgno = 1 To MaxPgNo
            FooterText = FooterText & DayBookHeader(pgno, dramt, cramt)
            With PDGV
                For rowno = 1 To MaxRpP
                    If Trim(.Item(0, DtRowNo).Value) <> "" Then
                        FooterText = FooterText & FT(1, Trim(.Item(0, DtRowNo).Value), 15) 'Code
                    Else
                        FooterText = FooterText & FT(15) 'Code
                    End If
                    If Trim(.Item(1, DtRowNo).Value) <> "" Then
                        FooterText = FooterText & FT(1, Trim(.Item(1, DtRowNo).Value), 30) 'Name
                    Else
                        FooterText = FooterText & FT(30) 'Name
                    End If
                    If Trim(.Item(2, DtRowNo).Value) <> "" Then
                        FooterText = FooterText & FT(3, Format(.Item(2, DtRowNo).Value, CSGenDecNos), 12) 'Price
                    Else
                        FooterText = FooterText & FT(12) 'Price
                    End If
                    If Trim(.Item(3, DtRowNo).Value) <> "" Then
                        FooterText = FooterText & " " & FT(1, Trim(.Item(3, DtRowNo).Value), 12) 'Unit
                    Else
                        ' The empty unit branch passes 13 so the row matches the leading space
                        ' plus 12 used when a unit is present.
                        FooterText = FooterText & FT(13) 'Unit
                    End If
                    FooterText = FooterText & vbCrLf
                    If DtRowNo = .RowCount - 1 Then Exit For
                    DtRowNo = DtRowNo + 1
                Next
            End With
            ' Only the final page gets the last-page footer.
            If pgno = MaxPgNo Then
                FooterText = FooterText & DayBookFooter(True, dramt, cramt)
            Else
                FooterText = FooterText & DayBookFooter(False, dramt, cramt)
            End If
        Next
        TextBox1.Text = FooterText

        ' Overwritten on every print, so SimpleButton6 always prints the most recent preview.
        strmwrt = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        strmwrt.WriteLine(TextBox1.Text)
        strmwrt.Close()
    End Sub
    ''' <summary>
    ''' Builds one page header for an 80-column page: the company name with control characters
    ''' around it, the company address, the title line with the page number and the column captions.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim strPattern, CompName, CompAdd, TopHead, PgNo As String
        strPattern = ""

        CompName = Chr(14) & UCase(MyCompanyName) & Chr(18)
        strPattern = strPattern & vbCrLf
        strPattern = strPattern & FT(2, CompName, 80) & vbCrLf
        CompAdd = GetCompanyAddress()
        strPattern = strPattern & FT(2, CompAdd, 80) & vbCrLf
        strPattern = strPattern & vbCrLf
        TopHead = "PURCHASE PRICE GROUP " & ComboBoxEdit1.Text & "  Details..."
        PgNo = "Page No : " & PgNumber
        ' Pads so the page number ends at column 80. For example, with group "A", the title is 34
        ' characters and "Page No : 1" is 11, so 35 spaces are inserted. Chr(27) "E" and Chr(27)
        ' "F" wrap the line in ESC/P emphasized on and off.
        strPattern = strPattern & Chr(27) & "E" & TopHead & Replicate(" ", 80 - (TopHead.Length + PgNo.Length)) & PgNo & Chr(27) & "F" & vbCrLf
        strPattern = strPattern & Replicate("-", 80) & vbCrLf

        ' "ITEM GROUP" plus 5 spaces gives 15 characters, the same width as the code field in each
        ' row.
        strPattern = strPattern & "ITEM GROUP" & Replicate(" ", 5) & "ITEM NAME" & Replicate(" ", 24) & "PUR.PRICE/UNIT" & vbCrLf
        strPattern = strPattern & Replicate("-", 80) & vbCrLf
        DayBookHeader = strPattern
    End Function
    ''' <summary>
    ''' Closes a page with a dashed rule, or with a double rule after the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim strPattern As String
        strPattern = ""
        If IsLastPage = False Then
            strPattern = strPattern & Replicate("-", 80) & vbCrLf
        Else
            strPattern = strPattern & Replicate("=", 80) & vbCrLf
        End If
        DayBookFooter = strPattern
    End Function

    ''' <summary>
    ''' Sends the temp report file to the Windows print command through a hidden cmd.exe. The file
    ''' exists only after the print button has built it.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim PrintProcess As System.Diagnostics.Process = New System.Diagnostics.Process
        PrintProcess.StartInfo.FileName = "cmd.exe"
        PrintProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        PrintProcess.StartInfo.UseShellExecute = False
        PrintProcess.StartInfo.ErrorDialog = False
        PrintProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        PrintProcess.Start()
    End Sub

    ''' <summary>
    ''' Saves the preview text to a file the user chooses, suggesting the form name followed by
    ''' today's date as ddMMyyyy. Finally closes the writer even if writing fails. A cancelled
    ''' dialog leaves the writer Nothing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim filename As String
        Dim strmwrt As StreamWriter = Nothing
        filename = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    filename = .FileName
                    strmwrt = New StreamWriter(.FileName)
                    strmwrt.Write(TextBox1.Text)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If (Not strmwrt Is Nothing) Then
                strmwrt.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' Hides the print preview panel.
        GroupControl2.Visible = False
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub DataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellContentClick

    End Sub

    ''' <summary>
    ''' Forwards to the print button, so the RPrint check still applies.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton5.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the Excel button, so the RExcel check still applies.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

    End Sub
End Class
