' Code-behind for a purchase order form. It exports the order list grid (DataGridView3) to a new
' Excel workbook, saves TextBox1 to a text file, and prints the current order through a Crystal
' Reports file. It also edits the item grid (DataGridView1) and the add/less grid (DataGridView2)
' and handles Enter/Tab navigation between controls. Print, Excel export and opening the master
' forms first check HaveRight for the matching right name and stop with a message box if it is
' missing.
Imports System.IO
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form


#Region "EXCEL EXPORT"
    ''' <summary>
    ''' Builds the sheet top-down with a running row counter i: company name on row 1, the
    ''' date-range title on row 3, the shaded header on row 5, and data from row 6. Every loop stops
    ''' at ColumnCount - 2, so the grid's last column is never exported. For example, a 6-column
    ''' grid fills columns A to E.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i, j, intCol As Integer
        Dim rng As Microsoft.Office.Interop.Excel.Range
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        Dim wBook As Microsoft.Office.Interop.Excel.Workbook
        Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet
        excel.Visible = True
        wBook = excel.Workbooks.Add
        wSheet = wBook.ActiveSheet()

        i = 1
        ' Resize widens the single cell to ColumnCount - 1 columns, so the merged title spans
        ' exactly the exported columns (A1:E1 for a 6-column grid).
        rng = wSheet.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Font.Size = 16
        rng.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        rng.Merge()
        rng.Value = MyCompanyName
        rng = Nothing

        i = i + 2
        rng = wSheet.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Font.Size = 12
        rng.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        rng.Merge()
        ' The subtitle takes its period from DateEdit3 and DateEdit4, both formatted with
        ' CSDateFormat.
        rng.Value = "PURCHASE ORDER Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To" & " " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        rng = Nothing

        'HEADER COLOR
        i = i + 2
        ' i is 5 here, so this shades header row 5 across the exported columns before the header
        ' text is written into it.
        rng = wSheet.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        rng.Font.Bold = True
        rng.Interior.ColorIndex = 36

        rng = Nothing
        'HEADER
        For intCol = 0 To DataGridView3.ColumnCount - 2
            ' Header text goes in row i, with grid column intCol mapped to sheet column intCol + 1
            ' because Excel columns start at 1.
            wSheet.Cells(i, intCol + 1).value = DataGridView3.Columns(intCol).HeaderText
        Next
        'EXCEL DATAS 
        i = i + 1
        With DataGridView3
            ' Grid row j lands on sheet row i + j, so the first data row sits directly under the
            ' header.
            For j = 0 To .RowCount - 1
                For intCol = 0 To .ColumnCount - 2
                    wSheet.Cells(j + i, intCol + 1).value = Trim(.Item(intCol, j).Value)
                Next
            Next

        End With


        'FOOTER TOT
        rng = wSheet.Range("A" & i - 1, "E" & i - 1).Resize(j + 1)
        ' After the loop j equals RowCount, so the range starting at header row i - 1 and resized
        ' to j + 1 rows covers the header plus every data row. With 3 rows that is A5:E8. Borders
        ' use fixed columns A to E whatever the grid width.
        rng.Borders.Weight = 2

        ' Applies a two-decimal format to columns D and E of the data rows only, rows i through i
        ' + j - 1 (D6:E8 for 3 rows).
        rng = wSheet.Range("D" & i, "E" & i + j - 1)
        rng.NumberFormat = "0.00"
        rng = wSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        rng.EntireColumn.AutoFit()

        ' UserControl hands the visible workbook to the user, so Excel stays open for them after
        ' the references below are dropped.
        excel.UserControl = True
        excel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        rng = Nothing
        wSheet = Nothing
        wBook = Nothing
        excel = Nothing
    End Sub
#End Region


    ''' <summary>
    ''' Writes TextBox1's text to a .txt file whose default name is the form name plus today's date
    ''' as ddMMyyyy. Cancelling the dialog writes nothing. Errors are shown as a message, and the
    ''' Finally block closes the writer whether or not the write succeeded.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        Dim sw As StreamWriter = Nothing
        Dim FName As String = ""

        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FName = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Hides the GroupControl7 panel and returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Reloads through LoadGroupData, then hides the GroupControl6 panel.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ' Marking the key handled keeps the grid from moving to the next cell before the
            ' selected order is loaded.
            e.Handled = True

            ' Loads the order whose billidcol value is in the current row and passes 1 as
            ' DataReload's second argument; the order-number box passes 0 instead.
            DataReload(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Rights check and early exit share one line through the colon separator, so
        ' PrintLedgerBook runs only when HaveRight returns True for RPrint.
        If HaveRight(Me.Name, "RPrint") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        ExportExcel()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The right is looked up under the target form's name (LedgerMast), not this form's.
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Any runtime error in the removal jumps to L0, which shows the error number and
        ' description instead of raising it.
        On Error GoTo L0
        With DataGridView1
            ' Deletion is refused when only one row remains, so the grid is never emptied from
            ' here.
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ' Totals are recomputed and serial numbers rebuilt after every removal so
                    ' neither keeps the deleted row's values.
                    TotalCalc()
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
L0:     MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rewrites slnocol as 1-based positions. Removing row 2 of 4 leaves rows numbered 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim j As Integer
        With DataGridView1
            For j = 0 To .RowCount - 1
                .Item("slnocol", j).Value = j + 1
            Next
        End With
    End Sub

    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ' Copies the chosen text into the current row's description cell, then moves the
            ' cursor on to its qty cell and hides the picker panel.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the text
        ' already entered.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' Loads PurOrder.rpt from the Reports folder under the startup path. It points every report
    ''' table at the current server and database, then sets the order parameters and shows it in
    ''' RptForm.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        Dim justRep As New CrystalDecisions.CrystalReports.Engine.ReportDocument  'USE WITH API RPT FORMULA SCRPT
        Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
        Dim tableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        justRep.FileName = Application.StartupPath & "\Reports\PurOrder.rpt"  'USE WITH API RPT FORMULA SCRPT
        ' Disabling saved data means the viewer reads the tables from the database instead of any
        ' data stored in the .rpt file.
        justRep.ReportOptions.EnableSaveDataWithReport = False

        For Each mytable In justRep.Database.Tables
            tableLogonInfo = mytable.LogOnInfo
            tableLogonInfo.ConnectionInfo.ServerName = GetServerName()
            tableLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()

            ' Only the exact server name ".\SQLEXPRESS" uses Windows integrated security with
            ' blank credentials; any other server logs on with SQLUserName and SQLPassword.
            If tableLogonInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                tableLogonInfo.ConnectionInfo.Password = ""
                tableLogonInfo.ConnectionInfo.UserID = ""
                tableLogonInfo.ConnectionInfo.IntegratedSecurity = True
            Else
                tableLogonInfo.ConnectionInfo.Password = SQLPassword
                tableLogonInfo.ConnectionInfo.UserID = SQLUserName
                tableLogonInfo.ConnectionInfo.IntegratedSecurity = False
            End If

            mytable.ApplyLogOnInfo(tableLogonInfo)
        Next
        ' The same PurchaseOrderID feeds both PurOrderID and PurOrderID1. cursym and ordby take
        ' the currency and ordered-by text from the form.
        justRep.SetParameterValue("PurOrderID", PurchaseOrderID)

        justRep.SetParameterValue("PurOrderID1", PurchaseOrderID)
        justRep.SetParameterValue("cursym", ComboBoxEdit7.Text)
        justRep.SetParameterValue("ordby", TextEdit26.Text)

        With RptForm
            .Text = "PURCHASE ORDER NO : " & Me.TextEdit1.Text & " PRINT"
            .CrystalReportViewer1.ReportSource = justRep
            ' Show opens the report window without blocking this form.
            .Show()
        End With
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ' Opens the dropdown as soon as the control gets focus, so the user picks from the list
        ' without clicking it.
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ' When the item grid is empty, a first row is added with olditemidcol set to 0 and a
            ' serial number in column 0.
            If Me.DataGridView1.RowCount = 0 Then
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Item("olditemidcol", 0).Value = 0
                Me.DataGridView1.Item(0, 0).Value = Me.DataGridView1.CurrentRow.Index + 1
            End If
            ' Focus then goes to column 1 of the first row, whether or not a row was just added.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(1, 0)

        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ' Val returns 0 for empty or non-numeric text. For example, "abc" or "0" is rejected
            ' and replaced by NextOrderNo, while "12" goes on to DataReload.
            If Val(TextEdit1.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PURCHASE ORDER NUMBER..!!"
                Timer1.Enabled = True

                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type PURCHASE ORDER NUMBER..!!", "PO NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Text = NextOrderNo()
                TextEdit1.Focus()
                Exit Sub
            End If
            DataReload(TextEdit1.Text, 0)
        End If
    End Sub

    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            ' Shows GroupControl5 and puts focus on SimpleButton1.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit26.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit26.Text)

    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        Dim RowToMove As DataGridViewRow
        Dim TargetRow As Integer

        With DataGridView2
            ' Index < RowCount - 1 keeps the last row from moving down.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                TargetRow = DataGridView2.CurrentCell.RowIndex
                RowToMove = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(RowToMove)
                ' Removing the row shifts the one below it up into TargetRow, so inserting at
                ' TargetRow + 1 swaps the two. For example, row 2 trades places with row 3.
                DataGridView2.Rows.Insert(TargetRow + 1, RowToMove)
            End If
        End With
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            If .RowCount = 0 Then
                ' An empty grid just gets one row appended.
                .Rows.Add()
            Else
                If .CurrentRow.Index = 0 Then
                    ' At the top, the new blank row is inserted at index 0 and its addlesscol cell
                    ' receives focus.
                    .Rows.Insert(0, 1)
                    .CurrentCell = .Item("addlesscol", 0)
                Else
                    ' Otherwise one blank row goes in at the current index, and focus moves to
                    ' addlesscol on the row one above the current index.
                    .Rows.Insert(.CurrentRow.Index, 1)
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
                End If
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        Dim RowToMove As DataGridViewRow
        Dim TargetRow As Integer
        With DataGridView2
            ' Index >= 1 keeps the first row from moving up.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                TargetRow = DataGridView2.CurrentCell.RowIndex
                RowToMove = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(RowToMove)
                ' Reinserting at TargetRow - 1 places the row above its former upper neighbour.
                ' For example, row 3 trades places with row 2.
                DataGridView2.Rows.Insert(TargetRow - 1, RowToMove)
            End If
        End With
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
    End Sub
End Class
