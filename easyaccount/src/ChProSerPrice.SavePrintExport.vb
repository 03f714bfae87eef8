' Lets the user change discount, purchase and sales prices of items in the DGVItemMaster grid,
' then writes them back to the itemmaster table, exports the grid to Excel, or turns it into a
' fixed-width text report. The grid is the only source for all three paths: saving and export read
' it directly, while PrintLedgerBook renders it into TextBox1. The save-to-file and printer
' buttons both read TextBox1, so the preview button has to run first or they output whatever
' TextBox1 already holds. Every save, export and print command is gated by HaveRight with the
' form's name and a right key.
Imports Microsoft.Office.Interop
Imports easyaccount.CurBalance
Imports easyaccount.CompSetModule

Partial Public Class ChProSerPrice
    Inherits System.Windows.Forms.Form

#Region "Validating Events"
    ''' <summary>
    ''' Val turns non-numeric text into 0, so only a value below zero keeps focus in the editor;
    ''' blank or letters pass.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Val(TextEdit1.Text) < 0 Then e.Cancel = True : TextEdit1.Focus()
    End Sub
#End Region

#Region "Control Events"

    ''' <summary>
    ''' Closes GroupControl2 and puts the grid cursor back on column 2 of the first row.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.DGVItemMaster.CurrentCell = DGVItemMaster.Item(2, 0)
        Me.GroupControl2.Visible = False
    End Sub

    ''' <summary>
    ''' Saves price edits in one transaction: a row is written only when its discount, purchase
    ''' price or sales price differs from its old-value column, so a change to MRP or a unit alone
    ''' does not trigger an update. Any runtime error jumps to L0, where the whole batch is rolled
    ''' back.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0

        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim Str As String
        Dim i As Integer = 0
        Str = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")

        Dim Conn As New SqlClient.SqlConnection(Str)
        Conn.Open()
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        cmd.Connection = Conn
        Dim Trans As SqlClient.SqlTransaction
        Trans = Conn.BeginTransaction

        cmd.Transaction = Trans
        With DGVItemMaster
            For i = 0 To .RowCount - 1
                If (.Item("olditemdiscol", i).Value <> .Item("itemdiscol", i).Value) Or (.Item("purpricecol", i).Value <> .Item("oldpurpricecol", i).Value) Or (.Item("salespricecol", i).Value <> .Item("oldsalespricecol", i).Value) Then
                    cmd.CommandText = "UPDATE itemmaster SET mrp=@mrp, mrpper=@mrpper, disper=@disper, purchaserate=@purchaserate, purper=@purper, salesrate=@salesrate, salesper=@salesper WHERE itemname=@itemname and itemid=@itemid and compid=@compid"
                    ' The same command object is reused for every row, so the previous row's
                    ' parameters must be cleared before adding new ones.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@mrp", CDec(.Item("mrppricecol", i).Value))
                    cmd.Parameters.AddWithValue("@mrpper", Convert.ToString(.Item("mrpunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@disper", CDec(.Item("itemdiscol", i).Value))
                    cmd.Parameters.AddWithValue("@purchaserate", CDec(.Item("purpricecol", i).Value))
                    cmd.Parameters.AddWithValue("@purper", Convert.ToString(.Item("purunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@salesrate", CDec(.Item("salespricecol", i).Value))
                    cmd.Parameters.AddWithValue("@salesper", Convert.ToString(.Item("salesunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    ' The company ID is part of the WHERE clause together with item name and ID,
                    ' so only rows of the current company can match.
                    cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                    cmd.ExecuteNonQuery()
                End If
            Next i
        End With
        Trans.Commit()
        MsgBox("Saved Successfully..!!")
        ' Clearing Trans after the commit keeps the error handler from calling Rollback on a
        ' committed transaction if the following calls fail.
        Trans = Nothing
        cmd = Nothing
        Conn.Close()
        Conn.Dispose()
        ' Runs ToolStripButton1's click handler once the data is committed and the connection
        ' released.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
' Reached from any failing statement after On Error; Conn may already be disposed, which a second
' Dispose tolerates.
L0:
        If Trans IsNot Nothing Then Trans.Rollback()
        If Conn IsNot Nothing Then Conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves the grid cursor to the sales price cell of the same row.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DGVItemMaster
                .CurrentCell = .Item("salespricecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        Me.ComboBoxEdit2.ShowPopup()
    End Sub

    ''' <summary>
    ''' Unlike ComboBoxEdit1, this handler copies the chosen text into the row's sales unit cell
    ''' before moving on to the MRP cell.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DGVItemMaster
                .Item("salesunitcol", .CurrentRow.Index).Value = Me.ComboBoxEdit2.Text
                .CurrentCell = .Item("mrppricecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel(Me.DGVItemMaster)
    End Sub

    ''' <summary>
    ''' Builds a new visible workbook from the grid, excluding its last seven columns. Layout:
    ''' company name in row 1, subtitle in row 3, column headings in row 5, data from row 6. With 13
    ''' grid columns, columns 0 to 5 are exported into A to F, the heading fill spans A to F and the
    ''' two titles merge across A to E.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim R1 As Excel.Range

        ' Late binding through CreateObject starts a new Excel instance rather than reusing an
        ' open one.
        oExcel = CreateObject("Excel.Application")
        oExcel.Visible = True

        oBook = oExcel.Workbooks.Add

        oSheet = oBook.ActiveSheet

        Dim rowno As Integer = 1
        'Report Header
        With oSheet.Range("A" & rowno, "A" & rowno).Resize(, DGV.ColumnCount - 8)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value() = MyCompanyName
        End With

        rowno = rowno + 2
        'SUB Report Header
        With oSheet.Range("A" & rowno, "A" & rowno).Resize(, DGV.ColumnCount - 8)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value() = "ITEM/SERVICE CHANGE PRICE DETAILS..."
        End With

        rowno = rowno + 2
        With oSheet.Range("A" & rowno, "A" & rowno).Resize(, DGV.ColumnCount - 7)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        ' Runs to ColumnCount - 8 inclusive, that is ColumnCount - 7 headings, matching the width
        ' of the filled heading range.
        For i = 0 To DGV.ColumnCount - 8
            oSheet.Cells(rowno, i + 1).value = DGV.Columns(i).HeaderText
        Next

        rowno = rowno + 1

        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 8
                    ' Trim turns each cell value into a string before it is handed to Excel.
                    oSheet.Cells(i + rowno, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With

        ' After the row loop, i equals RowCount. The range starts at the heading row and spans
        ' RowCount + 1 rows. With rowno 6 and 10 rows, it covers rows 5 to 15.
        R1 = oSheet.Range("A" & rowno - 1, "F" & rowno - 1).Resize(i + 1, )
        R1.Borders.Weight = 2

        ' Columns C and E get two decimals.
        R1 = oSheet.Range("C" & rowno - 1, "C" & rowno - 1).Resize(i + 2, )
        ' Resize(i + 2) runs from the heading row to one row past the last data row: with rowno 6
        ' and 10 rows, rows 5 to 16.
        R1.NumberFormat = "0.00"
        R1 = oSheet.Range("E" & rowno - 1, "E" & rowno - 1).Resize(i + 2, )
        R1.NumberFormat = "0.00"

        ' AutoFit works on whole columns, so it also sizes the data rows below row 1.
        R1 = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        R1.EntireColumn.AutoFit()


        ' With UserControl set, Excel stays open for the user after the references below are
        ' dropped.
        oExcel.UserControl = True
        oExcel.WindowState = Excel.XlWindowState.xlMaximized

        R1 = Nothing
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
    End Sub

    ''' <summary>
    ''' Shows the preview panel over GroupControl1's area, fills TextBox1 with the report, and hides
    ''' the inline editors and grid cursor so they do not sit on top of it.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Me.GroupControl3.Visible = True
        Me.GroupControl3.Location = New Point(0, 0)
        Me.GroupControl3.Size = Me.GroupControl1.Size
        Me.PrintLedgerBook()
        Me.TextEdit1.Visible = False
        Me.TextEdit2.Visible = False
        Me.ComboBoxEdit1.Visible = False
        Me.ComboBoxEdit2.Visible = False
        Me.DGVItemMaster.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Builds the whole report as one string: for each page a header, up to 47 grid rows, then a
    ''' footer. Row cells are taken by position (0 to 5), so a change in column order changes the
    ''' report. DrTot and CrTot stay at zero.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim i, j As Integer
        Dim str As String
        Dim DrTot, CrTot As Decimal

        DrTot = 0 : CrTot = 0
        Dim k As Integer = 0
        str = ""
        i = 47
        ' Page count is the ceiling of (RowCount - 1) / 47: 95 rows gives 94 / 47 = 2 pages
        ' exactly, 96 rows gives 95 \ 47 + 1 = 3; a single row gives no pages.
        If (DGVItemMaster.RowCount - 1) Mod i = 0 Then
            k = (DGVItemMaster.RowCount - 1) \ i
        Else
            k = (DGVItemMaster.RowCount - 1) \ i + 1
        End If

        j = 0

        For a As Integer = 1 To k
            str = str & DayBookHeader(a)
            With DGVItemMaster
                ' b runs from 0 to 46, so a page holds up to 47 rows. j carries on across pages
                ' and is never reset.
                For b As Integer = 0 To i - 1
                    ' Text cells 0 and 1 use widths 15 and 25; a blank cell passes only the width,
                    ' so the columns still line up.
                    If Trim(.Item(0, j).Value) <> "" Then
                        str = str & FT(1, Trim(.Item(0, j).Value), 15)
                    Else
                        str = str & FT(15)
                    End If
                    If Trim(.Item(1, j).Value) <> "" Then
                        str = str & FT(1, Trim(.Item(1, j).Value), 25)
                    Else
                        str = str & FT(25)
                    End If
                    If Trim(.Item(2, j).Value) <> "" Then
                        str = str & FT(3, Format(.Item(2, j).Value, CSGenDecNos), 10)
                    Else
                        str = str & FT(10)
                    End If
                    ' Unit cells get a leading space plus width 9, matching the 10 used when the
                    ' cell is blank.
                    If Trim(.Item(3, j).Value) <> "" Then
                        str = str & " " & FT(1, Trim(.Item(3, j).Value), 9)
                    Else
                        str = str & FT(10)
                    End If
                    If Trim(.Item(4, j).Value) <> "" Then
                        str = str & FT(3, Format(.Item(4, j).Value, CSGenDecNos), 10)
                    Else
                        str = str & FT(10)
                    End If
                    If Trim(.Item(5, j).Value) <> "" Then
                        str = str & " " & FT(1, Trim(.Item(5, j).Value), 9)
                    Else
                        str = str & FT(10)
                    End If

                    str = str & vbNewLine
                    ' Leaves the inner loop as soon as the last row index is reached, so a final
                    ' page may hold fewer than 47 rows.
                    If j = .RowCount - 1 Then Exit For
                    j = j + 1
                Next
            End With

            ' Only the last page receives the closing footer; every other page gets the separator
            ' form.
            If a = k Then
                str = str & DayBookFooter(True, DrTot, CrTot)
            Else
                str = str & DayBookFooter(False, DrTot, CrTot)
            End If
        Next

        Me.TextBox1.Text = str

    End Sub

    ''' <summary>
    ''' Page header for an 80-column page: company name and address, a title line carrying the page
    ''' number at its right edge, and the column captions between two dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Str1, Str2, Str As String

        Str = ""
        ' The Chr codes are embedded in the text and reach the printer unchanged through the
        ' plain-text file written by the print button.
        Str1 = Chr(14) & UCase(MyCompanyName) & Chr(18)

        Str = Str & vbNewLine
        Str = Str & FT(2, Str1, 80) & vbNewLine
        Str = Str & FT(2, GetCompanyAddress(), 80) & vbNewLine
        Str = Str & vbNewLine

        Str1 = "ITEM/SERVICE CHANGE PRICE DETAILS..."
        Str2 = "Page No : " & PgNumber
        ' The padding counts only visible text, so the page number ends at column 80: the title is
        ' 36 characters, "Page No : 1" is 11, leaving 33 spaces; the escape codes around the line
        ' add no width.
        Str = Str & Chr(27) & "E" & Str1 & Replicate(" ", 80 - (Str1.Length + Str2.Length)) & Str2 & Chr(27) & "F" & vbNewLine

        Str = Str & Replicate("-", 80) & vbNewLine
        Str = Str & " ITEM GROUP" & Replicate(" ", 5) & "ITEM NAME" & Replicate(" ", 16) & "PUR.PRICE/UNIT" & Replicate(" ", 6) & "SAL.PRICE/UNIT" & vbNewLine
        Str = Str & Replicate("-", 80) & vbNewLine

        Return Str
    End Function

    ''' <summary>
    ''' Returns a dashed rule between pages and a double rule after the last page; the totals passed
    ''' in do not affect the output.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Str1 As String

        Str1 = ""
        If IsLastPage = False Then
            Str1 = Str1 & Replicate("-", 80) & vbNewLine
        Else
            Str1 = Str1 & Replicate("=", 80) & vbNewLine
        End If

        Return Str1

    End Function

    ''' <summary>
    ''' Writes the current report text to a .txt file the user picks; the suggested name is the form
    ''' name followed by today's date as ddMMyyyy.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim objWriter As System.IO.StreamWriter = Nothing
        Dim str As String
        str = ""
        Try
            With SaveFileDialog1
                .FileName = Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    str = .FileName
                    ' Only reached when the dialog returns OK; cancelling writes nothing.
                    objWriter = New System.IO.StreamWriter(.FileName)
                    objWriter.Write(Me.TextBox1.Text)
                End If
            End With
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        Finally

            ' Closing in Finally releases the file whether or not Write raised an error.
            If objWriter IsNot Nothing Then
                objWriter.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sends the report to the printer by writing it to LBText.txt in the temp folder, overwritten
    ''' on each click, and running the shell print command on that file.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Write the report to a temporary text file.
        Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        objWriter.WriteLine(TextBox1.Text)
        objWriter.Close()

        ' Use a process that executes cmd.exe to print the file.
        Dim myProcess As New Process()

        myProcess.StartInfo.FileName = "cmd.exe"
        ' The path is wrapped in quotes so a temp folder containing spaces stays one argument.
        myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        ' Start does not wait, so the click returns while printing is still under way.
        myProcess.Start()

    End Sub

    ''' <summary>
    ''' Leaves the preview and, when the grid has rows, returns the cursor to the first row's column
    ''' 2 and copies that value into TextEdit1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.GroupControl3.Visible = False
        If Me.DGVItemMaster.RowCount > 0 Then Me.DGVItemMaster.CurrentCell = Me.DGVItemMaster.Item(2, 0) : TextEdit1.Text = Me.DGVItemMaster.Item(2, 0).Value
    End Sub

    ''' <summary>
    ''' Reloads the data, then moves focus to RadioGroup1 and clears the selection in the item list
    ''' grid.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        DataLoad()
        RadioGroup1.Focus()
        Me.ItemMasterDataGridView.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Same steps as SimpleButton1_Click: changed rows updated in one transaction, rollback on any
    ''' error; the two handlers must be changed together to stay the same.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        On Error GoTo L0
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim Str As String
        Dim i As Integer = 0
        Str = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")

        Dim Conn As New SqlClient.SqlConnection(Str)
        Conn.Open()
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        cmd.Connection = Conn
        Dim Trans As SqlClient.SqlTransaction
        Trans = Conn.BeginTransaction

        cmd.Transaction = Trans
        With DGVItemMaster
            For i = 0 To .RowCount - 1

                If (.Item("olditemdiscol", i).Value <> .Item("itemdiscol", i).Value) Or (.Item("purpricecol", i).Value <> .Item("oldpurpricecol", i).Value) Or (.Item("salespricecol", i).Value <> .Item("oldsalespricecol", i).Value) Then
                    cmd.CommandText = "UPDATE itemmaster SET mrp=@mrp, mrpper=@mrpper, disper=@disper, purchaserate=@purchaserate, purper=@purper, salesrate=@salesrate, salesper=@salesper WHERE itemname=@itemname and itemid=@itemid and compid=@compid"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@mrp", CDec(.Item("mrppricecol", i).Value))
                    cmd.Parameters.AddWithValue("@mrpper", Convert.ToString(.Item("mrpunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@disper", CDec(.Item("itemdiscol", i).Value))
                    cmd.Parameters.AddWithValue("@purchaserate", CDec(.Item("purpricecol", i).Value))
                    cmd.Parameters.AddWithValue("@purper", Convert.ToString(.Item("purunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@salesrate", CDec(.Item("salespricecol", i).Value))
                    cmd.Parameters.AddWithValue("@salesper", Convert.ToString(.Item("salesunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                    cmd.ExecuteNonQuery()
                End If

            Next i
        End With
        Trans.Commit()
        MsgBox("Saved Successfully..!!")
        Trans = Nothing
        cmd = Nothing
        Conn.Close()
        Conn.Dispose()
        Me.ToolStripButton1.PerformClick()
        Exit Sub
L0:
        If Trans IsNot Nothing Then Trans.Rollback()
        If Conn IsNot Nothing Then Conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Shows the item list and fills it for the current company: the whole list when the box is
    ''' blank, otherwise the filtered query with the typed text. A failing fill is reported in a
    ''' message box and not raised further.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus

        Me.ItemMasterDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TAItemMaster.FillGrpItemCode(Me.EasyaccountDataSet1.ItemMaster, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMaster.FillGrpItemCodeLike(Me.EasyaccountDataSet1.ItemMaster, MyCompanyID, TextEdit4.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

#End Region

End Class
