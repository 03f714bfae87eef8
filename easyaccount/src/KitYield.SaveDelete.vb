' Handles saving, deleting, exporting and printing kit production entries, each action first
' checking the user's right through HaveRight. Saving writes one kitpromain header and one
' kitprosub row per grid row inside a single SQL transaction. Editing an existing entry deletes
' its sub rows and inserts them again. The form's KitProID and IsPaid values decide whether an
' action inserts, rewrites, deletes or changes nothing. Save and delete both end by raising
' ToolStripButton5's click.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easydllVB.connection
Imports System.Math
Imports System.Data.OleDb
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variable Declaration"

#End Region

#Region "SAVE Function"

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to err1, which rolls back and disposes. If con.Open fails, trans
        ' is still Nothing, so err1 skips the rollback.
        On Error GoTo err1
        Dim con As New SqlClient.SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
        con.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con

        Dim trans As SqlTransaction
        ' One transaction covers the header and every sub row, so a failure on any grid row undoes
        ' the header insert as well.
        trans = con.BeginTransaction
        cmd.Transaction = trans

        Dim MaxID, cnt, rowcnt As Integer

        ' A KitProID of 0 means a new entry and takes the insert path. Any other value is treated
        ' as an edit of that proid.
        If KitProID = 0 Then

            ' The connection and transaction are already open when the rights check runs, so the
            ' refusal path must roll back and close before it exits.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback() : con.Close() : con.Dispose()
                Exit Sub
            End If

            ' OUTPUT INSERTED.ProID makes ExecuteScalar return the new header key, and MaxID then
            ' links every sub row to it. The date is sent as MM/dd/yyyy text, and
            ' CheckEdit1.Checked is concatenated as 'True' or 'False'.
            cmd.CommandText = "INSERT INTO [dbo].[kitpromain] ([date], [protype], [dcrefno], [dcid], [isdccomplete], [compid], [year])OUTPUT INSERTED.ProID VALUES('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @protype, @dcrefno, " & InputDCID & ", '" & CheckEdit1.Checked & "', " & MyCompanyID & ", @year);"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@protype", If(ComboBoxEdit4.Text, ""))
            cmd.Parameters.AddWithValue("@dcrefno", Trim(TextEdit6.Text))
            ' If(CurAcYear, "") sends an empty string when CurAcYear is Nothing.
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MaxID = cmd.ExecuteScalar

            With DataGridView1
                ' slno is the zero-based grid row index, so a three-row grid stores slno 0, 1 and
                ' 2. A cell that CInt or CDec cannot convert raises an error, and the whole save
                ' is rolled back.
                For cnt = 0 To .RowCount - 1
                    ' Every new sub row starts with ispaid 'False' and paidid '0'.
                    cmd.CommandText = "INSERT INTO [dbo].[kitprosub] ([proid], [slno], [empid], [empname], [itemcode], [itemname], [itemid], [proqty], [prounit], [ispaid], [paidid], [mainunit], [innerunit], [unitnos], [unittype], [decplace], [compid], [year], [godid], [godname])VALUES (" & MaxID & ", " & cnt & ", " & CInt(.Item("employeeidcol", cnt).Value) & ", @empname, @itemcode, @itemname, " & CInt(.Item("itemidcol", cnt).Value) & ", " & CDec(.Item("qtycol", cnt).Value) & ", @prounit, 'False', '0', @mainunit, @innerunit, " & CInt(.Item("unitnoscol", cnt).Value) & ", @unittype, " & CInt(.Item("decplacecol", cnt).Value) & ", " & MyCompanyID & ", @year, " & CInt(.Item("godidcol", cnt).Value) & ", @godname);"
                    ' The same command object is reused for every row, so its parameters must be
                    ' cleared first. Otherwise the names would be added twice.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@empname", If(CStr(.Item("namecol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@itemcode", If(CStr(.Item("itemcodecol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@itemname", If(CStr(.Item("itemnamecol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@prounit", If(CStr(.Item("qtyunitcol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@mainunit", If(CStr(.Item("mainunitcol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@innerunit", If(CStr(.Item("innerunitcol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@unittype", If(CStr(.Item("unittypecol", cnt).Value), ""))
                    cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    cmd.Parameters.AddWithValue("@godname", If(CStr(.Item("godnamecol", cnt).Value), ""))
                    cmd.ExecuteNonQuery()
                Next
            End With
        Else

            ' Editing needs the RModify right instead of RSave. The refusal again has to roll back
            ' the open transaction.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback() : con.Close() : con.Dispose()
                Exit Sub
            End If

            ' When IsPaid is True the whole branch is skipped. The empty transaction still commits
            ' and the success message still appears.
            If IsPaid = False Then
                ' Sub rows are replaced rather than updated. Deleting and reinserting renumbers
                ' slno from 0 and resets ispaid to 'False' on every row.
                cmd.CommandText = "DELETE FROM kitprosub WHERE proid=" & KitProID & " and compid=" & MyCompanyID & " and year=@year"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                cmd.ExecuteNonQuery()

                ' No Parameters.Clear here, so this statement reuses the @year parameter added for
                ' the delete above.
                cmd.CommandText = "UPDATE kitpromain SET isdccomplete='" & CheckEdit1.Checked & "' WHERE proid=" & KitProID & " and compid=" & MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

                With Me.DataGridView1
                    For rowcnt = 0 To .RowCount - 1
                        cmd.CommandText = "INSERT INTO [dbo].[kitprosub] ([proid], [slno], [empid], [empname], [itemcode], [itemname], [itemid], [proqty], [prounit], [ispaid], [paidid], [mainunit], [innerunit], [unitnos], [unittype], [decplace], [compid], [year], [godid], [godname])VALUES (" & KitProID & ", " & rowcnt & ", " & CInt(.Item("employeeidcol", rowcnt).Value) & ", @empname, @itemcode, @itemname, " & CInt(.Item("itemidcol", rowcnt).Value) & ", " & CDec(.Item("qtycol", rowcnt).Value) & ", @prounit, 'False', '0', @mainunit, @innerunit, " & CInt(.Item("unitnoscol", rowcnt).Value) & ", @unittype, " & CInt(.Item("decplacecol", rowcnt).Value) & ", " & MyCompanyID & ", @year, " & CInt(.Item("godidcol", rowcnt).Value) & ", @godname);"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@empname", If(CStr(.Item("namecol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@itemcode", If(CStr(.Item("itemcodecol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@itemname", If(CStr(.Item("itemnamecol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@prounit", If(CStr(.Item("qtyunitcol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@mainunit", If(CStr(.Item("mainunitcol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@innerunit", If(CStr(.Item("innerunitcol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@unittype", If(CStr(.Item("unittypecol", rowcnt).Value), ""))
                        cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@godname", If(CStr(.Item("godnamecol", rowcnt).Value), ""))
                        cmd.ExecuteNonQuery()
                    Next
                End With
            End If
        End If

        ' Commit runs only after every statement succeeds. Any earlier error has already jumped to
        ' err1.
        trans.Commit() : trans = Nothing
        cmd = Nothing
        con.Close() : con.Dispose()
        MsgBox("Saved Successfully..!!")
        ' This click is raised only after the connection is closed and the success message has
        ' been shown.
        Me.ToolStripButton5.PerformClick()
        Exit Sub
