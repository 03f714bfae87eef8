' Handles the job-out delivery challan form's list export, challan lookup and line entry.
' LoadGroupData fills DataGridView3 with one row per challan item line for the current company,
' year and DateEdit5–DateEdit6 range. ExportExcel copies that grid into a new Excel workbook, and
' Enter or Tab on it passes the chosen challan id to DataReload. In DataGridView1, the party ref
' or lot is picked from JobCardInfoDataGridView, which also loads the item's unit settings, and
' then a godown is picked through ComboBoxEdit21 and GodownMastDataGridView. Every step acts on
' DataGridView1.CurrentRow and shares the Timer1 and ToolStripStatusLabel1 status message.
Option Explicit On
Imports DevExpress.XtraEditors
Imports System.Drawing.Text
Imports System.Drawing.Font
Imports System.Drawing
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Configuration

Partial Public Class JobOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes DataGridView3 to a new worksheet with a title row, a date-range row, a shaded header
    ''' row and one sheet row per grid row. Any runtime error jumps straight to L1, which only
    ''' releases the COM references and shows no message.
    ''' </summary>
    Private Sub ExportExcel()
        Dim I, J, K As Integer
        Dim R As Excel.Range
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        On Error GoTo L1
        ' Late-bound start of a new Excel instance, made visible at once so the user watches the
        ' sheet fill.
        xlApp = CreateObject("Excel.Application")
        xlApp.Visible = True
        xlWorkBook = xlApp.Workbooks.Add()
        xlWorkSheet = xlWorkBook.ActiveSheet
        I = 1
        '' Company NAme print -----------------------------------
        With xlWorkSheet.Range("A" & I, "A" & I).Resize(, DataGridView3.ColumnCount - 1)
            ' The range is ColumnCount - 1 columns wide, so with 7 grid columns the title is
            ' merged across A to F. The last grid column is left out of headers and data as well.
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName

        End With
        I = I + 2
        '' Report Header Printing------------------------------------------
        With xlWorkSheet.Range("A" & I, "A" & I).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            ' The period comes from the same two date editors that bound the query in
            ' LoadGroupData, formatted with CSDateFormat.
            .Value = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        End With
        I = I + 2
        '' Column Header Printing-----------------------------------------
        With xlWorkSheet.Range("A" & I, "A" & I).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        ' Stops at ColumnCount - 2, which skips the grid's last column to match the merged width
        ' above.
        For J = 0 To DataGridView3.ColumnCount - 2
            xlWorkSheet.Cells(I, J + 1).value = DataGridView3.Columns(J).HeaderText
        Next
        I = I + 1
        '' FILLING GRID into EXCEL Sheet--
        With DataGridView3
            For J = 0 To .RowCount - 1
                For K = 0 To .ColumnCount - 2
                    ' Values are trimmed before writing, so padded text from the database lands
                    ' without trailing spaces.
                    xlWorkSheet.Cells(J + I, K + 1).value = Trim(.Item(K, J).Value)
                Next
            Next
        End With
        ''------Create Double Line Box-------
        R = xlWorkSheet.Range("A" & I - 1, "F" & I - 1).Resize(J + 1)
        ' After the loop, J equals RowCount, so the border range runs from the header row down J +
        ' 1 rows. For example, 10 grid rows give header row 5 plus data rows 6 to 15, in columns A
        ' to F.
        R.Borders.Weight = 2
        ''------------SET number FORMAT as CELL----------------------------------------------------------------------
        R = xlWorkSheet.Range("F" & I, "F" & I + J - 1) : R.NumberFormat = "0.00"
        '---------AUTO FIT-----------------------------
        R = xlWorkSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1) : R.EntireColumn.AutoFit()

        ' UserControl hands the instance to the user, so Excel stays open after the references
        ' below are dropped. The window is then minimized.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMinimized
' Reached on success and on error alike. Clearing the references lets the COM objects be released.
L1:     R = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView3 from scratch on each call. The grid is cleared first, so Irow always
    ''' matches the index of the row just added.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()

        Dim iamt, Idiscamt As Decimal
        Iamt = 0 : Idiscamt = 0
        Dim Irow As Integer = 0

        Dim connetionString As String
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim sql As String
        ' The connection string is read from the MyConnectionString app setting on every call.
        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()
            ' The inner join repeats the challan number, date and customer on every item line and
            ' drops challans that have no lines. Rows are sorted newest date first.
            sql = "SELECT JobOutDCMain.DCNo, JobOutDCMain.DCDate, JobOutDCMain.CustomerName, joboutdcsub.itemname, joboutdcsub.itemcode, joboutdcsub.qty, joboutdcmain.jobdcid " & _
                    "FROM JobOutDCMain INNER JOIN joboutDCsub ON JobOutDCMain.JobDCID = joboutdcsub.JobDCID WHERE JobOutDCMain.compid=@compid" & _
                    " and JobOutDCMain.year=@year and JobOutDCMain.dcdate>=@fromdate" & _
                    " and JobOutDCMain.dcdate<=@todate order by JobOutDCMain.dcdate DESC"

            cmd = New SqlCommand(sql, cnn)
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' The dates are sent as date values without a time part.
            cmd.Parameters.AddWithValue("@fromdate", DateEdit5.DateTime.Date)
            ' Because @todate is midnight of the end day, the <= test takes the whole end day only
            ' when dcdate values carry no time part.
            cmd.Parameters.AddWithValue("@todate", DateEdit6.DateTime.Date)
            ' CloseConnection closes the connection when the reader closes. The Using block
            ' disposes it in any case.
            dr = (cmd.ExecuteReader(CommandBehavior.CloseConnection))
            With dr
                If dr.HasRows = True Then
                    Do While dr.Read
                        Dim dgv = DataGridView3
                        dgv.Rows.Add()
                        ' Dates are stored as formatted text, not date values, so the grid sorts
                        ' this column as strings.
                        dgv.Item("dcdatecol", Irow).Value = Format(dr.Item("dcdate"), CSDateFormat)
                        dgv.Item("dcnocol", Irow).Value = dr.Item("dcno")
                        dgv.Item("supnamecol", Irow).Value = dr.Item("CustomerName")
                        dgv.Item("itemnamecol2", Irow).Value = dr.Item("itemname")
                        dgv.Item("itemcodecol2", Irow).Value = dr.Item("itemcode")
                        dgv.Item("qtycol2", Irow).Value = dr.Item("qty")
                        ' The hidden challan id is kept per row so DataGridView3_KeyDown can
                        ' reload the chosen challan.
                        dgv.Item("jobdcidcol2", Irow).Value = dr.Item("jobdcid")
                        Irow = Irow + 1
                    Loop
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the current line of DataGridView1, but only while more than one row exists, so the
    ''' grid always keeps at least one row. Serial numbers are then renumbered.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        On Error GoTo L0
        '=======================RECENT ITEM GRID==============================
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
' Errors such as a missing current row end here as a message showing the error number and
' description.
L0:     MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Rewrites slnocol as 1-based positions. Removing row 2 of 4 leaves serials 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim IntCounter As Integer
        With DataGridView1
            For IntCounter = 0 To .RowCount - 1
                .Item("slnocol", IntCounter).Value = IntCounter + 1
            Next
        End With
    End Sub

    Private Sub TextEdit29_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.GotFocus
    End Sub

    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        ' Enter or Tab commits the typed description into the current line, moves to its quantity
        ' cell, and hides the description panel and the status message.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already
        ' entered.
        e.KeyChar = TCase(e.KeyChar, TextEdit29.Text)
    End Sub

    Private Sub TextEdit29_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.TextChanged
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Marking the key handled stops the grid's own Enter or Tab move, so the current row
            ' still points at the chosen challan when its id is passed to DataReload.
            e.Handled = True
            DataReload(DataGridView3.Item("jobdcidcol2", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        ' Shows the godown list and refills it for the company, either in full when the box is
        ' blank or filtered by the typed text through FillByGodownLike.
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down moves focus into the godown list only when it has rows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else : ComboBoxEdit21.Focus()
            End If
        End If
        ' Enter or Tab copies the selected godown's id and name into the current line. The next
        ' cell then depends on unittypecol: "Multiple" goes to the quantity-unit cell, and
        ' "Single" goes to the next line's party ref cell.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        ' In a single-line If, both statements after Then run only when the
                        ' current row is the last one. The appended row gets olditemidcol 0 so
                        ' later item picks treat it as new.
                        If .CurrentRow.Index = .RowCount - 1 Then .Rows.Add() : .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        .CurrentCell = .Item("partyrefnocol", .CurrentRow.Index + 1)
                        ' CurrentCell has already moved down, so CurrentRow is now the next line.
                        ' With 3 rows and row index 2 current, a row is added, the cursor goes to
                        ' index 3, and that new row gets serial 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    GroupControl9.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns to choose from, the warning is shown both in the status bar,
                    ' with Timer1 enabled, and in a message box, and focus stays in the combo.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Focus cannot leave the combo while the list is empty. Typed text that matches no godown
        ' also empties the list and so blocks leaving.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub JobCardInfoDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles JobCardInfoDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' ItemMasterGridIDX picks the lookup mode. Mode 1 fills the party ref and moves to the
            ' lot cell, and mode 2 fills lot, item and job card and then moves to quantity.
            If ItemMasterGridIDX = 1 Then
                With DataGridView1
                    TextEdit18.Text = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("partyrefnocol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .CurrentCell = .Item("lotcol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End If
            If ItemMasterGridIDX = 2 Then
                With DataGridView1
                    TextEdit19.Text = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("lotcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemnamecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemnamecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemcodecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemcodecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("jobcardidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("jobcardidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value

                    If GeneralSetting.IsSingleStkSystem = False Then
                        ' The stock shown depends on the company's stock mode. GetCurStock is
                        ' given item id, name and CSToDate, and GetSingleItemStock is given item
                        ' name and code.
                        LabelControl29.Text = GetCurStock(.Item("itemidcol", .CurrentRow.Index).Value, .Item("itemnamecol", .CurrentRow.Index).Value, CSToDate, False)
                    Else : LabelControl29.Text = GetSingleItemStock(.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    JobCardInfoDataGridView.Visible = False
                    Dim connetionString As String
                    Dim cnn As SqlConnection
                    Dim cmd As SqlCommand
                    Dim dr As SqlDataReader
                    Dim sql As String
                    connetionString = ConfigurationManager.AppSettings("MyConnectionString")
                    cnn = New SqlConnection(connetionString)
                    Try
                        cnn.Open()
                        ' The item must match on id, code, name and company together. If any one
                        ' differs, the row counts as missing from the item master.
                        sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        cmd = New SqlCommand(sql, cnn)
                        cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        dr = cmd.ExecuteReader
                        If dr.HasRows = True Then
                            dr.Read()
                            ' Only when the picked item differs from the line's earlier item is a
                            ' blank godown set to id 0 with an empty name.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0 : .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                            End If
                            ' Unit settings are copied from the item master into hidden columns.
                            ' unittypecol later decides the godown step's next cell.
                            .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                            .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = dr.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")
                            ' The quantity editor's mask follows the item's decimal places through
                            ' TextMask.
                            TextEdit20.Properties.Mask.EditMask = TextMask((dr.Item("decimal")))
                        Else
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                            ' Leaving here still runs the Finally block, so the connection is
                            ' disposed before returning to the item name cell.
                            Exit Sub
                        End If
                    Finally
                        cnn?.Dispose()
                    End Try
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                    ' After a lot pick, entry continues at the quantity cell of the same line.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refilters the godown list on every edit, the same way GotFocus does, so the list follows the
    ''' typed text.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    ''' <summary>
    ''' Choosing from the godown list itself does the same as Enter in the combo, but an empty list
    ''' does nothing here and shows no warning.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If .CurrentRow.Index = .RowCount - 1 Then .Rows.Add() : .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        .CurrentCell = .Item("partyrefnocol", .CurrentRow.Index + 1)
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    GroupControl9.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit20_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.EditValueChanged
    End Sub
End Class
