''' <summary>
''' Maintains rows of the tdspayeelist table through a keyboard-driven form. The user first picks a
''' category from a grid that filters as they type, then picks a deductee category in the combo box,
''' then enters a limit and four rates before saving. Picking a category stores its id in TaxDedID,
''' which filters the combo's rows and keys the lookup, insert, update and delete. The lookup sets
''' TDSPayeeID when a matching row exists, and that value decides whether Save inserts (zero) or
''' updates. Enter or Tab moves focus from field to field after each KeyDown checks its field, and
''' Timer1 blinks the status label while a prompt is pending. The new-entry button rebuilds every
''' control and zeroes both ids, and Save and Delete call it on success so the form returns to its
''' starting state.
''' </summary>
Public Class TDSCategory
    ''' <summary>
    ''' TaxDedID holds the id of the chosen category row, taken from TDSIDCol1. TDSPayeeID holds the
    ''' payeeid of an existing tdspayeelist row found by the combo lookup. It stays zero for a new
    ''' combination, which makes Save insert instead of update.
    ''' </summary>
    Dim TaxDedID, TDSPayeeID As Integer
    Private Sub TDSCategory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form from its own closing event and then calls the shared flush helper; the
        ' Exit menu, ToolStripButton3 and a confirmed Escape run the same pair.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub TDSCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("TDS Payee Master")
        ' Both table adapters take their connection string from the MyConnectionString app setting
        ' before any fill; ToolStripButton1 must repeat this because it rebuilds the adapters.
        Me.TATDSCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATDSPayeeListQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        ' Loads every category into the grid's table and every payee row into TDSPayeeListQuery,
        ' so both are populated before the user types.
        Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
        Me.TATDSPayeeListQuery.FillByAllPayee(Me.EasyaccountDataSet.TDSPayeeListQuery)
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' The category grid appears whenever the search box gains focus and is hidden again once a
        ' row is picked.
        Me.TDSCatQueryDataGridView.Visible = True
        ' Blank text reloads all categories; any other text goes to FillByTDSCatLike as the
        ' filter, the same branch TextChanged uses, so the grid matches the box on entry.
        If Trim(Me.TextEdit1.Text) = "" Then
            Try
                Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)

            Catch ex As Exception
                ' A failed fill is shown and swallowed, which leaves the grid with whatever rows
                ' it had before.
                MessageBox.Show(ex.Message)

            End Try
        Else
            Try
                Me.TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, Me.TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Up or Down passes focus to the grid so the user can move through the matches; with no
        ' rows, focus stays in the box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.TDSCatQueryDataGridView.RowCount > 0 Then
                Me.TDSCatQueryDataGridView.Focus()
            Else
                Me.TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Enter or Tab copies the grid's current row into the category, section and payment
            ' boxes and stores its id in TaxDedID. The box is then disabled, so the category
            ' cannot change while the payee fields are filled. With zero rows nothing is copied
            ' and the user is prompted instead.
            If Me.TDSCatQueryDataGridView.RowCount > 0 Then
                With Me.TDSCatQueryDataGridView
                    ' Cells are read by column name at the index of CurrentRow, the row the user
                    ' moved to in the grid.
                    Me.TextEdit1.Text = .Item("tdscatcol1", .CurrentRow.Index).Value
                    Me.TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                    TaxDedID = .Item("TDSIDCol1", .CurrentRow.Index).Value
                    Me.comboboxedit1.Focus()
                    Me.TDSCatQueryDataGridView.Visible = False
                    Me.TextEdit1.Enabled = False
                    Me.Timer1.Enabled = False
                    ' Stops the blinking prompt and hides the label, in case an earlier empty
                    ' attempt had started it.
                    Me.ToolStripStatusLabel1.Visible = False
                    Me.Timer1.Enabled = False
                End With
            Else

                ' The prompt is set on the status label, the error provider and a message box at
                ' once. Timer1 then toggles the label on each tick until a later accepted entry
                ' disables it.
                Me.ToolStripStatusLabel1.Text = "Please Select/Type TDS GATEGORY..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit1, "Please Select/Type TDS GATEGORY..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Select/Type TDS GATEGORY..!!", "TDS GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it and the
        ' current text; the combo box's KeyPress does the same.
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.TextEdit1.Text)
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        ' Refilters on every edit: blank text reloads all categories and anything else is passed
        ' to FillByTDSCatLike, so the grid always lists matches for the current text.
        If Trim(Me.TextEdit1.Text) = "" Then
            Try
                Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, Me.TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Cancelling keeps focus in the search box while the grid is empty or the box is blank, so
        ' the user cannot leave by mouse without a category to pick.
        If Me.TDSCatQueryDataGridView.RowCount <= 0 Or Trim(Me.TextEdit1.Text) = "" Then
            e.Cancel = True
            Me.TextEdit1.Focus()
        End If
    End Sub

    Private Sub TDSCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDSCatQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Makes the same selection as Enter in the search box, but only when the grid holds
            ' more than one row; with a single row this handler does nothing.
            If Me.TDSCatQueryDataGridView.RowCount > 1 Then
                With Me.TDSCatQueryDataGridView
                    Me.TextEdit1.Text = .Item("tdscatcol1", .CurrentRow.Index).Value
                    Me.TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                    Me.TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                    TaxDedID = .Item("TDSIDCol1", .CurrentRow.Index).Value

                    Me.comboboxedit1.Focus()
                    Me.TDSCatQueryDataGridView.Visible = False
                    Me.TextEdit1.Enabled = False
                End With
            End If
        End If
    End Sub

    Private Sub comboboxedit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxedit1.GotFocus
        ' Refills TDSPayeeListQuery with only the rows for the chosen category, passing TaxDedID,
        ' which is zero until a category has been picked.
        Me.TATDSPayeeListQuery.FillByPayeeCat(Me.EasyaccountDataSet.TDSPayeeListQuery, TaxDedID)
    End Sub

    Private Sub comboboxedit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles comboboxedit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank deductee category blocks moving on, using the same label, error-provider and
            ' message-box prompt as the category box.
            If Trim(Me.comboboxedit1.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Select/Type DEDUCTEE GATEGORY..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.comboboxedit1, "Please Select/Type DEDUCTEE GATEGORY..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Select/Type DEDUCTEE GATEGORY..!!", "DEDUCTEE GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.comboboxedit1.Focus()
            Else
                Try
                    Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    ' Disposing the connection at End Using closes it, and the reader opened on
                    ' it, whether the lookup succeeds or throws.
                    Using QueryConnection As New SqlClient.SqlConnection(MyConnectionString)
                    QueryConnection.Open()
                    ' Looks for an existing row with this category id and the trimmed deductee
                    ' text. Both are sent as parameters, so the typed text travels as a value, not
                    ' as SQL.
                    Dim com As New SqlClient.SqlCommand("SELECT * FROM tdspayeelist WHERE payeecat=@payeecat AND tdsid=@tdsid", QueryConnection)
                    com.Parameters.AddWithValue("@payeecat", Trim(Me.ComboBoxEdit1.Text))
                    com.Parameters.AddWithValue("@tdsid", TaxDedID)
                    Dim DRead As SqlClient.SqlDataReader = com.ExecuteReader()
                    ' Only the first matching row is read. Its limit and four rates are shown with
                    ' the CSGenDecNos format, and its payeeid goes into TDSPayeeID, which turns
                    ' Save into an update. The combo is then disabled so the deductee cannot
                    ' change under the loaded id.
                    If DRead.HasRows Then
                        DRead.Read()
                        TextEdit5.Text = Format(DRead("limitto"), CSGenDecNos)
                        TextEdit6.Text = Format(DRead("tds"), CSGenDecNos)
                        TextEdit7.Text = Format(DRead("surcharge"), CSGenDecNos)
                        TextEdit8.Text = Format(DRead("educess"), CSGenDecNos)
                        TextEdit9.Text = Format(DRead("shecess"), CSGenDecNos)
                        TDSPayeeID = DRead("payeeid")
                        Me.TextEdit5.Focus()
                        Me.ComboBoxEdit1.Enabled = False
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False
                        Me.DxErrorProvider1.ClearErrors()
                    Else
                        ' With no match, TDSPayeeID keeps its value (zero after a reset) and the
                        ' rate boxes keep their contents, so Save will insert a new row.
                        Me.TextEdit5.Focus()
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Text = ""
                    End If
                    End Using
                Catch ex As Exception
                    ' Reports the failure through the legacy Err object, which holds the number
                    ' and description of the caught exception.
                    MsgBox(Err.Description & " - " & Err.Number)
                End Try
            End If


        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.comboboxedit1.Text)
    End Sub

    Private Sub comboboxedit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxedit1.TextChanged
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flipping visibility on every tick makes the prompt blink; each handler that accepts its
        ' input turns Timer1 off and hides the label.
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the form by disposing the components container and every control, then running
        ' InitializeComponent to build fresh ones. The loop always disposes index 0 because a
        ' disposed control leaves its parent's Controls collection, so the count drops to zero.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        ' The rebuilt adapters are new objects, so their connection strings and both fills must be
        ' redone exactly as in Load.
        Me.TATDSCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATDSPayeeListQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = GeneralSetting.FText("TDS Payee Master")
        ' Zeroing both ids puts Save back into insert mode and makes Delete refuse until a new
        ' lookup succeeds.
        TaxDedID = 0
        TDSPayeeID = 0
        Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
        Me.TATDSPayeeListQuery.FillByAllPayee(Me.EasyaccountDataSet.TDSPayeeListQuery)
        Me.TextEdit1.Focus()
    End Sub

    Private Sub NewTDSPayeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTDSPayeeToolStripMenuItem.Click
        ' Runs the same full reset as the toolbar button.
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExiToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number and gives 0 when the text does not start with one, so
            ' blank or non-numeric input is refused along with zero or negative amounts. For
            ' example, Val("1,500.00") is 1, so a value already reformatted with grouping still
            ' passes.
            If Val(Me.TextEdit5.Text) <= 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type THRESHOLD LIMIT AMOUNT..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit5, "Please Type THRESHOLD LIMIT AMOUNT..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type THRESHOLD LIMIT AMOUNT..!!", "AMOUNT LIMIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit5.Focus()
            Else
                ' On success the text is rewritten to two decimals with FormatNumber; 1500 becomes
                ' 1,500.00 under a culture that groups with commas. Focus then moves to the tds
                ' box.
                Me.TextEdit5.Text = FormatNumber(Me.TextEdit5.Text, 2)
                Me.TextEdit6.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If

        End If
    End Sub

    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        ' Applies the same above-zero rule when focus leaves by mouse.
        If Val(Me.TextEdit5.Text) <= 0 Then
            e.Cancel = True
            Me.TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Like the limit, the tds rate must be above zero to move on.
            If Val(Me.TextEdit6.Text) <= 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type TDS %..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit6, "Please Type TDS %..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type TDS %..!!", "TDS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit6.Focus()
            Else
                Me.TextEdit6.Text = FormatNumber(Me.TextEdit6.Text, 2)
                Me.TextEdit7.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If

        End If
    End Sub

    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If Val(Me.TextEdit6.Text) <= 0 Then
            e.Cancel = True
            Me.TextEdit6.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Surcharge may be zero, so only non-numeric text or a negative value is refused.
            ' IsNumeric is tested first, so text such as "x" fails here instead of reading as 0
            ' through Val.
            If Not IsNumeric(Me.TextEdit7.Text) OrElse Val(Me.TextEdit7.Text) < 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type SURCHARGE %..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit7, "Please Type SURCHARGE %..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type SURCHARGE %..!!", "SURCHARGE %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit7.Focus()
            Else
                Me.TextEdit7.Text = FormatNumber(Me.TextEdit7.Text, 2)
                Me.TextEdit8.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If

        End If
    End Sub

    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        ' Validating checks only for a negative value; Val maps non-numeric text to 0, which
        ' passes this check.
        If Val(Me.TextEdit7.Text) < 0 Then
            e.Cancel = True
            Me.TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Educational cess accepts zero; only a negative value is refused. Blank text gives
            ' Val 0 and is not refused here.
            If Val(Me.TextEdit8.Text) < 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type EDUCATIONAL CESS %..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit8, "Please Type EDUCATIONAL CESS %..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type EDUCATIONAL CESS %..!!", "EDUCATIONAL CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit8.Focus()
            Else
                Me.TextEdit8.Text = FormatNumber(Me.TextEdit8.Text, 2)
                Me.TextEdit9.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If

        End If
    End Sub

    Private Sub TextEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit8.Validating
        If Val(Me.TextEdit8.Text) < 0 Then
            e.Cancel = True
            Me.TextEdit8.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The last rate follows the same zero-allowed rule as the educational cess.
            If Val(Me.TextEdit9.Text) < 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type SHE CESS %..!!"
                Me.Timer1.Enabled = True
                Me.DxErrorProvider1.SetError(Me.TextEdit9, "Please Type SHE CESS %..!!", DevExpress.XtraEditors.DXErrorProvider.ErrorType.Information)
                MessageBox.Show("Please Type SHE CESS %..!!", "SHE CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit9.Focus()
            Else
                Me.TextEdit9.Text = FormatNumber(Me.TextEdit9.Text, 2)
                ' After the last rate, GroupControl3 is shown and SimpleButton1 takes focus, so
                ' pressing Enter there runs the save.
                Me.GroupControl3.Visible = True
                Me.SimpleButton1.Focus()
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
                Me.DxErrorProvider1.ClearErrors()
            End If

        End If
    End Sub

    Private Sub TextEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit9.Validating
        If Val(Me.TextEdit9.Text) < 0 Then
            e.Cancel = True
            Me.TextEdit9.Focus()
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any error jumps to L0, which rolls back the open transaction and disposes the
        ' connection.
        On Error GoTo L0
        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim CMD As SqlClient.SqlCommand
        Dim DBCon As New SqlClient.SqlConnection(MyConnectionString)
        DBCon.Open()
        CMD = New SqlClient.SqlCommand
        CMD.Connection = DBCon
        Dim CMDTRANS As SqlClient.SqlTransaction
        ' The insert or update runs in a single transaction on this connection, and the command
        ' has to be enlisted in it before it executes.
        CMDTRANS = DBCon.BeginTransaction
        CMD.Transaction = CMDTRANS

        ' A TDSPayeeID of zero means the lookup found no row, so the entry is inserted; otherwise
        ' the found row is updated. Each branch first checks its own right, RSave or RModify,
        ' through GeneralSetting.HaveRight for this form's name.
        If TDSPayeeID = 0 Then

            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                ' Without the right, the unused transaction is rolled back and the connection
                ' disposed before leaving.
                CMDTRANS.Rollback()
                DBCon.Dispose()
                Exit Sub
            Else
                With CMD
                    ' The insert writes a lower limit of '0', the category text into tdscat and
                    ' 'False' into salary as literals; every other column comes from the form as a
                    ' parameter.
                    .CommandText = "INSERT INTO [dbo].[tdspayeelist] ([tdsid], [payeecat], [thresholdlimitfrom], [limitto], [tds], [surcharge], [educess], [shecess], [tdscat], [salary]) VALUES (" & _
                    "@tdsid, @payeecat, " & _
                     "'0', @limitto, " & _
                     "@tds, " & _
                      "@surcharge, " & _
                       "@educess, " & _
                       "@shecess, @tdscat, 'False');"
                    .Parameters.AddWithValue("@tdsid", TaxDedID)
                    .Parameters.AddWithValue("@payeecat", Trim(Me.comboboxedit1.Text))
                    ' CDec parses the FormatNumber text back into a decimal; "1,500.00" becomes
                    ' 1500 under comma grouping.
                    .Parameters.AddWithValue("@limitto", CDec(Me.TextEdit5.Text))
                    .Parameters.AddWithValue("@tds", CDec(Me.TextEdit6.Text))
                    .Parameters.AddWithValue("@surcharge", CDec(Me.TextEdit7.Text))
                    .Parameters.AddWithValue("@educess", CDec(Me.TextEdit8.Text))
                    .Parameters.AddWithValue("@shecess", CDec(Me.TextEdit9.Text))
                    .Parameters.AddWithValue("@tdscat", Trim(Me.TextEdit1.Text))


                    .ExecuteNonQuery()
                End With

            End If
        Else
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                CMDTRANS.Rollback()
                DBCon.Dispose()
                Exit Sub
            Else
                With CMD
                    ' The update changes only the limit and the rates. Category and deductee text
                    ' stay as stored, and the row is matched on both tdsid and payeeid.
                    .CommandText = "UPDATE tdspayeelist SET limitto=@limitto, tds=@tds, surcharge=@surcharge, educess=@educess, shecess=@shecess WHERE tdsid=@tdsid and payeeid=@payeeid"
                    .Parameters.AddWithValue("@limitto", CDec(Me.TextEdit5.Text))
                    .Parameters.AddWithValue("@tds", CDec(Me.TextEdit6.Text))
                    .Parameters.AddWithValue("@surcharge", CDec(Me.TextEdit7.Text))
                    .Parameters.AddWithValue("@educess", CDec(Me.TextEdit8.Text))
                    .Parameters.AddWithValue("@shecess", CDec(Me.TextEdit9.Text))
                    .Parameters.AddWithValue("@tdsid", TaxDedID)
                    .Parameters.AddWithValue("@payeeid", TDSPayeeID)
                    .ExecuteNonQuery()
                End With
            End If
        End If

        ' The commit is reached only if the statement ran without error. The success path then
        ' resets the form through ToolStripButton1, which clears both ids.
        CMDTRANS.Commit()
        MsgBox("Saved Successfully..!!")
        ' Clearing CMDTRANS after the commit means an error later on this path, such as during the
        ' reset, reaches L0 without trying to roll back a committed transaction.
        CMDTRANS = Nothing
        CMD = Nothing
        DBCon.Close()
        DBCon.Dispose()
        Me.ToolStripButton1.PerformClick()
        ' Exit Sub keeps the success path from falling through into the L0 handler.
        Exit Sub
L0:
        ' If the failure came before BeginTransaction, CMDTRANS is still Nothing and only the
        ' connection is disposed.
        If CMDTRANS IsNot Nothing Then CMDTRANS.Rollback()
        If DBCon IsNot Nothing Then DBCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The back button returns focus to the limit box and hides the save group, so the values
        ' can be entered again.
        Me.TextEdit5.Focus()
        Me.GroupControl3.Visible = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        ' Delete checks the RDelete right first, then refuses while TDSPayeeID is zero, because
        ' only a row loaded by the lookup can be deleted.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If TDSPayeeID = 0 Then
            MsgBox("Please Select DEDUCTEE GATEGORY..!!", MsgBoxStyle.Information, "DEDUCTEE GATEGORY..?!")
            Exit Sub
        End If
        Dim VarAns As MsgBoxResult
        VarAns = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        ' Only an explicit No cancels; a Yes goes on to the delete.
        If VarAns = MsgBoxResult.No Then Exit Sub
        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim CMD As SqlClient.SqlCommand
        Dim DBCon As New SqlClient.SqlConnection(MyConnectionString)
        DBCon.Open()
        CMD = New SqlClient.SqlCommand
        CMD.Connection = DBCon
        Dim CMDTRANS As SqlClient.SqlTransaction
        CMDTRANS = DBCon.BeginTransaction
        CMD.Transaction = CMDTRANS
        With CMD
            ' Deletes the row that was loaded by the deductee lookup.
            .CommandText = "DELETE FROM tdspayeelist WHERE tdsid=@tdsid and payeeid=@payeeid"
            .Parameters.AddWithValue("@tdsid", TaxDedID)
            .Parameters.AddWithValue("@payeeid", TDSPayeeID)
            .ExecuteNonQuery()
        End With
        ' After the commit the form is reset through ToolStripButton1, the same way Save finishes.
        CMDTRANS.Commit()
        MsgBox("Deleted Successfully..!!")
        CMDTRANS = Nothing
        CMD = Nothing
        DBCon.Close()
        DBCon.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' As in Save, the rollback is skipped when the transaction was never started or has
        ' already been committed and cleared.
        If CMDTRANS IsNot Nothing Then CMDTRANS.Rollback()
        If DBCon IsNot Nothing Then DBCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub DeleteTDSPayeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTDSPayeeToolStripMenuItem.Click
        ' Runs the toolbar delete, including its rights check and confirmation.
        Me.ToolStripButton2.PerformClick()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Replacing Tab with Keys.None before calling the base stops the base from moving focus to
        ' the next control, so focus order is left to the KeyDown handlers, which treat Tab like
        ' Enter.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim AA As MsgBoxResult
            ' Escape asks for confirmation and disposes the form on Yes. The DialogResult is
            ' compared with MsgBoxResult.Yes, and both enums give Yes the value 6. The key is
            ' still passed to the base afterwards.
            AA = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If AA = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

    End Sub
End Class
