' Maintains rows of the FBTlist table, where each row ties an assessee type name to a category and
' carries four rates: fbt, surcharge, educess and shecess. The user first picks a category from a
' grid that is filtered as they type in TextEdit1, which sets FBTID. Entering a type name in
' TextEdit4 then looks for an existing row under that category and, if one is found, loads its
' rates and FBTTypeID. Enter or Tab walks the rate boxes TextEdit6 to TextEdit9, checking each
' before moving on, and the last one reveals the save panel. Saving or deleting runs in a
' transaction and then resets the form through ToolStripButton1, which rebuilds every control and
' zeroes both ids.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors.DXErrorProvider

Public Class FBTTypeList
    ''' <summary>
    ''' Id of the category picked from the category grid. It is 0 until a row is picked and after
    ''' every reset.
    ''' </summary>
    Dim FBTID As Integer
    ''' <summary>
    ''' The typeid read from FBTlist when the typed assessee type matches a row of the picked
    ''' category. It stays 0 when there is no match. Saving inserts when it is 0 and updates
    ''' otherwise.
    ''' </summary>
    Dim FBTTypeID As Integer

    ''' <summary>
    ''' Shows the category grid and refills it. A blank or whitespace-only box loads every category
    ''' through FillByFBTCat, and any other text goes through FillByFBTCatLike. A failed fill only
    ''' shows its message, and the grid keeps whatever rows it already held.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        FBTCatQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAFBTCatQuery.FillByFBTCat(EasyaccountDataSet.FBTCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAFBTCatQuery.FillByFBTCatLike(EasyaccountDataSet.FBTCatQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the grid so a row can be chosen with the arrow keys, and an
    ''' empty grid leaves focus here. Enter or Tab accepts the grid's current row. With no rows, it
    ''' warns through the blinking status label, the error icon and a message box instead.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If FBTCatQueryDataGridView.RowCount > 0 Then
                FBTCatQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If FBTCatQueryDataGridView.RowCount > 0 Then
                With FBTCatQueryDataGridView
                    ' CurrentRow is safe to read here because of the RowCount check above. The
                    ' same four column names are read in FBTCatQueryDataGridView_KeyDown, so a
                    ' renamed column must be changed in both places.
                    TextEdit1.Text = .Item("fbtcatcol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("sectioncodecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("percentagecol", .CurrentRow.Index).Value
                    FBTID = .Item("fbtIDCol", .CurrentRow.Index).Value
                    TextEdit4.Focus()
                    FBTCatQueryDataGridView.Visible = False
                    ' Locking the box keeps FBTID in step with the category shown. Only the reset
                    ' in ToolStripButton1_Click, which recreates the controls, makes it editable
                    ' again.
                    TextEdit1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    Timer1.Enabled = False
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Select FBT GATEGORY..!!"
                ' Timer1_Tick flips the label's visibility on each tick, so the warning blinks
                ' until a later successful step turns the timer off and hides the label.
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit1, "Please Select FBT GATEGORY..!!", ErrorType.Information)
                MessageBox.Show("Please Select FBT GATEGORY..!!", "FBT GATEGORY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is passed to CurBalance.TCase together with the current text, and
        ' the returned character replaces the key that was pressed.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Refilters on every change using the same rule as TextEdit1_GotFocus. This also runs when
    ''' accepting a row writes the category name into the box, so the grid is then filtered by that
    ''' name.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAFBTCatQuery.FillByFBTCat(EasyaccountDataSet.FBTCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TAFBTCatQuery.FillByFBTCatLike(EasyaccountDataSet.FBTCatQuery, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Blocks leaving the box, by mouse as well as by keyboard, while it is blank or while the
    ''' filter has left no rows in the grid.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If FBTCatQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads FBTListQuery for the current FBTID each time this box is entered. Before any
    ''' category is picked, FBTID is 0.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        TAFBTListQuery.FillByTypeName(EasyaccountDataSet.FBTListQuery, FBTID)
    End Sub

    ''' <summary>
    ''' A blank name is refused and keeps focus here. Otherwise the trimmed name is looked up under
    ''' FBTID. On a match, the stored rates and typeid are loaded and the name box is locked, so the
    ''' name cannot drift from FBTTypeID. With no match, focus moves on, the rate boxes keep their
    ''' contents and FBTTypeID keeps its value, so after a reset it is 0 and saving inserts a new
    ''' row.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit4.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select/Type ASSESSE TYPE NAME..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit4, "Please Select/Type ASSESSE TYPE NAME..!!", ErrorType.Information)
                MessageBox.Show("Please Select/Type ASSESSE TYPE NAME..!!", "ASSESSE TYPE NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit4.Focus()
                Exit Sub
            End If

            Try
                Dim cn As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim xcn As New SqlConnection(cn)
                Dim xcs As SqlCommand
                Dim xcr As SqlDataReader
                xcn.Open()
                ' The match is on typename within the picked category. The first row found
                ' supplies the rates and FBTTypeID.
                xcs = New SqlCommand("SELECT * FROM FBTlist WHERE typename=@typename and fbtid=@fbtid", xcn)
                xcs.Parameters.AddWithValue("@typename", Trim(TextEdit4.Text))
                xcs.Parameters.AddWithValue("@fbtid", FBTID)
                xcr = xcs.ExecuteReader
                If xcr.HasRows Then
                    xcr.Read()
                    TextEdit6.Text = Format(xcr("fbt"), CSGenDecNos)
                    TextEdit7.Text = Format(xcr("surcharge"), CSGenDecNos)
                    TextEdit8.Text = Format(xcr("educess"), CSGenDecNos)
                    TextEdit9.Text = Format(xcr("shecess"), CSGenDecNos)
                    ' Worked example: if the name matches a row under category 5 that has typeid
                    ' 12, FBTTypeID becomes 12, and SimpleButton1_Click then updates the row where
                    ' fbtid=5 and typeid=12.
                    FBTTypeID = xcr("typeid")
                    TextEdit6.Focus()
                    TextEdit4.Enabled = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False

                    DxErrorProvider1.ClearErrors()
                    Exit Sub
                Else
                    TextEdit6.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Text = ""
                End If

            Catch ex As Exception
                ' Errors from reading the setting, opening the connection or running the query are
                ' shown as description and number. Focus stays in the name box.
                MsgBox(Err.Description & " - " & Err.Number)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
    End Sub

    ''' <summary>
    ''' Each tick toggles the label, which produces the blink used by every warning on this form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the form by disposing every component and control and then calling
    ''' InitializeComponent to build them again. This clears all text, re-enables the locked boxes
    ''' and hides the save panel. Disposing a control removes it from Controls, so the loop always
    ''' takes index 0 until the collection is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()

        Me.Text = FText("FBT Type List")

        ' The rebuilt table adapters are new objects and Load does not run again, so their
        ' connection strings must be set here as well as in FBTTypeList_Load.
        TAFBTCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAFBTListQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' Zeroing both ids here makes the next save an insert unless a new name lookup finds a
        ' match.
        FBTID = 0
        FBTTypeID = 0

        TAFBTCatQuery.FillByFBTCat(EasyaccountDataSet.FBTCatQuery)
        TAFBTListQuery.FillByAllTypeName(EasyaccountDataSet.FBTListQuery)


        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Closes the form by disposing it and then calling FlushMemory. ToolStripButton3 and
    ''' FormClosing do the same.
    ''' </summary>
    Private Sub ExiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExiToolStripMenuItem.Click
        Me.Dispose()
        Call FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        Call FlushMemory()
    End Sub

    ''' <summary>
    ''' The fbt rate must be above zero, unlike the other three rates, which may be zero. Val reads
    ''' only a leading number, so text such as "abc" gives 0 and is refused. An accepted value is
    ''' rewritten with two decimals, so "7.5" becomes "7.50".
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit6.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type FBT %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit6, "Please Type FBT %..!!", ErrorType.Information)
                MessageBox.Show("Please Type FBT %..!!", "FBT %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
    ''' Repeats the KeyDown check so that the mouse cannot leave an fbt rate of zero or less behind.
    ''' </summary>
    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If Val(TextEdit6.Text) <= 0 Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The surcharge may be zero but not negative, so "0" passes and becomes "0.00".
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit7.Text) < 0 Then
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
    ''' Stops focus leaving the box while the surcharge is negative.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Val(TextEdit7.Text) < 0 Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The educational cess follows the same rule as the surcharge: zero is allowed, a negative
    ''' value is refused.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit8.Text) < 0 Then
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
    ''' Stops focus leaving the box while the educational cess is negative.
    ''' </summary>
    Private Sub TextEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit8.Validating
        If Val(TextEdit8.Text) < 0 Then
            e.Cancel = True
            TextEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The last rate. Zero is allowed, a negative value is refused. Once accepted, GroupControl3 is
    ''' shown and focus goes to SimpleButton1, so saving is offered only after every rate box has
    ''' been passed with Enter or Tab.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit9.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type SHE CESS %..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit9, "Please Type SHE CESS %..!!", ErrorType.Information)
                MessageBox.Show("Please Type SHE CESS %..!!", "SHE CESS %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit9.Focus()
            Else
                TextEdit9.Text = FormatNumber(TextEdit9.Text, 2)
                GroupControl3.Visible = True
                SimpleButton1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DxErrorProvider1.ClearErrors()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops focus leaving the box while this last rate is negative.
    ''' </summary>
    Private Sub TextEdit9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit9.Validating
        If Val(TextEdit9.Text) < 0 Then
            e.Cancel = True
            TextEdit9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves on its own connection inside a transaction. On a missing right, the unused transaction
    ''' is rolled back and the connection disposed before leaving. Any runtime error jumps to L0.
    ''' The form is reset only after a successful commit, so a failed save leaves the user's entries
    ''' in place.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0
        Dim cn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim xcn As New SqlConnection(cn)
        Dim xcs As New SqlCommand
        xcn.Open()
        xcs.Connection = xcn

        Dim xtrans As SqlTransaction
        xtrans = xcn.BeginTransaction
        xcs.Transaction = xtrans

        ' The branch depends on FBTTypeID alone. Insert needs the "RSave" right and update needs
        ' "RModify", both checked against this form's name.
        If FBTTypeID = 0 Then
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", vbInformation + vbOKOnly, "NO RIGHTS..!!")
                xtrans.Rollback()
                xcn.Dispose()
                Exit Sub
            End If
            ' The category id and the four rates are written into the SQL text, and only the type
            ' name is passed as a parameter. CDec converts each rate box, and non-numeric text
            ' there raises an error that ends at L0.
            xcs.CommandText = "INSERT INTO [dbo].[FBTlist] " & _
            "([fbtid], [typename], [fbt], [surcharge], [educess], [shecess]) " & _
            "VALUES (" & _
            FBTID & ", @typename, " & _
            CDec(TextEdit6.Text) & ", " & _
            CDec(TextEdit7.Text) & ", " & _
            CDec(TextEdit8.Text) & ", " & _
            CDec(TextEdit9.Text) & ");"
            xcs.Parameters.AddWithValue("@typename", Trim(TextEdit4.Text))
            xcs.ExecuteNonQuery()
        Else
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", vbInformation + vbOKOnly, "NO RIGHTS..!!")
                xtrans.Rollback()
                xcn.Dispose()
                Exit Sub
            End If
            ' Both keys must match: the picked category and the type found under it.
            xcs.CommandText = "UPDATE FBTlist SET " & _
            "fbt=" & CDec(TextEdit6.Text) & ", " & _
            "surcharge=" & CDec(TextEdit7.Text) & ", " & _
            "educess=" & CDec(TextEdit8.Text) & ", " & _
            "shecess=" & CDec(TextEdit9.Text) & " " & _
            "WHERE fbtid=" & FBTID & " and typeid=" & FBTTypeID
            xcs.ExecuteNonQuery()
        End If

        xtrans.Commit()
        MsgBox("Saved Successfully..!!")
        xtrans = Nothing : xcs = Nothing : xcn.Close() : xcn.Dispose()

        ' Reuses the reset, so the next entry starts with FBTID and FBTTypeID both at 0.
        ToolStripButton1.PerformClick()

        Exit Sub
L0:
        ' xtrans is Nothing when the failure comes before BeginTransaction. It is also Nothing
        ' after a commit, because it is cleared at that point, so an error raised during the reset
        ' does not try to roll back work that was already committed.
        If xtrans IsNot Nothing Then xtrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Cancels the save panel and returns to the first rate box so the rates can be edited again.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit6.Focus()
        GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes after a Yes answer. The row must match the category, the type id and the trimmed
    ''' name all at once. The success message appears only when at least one row was removed, but
    ''' the form is reset in either case. Errors roll back and leave the form as it is.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        Dim Smg As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", vbYesNo, "DELETE,,?!")
        If Smg = MsgBoxResult.No Then Exit Sub

        Dim cn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim xcn As New SqlConnection(cn)
        Dim xcs As New SqlCommand
        xcn.Open()
        xcs.Connection = xcn

        Dim xtrans As SqlTransaction
        xtrans = xcn.BeginTransaction
        xcs.Transaction = xtrans

        xcs.CommandText = "DELETE FROM FBTlist WHERE fbtid=" & FBTID & " and typeid=" & FBTTypeID & " and typename=@typename"
        xcs.Parameters.AddWithValue("@typename", Trim(TextEdit4.Text))
        Dim num As Integer = xcs.ExecuteNonQuery()

        xtrans.Commit()
        If num > 0 Then MsgBox("Deleted Successfully..!!")
        xtrans = Nothing : xcs = Nothing : xcn.Close() : xcn.Dispose()

        ToolStripButton1.PerformClick()
        Exit Sub

L0:
        If xtrans IsNot Nothing Then xtrans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' The menu items reuse the toolbar buttons through PerformClick, so reset and delete each keep
    ''' a single code path.
    ''' </summary>
    Private Sub NewTCSPayeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTCSPayeeToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteTCSPayeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTCSPayeeToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Accepting a row from inside the grid does the same copying and locking as pressing Enter in
    ''' TextEdit1.
    ''' </summary>
    Private Sub FBTCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FBTCatQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With FBTCatQueryDataGridView
                TextEdit1.Text = .Item("fbtcatcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("sectioncodecol", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("percentagecol", .CurrentRow.Index).Value
                FBTID = .Item("fbtIDCol", .CurrentRow.Index).Value
                TextEdit4.Focus()
                FBTCatQueryDataGridView.Visible = False
                TextEdit1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Timer1.Enabled = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Disposes the form and calls FlushMemory when the form closes.
    ''' </summary>
    Private Sub FBTTypeList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        Call FlushMemory()
    End Sub

    ''' <summary>
    ''' Tab is replaced with None before the base call, so the form itself does not move focus on
    ''' Tab. The KeyDown handlers above treat Tab like Enter. Escape asks for confirmation and
    ''' disposes the form on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim StrX As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If StrX = Windows.Forms.DialogResult.Yes Then
                Me.Dispose()
                Call FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Sets only the title and the adapters' connection strings. The grids are first filled when
    ''' TextEdit1 gains focus or when the form is reset.
    ''' </summary>
    Private Sub FBTTypeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("FBT Type List")
        TAFBTCatQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAFBTListQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub
End Class
