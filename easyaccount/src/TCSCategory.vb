' Keeps the collectee rows of a TCS category in the TCSpayeelist table. The user picks a category
' from a filtered grid, then a collectee category, then types an exemption limit and four
' percentages, and finally saves or deletes the row. Enter or Tab handlers move focus through the
' fields in a fixed order: TextEdit1, ComboBoxEdit1, TextEdit5 to TextEdit9, then the save panel.
' Two fields carry state between the handlers: TaxDedID is set when a category is picked, and
' TCSPayeeID is set when the collectee lookup finds a row, which makes Save update instead of
' insert and allows Delete. After a save or delete the form rebuilds itself through the
' ToolStripButton1 reset, which sets both back to zero.
Imports System.Threading
Imports DevExpress.XtraEditors
Imports System.Data.sqlClient
Imports System.Configuration
Imports easyGen
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.DXErrorProvider

Public Class TCSCategory
    ''' <summary>
    ''' ID of the chosen TCS category, read from the grid's TCSIDCol1 column. It is the TCSid used
    ''' by the collectee list fill, the lookup, insert, update and delete. It is 0 until a category
    ''' is picked.
    ''' </summary>
    Dim TaxDedID As Integer
    ''' <summary>
    ''' payeeid of the collectee row loaded by the lookup. A value of 0 means no existing row was
    ''' found, so Save inserts and Delete refuses to run. Only the reset sets it back to 0.
    ''' </summary>
    Dim TCSPayeeID As Integer

    ''' <summary>
    ''' Entering the category box shows the picker grid and refreshes its rows, with the same rule
    ''' as TextChanged: blank text loads every category, and any other text runs the Like fill with
    ''' the typed text.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        TCSCatQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TATcsCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATcsCatQuery.FillByTCSCatLike(Me.EasyaccountDataSet.TCSCatQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the grid so the user can choose a row, but only if the filter
    ''' left at least one row. Enter or Tab takes the grid's current row. That copies the category,
    ''' section code and payment code into the text boxes and its ID into TaxDedID. Then it hides
    ''' the grid and disables TextEdit1, so the category stays fixed until the form is reset.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If TCSCatQueryDataGridView.RowCount > 0 Then
                TCSCatQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        ' If there is no row to take, the user is warned in three ways: text on the status label
        ' that Timer1 then blinks, an information icon from DxErrorProvider1, and a message box.
        ' Focus stays in TextEdit1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If TCSCatQueryDataGridView.RowCount > 0 Then
                With TCSCatQueryDataGridView
                    TextEdit1.Text = .Item("TCScatcol1", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                    TaxDedID = .Item("TCSIDCol1", .CurrentRow.Index).Value
                    ComboBoxEdit1.Focus()
                    TCSCatQueryDataGridView.Visible = False
                    TextEdit1.Enabled = False
                    ' Stopping the timer and hiding the label ends any blinking warning left from
                    ' an earlier failed attempt.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    Timer1.Enabled = False
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Select TCS GATEGORY..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit1, "Please Select TCS GATEGORY..!!", ErrorType.Information)
                MessageBox.Show("Please Select TCS GATEGORY..!!", "TCS GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed through TCase together with the text already in the box, and
    ''' the result replaces the character before the control takes it.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Requeries the category list on every change of the text, so the grid always shows the rows
    ''' matching what has been typed so far.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TATcsCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATcsCatQuery.FillByTCSCatLike(Me.EasyaccountDataSet.TCSCatQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the category box while it is blank or while the filter finds no
    ''' categories. Setting Cancel keeps focus here.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If TCSCatQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter or Tab inside the grid takes the current row the same way as TextEdit1_KeyDown, but
    ''' only when the grid holds more than one row. With one row, nothing here fires.
    ''' </summary>
    Private Sub TCSCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCSCatQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso TCSCatQueryDataGridView.RowCount > 1 Then
            With TCSCatQueryDataGridView
                TextEdit1.Text = .Item("TCScatcol1", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("sectioncodecol1", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("paymentcodecol1", .CurrentRow.Index).Value
                TaxDedID = .Item("TCSIDCol1", .CurrentRow.Index).Value
                ComboBoxEdit1.Focus()
                TCSCatQueryDataGridView.Visible = False
                TextEdit1.Enabled = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each time the collectee box gets focus, the collectee table is refilled for the current
    ''' TaxDedID. If no category has been picked yet, 0 is passed.
    ''' </summary>
    Private Sub comboboxedit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.TATCSPayeeListQuery.FillByPayeeCat(Me.EasyaccountDataSet.TCSPayeeListQuery, TaxDedID)
    End Sub


    ''' <summary>
    ''' A blank collectee category gets the same three-way warning as the category box. Otherwise
    ''' the row is looked up by TaxDedID and the trimmed text.
    ''' </summary>
    Private Sub comboboxedit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select/Type COLLECTEE GATEGORY..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(ComboBoxEdit1, "Please Select/Type COLLECTEE GATEGORY..!!", ErrorType.Information)
                MessageBox.Show("Please Select/Type COLLECTEE GATEGORY..!!", "COLLECTEE GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit1.Focus()
            Else
                Try
                    ' The connection string comes from the MyConnectionString app setting. The
                    ' Using block closes the connection even when the lookup throws.
                    Dim strConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using objConn As New sqlConnection(strConnection)
                    Dim reader1 As SqlDataReader
                    Dim cmd1 As SqlCommand
                    objConn.Open()
                    ' The lookup matches on collectee category within the chosen TCS category. Only
                    ' the first row read supplies the values and the payeeid.
                    cmd1 = New SqlCommand("SELECT * FROM TCSpayeelist WHERE TCSid=@TCSid AND payeecat=@payeecat", objConn)
                    cmd1.Parameters.AddWithValue("@TCSid", TaxDedID)
                    cmd1.Parameters.AddWithValue("@payeecat", Trim(ComboBoxEdit1.Text))
                    reader1 = cmd1.ExecuteReader()
                    If reader1.HasRows Then
                        reader1.Read()
                        ' The limit is always shown with two decimals, for example 5000 shows as
                        ' 5000.00. The four rates use the shared CSGenDecNos format instead.
                        TextEdit5.Text = Format(reader1("limitto"), "0.00")
                        TextEdit6.Text = Format(reader1("TCS"), CSGenDecNos)
                        TextEdit7.Text = Format(reader1("surcharge"), CSGenDecNos)
                        TextEdit8.Text = Format(reader1("educess"), CSGenDecNos)
                        TextEdit9.Text = Format(reader1("shecess"), CSGenDecNos)
                        ' Finding a row stores its payeeid, which makes the next Save an UPDATE.
                        ' The collectee box is then disabled so the key cannot change under the
                        ' loaded values.
                        TCSPayeeID = reader1("payeeid")
                        TextEdit5.Focus()
                        ComboBoxEdit1.Enabled = False
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DxErrorProvider1.ClearErrors()
                    Else
                        ' No match means a new collectee category. TCSPayeeID keeps its current
                        ' value, which is 0 after a reset, so Save will insert. Focus still moves
                        ' on to the limit field.
                        TextEdit5.Focus()
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Text = ""
                    End If
                    reader1.Close()
                    End Using

                Catch ex As Exception
                    ' The message uses the VB Err object, which the runtime fills from the caught
                    ' exception, to show its description and number.
                    MsgBox(Err.Description & " - " & Err.Number, MsgBoxStyle.OkOnly)
                End Try
            End If
        End If
    End Sub

    Private Sub comboboxedit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.TextChanged

    End Sub

    ''' <summary>
    ''' Each tick flips the status label between shown and hidden, which makes the warning blink.
    ''' Validation failures turn the timer on, and each successful step turns it off and hides the
    ''' label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not ToolStripStatusLabel1.Visible Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the form by disposing its components and every control, then running
    ''' InitializeComponent again to build a fresh set of controls. Controls(0) is disposed in a
    ''' loop because disposing a control takes it out of the collection.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' The rebuilt table adapters have to be pointed at the configured connection again before
        ' they are filled, just as in Load.
        TATcsCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATCSPayeeListQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("TCS Payee Master")
        ' Setting both IDs to zero puts the form back into new-entry mode: the next Save inserts,
        ' and Delete refuses until a row is loaded.
        TaxDedID = 0
        TCSPayeeID = 0
        TATcsCatQuery.FillByTCSCat(EasyaccountDataSet.TCSCatQuery)
        TATCSPayeeListQuery.FillByAllPayee(EasyaccountDataSet.TCSPayeeListQuery)
        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Exit from the menu disposes the form and then calls FlushMemory. The close button, Escape
    ''' and FormClosing follow the same pattern.
    ''' </summary>
    Private Sub ExiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExiToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The exemption limit must be above zero. Val reads only the leading number, so "abc" gives 0
    ''' and is rejected, while "2500xyz" gives 2500 and is accepted. On success the text is
    ''' rewritten with two decimals, for example 2500 becomes 2,500.00 or 2500.00 depending on
    ''' regional grouping.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit5.Text) <= 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type EXEMPTION LIMIT AMOUNT..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit5, "Please Type EXEMPTION LIMIT AMOUNT..!!", ErrorType.Information)
                MessageBox.Show("Please Type EXEMPTION LIMIT AMOUNT..!!", "AMOUNT LIMIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
            Else
                TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                TextEdit6.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This backs up the KeyDown check, so focus cannot leave the limit field with a value of zero
    ''' or less, whether by mouse or otherwise.
    ''' </summary>
    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        If Val(TextEdit5.Text) <= 0.0 Then
            e.Cancel = True
            TextEdit5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The TCS rate must be above zero, using the same Val rule as the limit. A valid entry is
    ''' formatted to two decimals, for example 1 becomes 1.00, and focus moves to the surcharge
    ''' field.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit6.Text) <= 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type TCS %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit6, "Please Type TCS %..!!", ErrorType.Information)
                MessageBox.Show("Please Type TCS %..!!", "TCS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            Else
                TextEdit6.Text = FormatNumber(TextEdit6.Text, 2)
                TextEdit7.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A TCS rate of zero or less keeps focus in this field.
    ''' </summary>
    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If Val(TextEdit6.Text) <= 0.0 Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The surcharge may be zero, but it must be numeric and not negative. IsNumeric rejects text
    ''' such as "5x", which Val alone would read as 5.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit7.Text) OrElse Val(TextEdit7.Text) < 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type SURCHARGE %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit7, "Please Type SURCHARGE %..!!", ErrorType.Information)
                MessageBox.Show("Please Type SURCHARGE %..!!", "SURCHARGE %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit7.Focus()
            Else
                TextEdit7.Text = FormatNumber(TextEdit7.Text, 2)
                TextEdit8.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' On validation only a negative surcharge is blocked, since Val turns non-numeric text into 0,
    ''' which passes.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Val(TextEdit7.Text) < 0.0 Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The education cess allows zero. Only a negative Val result is rejected here.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit8.Text) < 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type EDUCATIONAL CESS %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit8, "Please Type EDUCATIONAL CESS %..!!", ErrorType.Information)
                MessageBox.Show("Please Type EDUCATIONAL CESS %..!!", "EDUCATIONAL CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit8.Focus()
            Else
                TextEdit8.Text = FormatNumber(TextEdit8.Text, 2)
                TextEdit9.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A negative education cess keeps focus in this field.
    ''' </summary>
    Private Sub TextEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit8.Validating
        If Val(TextEdit8.Text) < 0.0 Then
            e.Cancel = True
            TextEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The SHE cess is the last field. A non-negative value reveals GroupControl3 and moves focus
    ''' to the save button, so the save panel appears only after the whole chain has been completed
    ''' by keyboard.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit9.Text) < 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type SHE CESS %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit9, "Please Type SHE CESS %..!!", ErrorType.Information)
                MessageBox.Show("Please Type SHE CESS %..!!", "SHE CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit9.Focus()
            Else
                TextEdit9.Text = FormatNumber(TextEdit9.Text, 2)
                Me.GroupControl3.Visible = True
                SimpleButton1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A negative SHE cess keeps focus in this field.
    ''' </summary>
    Private Sub TextEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit9.Validating
        If Val(TextEdit9.Text) < 0.0 Then
            e.Cancel = True
            TextEdit9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves in one transaction. TCSPayeeID 0 means INSERT and needs the RSave right, and anything
    ''' else means UPDATE and needs RModify. Any runtime error, such as CType failing on non-numeric
    ''' text, jumps to L0 through On Error.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0
        Dim strConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim objConn As New SqlConnection(strConnection)
        Dim cmd As New SqlCommand()
        objConn.Open()
        cmd.Connection = objConn
        Dim trans As SqlTransaction
        trans = objConn.BeginTransaction()
        cmd.Transaction = trans
        If TCSPayeeID = 0 Then
            ' The transaction is already open when the right is checked, so a refusal has to roll
            ' it back and dispose the connection before leaving.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                objConn.Dispose()
                Exit Sub
            End If
            ' A new row always gets a thresholdlimitfrom of 0 and stores the category text from
            ' TextEdit1 next to its TCSid.
            cmd.CommandText = "INSERT INTO [dbo].[TCSpayeelist] ([TCSid], [payeecat], [thresholdlimitfrom], [limitto], [TCS], [surcharge], [educess], [shecess], [TCScat]) " _
                              & "VALUES (@TCSid, @payeecat, '0', @limitto, @TCS, @surcharge, @educess, @shecess, @TCScat);"
            cmd.Parameters.AddWithValue("@TCSid", TaxDedID)
            cmd.Parameters.AddWithValue("@payeecat", Trim(ComboBoxEdit1.Text))
            cmd.Parameters.AddWithValue("@limitto", CType(TextEdit5.Text, Decimal))
            cmd.Parameters.AddWithValue("@TCS", CType(TextEdit6.Text, Decimal))
            cmd.Parameters.AddWithValue("@surcharge", CType(TextEdit7.Text, Decimal))
            cmd.Parameters.AddWithValue("@educess", CType(TextEdit8.Text, Decimal))
            cmd.Parameters.AddWithValue("@shecess", CType(TextEdit9.Text, Decimal))
            cmd.Parameters.AddWithValue("@TCScat", Trim(TextEdit1.Text))
            cmd.ExecuteNonQuery()
        Else
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                objConn.Dispose()
                Exit Sub
            End If
            ' An update changes only the limit and the four rates. It is keyed on both TCSid and
            ' payeeid, so the collectee category and the category text stay as first saved.
            cmd.CommandText = "UPDATE TCSpayeelist SET limitto=@limitto, TCS=@TCS" _
                              & ", surcharge=@surcharge, educess=@educess" _
                              & ", shecess=@shecess WHERE TCSid=@TCSid and payeeid=@payeeid"
            cmd.Parameters.AddWithValue("@limitto", CType(TextEdit5.Text, Decimal))
            cmd.Parameters.AddWithValue("@TCS", CType(TextEdit6.Text, Decimal))
            cmd.Parameters.AddWithValue("@surcharge", CType(TextEdit7.Text, Decimal))
            cmd.Parameters.AddWithValue("@educess", CType(TextEdit8.Text, Decimal))
            cmd.Parameters.AddWithValue("@shecess", CType(TextEdit9.Text, Decimal))
            cmd.Parameters.AddWithValue("@TCSid", TaxDedID)
            cmd.Parameters.AddWithValue("@payeeid", TCSPayeeID)
            cmd.ExecuteNonQuery()
        End If
        trans.Commit()
        MsgBox("Saved Successfully..!!")
        trans = Nothing
        cmd = Nothing
        objConn.Close()
        objConn.Dispose()
        ' After a successful commit the reset is triggered, which clears every field and sets both
        ' IDs back to 0.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' trans is still Nothing if the failure happened before BeginTransaction, for example when
        ' Open fails. In that case there is nothing to roll back.
        If trans IsNot Nothing Then trans.Rollback()
        objConn.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Hides the save panel and sends the user back to the limit field to change the values before
    ''' saving.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit5.Focus()
        GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' Deleting needs the RDelete right and a loaded row (TCSPayeeID not 0), then a Yes to the
    ''' confirmation. These checks run before any connection is opened, so leaving early needs no
    ''' cleanup.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If TCSPayeeID = 0 Then
            MsgBox("Please Select COLLECTEE GATEGORY..!!", MsgBoxStyle.Information, "COLLECTEE GATEGORY..?!")
            Exit Sub
        End If
        Dim result As MsgBoxResult
        result = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim strConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim objConn As New SqlConnection(strConnection)
        Dim cmd As New SqlCommand()
        objConn.Open()
        cmd.Connection = objConn
        Dim trans As SqlTransaction
        trans = objConn.BeginTransaction()
        cmd.Transaction = trans
        ' The delete uses the same two-part key as the update, TCSid and payeeid, so only the
        ' loaded row is removed.
        cmd.CommandText = "DELETE FROM TCSpayeelist WHERE TCSid=@TCSid and payeeid=@payeeid"
        cmd.Parameters.AddWithValue("@TCSid", TaxDedID)
        cmd.Parameters.AddWithValue("@payeeid", TCSPayeeID)
        cmd.ExecuteNonQuery()
        trans.Commit()
        MsgBox("Deleted Successfully..!!")
        trans = Nothing
        cmd = Nothing
        objConn.Close()
        objConn.Dispose()
        ' On success the form is reset in the same way as after a save.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        If trans IsNot Nothing Then trans.Rollback()
        If objConn IsNot Nothing Then objConn.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Closing the form also disposes it and calls FlushMemory.
    ''' </summary>
    Private Sub TCSCategory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The table adapters are pointed at the MyConnectionString setting before anything is filled.
    ''' Then the full collectee list and the category list are loaded.
    ''' </summary>
    Private Sub TCSCategory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("TCS Payee Master")
        TATcsCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TATCSPayeeListQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATCSPayeeListQuery.FillByAllPayee(EasyaccountDataSet.TCSPayeeListQuery)
        Me.TATcsCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
    End Sub


    ''' <summary>
    ''' The New menu item does the same as the reset toolbar button.
    ''' </summary>
    Private Sub NewTCSPayeeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewTCSPayeeToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub


    ''' <summary>
    ''' The Delete menu item runs the delete toolbar button, with all of its rights and selection
    ''' checks.
    ''' </summary>
    Private Sub DeleteTCSPayeeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteTCSPayeeToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Picking a collectee category from the dropdown runs the same lookup as pressing Enter or Tab
    ''' in the box. So choosing an existing entry loads its values and payeeid, and disables the
    ''' box, straight away.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Try
            Dim strConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using objConn As New sqlConnection(strConnection)
            Dim reader1 As SqlDataReader
            Dim cmd1 As SqlCommand
            objConn.Open()
            cmd1 = New SqlCommand("SELECT * FROM TCSpayeelist WHERE TCSid=@TCSid AND payeecat=@payeecat", objConn)
            cmd1.Parameters.AddWithValue("@TCSid", TaxDedID)
            cmd1.Parameters.AddWithValue("@payeecat", Trim(ComboBoxEdit1.Text))
            reader1 = cmd1.ExecuteReader()
            If reader1.HasRows Then
                reader1.Read()
                TextEdit5.Text = Format(reader1("limitto"), "0.00")
                TextEdit6.Text = Format(reader1("TCS"), CSGenDecNos)
                TextEdit7.Text = Format(reader1("surcharge"), CSGenDecNos)
                TextEdit8.Text = Format(reader1("educess"), CSGenDecNos)
                TextEdit9.Text = Format(reader1("shecess"), CSGenDecNos)
                TCSPayeeID = reader1("payeeid")
                TextEdit5.Focus()
                ComboBoxEdit1.Enabled = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            Else
                TextEdit5.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Text = ""
            End If
            reader1.Close()
            End Using

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Typed collectee characters go through TCase in the same way as the category box.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    ''' <summary>
    ''' Tab is changed to None before the base class sees it, so the form does not move focus on its
    ''' own. Tab then reaches the KeyDown handlers, which treat it like Enter. Escape asks for
    ''' confirmation and, on Yes, disposes the form and calls FlushMemory.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim result As MsgBoxResult
            result = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub TextEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit7.EditValueChanged

    End Sub
End Class