err1:
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

#Region "REMOVE Function"

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        On Error GoTo err1

        ' The delete right is checked before any connection opens, so there is nothing to roll
        ' back.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim sql As String
        Dim res As MsgBoxResult

        ' Answering No stops before any database work.
        res = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If res = MsgBoxResult.No Then Exit Sub

        sql = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(sql)
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con

        Dim trans As SqlTransaction
        trans = con.BeginTransaction
        cmd.Transaction = trans

        ' With KitProID 0 (an unsaved entry) or IsPaid True, nothing is deleted. The empty
        ' transaction commits and no message is shown.
        If KitProID > 0 Then

            If IsPaid = False Then
                ' Sub rows are removed before the header and are matched on proid alone. The
                ' header delete also filters on company and year.
                cmd.CommandText = "DELETE FROM kitprosub WHERE proid=" & KitProID
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DELETE FROM kitpromain WHERE proid=" & KitProID & " and compid=" & MyCompanyID & " and year=@year"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                cmd.ExecuteNonQuery()
            End If
        End If
        trans.Commit() : trans = Nothing
        ' The success message uses the same condition as the delete branch, so it appears only
        ' when rows were actually deleted.
        If KitProID > 0 AndAlso IsPaid = False Then MsgBox("DELETED Successfully..!!")
        cmd = Nothing
        con.Close()
        con.Dispose()
        Me.ToolStripButton5.PerformClick()
        Exit Sub
err1:
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

