' Shows a company's items with their purchase price, a marked-up "discount" price and current
' stock, and can export that grid to Excel. The user picks an optional manufacturer, then types an
' item code; each keystroke refills a lookup grid from a typed dataset, and choosing a row there
' fills DataGridView1 through LoadItems. The percentage box then recomputes the marked-up column
' in place. When the multi-godown setting is on, hovering a row fills a second grid with
' per-godown stock. The toolbar reset rebuilds every control from the designer, so it must run
' before any loading, and form Load triggers it.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports easyaccount.CurStockFunctions
Imports easyaccount.CurBalance
Imports easyaccount.CompSetModule
Imports easyaccount.SingleStock
Imports easyaccount.GodStkCalc

Public Class ItemPrice

    ''' <summary>
    ''' Turning Tab into None keeps the base class from moving focus, so the KeyDown handlers below
    ''' decide where Tab goes. Escape asks for confirmation, and on Yes the form is disposed and
    ''' memory is flushed.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            Dim response As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If response = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Fills the manufacturer combo with one entry per distinct manufacturer of the current
    ''' company. The leading blank entry lets the user clear the filter, because LoadItems and the
    ''' lookup fills treat trimmed empty text as "no manufacturer".
    ''' </summary>
    Private Sub LoadManufacturers()
        Me.ComboBoxEdit1.Properties.Items.Clear()
        Me.ComboBoxEdit1.Properties.Items.Add(" ")

        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using thisConnection As New SqlConnection(connectionString)
            thisConnection.Open()
            Dim thiCmd As New SqlCommand("SELECT manufacturer FROM itemmaster WHERE compid=@compid GROUP BY manufacturer ORDER BY manufacturer", thisConnection)
            thiCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' CloseConnection makes closing the reader close the connection too; the Using block
            ' disposes the connection either way.
            Dim thisReader As SqlDataReader = thiCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With thisReader
                If .HasRows = True Then
                    Do While .Read()
                        Me.ComboBoxEdit1.Properties.Items.Add(thisReader.Item("manufacturer"))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds the price grid from itemmaster for the current company. The code box is used as a
    ''' prefix match, so "AB" becomes the pattern "AB%", and the manufacturer is added as a filter
    ''' only when it is not blank.
    ''' </summary>
    Private Sub LoadItems()
        Me.DataGridView1.Rows.Clear()
        ' The grid is cleared first, so iRow always equals the index of the row just added.
        Dim iRow As Integer = 0

        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using thisConnection As New SqlConnection(connectionString)
            thisConnection.Open()
            Dim selectstring As String = ""

            If Trim(ComboBoxEdit1.Text) = "" Then
                selectstring = "SELECT * FROM itemmaster WHERE compid=@compid and itemcode like @itemcode ORDER BY itemname"
            Else
                selectstring = "SELECT * FROM itemmaster WHERE compid=@compid and itemcode like @itemcode and manufacturer=@manufacturer ORDER BY itemname"
            End If

            Dim thiCmd As New SqlCommand(selectstring, thisConnection)
            thiCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            thiCmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit2.Text) & "%")
            ' The manufacturer parameter is added for both queries, but only the second one
            ' references it.
            thiCmd.Parameters.AddWithValue("@manufacturer", Trim(ComboBoxEdit1.Text))
            Dim thisReader As SqlDataReader = thiCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With thisReader
                If .HasRows = True Then
                    Do While .Read()

                        With Me.DataGridView1
                            .Rows.Add()
                            .Item("itemidcol", iRow).Value = thisReader.Item("itemid")
                            .Item("itemcodecol", iRow).Value = thisReader.Item("itemcode")
                            .Item("itemnamecol", iRow).Value = thisReader.Item("itemname")
                            .Item("purpricecol", iRow).Value = FormatNumber(thisReader.Item("purchaserate"), 2)
                            ' Val gives 0 for empty or non-numeric text, so any percentage of zero
                            ' or less shows "0.00" here. For example, a purchase rate of 250 at
                            ' 10% gives 2.5 * 110 = 275.00.
                            If Val(Me.TextEdit1.Text) > 0 Then
                                .Item("dispricecol", iRow).Value = FormatNumber((thisReader.Item("purchaserate") / 100) * (100 + Val(Me.TextEdit1.Text)), 2)
                            Else
                                .Item("dispricecol", iRow).Value = "0.00"
                            End If
                            .Item("mrppricecol", iRow).Value = FormatNumber(thisReader.Item("salesrate"), 2)
                            'Current Stock Calculate
                            If Not GeneralSetting.IsSingleStkSystem Then
                                ' The stock lookups read the item id, name and code back from the
                                ' cells filled just above, so those cells must be set before this
                                ' step.
                                .Item("curstockcol", iRow).Value = GetCurStock(DataGridView1.Item("itemidcol", iRow).Value, DataGridView1.Item("itemnamecol", iRow).Value, CSToDate, True)
                            Else
                                .Item("curstockcol", iRow).Value = GetSingleItemStock(DataGridView1.Item("itemnamecol", iRow).Value, DataGridView1.Item("itemcodecol", iRow).Value, False)
                            End If
                            .Item("unitcol", iRow).Value = thisReader.Item("unit")
                            iRow = iRow + 1
                        End With
                    Loop
                End If
            End With

        End Using
    End Sub

    'Function to Calculation of Discount Price increase %

    Private Sub CalcDisPurPrice()
        ' Runs on every change to the percentage box and rewrites every row from the formatted
        ' purchase price text. At 0% the result equals the purchase price, unlike LoadItems, which
        ' shows "0.00". A negative value leaves the column unchanged.
        If Val(Me.TextEdit1.Text) >= 0 Then
            With DataGridView1
                Dim i As Integer
                For i = 0 To .RowCount - 1
                    .Item("dispricecol", i).Value = FormatNumber((CDbl(CDec(.Item("purpricecol", i).Value / 100))) * (100 + Val(Me.TextEdit1.Text)), 2)
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Resets the form by disposing the components container and every control, then running
    ''' InitializeComponent again, so all typed text and grid rows return to designer state.
    ''' Disposing a control removes it from Controls, which is why the loop keeps taking index 0
    ''' until the collection is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        Me.Text = GeneralSetting.FText("View % based Item Price")
        LoadManufacturers()
        ' The table adapter behind the lookup grid is pointed at the same configured connection
        ' string that the direct SqlClient queries use.
        Me.TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TextEdit2.Focus()
    End Sub

    ''' <summary>
    ''' Refresh reuses the toolbar reset so that both paths stay identical.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Goes through the toolbar button so the export rights check is not bypassed.
    ''' </summary>
    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ItemPrice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Exports only when the user holds the "RExcel" right for this form's Name; otherwise it shows
    ''' a message and stops.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        If Not GeneralSetting.HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel(Me.DataGridView1)
    End Sub
    ''' <summary>
    ''' Builds a new, visible Excel workbook. The company name is merged into row 1 and a subtitle
    ''' with the typed item code into row 3, headers go on row 5 and grid rows start on row 6. Only
    ''' the first ColumnCount - 1 grid columns are written, so the grid's last column never reaches
    ''' the sheet.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim oRng As Excel.Range
        Dim oSheet As Excel.Worksheet
        Dim oBook As Excel.Workbook
        Dim oExcel As New Excel.Application

        oExcel.Visible = True
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet
        Dim RowsCount As Integer = 1

        With oSheet
            ' Resize(, ColumnCount - 1) widens the single cell to span the exported columns; with
            ' 8 grid columns the title is merged across A to G.
            oRng = .Range("A" & RowsCount, "A" & RowsCount).Resize(, DGV.ColumnCount - 1)
            oRng.Font.Bold = True
            oRng.Font.Size = 16
            oRng.HorizontalAlignment = -4108  'Centre the title
            oRng.VerticalAlignment = -4108
            oRng.Merge()
            oRng.Value = GeneralSetting.MyCompanyName
            oRng = Nothing
            RowsCount = RowsCount + 2
            oRng = .Range("A" & RowsCount, "A" & RowsCount).Resize(, DGV.ColumnCount - 1)
            oRng.Font.Bold = True     'Making the titless bold
            oRng.Font.Size = 11
            oRng.VerticalAlignment = -4108
            oRng.Merge()
            oRng.Value = "ITEM CODE : " & Me.TextEdit2.Text & " WISE DISCOUNT PRICE DETAILS..."
            oRng = Nothing
            RowsCount = RowsCount + 2

            For i = 0 To DGV.ColumnCount - 2
                .Cells(RowsCount, i + 1).value = DGV.Columns(i).HeaderText
                .Cells(RowsCount, i + 1).font.bold = True
                .Cells(RowsCount, i + 1).Interior.ColorIndex = 36
            Next
            RowsCount = RowsCount + 1

            With DGV
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 2
                        ' Trim turns each cell value into text before it is written to the sheet.
                        oSheet.Cells(i + RowsCount, j + 1).value = Trim(DGV.Item(j, i).Value)
                    Next
                Next
            End With

            'Make the Boaders of Cells
            oRng = .Range("A" & RowsCount - 1, "G" & RowsCount - 1).Resize(i + 1)
            ' After the loop i holds the grid's row count, 0 for an empty grid. With 10 rows the
            ' bordered block starts at row 5 and spans 11 rows.
            oRng.Borders.Weight = Excel.XlBorderWeight.xlThin
            ' The number format block starts at the first data row. With 10 grid rows, i is 10
            ' after the loop, and the block covers C6:H17.
            RowsCount = RowsCount + 1
            oRng = .Range("C" & RowsCount - 1, "H" & RowsCount - 1).Resize(i + 2)
            oRng.NumberFormat = "0.00"
            oRng = .Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            oRng.EntireColumn.AutoFit()
        End With

        ' UserControl hands the workbook to the user, so Excel stays open after the local
        ' references are set to Nothing.
        oExcel.UserControl = True
        oExcel.WindowState = -4140
        oRng = Nothing
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
    End Sub

    Private Sub TextEdit2_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles TextEdit2.EditValueChanging

    End Sub

    ''' <summary>
    ''' Shows the lookup grid and refills it with one of four adapter queries, picked by whether the
    ''' manufacturer and code boxes are blank. Any failure is reported in a message box rather than
    ''' thrown.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        Me.ItemMasterDataGridView.Visible = True

        If Trim(Me.ComboBoxEdit1.Text) = "" Then
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAItemMaster.FillGrpItemCode(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillGrpItemCodeLike(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID, Me.TextEdit2.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByManItemCode(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID, Me.ComboBoxEdit1.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByManItemCodeLike(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, Me.ComboBoxEdit1.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down sends focus into the lookup grid only when it has rows. Enter or Tab takes the
    ''' current lookup row's code, loads the price grid, hides the lookup and stops the blinking
    ''' hint. With no rows, the box is cleared and the hint starts blinking.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            'If i press up/down key when this texteditor is select then focus in the ItemMasterDataGridView
            If Me.ItemMasterDataGridView.RowCount > 0 Then
                Me.ItemMasterDataGridView.Focus()
            Else
                Me.TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.ItemMasterDataGridView
                If .RowCount > 0 Then
                    ' Setting the text raises TextChanged, which refills the lookup grid before
                    ' LoadItems runs with the full code as its prefix.
                    Me.TextEdit2.Text = .Item("itemcodecol1", .CurrentRow.Index).Value
                    LoadItems()
                    Me.TextEdit1.Focus()
                    Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.ItemMasterDataGridView.Visible = False
                Else
                    Me.ToolStripStatusLabel1.Text = "Please Type/Select ITEM CODE..!!"
                    Me.Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select ITEM CODE..!!", "ITEM CODE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.TextEdit2.Text = ""
                    Me.TextEdit2.Focus()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is passed through TCase together with the current text before it
    ''' reaches the box.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Same four-way refill as on focus, so the lookup grid follows every keystroke.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        Me.ItemMasterDataGridView.Visible = True

        If Trim(Me.ComboBoxEdit1.Text) = "" Then
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAItemMaster.FillGrpItemCode(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillGrpItemCodeLike(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID, Me.TextEdit2.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(Me.TextEdit2.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByManItemCode(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID, Me.ComboBoxEdit1.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByManItemCodeLike(Me.EasyaccountDataSet1.ItemMaster, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, Me.ComboBoxEdit1.Text)
                Catch ex As System.Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggling visibility on each tick makes the status hint blink while the timer is enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    Private Sub ItemPrice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ToolStripButton1.PerformClick()
        Me.TextEdit2.Focus()
    End Sub

    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterDataGridView.KeyDown
        ' The CurrentRow check covers a lookup grid that has no selected row, because the row
        ' index is read from it.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterDataGridView.CurrentRow IsNot Nothing Then
            With Me.ItemMasterDataGridView
                Me.TextEdit2.Text = .Item("itemcodecol1", .CurrentRow.Index).Value
                LoadItems()
                Me.ItemMasterDataGridView.Visible = False
            End With
            Timer1.Enabled = False
            Me.ToolStripStatusLabel1.Visible = False
            Me.TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opening the dropdown on focus lets the user pick a manufacturer without clicking.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Moving to the code box raises its GotFocus handler, which refills the lookup grid using the
    ''' manufacturer just chosen.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        CalcDisPurPrice()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        Me.DataGridView2.Visible = False
    End Sub

    ''' <summary>
    ''' Only when the multi-godown setting is on. RowIndex is -1 over the header, and rows whose
    ''' item id is not positive are skipped. The godown grid is reloaded from the database on every
    ''' mouse move over a valid row.
    ''' </summary>
    Private Sub DataGridView1_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove
        If CSInvUseMultiGodown = True Then
            'Check: Application Use Multiple Godown Setting
            If e.RowIndex >= 0 Then
                With Me.DataGridView1
                    If .Item("itemidcol", e.RowIndex).Value > 0 Then
                        LoadGodownStock(.Item("itemidcol", e.RowIndex).Value, .Item("itemnamecol", e.RowIndex).Value)
                        Me.DataGridView2.Visible = True
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one row per godown of the current company, each holding the same item id and that
    ''' godown's stock as of Today from GetGodownFromDateStock.
    ''' </summary>
    Private Sub LoadGodownStock(ByVal ExItemID As Integer, ByVal ExItemName As String)
        'This Function Load Grid2 with Item's Godown Wise Stock...
        Dim iRow As Integer = 0
        Me.DataGridView2.Rows.Clear()

        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using thisConnection As New SqlConnection(connectionString)
            thisConnection.Open()
            Dim thiCmd As New SqlCommand("SELECT godownid, godownname FROM godownmast WHERE compid=@compid", thisConnection)
            thiCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            Dim thisReader As SqlDataReader = thiCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With thisReader
                If .HasRows = True Then
                    Do While .Read()
                        With Me.DataGridView2
                            .Rows.Add()
                            .Item("godownnamecol", iRow).Value = thisReader.Item("godownname")
                            .Item("godownidcol", iRow).Value = thisReader.Item("godownid")
                            .Item("itemidcol1", iRow).Value = ExItemID
                            .Item("stockcol", iRow).Value = GetGodownFromDateStock(ExItemID, ExItemName, Today, CInt(thisReader.Item("godownid")))
                            iRow = iRow + 1
                        End With
                    Loop
                End If
            End With

        End Using
    End Sub
End Class
