' Exports the claim grid to a new Excel workbook and handles keyboard-driven entry of item lines
' for a warranty delivery form. Choosing a row in DGVClaimSubmitSub fills the current
' DataGridView1 row with item, claim, return and delivery ids. When CSInvUseMultiGodown is set,
' the user must then pick a godown in ComboBoxEdit21 before the grid moves on to a new row;
' otherwise it moves on at once. Rejected input shows text in ToolStripStatusLabel1 and enables
' Timer1, and accepted input turns both off. The service type and service charge fields check each
' other: the charge must be positive unless the service type is the exact no-charge text.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class WarrentyDelivery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts Excel, fills a sheet with the report and leaves the workbook open for the user. Every
    ''' block spans ColumnCount - 1 columns because the last grid column is never exported. With 6
    ''' grid columns the title covers A1:E1, and the headers and data fill columns A to E.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim oXlApp As Excel.Application
        Dim oXlBook As Excel.Workbook
        Dim oXlSheet As Excel.Worksheet
        Dim oXlRange As Excel.Range
        ' CreateObject starts a new Excel instance. It is made visible before anything is written,
        ' so the sheet fills while the user watches.
        oXlApp = CreateObject("Excel.Application")
        oXlApp.Visible = True
        oXlBook = oXlApp.Workbooks.Add
        oXlSheet = oXlBook.ActiveSheet
        Dim rCnt As Integer = 1
        oXlRange = oXlSheet.Range("A" & rCnt, "A" & rCnt)
        ' Resize keeps the top-left cell and widens the range to ColumnCount - 1 columns, so the
        ' merged title is as wide as the exported data.
        oXlRange = oXlRange.Resize(, DataGridView3.ColumnCount - 1)
        oXlRange.Font.Bold = True
        oXlRange.Font.Size = 16
        oXlRange.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        oXlRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        oXlRange.Merge()

        oXlRange.Value = MyCompanyName
        oXlRange = Nothing

        ' Adding 2 leaves a blank row, so the subtitle lands on row 3 and the header row on row 5.
        rCnt += 2
        oXlRange = oXlSheet.Range("A" & rCnt, "A" & rCnt)
        oXlRange = oXlRange.Resize(, DataGridView3.ColumnCount - 1)
        oXlRange.Font.Bold = True
        oXlRange.Font.Size = 12
        oXlRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        oXlRange.Merge()
        ' The period shown comes from DateEdit4 and DateEdit5, formatted with CSDateFormat.
        oXlRange.Value = "CUSTOMER CLAIM Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        oXlRange = Nothing

        rCnt += 2
        oXlRange = oXlSheet.Range("A" & rCnt, "A" & rCnt)
        oXlRange = oXlRange.Resize(, DataGridView3.ColumnCount - 1)
        oXlRange.Font.Bold = True
        ' Only the styling is applied to this range. The header text is then written one cell at a
        ' time, on the same row rCnt.
        oXlRange.Interior.ColorIndex = 36
        oXlRange = Nothing

        ' The loop stops at ColumnCount - 2, which matches the title width.
        For i = 0 To DataGridView3.ColumnCount - 2
            oXlSheet.Cells(rCnt, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next i

        ' Data starts on the row below the headers. Grid row i goes to Excel row i + rCnt, so with
        ' headers on row 5, grid row 0 lands on row 6.
        rCnt = rCnt + 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Each value passes through Trim, so it is written as text with its outer
                    ' spaces removed.
                    oXlSheet.Cells(i + rCnt, j + 1).value = Trim(.Item(j, i).Value)
                Next j
            Next i
        End With

        ' After the loop, i equals RowCount, so the border block starts at the header row and
        ' spans RowCount + 1 rows in columns A to E. With 10 rows and headers on row 5, that is
        ' A5:E15.
        oXlRange = oXlSheet.Range("A" & rCnt - 1, "E" & rCnt - 1).Resize(i + 1)
        oXlRange.Borders.Weight = Excel.XlBorderWeight.xlThin
        ' A range given by two corners covers D2:E2 in either order, and those two cells get a
        ' two-decimal number format.
        oXlRange = oXlSheet.Range("E2", "D2")
        oXlRange.NumberFormat = "0.00"
        oXlRange = oXlSheet.Range("A1", "A1")
        ' Row 1 widened to the export width selects columns A to E for 6 grid columns, and AutoFit
        ' then sizes those whole columns.
        oXlRange = oXlRange.Resize(, DataGridView3.ColumnCount - 1)
        oXlRange.EntireColumn.AutoFit()
        ' UserControl = True hands the instance to the user, so releasing the references below
        ' does not close Excel.
        oXlApp.UserControl = True
        oXlApp.WindowState = Excel.XlWindowState.xlMaximized
        oXlRange = Nothing
        oXlSheet = Nothing
        oXlBook = Nothing
        oXlApp = Nothing
    End Sub


    ''' <summary>
    ''' Hides GroupControl8, then reloads through LoadGroupData.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        GroupControl8.Visible = False
        LoadGroupData()
    End Sub


    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Printing runs only when HaveRight allows "RPrint" for this form's name.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
        Else
            PrintLedgerBook()
        End If
    End Sub

    ''' <summary>
    ''' The Excel export is gated the same way, using the "RExcel" right.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
        Else
            ExportExcel()
        End If
    End Sub


    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the delivery reference list on every click, for the current accounting year and
    ''' company, newest first. The old items are cleared only when the query returns rows, so an
    ''' empty result leaves the previous list in place. Any failure is shown with its description
    ''' and error number.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(constr)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand("SELECT DeliveryRefNo FROM ClaimDelivery WHERE year=@year and compid=@compid order by DeliveryRefNo DESC", conn)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.HasRows = True Then
                ComboBoxEdit1.Properties.Items.Clear()
                While dr.Read()
                    ComboBoxEdit1.Properties.Items.Add(dr.Item("DeliveryRefNo"))
                End While
            End If
            dr.Close()
            End Using

        Catch ex As Exception
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        End Try
    End Sub

    ''' <summary>
    ''' Opening the dropdown on focus lets the user pick a reference with the keyboard alone.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Only text that parses as an integer triggers DataReload, with 0 as its second argument.
    ''' Focus moves to DateEdit1 either way.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab reloads using the billidcol value of the current row, passing 1 as DataReload's
    ''' second argument, and then hides GroupControl7.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            DataReload(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value, 1)

            GroupControl7.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' A row is removed only while the grid holds more than one row, so the last row is never
    ''' deleted. The serial numbers are then rebuilt.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo ErrorHandler
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Renumbers slnocol from 1 in grid order. After row 2 is deleted from four rows, the remaining
    ''' rows read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ComboBoxEdit1.Focus()
    End Sub


    ''' <summary>
    ''' Shows the godown list and refills GodownMast for the company. A blank box loads every
    ''' godown, and typed text loads the matches from FillByGodownLike. TextChanged repeats this
    ''' logic, so keep the two in step.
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
    ''' Up or Down moves focus into the godown list, but only when it has rows. Enter or Tab copies
    ''' the selected godown into the current line and moves on. When the list is empty, the user is
    ''' told to create a godown and stays in the box.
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

                    ' On the last row a new row is added, with olditemidcol set to 0.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If
                    ' After CurrentCell moves to the next row, CurrentRow refers to that row, so
                    ' the serial number below is written for the new row. Editing row index 2 of 3
                    ' adds row index 3 and sets its slnocol to 4.
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box is refused while the godown list is empty. Whether a godown was actually
    ''' picked is not checked here.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already in the
    ''' box.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    ''' <summary>
    ''' Refilters the godown list as the user types, using the same rules as GotFocus.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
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
    ''' Repeats the Enter/Tab branch of ComboBoxEdit21_KeyDown without the empty-list check, since
    ''' focus reaches this grid only when it has rows. Make any change to the row-advance steps in
    ''' both places.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                GroupControl6.Visible = False
                GodownMastDataGridView.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab starts line entry. It creates the first row when the grid is empty, moves to
    ''' its item code cell and numbers it 1.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .RowCount = 0 Then
                    .Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", 0)
                .Item("slnocol", 0).Value = 1
            End With
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub
    ''' <summary>
    ''' ItemMasterGridIDX decides what a pick from the list fills. With 1, only the item code goes
    ''' into TextEdit18 and focus moves to the name cell. With 2, the whole line is filled from the
    ''' selected claim row.
    ''' </summary>
    Private Sub DGVClaimSubmitSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVClaimSubmitSub.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterGridIDX = 1 Then

                TextEdit18.Text = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End If
            If ItemMasterGridIDX = 2 Then


                With DataGridView1
                    Dim i As Integer
                    ' Detaching the handler stops the programmatic text change from running
                    ' TextEdit19_TextChanged. The handler is reattached straight after.
                    RemoveHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                    TextEdit19.Text = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    AddHandler TextEdit19.TextChanged, AddressOf TextEdit19_TextChanged
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemCodeCol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVClaimSubmitSub.Item("ItemnameCol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                    ' The duplicate scan runs whenever there are other rows to compare against.
                    If DataGridView1.RowCount > 1 Then
                        ' Columns 0 and 1 are compared by position. Another row counts as a
                        ' duplicate only when both values match the current row. On a match,
                        ' column 1 and TextEdit19 are cleared and the method exits before any ids
                        ' are copied.
                        For i = 0 To DataGridView1.RowCount - 1
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                If (DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value) Then
                                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Copies the ids, quantity, unit, description and claim reference from the
                    ' chosen claim row into the current line.
                    .Item("itemidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("itemidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("qtycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtycol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("qtyunitcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("qtyunitcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("descriptioncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("descriptioncol2", DGVClaimSubmitSub.CurrentRow.Index).Value
                    ' A blank godown id becomes 0, with an empty name, so the greater-than-zero
                    ' test below can tell when no godown is set.
                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                        .Item("godidcol", .CurrentRow.Index).Value = 0
                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                    End If
                    .Item("returnidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("returnidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("isreturncol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("isreturncol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("isdeliverycol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("isdeliverycol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("deliveryidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("deliveryidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("claimidcol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("claimidcol1", DGVClaimSubmitSub.CurrentRow.Index).Value
                    .Item("claimrefnocol", .CurrentRow.Index).Value = DGVClaimSubmitSub.Item("claimrefnocol1", DGVClaimSubmitSub.CurrentRow.Index).Value

                    ' With multiple godowns, the picker opens beside TextEdit19, prefilled with
                    ' the line's godown name when it has one. Moving to the next row is then left
                    ' to the godown handlers. Without multiple godowns, the row advance happens
                    ' here, with the same serial-number shift as in the godown handlers.
                    If CSInvUseMultiGodown = True Then
                        GroupControl6.Visible = True
                        GroupControl6.Top = TextEdit19.Top
                        If DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If

                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    ''' <summary>
    ''' A blank service type keeps focus here with a message. Any other text moves focus to the
    ''' charge field.
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit9.Text) <> "" Then
                TextEdit12.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Type/Select SERVICE TYPE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select SERVICE TYPE..!!", "SERVICE TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit9.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typed characters go through TCase, as in the other text boxes.
    ''' </summary>
    Private Sub ComboBoxEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit9.Text)
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Text that is not a number is reset to 0.00 and treated as a zero charge. A charge of
            ' zero or less is accepted only
            ' when the service type text equals "Warrenty Without Charge" exactly, spelling and
            ' case included.
            Dim charge As Decimal
            If Not Decimal.TryParse(TextEdit12.Text, charge) Then TextEdit12.Text = "0.00"
            If charge <= 0 Then
                If ComboBoxEdit9.Text = "Warrenty Without Charge" Then
                    TextEdit11.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Type SERVICE CHARGE..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please Type SERVICE CHARGE..!!", "SERVICE CHARGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The rejected charge is reset to 0.00 before focus returns, so the next
                    ' attempt starts from a number.
                    TextEdit12.Text = "0.00"
                    TextEdit12.Focus()
                End If

            Else
                TextEdit11.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same charge rule when focus leaves by mouse or any other path. Cancelling keeps
    ''' the user in the field until the charge is positive or the service type is the no-charge
    ''' text. Text that is not a number is reset to 0.00 even when the rule passes.
    ''' </summary>
    Private Sub TextEdit12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit12.Validating
        Dim charge As Decimal
        If Not Decimal.TryParse(TextEdit12.Text, charge) Then TextEdit12.Text = "0.00"
        If charge <= 0 Then

            If ComboBoxEdit9.Text = "Warrenty Without Charge" Then

            Else
                e.Cancel = True
                TextEdit12.Focus()

            End If
        End If
    End Sub
End Class