#Region "Initialise control"

    ''' <summary>
    ''' Moves focus to the name cell of the first grid row and hides GroupControl3. With no rows,
    ''' Item(…, 0) throws.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        With DataGridView1
            .CurrentCell = .Item("namecol", 0)
        End With
        GroupControl3.Visible = False
    End Sub

    '#################### KEY EVENTS ####################
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is turned into Keys.None before the base call, so it does not move focus between
        ' controls. Escape asks for confirmation. On Yes the form is disposed and FlushMemory
        ' runs; on No, Escape still goes on to the base handler.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Response As MsgBoxResult
            Response = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Response = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#End Region

#Region "Excel View Output"

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens a visible Excel instance through late binding and writes a title, a date line, grid
    ''' headers and grid values. The last seven grid columns are left out everywhere. With 13
    ''' columns, columns 0 to 5 go to sheet columns A to F. The layout is: company name on row 1,
    ''' date line on row 3, headers on row 5, data from row 6.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim ExcelApp As Excel.Application
        Dim ExcelWS As Excel.Worksheet
        Dim ExcelWB As Excel.Workbook
        Dim ExcelRange As Excel.Range
        Dim rcnt As Integer = 0
        Dim ccnt As Integer = 0

        ExcelApp = CreateObject("Excel.Application")
        ExcelApp.Visible = True

        ExcelWB = ExcelApp.Workbooks.Add
        ExcelWS = ExcelWB.ActiveSheet

        Dim TiRow As Integer = 1
        With ExcelWS
            ' The title is merged across ColumnCount - 7 cells, the same width as the exported
            ' columns.
            ExcelRange = .Range("A" & TiRow, "A" & TiRow).Resize(, DGV.ColumnCount - 7)
            ExcelRange.Font.Bold = True
            ExcelRange.Font.Size = 16
            ExcelRange.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            ExcelRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            ExcelRange.Merge()
            ExcelRange.Value = MyCompanyName
            ExcelRange = Nothing
        End With
        TiRow += 2

        With ExcelWS
            ExcelRange = .Range("A" & TiRow, "A" & TiRow).Resize(, DGV.ColumnCount - 7)
            ExcelRange.Font.Bold = True
            ExcelRange.Font.Size = 12
            ExcelRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            ExcelRange.Merge()
            ExcelRange.Value = Format(Me.DateEdit1.DateTime, CSDateFormat) & " PRODUCTION DETAILS..."
            ExcelRange = Nothing
        End With
        TiRow += 2

        ' The loop runs up to ColumnCount - 8, which covers exactly the first ColumnCount - 7
        ' columns.
        For ccnt = 0 To DGV.ColumnCount - 8
            ExcelWS.Cells(TiRow, ccnt + 1).value = DGV.Columns(ccnt).HeaderText
            ExcelWS.Cells(TiRow, ccnt + 1).font.bold = True
            ExcelWS.Cells(TiRow, ccnt + 1).Interior.ColorIndex = 36
        Next
        TiRow += 1

        With DGV
            For rcnt = 0 To .RowCount - 1
                For ccnt = 0 To .ColumnCount - 8
                    ' Values pass through Trim, so numbers reach the sheet as text. Empty cells
                    ' become empty strings.
                    ExcelWS.Cells(rcnt + TiRow, ccnt + 1).value = Trim(.Item(ccnt, rcnt).Value)
                Next
            Next
        End With

        ' After the row loop rcnt equals RowCount, so the range covers the header row plus
        ' RowCount rows. With the header on row 5 and 10 grid rows, the borders cover A5:F15.
        ' With no rows rcnt stays 0 and one row gets borders.
        ExcelRange = ExcelWS.Range("A" & TiRow - 1, "F" & TiRow - 1).Resize(rcnt + 1)
        ExcelRange.Borders.Weight = 2

        ' A two-decimal format is applied to columns F to H, from the header row down through one
        ' row past the data.
        ExcelRange = ExcelWS.Range("F" & TiRow - 1, "H" & TiRow - 1).Resize(rcnt + 2)
        ExcelRange.NumberFormat = "0.00"

        ' AutoFit spans ColumnCount - 1 columns, which is wider than the exported block.
        ExcelRange = ExcelWS.Range("A1", "A1").Resize(, DGV.ColumnCount - 1) 'AUTO WIDE FIT
        ExcelRange.EntireColumn.AutoFit()

        ' UserControl True leaves Excel open for the user. The references below are released
        ' without calling Quit.
        ExcelApp.UserControl = True
        ExcelApp.WindowState = Excel.XlWindowState.xlMinimized

        ExcelRange = Nothing
        ExcelWS = Nothing
        ExcelWB = Nothing
        ExcelApp = Nothing
    End Sub

#End Region

#Region "PRINT FUNCTION FOR OPERATOR"

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        GroupControl2.Visible = False
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' A writer is opened on DayBookPrint in the current directory before the dialog is shown.
        ' If the user cancels, that file is left behind, and Finally closes it.
        Dim f As IO.StreamWriter = New StreamWriter("DayBookPrint")
        Dim fn As String = ""
        Try
            With Me.SaveFileDialog1
                ' The suggested name is the form name followed by today's date as ddMMyyyy.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    fn = .FileName
                    ' The first writer must be closed before it is replaced. Finally then closes
                    ' the writer for the chosen file.
                    f.Close()
                    f = New StreamWriter(.FileName)
                    f.Write(Me.TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not f Is Nothing Then f.Close()
        End Try
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim proc As New Process()
        proc.StartInfo.FileName = "cmd.exe"
        ' This prints the fixed file DBText.txt in the temp folder, not the file saved by SimpleButton3, and does
        ' not wait for printing to finish.
        proc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt") & """"
        ' UseShellExecute False starts cmd.exe directly. ErrorDialog False keeps Windows from
        ' showing its own error box if the start fails.
        proc.StartInfo.UseShellExecute = False
        proc.StartInfo.ErrorDialog = False
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        proc.Start()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Shows GroupControl2 before PrintLedgerBook runs. SimpleButton5 hides the panel again.
        Me.GroupControl2.Visible = True
        PrintLedgerBook()
    End Sub

#End Region
End Class
