' Maintains VAT rate rows in the vatmast table through one form: the user types or picks a
' description, and a query filtered by that text and the tax type in ComboBoxEdit1 offers matches.
' Choosing a listed row loads it for editing; a description with no match starts a new entry. The
' field modkey carries that choice from the key handlers to the save and delete handlers, and
' VATID carries the loaded row's id into their WHERE clauses. Enter or Tab steps through
' description, percentage, radio group and both check boxes, then shows a confirm panel whose
' button saves inside a transaction. After a successful save or delete the form rebuilds itself by
' clicking the new button.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Configuration

Public Class VATMast
    ''' <summary>
    ''' Id of the row last loaded from the grid; used by UPDATE and DELETE only while modkey is 2.
    ''' </summary>
    Dim VATID As Integer
    ''' <summary>
    ''' 0 until a choice is made, 1 when a new description was typed, 2 when an existing row was
    ''' loaded; save and delete branch on this value.
    ''' </summary>
    Dim modkey As Byte
    ''' <summary>
    ''' Toggling visibility on each tick makes the status message blink; failed checks enable the
    ''' timer and a passing field disables it again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Disposes the components and every child control, then InitializeComponent builds all
        ' controls again, so every field shows its designer default; modkey and VATID are class
        ' fields, not controls, and keep their values.
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 always
        ' names the next control and the loop ends when none remain.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()

        ' The table adapter is created again by InitializeComponent, so its connection string has
        ' to be set again, as Load does.
        TAVATMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("VAT Master")
        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Same loading steps as the row branch of TextEdit1_KeyDown: the current row fills the fields
    ''' and an IsSales value of True selects radio index 1.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Text = Trim(DataGridView1.Item("VATDescCol", DataGridView1.CurrentRow.Index).Value)
            VATID = DataGridView1.Item("VATIDCol", DataGridView1.CurrentRow.Index).Value
            TextEdit2.Text = Format(DataGridView1.Item("VATPerCol", DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
            CheckEdit1.Checked = DataGridView1.Item("FreightCol", DataGridView1.CurrentRow.Index).Value
            CheckEdit2.Checked = DataGridView1.Item("ActiveCol1", DataGridView1.CurrentRow.Index).Value
            If DataGridView1.Item("IsSalesCol", DataGridView1.CurrentRow.Index).Value = True Then
                RadioGroup1.SelectedIndex = 1
            Else
                RadioGroup1.SelectedIndex = 0
            End If
            TextEdit2.Focus()
            ' The description is locked because UPDATE and DELETE match on it together with VATID.
            TextEdit1.Enabled = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
            modkey = 2
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error from here on jumps to L0, which rolls back and disposes whatever was
        ' opened.
        On Error GoTo L0
        If (HaveRight(Me.Name, "RDelete") = False) Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Only a loaded existing record can be deleted; with modkey 0 or 1 the click does nothing
        ' after the rights check.
        If modkey <> 2 Then Exit Sub
        Dim result As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result = MsgBoxResult.No Then Exit Sub

        Dim connetionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim connection As SqlConnection = New SqlConnection(connetionString)
        connection.Open()
        Dim Command As New SqlCommand
        Command.Connection = connection
        'BEGIN TRANSACTION 
        Dim Transaction As SqlTransaction
        Transaction = connection.BeginTransaction()
        Command.Transaction = Transaction
        'delete 
        If modkey = 2 Then
            ' Rows whose reserved column is not 'False' are matched by no row here, so the
            ' statement affects zero rows and the success message still appears.
            Command.CommandText = "DELETE vatmast WHERE  VATid=@VATID and VATdesc=@VATDesc and reserved='False'"
            Command.Parameters.AddWithValue("@VATID", VATID)
            Command.Parameters.AddWithValue("@VATDesc", Trim(TextEdit1.Text))
        End If

        Command.ExecuteNonQuery()
        Transaction.Commit()
        MsgBox("Deleted Successfully..!!")
        Transaction = Nothing
        Command = Nothing
        connection.Close()
        connection.Dispose()
        ' Rebuilds the form so the next entry starts empty.
        ToolStripButton1.PerformClick()
        Exit Sub
' Both variables are procedure-scoped, so they are visible here; Transaction is still Nothing if
' the failure came from opening the connection.
L0:     If Transaction IsNot Nothing Then Transaction.Rollback()
        If connection IsNot Nothing Then connection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' An empty box lists every row of the chosen tax type; otherwise the Like query narrows the
    ''' list by the typed text and the same type.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAVATMastQuery.FillByVATDescType(EasyaccountDataSet.VATMastQuery, ComboBoxEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAVATMastQuery.FillByVATDescTypeLike(EasyaccountDataSet.VATMastQuery, TextEdit1.Text, ComboBoxEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Up or Down moves focus to the grid only when it has rows to choose from.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView1.RowCount > 0 Then
                DataGridView1.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        ' Three cases: rows listed loads the current row as existing (modkey 2); no rows but text
        ' typed starts a new entry (modkey 1); empty text blinks a warning and keeps focus. For
        ' example, a description that matches nothing empties the list, so Enter goes to insert
        ' mode.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView1.RowCount > 0 Then
                TextEdit1.Text = Trim(DataGridView1.Item("VATDescCol", DataGridView1.CurrentRow.Index).Value)
                VATID = DataGridView1.Item("VATIDCol", DataGridView1.CurrentRow.Index).Value
                TextEdit2.Text = Format(DataGridView1.Item("VATPerCol", DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
                CheckEdit1.Checked = DataGridView1.Item("FreightCol", DataGridView1.CurrentRow.Index).Value
                CheckEdit2.Checked = DataGridView1.Item("ActiveCol1", DataGridView1.CurrentRow.Index).Value
                If DataGridView1.Item("IsSalesCol", DataGridView1.CurrentRow.Index).Value = True Then
                    RadioGroup1.SelectedIndex = 1
                Else
                    RadioGroup1.SelectedIndex = 0
                End If
                TextEdit2.Focus()
                TextEdit1.Enabled = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
                modkey = 2
            ElseIf Trim(TextEdit1.Text) <> "" Then
                TextEdit2.Focus()
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
                modkey = 1

            Else
                ToolStripStatusLabel1.Text = "Please Select/Type VAT Description..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select/Type VAT Description..!!")
                MessageBox.Show("Please Select/Type VAT Description..!!", "VAT DESCRIPTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Refills the result table on every keystroke with the same rules as GotFocus, so the listed
    ''' matches follow the typed text.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAVATMastQuery.FillByVATDescType(EasyaccountDataSet.VATMastQuery, ComboBoxEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAVATMastQuery.FillByVATDescTypeLike(EasyaccountDataSet.VATMastQuery, TextEdit1.Text, ComboBoxEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the box while it is blank, so a mouse click cannot leave it empty
    ''' either.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads non-numeric text as 0, so only negative values are stopped here: "-5" is
            ' rejected, "12.5" moves on, and "abc" passes but fails later at CDec during save.
            If Val(TextEdit2.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type VAT Percentage..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type VAT Percentage..!!")
                MessageBox.Show("Please Type VAT Percentage..!!", "VAT PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
            Else
                RadioGroup1.Focus()
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same negative check as Enter, applied when focus leaves by other means.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Last field of the entry sequence: shows the confirm panel and puts focus on its save button.
    ''' </summary>
    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl2.Visible = True
            SimpleButton1.Focus()

        End If
    End Sub

    Private Sub VATMast_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub NewTaxDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVATToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteVATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteVATToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' The transaction is opened before the rights checks, so a denied right must roll back and
    ''' dispose before exiting. With modkey 0 neither branch runs, and the empty transaction is
    ''' committed with the saved message shown.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0
        Dim connetionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim connection As SqlConnection = New SqlConnection(connetionString)
        connection.Open()
        Dim Command As New SqlCommand
        Command.Connection = connection
        'BEGIN TRANSACTION 
        Dim Transaction As SqlTransaction
        Transaction = connection.BeginTransaction()
        Command.Transaction = Transaction

        Dim isSales As Boolean

        ' Index 0 means not sales, matching how the grid's IsSales value was loaded.
        If RadioGroup1.SelectedIndex = 0 Then
            isSales = False
        Else
            isSales = True
        End If
        'insert
        If modkey = 1 Then
            If (HaveRight(Me.Name, "RSave") = False) Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Transaction.Rollback()
                connection.Dispose()
                Exit Sub
            End If
            ' New rows are written with reserved 'False', which the DELETE statement requires.
            ' Values go in as text: a ticked box becomes "True", and the percentage is converted
            ' to Decimal first, so non-numeric text raises an error and lands at L0.
            Command.CommandText = "INSERT INTO [dbo].[vatmast] ([VATDesc], [VATper], [freight], [Active], [taxtype], [IsSales], [reserved]) VALUES (@VATDesc, @VATper, @freight, @Active, @taxtype, @IsSales, 'False' );"
            Command.Parameters.AddWithValue("@VATDesc", Trim(TextEdit1.Text))
            Command.Parameters.AddWithValue("@VATper", CStr(CDec(TextEdit2.Text)))
            Command.Parameters.AddWithValue("@freight", CStr(CheckEdit1.Checked))
            Command.Parameters.AddWithValue("@Active", CStr(CheckEdit2.Checked))
            Command.Parameters.AddWithValue("@taxtype", ComboBoxEdit1.Text)
            Command.Parameters.AddWithValue("@IsSales", CStr(isSales))
            Command.ExecuteNonQuery()

        ElseIf modkey = 2 Then
            If (HaveRight(Me.Name, "RModify") = False) Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Transaction.Rollback()
                connection.Dispose()
                Exit Sub
            End If
            ' Matches on id, description and the current tax type; if ComboBoxEdit1 was changed
            ' after loading, no row matches and nothing is updated.
            Command.CommandText = "UPDATE vatmast SET VATper=@VATper, freight=@freight, active=@Active, issales=@IsSales  WHERE VATid=@VATID and VATdesc=@VATDesc and taxtype=@taxtype"
            Command.Parameters.AddWithValue("@VATper", CStr(CDec(TextEdit2.Text)))
            Command.Parameters.AddWithValue("@freight", CStr(CheckEdit1.Checked))
            Command.Parameters.AddWithValue("@Active", CStr(CheckEdit2.Checked))
            Command.Parameters.AddWithValue("@IsSales", CStr(isSales))
            Command.Parameters.AddWithValue("@VATID", VATID)
            Command.Parameters.AddWithValue("@VATDesc", Trim(TextEdit1.Text))
            Command.Parameters.AddWithValue("@taxtype", ComboBoxEdit1.Text)
            Command.ExecuteNonQuery()

        End If
        Transaction.Commit()
        MsgBox("Saved Successfully..!!")
        Transaction = Nothing
        Command = Nothing
        connection.Close()
        connection.Dispose()
        ' Rebuilds the form after saving, as delete does.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:     If Transaction IsNot Nothing Then Transaction.Rollback()
        If connection IsNot Nothing Then connection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Cancels the confirm step: focus returns to the description and the panel hides.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit1.Focus()
        GroupControl2.Visible = False

    End Sub

    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it and the current text.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Tab becomes Keys.None before base processing, so the form does not move focus itself and the
    ''' KeyDown handlers decide where Tab goes. Escape asks before disposing the form; the base call
    ''' still runs afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then keyData = Keys.None
        If keyData = Keys.Escape Then
            Dim Result As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Sets the title and the adapter's connection string once at first load; the new button
    ''' repeats both after rebuilding.
    ''' </summary>
    Private Sub VATMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("VAT Master")
        TAVATMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

    End Sub
End Class
