' Drives the godown stock transfer form: grid entry keys, saving, deleting, Excel export and
' print. The quantity and unit keys move the cursor through DataGridView1, adding a row when the
' last one is finished and writing its serial number. Saving writes one gtransmain header and one
' gtranssub row per grid line with an item code, all inside one SQL transaction. Editing an
' existing TransID deletes all of its detail rows and inserts them again rather than updating each
' one. Save and delete both check HaveRight first, commit, and then invoke ToolStripButton1's
' click handler.
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Office.Interop
Partial Public Class GodownTransfer
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Runs on Enter or Tab in the quantity editor. It refuses a zero or negative quantity. It
    ''' refuses a Multiple-unit entry whose DecExtract value reaches the row's unitnos while the
    ''' main unit is selected. Otherwise a Multiple item moves to its unit cell and a Single item
    ''' moves to the next row's item code.
    ''' </summary>
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only the leading number, so "abc" gives 0 and is rejected, while "5kg"
            ' gives 5 and passes.
            If Val(TextEdit13.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                ' The timer runs alongside the status message and is switched off again once a
                ' quantity is accepted.
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit13.Focus()
                Exit Sub
            End If
            With DataGridView1
                ' The unitnos cell is converted with CInt. A blank or non-numeric value there
                ' raises an error in this handler.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" AndAlso .Item("mainunitcol", .CurrentRow.Index).Value = .Item("qtyunitcol", .CurrentRow.Index).Value AndAlso DecExtract(TextEdit13.Text, 0) >= CInt(.Item("unitnoscol", .CurrentRow.Index).Value) Then
                    TextEdit13.Text = "0"
                    ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information, "WRONG QUANTITY..!?")
                    TextEdit13.Focus()
                    Exit Sub
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    ' On the last row a new row is added first, so that CurrentRow.Index + 1
                    ' exists when the next line moves the current cell.
                    If .CurrentRow.Index = .RowCount - 1 Then .Rows.Add()
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    ' CurrentCell has just moved, so CurrentRow is now the new row. Moving from
                    ' row 0 to row 1 writes serial number 2.
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                End If
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the unit list as soon as the combo gets focus, so the user can pick with the keyboard
    ''' straight away.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' An empty choice falls back to the first listed unit, which needs the list to
                ' hold at least one item.
                If ComboBoxEdit1.Text = "" Then ComboBoxEdit1.SelectedIndex = 0
                ' Choosing the inner unit drops the fraction from the quantity. Int turns 3.7 into
                ' 3.
                If ComboBoxEdit1.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' Same row-advance step as the quantity editor: add a row if on the last one, move
                ' to it and number it.
                If .CurrentRow.Index = .RowCount - 1 Then .Rows.Add()
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Saves the transfer. TransID 0 inserts a new header and its details; a positive TransID
    ''' rewrites an existing one.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to ListError, which rolls back and disposes the
        ' connection.
        On Error GoTo ListError
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim cn As New SqlConnection(constr)
        cn.Open()
        cmd = New SqlCommand
        cmd.Connection = cn
        Dim MyTrans As SqlTransaction
        ' Every statement below runs on this transaction, so header and detail rows are committed
        ' together or not at all.
        MyTrans = cn.BeginTransaction()
        cmd.Transaction = MyTrans
        Dim PRID, i As Integer
        ' A new transfer gets its number before the rights check. The number is then shown even
        ' when saving is refused.
        If TransID = 0 Then TextEdit10.Text = GetNextTrasnferNumber()
        If TransID = 0 Then
            ' Without the save right, the still-empty transaction is rolled back and nothing is
            ' written.
            If Not HaveRight(Me.Name, "RSave") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            ' OUTPUT INSERTED.TransID makes ExecuteScalar return the new header key, and PRID
            ' links each detail row to it.
            cmd.CommandText = "INSERT INTO [dbo].[gtransmain] ([date], [transno], [frgodownid], [frgodownname], [togodownid], [togodownname], [remarks], [compid], [year])OUTPUT INSERTED.TransID VALUES (@date, @transno, @frgodownid, @frgodownname, @togodownid, @togodownname, @remarks, @compid, @year);"
            cmd.Parameters.Clear()
            ' The date goes to the server as a MM/dd/yyyy text value rather than a date-typed
            ' parameter.
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@transno", Val(TextEdit10.Text))
            cmd.Parameters.AddWithValue("@frgodownid", FrGodID)
            cmd.Parameters.AddWithValue("@frgodownname", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@togodownid", ToGodID)
            cmd.Parameters.AddWithValue("@togodownname", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            PRID = cmd.ExecuteScalar()
            With DataGridView1
                For i = 0 To .RowCount - 1
                    ' Rows without an item code are skipped, including the empty trailing row that
                    ' the key handlers add.
                    If Trim(.Item("itemcodecol", i).Value & "") = "" Then Continue For
                    cmd.CommandText = "INSERT INTO [dbo].[gtranssub] ([transid], [transno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unitnos], [unittype], [decplace], [slno], [compid], [year])VALUES (@transid, @transno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unitnos, @unittype, @decplace, @slno, @compid, @year);"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@transid", PRID)
                    cmd.Parameters.AddWithValue("@transno", Val(TextEdit10.Text))
                    cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", i).Value & "")
                    cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", i).Value & "")
                    ' CDec raises an error for a quantity it cannot convert. Control then jumps to
                    ' ListError and the whole save is rolled back.
                    cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", .Item("qtyunitcol", i).Value & "")
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@mainunit", .Item("mainunitcol", i).Value & "")
                    cmd.Parameters.AddWithValue("@innerunit", .Item("innerunitcol", i).Value & "")
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@unittype", .Item("unittypecol", i).Value & "")
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    ' The serial number comes from the grid position, not from slnocol. Filled
                    ' rows 0 and 2 with row 1 blank are stored as 1 and 3.
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.ExecuteNonQuery()
                Next
            End With
        ElseIf TransID > 0 Then
            ' Modifying needs its own right, separate from the right to save.
            If Not HaveRight(Me.Name, "RModify") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            ' All existing detail rows are removed and then re-inserted from the grid. The filter
            ' also matches transno taken from the text box.
            cmd.CommandText = "DELETE FROM gtranssub WHERE year=@year and transid=@transid and compid=@compid and transno=@transno"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@transid", TransID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@transno", Val(TextEdit10.Text))
            cmd.ExecuteNonQuery()
            ' Only the godowns and remarks are updated. The header keeps its stored date and
            ' transfer number.
            cmd.CommandText = "UPDATE Gtransmain SET frgodownid=@frgodownid, frgodownname=@frgodownname, togodownid=@togodownid, togodownname=@togodownname, remarks=@remarks WHERE transid=@transid and compid=@compid"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@frgodownid", FrGodID)
            cmd.Parameters.AddWithValue("@frgodownname", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@togodownid", ToGodID)
            cmd.Parameters.AddWithValue("@togodownname", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@transid", TransID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.ExecuteNonQuery()
            With DataGridView1
                For i = 0 To .RowCount - 1
                    If Trim(.Item("itemcodecol", i).Value & "") = "" Then Continue For
                    cmd.CommandText = "INSERT INTO [dbo].[gtranssub] ([transid], [transno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unitnos], [unittype], [decplace], [slno], [compid], [year])VALUES (@transid, @transno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unitnos, @unittype, @decplace, @slno, @compid, @year);"
                    cmd.Parameters.Clear()
                    ' Detail rows reuse the existing TransID instead of a newly generated key.
                    cmd.Parameters.AddWithValue("@transid", TransID)
                    cmd.Parameters.AddWithValue("@transno", Val(TextEdit10.Text))
                    cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", i).Value & "")
                    cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", i).Value & "")
                    cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", .Item("qtyunitcol", i).Value & "")
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@mainunit", .Item("mainunitcol", i).Value & "")
                    cmd.Parameters.AddWithValue("@innerunit", .Item("innerunitcol", i).Value & "")
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@unittype", .Item("unittypecol", i).Value & "")
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.ExecuteNonQuery()
                Next
            End With
        End If
        ' The commit is reached only when every statement above has succeeded.
        MyTrans.Commit()
        MsgBox("Saved Successfully..!!")
        MyTrans = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        ' After saving, ToolStripButton1's click handler runs.
        ToolStripButton1.PerformClick()
        Exit Sub
ListError:
        ' If the error came before BeginTransaction, MyTrans is still Nothing and no rollback is
        ' tried.
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Deletes the loaded transfer when TransID is positive. With TransID 0 it commits an empty
    ''' transaction and shows no message.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo ListError
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim cn As New SqlConnection(constr)
        cn.Open()
        cmd = New SqlCommand
        cmd.Connection = cn
        Dim MyTrans As SqlTransaction
        MyTrans = cn.BeginTransaction()
        cmd.Transaction = MyTrans
        If TransID > 0 Then
            ' Without the delete right, the transaction is rolled back and the connection disposed
            ' before anything is removed.
            If Not HaveRight(Me.Name, "RDelete") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            ' Detail rows are removed before the header, inside the same transaction, so both
            ' deletes succeed or neither does.
            cmd.CommandText = "DELETE FROM gtranssub WHERE year=@year and transid=@transid and compid=@compid and transno=@transno"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@transid", TransID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@transno", Val(TextEdit10.Text))
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE FROM Gtransmain WHERE transid=@transid and compid=@compid"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@transid", TransID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.ExecuteNonQuery()
        End If
        MyTrans.Commit()
        If TransID > 0 Then MsgBox("DELETED Successfully..!!")
        MyTrans = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        ' As after saving, ToolStripButton1's click handler runs once the delete is committed.
        ToolStripButton1.PerformClick()
        Exit Sub
ListError:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ' Hides GroupControl6.
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton11.Click
        ' Delegates entirely to LoadGroupData.
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton12_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton12.Click
        ' Export is allowed only for users with the Excel right.
        If Not HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Copies DataGridView3 into a new, visible Excel workbook: company title, date-range subtitle,
    ''' shaded header row, then one sheet row per grid row. The last grid column is left out
    ''' everywhere.
    ''' </summary>
    Private Sub ExportExcel()
        Dim rowscount, i, j As Integer
        Dim oRange As Excel.Range
        Dim xlapp As Excel.Application
        Dim xlwb As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        xlapp = CType(CreateObject("Excel.Application"), Excel.Application)
        xlapp.Visible = True
        xlwb = xlapp.Workbooks.Add
        xlSheet = xlwb.ActiveSheet

        rowscount = 1
        ' The title is merged across ColumnCount - 1 columns. With 10 grid columns that is A to I.
        oRange = xlSheet.Range("A" & rowscount, "A" & rowscount).Resize(, DataGridView3.ColumnCount - 1)
        oRange.Font.Bold = True
        oRange.Font.Size = 16
        oRange.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        oRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        oRange.Merge()
        oRange.Value = MyCompanyName
        oRange = Nothing
        ' Rows used: title in 1, subtitle in 3, headers in 5, data from 6.
        rowscount = rowscount + 2

        oRange = xlSheet.Range("A" & rowscount, "A" & rowscount).Resize(, DataGridView3.ColumnCount - 1)
        oRange.Font.Bold = True
        oRange.Font.Size = 12
        oRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        oRange.Merge()
        ' The subtitle shows the DateEdit3 and DateEdit4 range in the CSDateFormat layout.
        oRange.Value = "STOCK TRANSFER DETAILS BETWEEN GODOWNS From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        oRange = Nothing
        rowscount = rowscount + 2

        ' This range only sets bold and a fill on the header row; the loop below writes the header
        ' texts.
        oRange = xlSheet.Range("A" & rowscount, "A" & rowscount).Resize(, DataGridView3.ColumnCount - 1)
        oRange.Font.Bold = True
        oRange.Interior.ColorIndex = 36
        oRange = Nothing
        ' Looping to ColumnCount - 2 matches the width of the merged title and leaves out the last
        ' grid column.
        For i = 0 To DataGridView3.ColumnCount - 2
            xlSheet.Cells(rowscount, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next
        rowscount = rowscount + 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Item takes column then row here. Each value is trimmed and written as sheet
                    ' text.
                    xlSheet.Cells(i + rowscount, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With

        ' After the loop, i equals RowCount, so Resize(i + 1) spans the header row plus every data
        ' row. With 4 rows that is A5:I9.
        oRange = xlSheet.Range("A" & rowscount - 1, "I" & rowscount - 1).Resize(i + 1)
        oRange.Borders.Weight = Excel.XlBorderWeight.xlThin
        ' Autofits every column used by the title width.
        oRange = xlSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        oRange.EntireColumn.AutoFit()

        ' UserControl hands the workbook over to the user, so Excel stays open after the
        ' references below are released.
        xlapp.UserControl = True
        xlapp.WindowState = Excel.XlWindowState.xlMinimized

        oRange = Nothing
        xlSheet = Nothing
        xlwb = Nothing
        xlapp = Nothing
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the print right; otherwise only a message is shown.
        If Not HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' With the right, printing is handed to PrintLedgerBook.
        PrintLedgerBook()
    End Sub
End Class
