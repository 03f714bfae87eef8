' Lets the user link earlier purchase bills of the current supplier to a purchase return and enter
' a return amount against each one, and also handles the form's toolstrip buttons. DGVBills holds
' the chosen bills. Entering its column 0 or column 3 lays TextEdit10 (bill number search) or
' TextEdit11 (return amount) over the cell, and leaving the cell writes the editor's text back.
' Typing in TextEdit10 refills PurBillMain through TAPurBillMain. Enter or Tab then copies the
' current DGVPurBillMain row into DGVBills. An empty bill number on Enter ends selection and calls
' SetPurBillSelectedState, which flags every listed bill in the database inside one transaction.
Imports easyaccount.GeneralSetting
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

#Region "Toolstrip "

    ''' <summary>
    ''' Writes TextBox1's text to a .txt file the user picks, suggesting the form name followed by
    ''' today's date as ddMMyyyy. Cancelling the dialog writes nothing. The StreamWriter(path)
    ''' constructor creates or overwrites the file. The Finally block closes the writer even when
    ''' Write throws, so the file handle is released.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim FILE_NAME As String = ""

        Dim TextWriter As System.IO.StreamWriter = Nothing

        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FILE_NAME = .FileName


                    TextWriter = New System.IO.StreamWriter(.FileName)

                    TextWriter.Write(TextBox1.Text)
                End If
            End With
        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
        Finally
            If Not TextWriter Is Nothing Then TextWriter.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Key codes 13 and 9 are Enter and Tab. Marking the key handled stops the grid's own Enter/Tab
    ''' navigation, so CurrentRow is still the row the user was on when its billidcol value is read.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            e.Handled = True

            DataReload(CInt(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value), 1)

            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the group data and also hides GroupControl6, unlike ToolStripButton11, which only
    ''' reloads.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub
    ''' <summary>
    ''' HaveRight is checked against this form's Name with the "RPrint" right. Without it the
    ''' handler stops before PrintLedgerBook runs.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        PrintLedgerBook()
    End Sub

    ''' <summary>
    ''' Same guard as printing, but checks the "RExcel" right before ExportExcel.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click

        If HaveRight(Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        ExportExcel()
    End Sub

    ''' <summary>
    ''' Closes the GroupControl7 panel and returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

#End Region


#Region "DGVBills"

    ''' <summary>
    ''' DGVLoad suppresses the overlay editors while the grid is being filled. Header clicks (row
    ''' -1) are ignored. The editor is placed at the cell's display rectangle offset by the grid's
    ''' Left/Top, which lines up only if the editors share the grid's parent container. Its size
    ''' comes from CurrentCell, which on a click is the clicked cell.
    ''' </summary>
    Private Sub DGVBills_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellClick
        If DGVLoad = True Then Exit Sub
        With DGVBills
            If e.ColumnIndex = 0 Or e.ColumnIndex = 3 Then
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit10.Visible = True
                        TextEdit10.Focus()
                    End If
                    If e.ColumnIndex = 3 Then
                        TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit11.Visible = True
                        TextEdit11.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same overlay logic as CellClick, so keyboard navigation into columns 0 and 3 also opens the
    ''' editors. A mouse click raises both events, so changes to one handler should be copied to the
    ''' other.
    ''' </summary>
    Private Sub DGVBills_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellEnter
        If DGVLoad = True Then Exit Sub
        With DGVBills
            If e.ColumnIndex = 0 Or e.ColumnIndex = 3 Then
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit10.Visible = True
                        TextEdit10.Focus()
                    End If

                    If e.ColumnIndex = 3 Then
                        TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit11.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit11.Visible = True
                        TextEdit11.Focus()
                    End If

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the overlay text into the cell being left, only while the matching editor is still
    ''' visible, then hides it. Unlike the enter and click handlers, this runs even while DGVLoad is
    ''' set.
    ''' </summary>
    Private Sub DGVBills_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellLeave
        With DGVBills
            If e.ColumnIndex = 0 Then
                If TextEdit10.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit10.Text
                    TextEdit10.Visible = False
                End If
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit11.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                    TextEdit11.Visible = False
                End If
            End If
        End With
    End Sub


#End Region

#Region "Find Bill Number.."

    ''' <summary>
    ''' Shows the bill picker and refills PurBillMain for the current company and SupplierID. Unless
    ''' ShowPreviousYrBill is set, the list is also limited to CurAcYear. A blank box (after Trim)
    ''' loads all of the supplier's bills. Otherwise the Like variant receives the untrimmed text.
    ''' Fill errors are only shown in a message box and leave the table as it was.
    ''' </summary>
    Private Sub TextEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus

        DGVPurBillMain.Visible = True
        If ShowPreviousYrBill = False Then

            If Trim(TextEdit10.Text) = "" Then

                Try
                    Me.TAPurBillMain.FillByYrBillNo(EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByYrBillNoLike(EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID, TextEdit10.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Else

            If Trim(TextEdit10.Text) = "" Then

                Try
                    Me.TAPurBillMain.FillByPurBillNo(EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByPurBillNoLike(EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID, TextEdit10.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the picker grid only when it has rows, so the user can browse the
    ''' matches.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVPurBillMain.RowCount > 0 Then
                DGVPurBillMain.Focus()
            Else
                TextEdit10.Focus()
            End If
        End If

        ' On Enter/Tab, an empty bill number means the user is done. The row being edited is
        ' removed, the editors and picker are hidden, and focus goes to ComboBoxEdit12, or
        ' ComboBoxEdit8 when 12 is disabled. The remaining rows are then saved as selected.
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Trim(TextEdit10.Text) = "" Then
                Dim a As MsgBoxResult = MsgBox("Are You FINISH BILL SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                If a = MsgBoxResult.Yes Then
                    DGVBills.Rows.RemoveAt(DGVBills.CurrentRow.Index)
                    DGVBills.CurrentCell = Nothing
                    DGVPurBillMain.Visible = False
                    If ComboBoxEdit12.Enabled = False Then
                        ComboBoxEdit8.Focus()
                    Else
                        ComboBoxEdit12.Focus()
                    End If
                    TextEdit10.Visible = False
                    SetPurBillSelectedState()
                Else
                    TextEdit10.Focus()
                    Exit Sub
                End If
            Else
                ' With matches, the current picker row is copied: bill number, date formatted with
                ' CSDateFormat, amount formatted with CSGenDecNos, and bill id. TextEdit10 is set
                ' to the full bill number before the cell change below, because that change raises
                ' CellLeave, which writes the editor text back in place of the partial search
                ' text.
                If DGVPurBillMain.RowCount > 0 Then
                    With DGVBills
                        .Item("billnocol1", .CurrentRow.Index).Value = DGVPurBillMain.Item("billnocol2", DGVPurBillMain.CurrentRow.Index).Value
                        .Item("Billdatecol1", .CurrentRow.Index).Value = Format(DGVPurBillMain.Item("Billdatecol2", DGVPurBillMain.CurrentRow.Index).Value, CSDateFormat)
                        .Item("Billamtcol1", .CurrentRow.Index).Value = Format(DGVPurBillMain.Item("Billamtcol2", DGVPurBillMain.CurrentRow.Index).Value, CSGenDecNos)
                        .Item("billidcol1", .CurrentRow.Index).Value = DGVPurBillMain.Item("billidcol2", DGVPurBillMain.CurrentRow.Index).Value
                        TextEdit10.Text = .Item("billnocol1", .CurrentRow.Index).Value
                        .CurrentCell = .Item("returnamtcol1", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                Else
                    ToolStripStatusLabel1.Text = "Please Select PURCHASE BILL NUMBER..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select PURCHASE BILL NUMBER..!!", "BILL NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit10.Text = ""
                    TextEdit10.Focus()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every typed character is passed through TCase together with the current text, and the
    ''' returned character replaces it.
    ''' </summary>
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus refill on every text change, so the picker narrows as the user types.
    ''' Because CellClick and CellEnter assign TextEdit10.Text, opening the editor also triggers a
    ''' refill. Keep both copies of this logic in step.
    ''' </summary>
    Private Sub TextEdit10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged

        DGVPurBillMain.Visible = True
        If ShowPreviousYrBill = False Then

            If Trim(TextEdit10.Text) = "" Then

                Try
                    Me.TAPurBillMain.FillByYrBillNo(EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByYrBillNoLike(EasyaccountDataSet1.PurBillMain, MyCompanyID, CurAcYear, SupplierID, TextEdit10.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Else

            If Trim(TextEdit10.Text) = "" Then

                Try
                    Me.TAPurBillMain.FillByPurBillNo(EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillMain.FillByPurBillNoLike(EasyaccountDataSet1.PurBillMain, MyCompanyID, SupplierID, TextEdit10.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' A blank amount becomes 0.00 and non-numeric input is rejected. The amount is then compared
    ''' with the row's formatted bill amount parsed back by CDec. For example, against a bill of
    ''' 1,500.00, an entry of 1600 is refused, while 1500 or 1200 is accepted.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Trim(TextEdit11.Text) = "" Then TextEdit11.Text = "0.00"
            If Not IsNumeric(TextEdit11.Text) Then
                XtraMessageBox.Show("Please Enter a Valid AMOUNT..!!", "AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit11.Focus()
                Exit Sub
            End If

            With DGVBills
                If CDec(TextEdit11.Text) > CDec(.Item("billamtcol1", .CurrentRow.Index).Value) Then
                    ToolStripStatusLabel1.Text = "EXCEEDING ORIGINAL BILL AMOUNT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("EXCEEDING ORIGINAL BILL AMOUNT..!!", "AMOUNT EXCEED..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit11.Focus()
                    Exit Sub
                Else
                    ' When the current row is the last one, a new row is added first so the next
                    ' line can move to its billnocol1. Moving there opens TextEdit10 for the next
                    ' bill pick.
                    If .RowCount - 1 = .CurrentRow.Index Then
                        .Rows.Add()
                    End If

                    .CurrentCell = .Item("billnocol1", .CurrentRow.Index + 1)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Choosing a bill directly in the picker grid with Enter/Tab fills the DGVBills row with the
    ''' same four values as TextEdit10's Enter branch and then moves on to the return amount. This
    ''' handler reads DGVPurBillMain.CurrentRow without checking RowCount first.
    ''' </summary>
    Private Sub DGVPurBillMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillMain.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            With DGVBills
                With DGVBills
                    .Item("billnocol1", .CurrentRow.Index).Value = DGVPurBillMain.Item("billnocol2", DGVPurBillMain.CurrentRow.Index).Value
                    .Item("Billdatecol1", .CurrentRow.Index).Value = Format(DGVPurBillMain.Item("Billdatecol2", DGVPurBillMain.CurrentRow.Index).Value, CSDateFormat)
                    .Item("Billamtcol1", .CurrentRow.Index).Value = Format(DGVPurBillMain.Item("Billamtcol2", DGVPurBillMain.CurrentRow.Index).Value, CSGenDecNos)
                    .Item("billidcol1", .CurrentRow.Index).Value = DGVPurBillMain.Item("billidcol2", DGVPurBillMain.CurrentRow.Index).Value
                    TextEdit10.Text = .Item("billnocol1", .CurrentRow.Index).Value
                    .CurrentCell = .Item("returnamtcol1", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens a connection from the MyConnectionString app setting and starts a transaction on it.
    ''' ReleasePurBills is called before the updates and is not given this command or transaction.
    ''' Then one Update per DGVBills row sets Isselected for that purbillid, scoped to SupplierID
    ''' and MyCompanyID. Any error jumps to myerror.
    ''' </summary>
    Private Sub SetPurBillSelectedState()
        On Error GoTo myerror
        Dim rec As Integer = 0, connstr As String = "", k As Integer

        connstr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim connection As New SqlConnection(connstr)

        connection.Open()

        Dim command As SqlCommand = New SqlCommand()
        command.Connection = connection
        ' Start a local transaction.
        Dim sqlTran As SqlTransaction = connection.BeginTransaction()
        ' Enlist a command in the current transaction.
        command.Transaction = sqlTran

        ReleasePurBills()

        With DGVBills
            If (.RowCount > 0) Then
                For k = 0 To .RowCount - 1
                    ' The same command object is reused for every row, so its parameters are
                    ' cleared each pass to avoid duplicate parameter names. CDec on billidcol1
                    ' raises an error for an empty or non-numeric id, which sends control to the
                    ' rollback and undoes every row's update.
                    command.CommandText = "Update PurBillMain SET Isselected = 'True' WHERE supplierid=@supplierid and compid=@compid and purbillid=@purbillid"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@supplierid", SupplierID)
                    command.Parameters.AddWithValue("@compid", MyCompanyID)
                    command.Parameters.AddWithValue("@purbillid", CDec(.Item("billidcol1", k).Value))
                    command.ExecuteNonQuery()
                Next
            End If
        End With

        ' Commit the transaction.
        sqlTran.Commit()

        sqlTran = Nothing
        command = Nothing

        connection.Close()
        connection.Dispose()
        Exit Sub
myerror:
        ' sqlTran is still Nothing if the failure happened in Open, before BeginTransaction, so
        ' rollback runs only when a transaction exists. The error number and description are then
        ' shown to the user.
        If sqlTran IsNot Nothing Then sqlTran.Rollback()
        If connection IsNot Nothing Then connection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

End Class
