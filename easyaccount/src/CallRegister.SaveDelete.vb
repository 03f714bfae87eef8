' Saves, deletes and exports service call records for the CallRegister form, and drives keyboard
' entry through its controls. Save and delete each open their own connection and SqlTransaction,
' check HaveRight for the action, and write callmain header rows together with callsub material
' rows, so both tables change in one commit or are rolled back at the L0 handler. A CallID of 0
' means a new call to insert; any other CallID is updated by deleting its callsub rows and
' reinserting them from DataGridView1. Key handlers move the cursor from the call type to the
' material checkbox, then across the material, quantity and description cells of DataGridView1,
' and finally show GroupControl5 and focus SimpleButton1. The Excel export copies DataGridView3 as
' displayed into a new workbook.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class CallRegister
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the call on screen. Any runtime error after On Error jumps to L0, which rolls back
    ''' whatever inserts, deletes or updates already ran, so a half-saved call never stays in the
    ''' database.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConnection1 As New SqlConnection(connectionString)
        sqlConnection1.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection1

        Dim trans As SqlTransaction
        ' The rights checks below run after the transaction starts; if a check fails, the
        ' transaction is disposed without a commit, so nothing is written.
        trans = sqlConnection1.BeginTransaction
        cmd.Transaction = trans

        ' CallID 0 marks a call that has not been stored yet, so it takes the insert path and
        ' needs the RSave right; stored calls take the update path and need RModify.
        If CallID = 0 Then
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Dispose()
                sqlConnection1.Dispose()
                Exit Sub
            End If
            ' OUTPUT INSERTED.CallID makes the insert return the new key as a result row, which
            ' ExecuteScalar reads for the callsub rows. reportid and empid start as '0' and
            ' serviceengineer as empty text, so a new call is never locked by the ReportID check.
            cmd.CommandText = "INSERT INTO [dbo].[callmain] ([callnumber], [customerid], [customername], [street], [area], [place], [pincode], [date], [complaint], [callreceivedby], [calltype], [ismaterialrecd], [compid], [year], [reportid], [serviceengineer], [empid], [callnumberstr], [ledgerid])" & _
              "OUTPUT INSERTED.CallID VALUES (@callnumber, @customerid, @customername, @street, @area, @place, @pincode, @date, @complaint, @callreceivedby, @calltype, @ismaterialrecd, @compid, @year, '0', '', '0', @callnumberstr, @ledgerid);"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@callnumber", Label1.Text)
            cmd.Parameters.AddWithValue("@customerid", CustomerID)
            cmd.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            ' The date goes in as text in month/day/year order rather than as a DateTime value.
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@complaint", Trim(MemoEdit1.Text))
            cmd.Parameters.AddWithValue("@callreceivedby", TextEdit1.Text)
            cmd.Parameters.AddWithValue("@calltype", ComboBoxEdit1.Text)
            ' CStr of a Boolean gives "True" or "False", matching the literal 'False' written for
            ' isreturn in the callsub rows.
            cmd.Parameters.AddWithValue("@ismaterialrecd", CStr(CheckEdit1.Checked))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@callnumberstr", Label1.Text)
            cmd.Parameters.AddWithValue("@ledgerid", LedgerID)


            ' If no key comes back, the conversion to Integer raises an error and control jumps to
            ' L0 for a rollback.
            Dim newID As Integer = cmd.ExecuteScalar()

            ' CALL SUB ENTRY 
            With DataGridView1
                ' Each grid row becomes one callsub row. slno is renumbered from the row position,
                ' so three grid rows are stored as slno 1, 2 and 3 whatever the slno column shows.
                For i = 0 To .RowCount - 1
                    cmd.CommandText = "INSERT INTO [dbo].[callsub] ([callid], [callnumber], [slno], [material], [qty], [description], [compid], [year], [isreturn])" & _
                                    "VALUES (@callid, @callnumber, @slno, @material, @qty, @description, @compid, @year, '" & "False" & "');"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@callid", newID)
                    cmd.Parameters.AddWithValue("@callnumber", Label1.Text)
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    ' Appending "" turns an empty cell (Nothing) into an empty string, so the
                    ' parameter is never null.
                    cmd.Parameters.AddWithValue("@material", CStr(.Item("materialnamecol1", i).Value) & "")
                    ' An empty qty cell converts to 0. Text that is not a number raises an error,
                    ' and the whole save rolls back through L0.
                    cmd.Parameters.AddWithValue("@qty", CInt(.Item("qtycol1", i).Value))
                    cmd.Parameters.AddWithValue("@description", .Item("descriptioncol1", i).Value & "")
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)

                    cmd.ExecuteNonQuery()
                Next
            End With
        Else
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Dispose()
                sqlConnection1.Dispose()
                Exit Sub
            End If
            ' A call with a report attached is read-only. The save stops before any statement
            ' runs, and the status label is set and Timer1 enabled along with the message box.
            If ReportID > 0 Then
                ToolStripStatusLabel1.Text = "THIS SERVICE CALL REPORT ALREADY SUBMITTED..! NOT ABLE TO MODIFY/DELETE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("THIS SERVICE CALL REPORT ALREADY SUBMITTED..! NOT ABLE TO MODIFY/DELETE..!!", "NOT ABLE TO MODIFY/DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                trans.Dispose()
                sqlConnection1.Dispose()
                Exit Sub
            End If

            ' Editing replaces the material lines wholesale: every stored callsub row for this
            ' call, company and year is removed, and the grid rows are reinserted after the header
            ' update. Rows deleted from the grid therefore disappear, and slno values are
            ' renumbered.
            cmd.CommandText = "DELETE FROM callsub WHERE callid=@callid and compid=@compid and year=@year"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@callid", CallID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.ExecuteNonQuery()

            ' callnumber and the reportid, serviceengineer and empid columns are not touched here,
            ' so only the fields editable on this form change.
            cmd.CommandText = "UPDATE callmain SET ledgerid=@ledgerid, date=@date, customername=@customername, street=@street, area=@area, place=@place, pincode=@pincode, customerid=@customerid, complaint=@complaint" & _
                 ", callreceivedby=@callreceivedby, calltype=@calltype, ismaterialrecd=@ismaterialrecd WHERE callid=@callid and compid=@compid and year=@year"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@customerid", CustomerID)
            cmd.Parameters.AddWithValue("@complaint", MemoEdit1.Text)
            cmd.Parameters.AddWithValue("@callreceivedby", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@calltype", Trim(ComboBoxEdit1.Text))
            cmd.Parameters.AddWithValue("@ismaterialrecd", CStr(CheckEdit1.Checked))
            cmd.Parameters.AddWithValue("@callid", CallID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)

            cmd.ExecuteNonQuery()

            'CALL SUB ENTRY 
            With DataGridView1
                ' This uses the existing CallID instead of a returned key, because the header row
                ' already exists.
                For i = 0 To .RowCount - 1
                    cmd.CommandText = "INSERT INTO [dbo].[callsub] ([callid], [callnumber], [slno], [material], [qty], [description], [compid], [year], [isreturn])" & _
                                    "VALUES (@callid, @callnumber, @slno, @material, @qty, @description, @compid, @year, '" & "False" & "');"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@callid", CallID)
                    cmd.Parameters.AddWithValue("@callnumber", Label1.Text)
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    cmd.Parameters.AddWithValue("@material", CStr(.Item("materialnamecol1", i).Value) & "")
                    cmd.Parameters.AddWithValue("@qty", CInt(.Item("qtycol1", i).Value))
                    cmd.Parameters.AddWithValue("@description", .Item("descriptioncol1", i).Value & "")
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)

                    cmd.ExecuteNonQuery()
                Next
            End With
        End If

        ' Nothing is committed until the header and every material row succeed. After the commit,
        ' ToolStripButton1's click handler runs through PerformClick.
        trans.Commit()
        MsgBox("Saved Successfully..!!", MsgBoxStyle.OkOnly, "SAVED..!!")
        trans = Nothing
        cmd = Nothing
        sqlConnection1.Close()
        sqlConnection1.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' trans is Nothing when the error happened before BeginTransaction, for example when Open
        ' failed, so only a started transaction is rolled back.
        If trans IsNot Nothing Then trans.Rollback()
        If sqlConnection1 IsNot Nothing Then sqlConnection1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Deletes the current call after a Yes confirmation. When CallID is 0, nothing is deleted, an
    ''' empty transaction is committed, and only ToolStripButton1's handler runs.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        Dim Dresult As MsgBoxResult
        Dresult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Dresult = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConnection1 As New SqlConnection(connectionString)
        sqlConnection1.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection1

        Dim trans As SqlTransaction
        trans = sqlConnection1.BeginTransaction
        cmd.Transaction = trans

        If CallID > 0 Then
            If HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Dispose()
                sqlConnection1.Dispose()
                Exit Sub
            End If
            If ReportID > 0 Then
                ToolStripStatusLabel1.Text = "THIS SERVICE CALL REPORT ALREADY SUBMITTED..! NOT ABLE TO MODIFY/DELETE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("This SERVICE CALL REPORT ALREADY SUBMITTED..! NOT ABLE TO MODIFY/DELETE..!!", "NOT ABLE TO MODIFY/DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                trans.Dispose()
                sqlConnection1.Dispose()
                Exit Sub
            End If

            ' Material rows are removed before the header, inside the same transaction, so either
            ' both disappear or neither does.
            cmd.CommandText = "DELETE FROM callsub WHERE callid=@callid and compid=@compid and year=@year"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@callid", CallID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.ExecuteNonQuery()

            ' The parameters are not cleared, so this statement reuses @callid, @compid and @year
            ' from the callsub delete above.
            cmd.CommandText = "DELETE callmain WHERE callid=@callid and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()
        End If

        trans.Commit()
        ' The success message appears only when a record was actually targeted.
        If CallID > 0 Then MsgBox("Deleted Successfully..!!", MsgBoxStyle.OkOnly, "DELETED..!!")
        trans = Nothing
        cmd = Nothing
        sqlConnection1.Close()
        sqlConnection1.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        If trans IsNot Nothing Then trans.Rollback()
        If sqlConnection1 IsNot Nothing Then sqlConnection1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Export requires the RExcel right; without it the method returns before Excel is started.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Builds a new visible Excel workbook: the company name is on row 1, the date-range title on
    ''' row 3, column headers on row 5 and data from row 6. Rows 1, 3 and 5 each span one column per
    ''' DataGridView3 column, so with 10 grid columns each covers A to J.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim xlappln As Excel.Application
        Dim wkbook As Excel.Workbook
        Dim wksheet As Excel.Worksheet
        Dim xlRange As Excel.Range
        xlappln = CType(CreateObject("Excel.Application"), Excel.Application)
        xlappln.Visible = True
        wkbook = xlappln.Workbooks.Add
        wksheet = wkbook.ActiveSheet
        Dim rw As Integer = 1
        ' Resize with an empty row argument keeps one row and widens the range to ColumnCount
        ' columns before Merge centres the company name across them.
        xlRange = wksheet.Range("A" & rw, "A" & rw).Resize(, DataGridView3.ColumnCount)
        With xlRange
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        rw = rw + 2
        xlRange = wksheet.Range("A" & rw, "A" & rw).Resize(, DataGridView3.ColumnCount)
        With xlRange
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            ' DateEdit3 and DateEdit4 supply the range shown in the title, formatted with
            ' CSDateFormat.
            .Value = "CUSTOMER CALL REGISTER DETAILS FROM " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        End With
        rw = rw + 2
        xlRange = wksheet.Range("A" & rw, "A" & rw).Resize(, DataGridView3.ColumnCount)
        With xlRange
            .Font.Bold = True
            ' ColorIndex 36 is a palette index in Excel's colour table, applied as the header
            ' row's fill.
            .Interior.ColorIndex = 36
        End With
        For i = 0 To DataGridView3.ColumnCount - 1
            wksheet.Cells(rw, i + 1).value = DataGridView3.Columns(i).HeaderText
        Next
        rw += 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    ' Grid row i lands on sheet row i + 6, since rw is 6 here. Trim turns each
                    ' cell value into text, so numbers and dates are written as strings.
                    wksheet.Cells(i + rw, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With
        ' After the loop, i equals RowCount. With 3 data rows the bordered block starts at header
        ' row 5 and is Resize(4), rows 5 to 8, always columns A to J. With no rows, i stays 0 and
        ' row 5 is bordered.
        xlRange = wksheet.Range("A" & rw - 1, "J" & rw - 1).Resize(i + 1)
        xlRange.Borders.Weight = 2
        ' AutoFit runs on the entire columns spanned by the grid, so the widths fit the title and
        ' data text as well as the headers.
        xlRange = wksheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount)
        xlRange.EntireColumn.AutoFit()
        ' UserControl = True leaves Excel open and owned by the user once the references are
        ' released, and the window is minimised rather than closed.
        xlappln.UserControl = True
        xlappln.WindowState = Excel.XlWindowState.xlMinimized
        xlRange = Nothing
        wksheet = Nothing
        wkbook = Nothing
        xlappln = Nothing
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns the cursor to DateEdit1 to continue editing.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        ' Enter or Tab on a customer row copies its address, keys and name into the form;
        ' CustomerID and LedgerID set here are the values the save writes.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso PartyMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value & ""
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value & ""
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value & ""
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
            End With
            ' The lookup grid is hidden and the cursor goes on to MemoEdit1. Timer1 is disabled
            ' and the status label hidden, clearing any pending prompt.
            MemoEdit1.Focus()
            PartyMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Opening the popup on focus shows the list without a mouse click.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab with an empty call type keeps the cursor in the box and shows a prompt;
    ''' otherwise the cursor moves on to CheckEdit1 and the prompt is cleared.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select/Type SERVICE CALL TYPE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select/Type SERVICE CALL TYPE..!!", "CALL TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit1.Focus()
            Else
                CheckEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the
        ' current text.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in the box, so an empty call type cannot be left by mouse
    ''' either.
    ''' </summary>
    Private Sub ComboBoxEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit1.Validating
        If Trim(ComboBoxEdit1.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A checked box starts material entry: an empty grid gets its first row with slno 1, and the
    ''' cursor goes to that row's material cell. An unchecked box with no rows goes straight to
    ''' GroupControl5 and SimpleButton1.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit1.Checked Then
                With DataGridView1
                    If .RowCount <= 0 Then
                        .Rows.Add()
                        .Item("slnocol1", 0).Value = 1
                    End If
                    .CurrentCell = .Item("materialnamecol1", 0)
                End With
            Else
                If DataGridView1.RowCount <= 0 Then
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on an empty material ends entry only when the grid has more than one row. Yes
    ''' removes the current row, which is the blank one being typed, so with three rows the two
    ''' filled ones remain for saving.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit7.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim result As MsgBoxResult
                    result = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If result = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                        TextEdit7.Visible = False
                    Else
                        TextEdit7.Focus()
                        Exit Sub
                    End If
                Else
                    ' With one row or fewer, an empty material is not accepted and the cursor
                    ' stays put, so a checked call keeps at least one material line.
                    TextEdit7.Focus()
                    Exit Sub
                End If

            Else
                ' A non-empty material moves the cursor to the qty cell of the same row.
                With DataGridView1
                    .CurrentCell = .Item("qtycol1", .CurrentRow.Index)
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab here moves to the next row's material cell, first adding a row when on the last
    ''' one. On the third row (index 2), the new row gets slno 4, which is index + 2.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("slnocol1", .CurrentRow.Index + 1).Value = .CurrentRow.Index + 2
                End If
                .CurrentCell = .Item("materialnamecol1", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    ''' <summary>
    ''' Val gives 0 for empty or non-numeric text, so anything not above zero is reset to "0" and
    ''' the cursor stays; a positive value moves the cursor to the description cell of the same row.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit8.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type EMPLOYEE OTHER DEDUCTIONS IF ANY..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type EMPLOYEE OTHER DEDUCTIONS IF ANY..!!", "OTHER DEDUCTIONS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit8.Text = "0"
                TextEdit8.Focus()
                Exit Sub
            End If
            With DataGridView1
                .CurrentCell = .Item("descriptioncol1", .CurrentRow.Index)
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub


End Class
