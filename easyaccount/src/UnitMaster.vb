' Maintains rows of the unitmast table. The user picks a unit type in ComboBoxEdit1. A "Single"
' unit is typed straight into TextEdit4. Any other type is built from a main unit, a count and an
' inner unit, each chosen from a popup grid (DataGridView2) of Single units. Those three are
' composed into TextEdit4 as "Main (Nos Inner)". The user then sets decimal places and an active
' flag, and saves by an update-or-insert transaction keyed on the unit name, or deletes by that
' name. Enter/Tab handlers step focus from field to field, and Validating handlers hold focus
' until a field passes its check. Shared fields carry the popup's filter pattern and which field
' opened it. ToolStripButton1 rebuilds the form after each save or delete.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Threading
Imports DevExpress.XtraEditors

Public Class UnitMaster
    ''' <summary>
    ''' Which field the popup grid serves: 1 when the arrow keys moved focus into it from TextEdit1,
    ''' 2 when they came from TextEdit3. DataGridView2_KeyDown reads it to decide where a picked
    ''' value goes. It keeps its value after a pick. At its initial 0, Enter in the grid fills
    ''' nothing.
    ''' </summary>
    Dim Grid2 As Byte
    ''' <summary>
    ''' LIKE pattern for the popup query: the trimmed text plus "%", giving a prefix match. For
    ''' example "Bo" becomes "Bo%", which matches "Box" and "Bottle". Empty text is never used as a
    ''' filter, because the empty branches run the unfiltered query.
    ''' </summary>
    Dim inp As String
    Private Sub UnitMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub

    ''' <summary>
    ''' The adapter's connection string must be set from configuration before the first Fill. Fill
    ''' then loads the dataset table for the default type "Single". The popup grid is bound to all
    ''' Single units up front.
    ''' </summary>
    Private Sub UnitMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("Unit Master")
        ComboBoxEdit1.Text = "Single"
        TAUnitMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAUnitMast.Fill(Me.EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text)

        ' Only SqlException is caught here, so any other error from GetData or the column setup
        ' passes on to the caller.
        Try
            With DataGridView2
                .AutoGenerateColumns = True
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' order by unit")
                .DataSource = UnitMastBindingSource
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .BorderStyle = BorderStyle.Fixed3D
                ' The columns are generated from the query, so the single column exists only after
                ' the binding above. Its header comes from the SQL alias 'Unit Name'.
                .Columns(0).Width = 350
                .Columns(0).Name = "Unit Name"

            End With
        Catch ex As SqlException
            MessageBox.Show("UNIT NAME NOT FOUND...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub
    Private Shared Function GetData(ByVal sqlCommand As String, Optional ByVal likeValue As String = Nothing) As DataTable

        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")


        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand(sqlCommand, connection)
        If likeValue IsNot Nothing Then
            command.Parameters.AddWithValue("@inp", likeValue)
        End If
        Dim adapter As New SqlDataAdapter
        adapter.SelectCommand = command
        Dim table As New DataTable
        ' Invariant culture keeps the table's sorting and comparisons independent of the machine's
        ' regional settings.
        table.Locale = System.Globalization.CultureInfo.InvariantCulture
        adapter.Fill(table)
        Return table
    End Function

    ''' <summary>
    ''' Resets the form to its designer state. It disposes every control and component, then runs
    ''' InitializeComponent again. Assigning the WithEvents fields anew in InitializeComponent
    ''' rewires the Handles clauses. Save and delete call this through PerformClick to clear the
    ''' form after success. Unlike Load, it does not rebind DataGridView2; that happens when
    ''' TextEdit1 or TextEdit3 gets focus.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent creates a fresh adapter, so the configured connection string and the
        ' title must be applied again before the Fill below.
        TAUnitMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = GeneralSetting.FText("Unit Master")
        ComboBoxEdit1.Focus()
        ComboBoxEdit1.Text = "Single"
        Me.TAUnitMast.Fill(Me.EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text)

    End Sub


    ''' <summary>
    ''' Opens the dropdown as soon as the combo gets focus, so the type can be chosen by keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' The chosen type decides which inputs are live. Single enables only TextEdit4, where the name
    ''' is typed directly, and disables GroupControl2. Any other type enables GroupControl2 and
    ''' disables TextEdit4, so the name can only be composed from the main unit, count and inner
    ''' unit. The dataset is then refilled for the new type.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit1.Text = "Single" Then
                TextEdit4.Enabled = True
                TextEdit4.Focus()
                GroupControl2.Enabled = False
            Else
                GroupControl2.Enabled = True
                TextEdit1.Focus()
                TextEdit4.Enabled = False
            End If
            Me.TAUnitMast.Fill(Me.EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text)

        End If

    End Sub

    ' Main UNIT NAME ENTRY
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' The popup is placed under TextEdit1. With empty text it lists every Single unit;
        ' otherwise it lists those starting with the typed prefix. The dataset is refilled by main
        ' unit alongside it.
        DataGridView2.Visible = True
        DataGridView2.Location = New Point(24, 139)
        inp = Trim(TextEdit1.Text) + "%"


        If Trim(TextEdit1.Text) = "" Then
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' order by unit")
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.Fill(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text)
        Else
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' and unit like @inp order by unit", inp)
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.FillByMainUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text)

        End If
    End Sub
    ''' <summary>
    ''' Up/Down hand focus to the popup only when it has rows, and record Grid2 = 1 so a pick there
    ''' returns to TextEdit1. Enter/Tab accepts the popup's current row. Because the popup is
    ''' filtered by prefix, that row matches the typed start of a name.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView2.RowCount > 0 Then
                DataGridView2.Focus()
                Grid2 = 1
            Else
                TextEdit1.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If DataGridView2.RowCount > 0 Then
                ' Setting Text here fires TextEdit1_TextChanged, which re-queries the popup with
                ' the full chosen name as its prefix.
                TextEdit1.Text = DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value
                TextEdit2.Focus()
                ' Composes the unit name. For example, main "Box", count "12" and inner "Pcs" give
                ' "Box (12 Pcs)". At this point the count and inner unit may still be empty,
                ' giving "Box ( )". Later steps rebuild the name as they are filled.
                TextEdit4.Text = Trim(TextEdit1.Text) & " (" & Trim(TextEdit2.Text) & " " & Trim(TextEdit3.Text) & ")"
                DataGridView2.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                TextEdit1.Text = ""
                ToolStripStatusLabel1.Text = "Please Select Main Unit Name..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select Main Unit Name..!!")
                MessageBox.Show("Please Select Main Unit Name..!!", "MAIN UNIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Both branches run the same refill by main unit, so the result does not depend on whether
    ''' TextEdit2 is empty. A failure is shown as a message instead of propagating.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus

        If Trim(TextEdit2.Text) = "" Then
            Try
                TAUnitMast.FillByUnitNos(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            Try
                TAUnitMast.FillByUnitNos(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The count must be numeric and not negative; zero passes. The two failure branches differ
    ''' only in their test and show the same message.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit2.Text) Then
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Type NUMBER OF UNITS..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type NUMBER OF UNITS..!!")
                MessageBox.Show("Please Type NUMBER OF UNITS..!!", "UNIT NOS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
            ElseIf Val(TextEdit2.Text) < 0 Then
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Type NUMBER OF UNITS..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type NUMBER OF UNITS..!!")
                MessageBox.Show("Please Type NUMBER OF UNITS..!!", "UNIT NOS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()

            Else
                TextEdit3.Focus()
                ' Default decimal places equal the digit count of (count − 1). For example, 12
                ' gives 11, which is "11", so 2; 100 gives 99, so 2; 1000 gives 3; 1 gives 0, so
                ' 1; 0 gives "-1", so 2. A fractional count such as 1.5 gives "0.5", so 3.
                TextEdit6.Text = Len(CStr(Val(TextEdit2.Text) - 1))
                ' Rebuilds the composed name now that the count is known.
                TextEdit4.Text = Trim(TextEdit1.Text) & " (" & Trim(TextEdit2.Text) & " " & Trim(TextEdit3.Text) & ")"

                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same refill as TextEdit2_GotFocus on every change to the count, including changes
    ''' made in code.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged

        If Trim(TextEdit2.Text) = "" Then
            Try
                TAUnitMast.FillByUnitNos(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            Try
                TAUnitMast.FillByUnitNos(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The popup moves to x = 242 to sit under TextEdit3 and lists Single units filtered by the
    ''' inner unit's prefix. CInt needs TextEdit2 to hold a number. TextEdit2_Validating keeps focus
    ''' there until it does, so focus normally reaches this field only with a numeric count.
    ''' </summary>
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        DataGridView2.Visible = True
        DataGridView2.Location = New Point(242, 139)
        inp = Trim(TextEdit3.Text) + "%"
        If Trim(TextEdit3.Text) = "" Then
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' order by unit")
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.FillOrdbyInnerUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text, CInt(TextEdit2.Text))
        Else
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' and unit like @inp order by unit", inp)
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.FillByInnerUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, CInt(TextEdit2.Text), TextEdit1.Text, TextEdit3.Text)

        End If
    End Sub
    ''' <summary>
    ''' Mirrors TextEdit1_KeyDown, with Grid2 = 2 so a pick made inside the popup comes back to
    ''' TextEdit3.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView2.RowCount > 0 Then
                DataGridView2.Focus()
                Grid2 = 2
            Else
                TextEdit3.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView2.RowCount > 0 Then
                ' Setting Text fires TextEdit3_TextChanged, which refills the dataset through
                ' FillByInnerUnit. That happens before DataGridView1 is read below.
                TextEdit3.Text = DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value
                TextEdit4.Text = Trim(TextEdit1.Text) & " (" & Trim(TextEdit2.Text) & " " & Trim(TextEdit3.Text) & ")"
                TextEdit6.Focus()
                ' When DataGridView1 has a current row, its stored decimal places and active flag
                ' are copied in, so an existing compound unit shows its saved settings. Otherwise
                ' TextEdit6 keeps the default set from the count.
                If DataGridView1.RowCount > 0 Then
                    TextEdit6.Text = DataGridView1.Item("Decimal1", DataGridView1.CurrentRow.Index).Value
                    CheckEdit1.Checked = DataGridView1.Item("active1", DataGridView1.CurrentRow.Index).Value
                End If

                DataGridView2.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' No Single unit matches the typed inner unit. The same clear-and-warn steps as
                ' for the main unit follow.
                TextEdit3.Text = ""
                ToolStripStatusLabel1.Text = "Please Select Inner Unit Name..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit3, "Please Select Inner Unit Name..!!")
                MessageBox.Show("Please Select Inner Unit Name..!!", "INNER UNIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit3.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same queries as TextEdit3_GotFocus, run on each change without moving or showing the popup.
    ''' It has the same need for a numeric TextEdit2.
    ''' </summary>
    Private Sub TextEdit3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.TextChanged
        inp = Trim(TextEdit3.Text) + "%"
        If Trim(TextEdit3.Text) = "" Then
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' order by unit")
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.FillOrdbyInnerUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text, CInt(TextEdit2.Text))
        Else
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' and unit like @inp order by unit", inp)
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.FillByInnerUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, CInt(TextEdit2.Text), TextEdit1.Text, TextEdit3.Text)

        End If
    End Sub

    ''' <summary>
    ''' Empty text refills the dataset for the chosen type. Otherwise FillByUnit gets the typed name
    ''' and the literal "Single" in that order. Errors are shown, not raised.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        If Trim(TextEdit4.Text) = "" Then
            Try
                TAUnitMast.Fill(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            Try
                TAUnitMast.FillByUnit(EasyaccountDataSet.UnitMast, TextEdit4.Text, "Single")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Up/Down move into DataGridView1 when it has rows. Enter/Tab requires a non-empty name. Every
    ''' accepted path moves to TextEdit6 and clears the error state. Only an exact match with the
    ''' current row's Unit1 also loads that row's decimal places.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView1.RowCount > 0 Then
                DataGridView1.Focus()

            Else
                TextEdit4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit4.Text) <> "" Then
                If DataGridView1.RowCount > 0 Then
                    ' Both sides are trimmed text compared as strings. An existing unit is
                    ' recognised only when the current row of DataGridView1 holds exactly this
                    ' name.
                    If Trim(TextEdit4.Text) = DataGridView1.Item("Unit1", DataGridView1.CurrentRow.Index).Value Then
                        TextEdit6.Text = DataGridView1.Item("Decimal1", DataGridView1.CurrentRow.Index).Value
                        TextEdit6.Focus()
                        Timer1.Enabled = False
                        ErrorProvider1.Clear()
                        ToolStripStatusLabel1.Visible = False
                    Else
                        TextEdit6.Focus()
                        Timer1.Enabled = False
                        ErrorProvider1.Clear()
                        ToolStripStatusLabel1.Visible = False
                    End If

                Else
                    TextEdit6.Focus()
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False

                End If
            Else
                ToolStripStatusLabel1.Text = "Please Select/Type UNIT NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit4, "Please Select/Type UNIT NAME..!!")
                MessageBox.Show("Please Select/Type UNIT NAME..!!", "UNIT NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit4.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refills on each keystroke. Empty text lists the "Single" type regardless of the combo.
    ''' Otherwise FillByUnit gets the combo type then the typed name, the reverse of the order used
    ''' in TextEdit4_GotFocus.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                TAUnitMast.Fill(EasyaccountDataSet.UnitMast, "Single")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            Try
                TAUnitMast.FillByUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Keeps the popup in step with the main-unit text as it changes, whether typed or set by a
    ''' pick. Empty text shows every Single unit, and a prefix narrows the list and the dataset.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        inp = Trim(TextEdit1.Text) + "%"
        If Trim(TextEdit1.Text) = "" Then
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' order by unit")
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.Fill(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text)
        Else
            With DataGridView2
                UnitMastBindingSource.DataSource = GetData("SELECT unit as 'Unit Name' FROM unitmast WHERE Unittype='Single' and unit like @inp order by unit", inp)
                .DataSource = UnitMastBindingSource
            End With
            TAUnitMast.FillByMainUnit(EasyaccountDataSet.UnitMast, ComboBoxEdit1.Text, TextEdit1.Text)

        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave TextEdit1 while it is empty or its prefix matches no Single unit. This is
    ''' the same rule Enter/Tab enforces in TextEdit1_KeyDown.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If DataGridView2.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each tick flips the status label's visibility, which makes the message blink. Error paths
    ''' start the timer, and success paths stop it and hide the label, so the label never stays
    ''' shown after a fix.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not ToolStripStatusLabel1.Visible Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Enter/Tab inside the popup writes the current row to the field recorded in Grid2. It then
    ''' repeats the follow-up of that field's own Enter/Tab path: the composed name, the next focus,
    ''' and for the inner unit the saved settings from DataGridView1. With Grid2 at 0, nothing
    ''' happens.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Grid2 = 1 Then
                TextEdit1.Text = DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value
                TextEdit4.Text = Trim(TextEdit1.Text) & " (" & Trim(TextEdit2.Text) & " " & Trim(TextEdit3.Text) & ")"
                TextEdit2.Focus()
                DataGridView2.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
            If Grid2 = 2 Then
                TextEdit3.Text = DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value
                TextEdit4.Text = Trim(TextEdit1.Text) & " (" & Trim(TextEdit2.Text) & " " & Trim(TextEdit3.Text) & ")"
                TextEdit6.Focus()
                If DataGridView1.RowCount > 0 Then
                    TextEdit6.Text = DataGridView1.Item("Decimal1", DataGridView1.CurrentRow.Index).Value
                    CheckEdit1.Checked = DataGridView1.Item("active1", DataGridView1.CurrentRow.Index).Value
                End If

                DataGridView2.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rule as TextEdit2_KeyDown: numeric and at least 0. Val turns non-numeric text into 0
    ''' rather than failing, so evaluating both tests with Or is harmless.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The unit name may not be left empty. Its content is checked only against DataGridView1 in
    ''' TextEdit4_KeyDown.
    ''' </summary>
    Private Sub TextEdit4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit4.Validating
        If Trim(TextEdit4.Text) = "" Then
            e.Cancel = True
            TextEdit4.Focus()
        End If
    End Sub

    Private Sub TextEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit6.GotFocus

    End Sub

    ''' <summary>
    ''' Decimal places must be numeric and from 0 to 5 inclusive. For example "2" passes, while "6"
    ''' and "-1" are cleared with a warning. Only the range is tested, so "2.5" also passes. On
    ''' success, focus moves to the active checkbox.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit6.Text) Then
                TextEdit6.Text = ""
                ToolStripStatusLabel1.Text = "Please Type NO OF DECIMAL PLACES..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit6, "Please Type NO OF DECIMAL PLACES..!!")
                MessageBox.Show("Please Type NO OF DECIMAL PLACES..!!", "DECIMAL PLACES..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            ElseIf Val(TextEdit6.Text) < 0 Or Val(TextEdit6.Text) > 5 Then
                TextEdit6.Text = ""
                ToolStripStatusLabel1.Text = "Please Type NO OF DECIMAL PLACES..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit6, "Please Type NO OF DECIMAL PLACES..!!")
                MessageBox.Show("Please Type NO OF DECIMAL PLACES..!!", "DECIMAL PLACES..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()

            Else
                CheckEdit1.Focus()
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enforces the same 0–5 numeric range when focus tries to leave the field by any other route.
    ''' </summary>
    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If Not IsNumeric(TextEdit6.Text) Or Val(TextEdit6.Text) < 0 Or Val(TextEdit6.Text) > 5 Then
            e.Cancel = True
            TextEdit6.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Saves the record as an update-or-insert keyed on the trimmed name in TextEdit4, inside one
    ''' transaction. Any runtime error jumps to L0, which rolls back and reports Err. On success the
    ''' form is reset through ToolStripButton1.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo L0

        Dim connString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim affectedRows As Integer

        Dim sqlConnection1 As New SqlConnection(connString)
        sqlConnection1.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection1
        Dim trans As SqlTransaction
        ' The transaction starts before the rights check, so the denied path must roll it back and
        ' dispose the connection itself.
        trans = sqlConnection1.BeginTransaction
        cmd.Transaction = trans
        ' Saving is refused only when the user holds neither RSave nor RModify. Either right alone
        ' allows both the update and the insert.
        If Not GeneralSetting.HaveRight(Me.Name, "RSave") And Not GeneralSetting.HaveRight(Me.Name, "RModify") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            trans.Rollback()
            sqlConnection1.Dispose()
            Exit Sub

        End If

        ' An existing unit has only its decimal places and active flag changed. Its main unit,
        ' inner unit, count and type stay as stored.
        cmd.CommandText = "UPDATE unitmast SET decimal=@decimal, active=@active where unit=@unit"
        cmd.Parameters.AddWithValue("@decimal", Trim(TextEdit6.Text))
        ' CStr of the Boolean stores the flag as the text "True" or "False".
        cmd.Parameters.AddWithValue("@active", CStr(CheckEdit1.Checked))
        cmd.Parameters.AddWithValue("@unit", Trim(TextEdit4.Text))

        affectedRows = cmd.ExecuteNonQuery()
        ' No row had this name, so the same command becomes an INSERT. It reuses @unit, @decimal
        ' and @active from the UPDATE and adds the remaining fields.
        If affectedRows = 0 Then
            cmd.CommandText = "INSERT INTO [dbo].[unitmast] ([unit], [decimal], [mainunit], [innerunit], [unitnos], [unittype], [active]) VALUES (@unit, @decimal, @mainunit, @innerunit, @unitnos, @unittype, @active);"
            cmd.Parameters.AddWithValue("@mainunit", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@innerunit", Trim(TextEdit3.Text))
            ' Val yields 0 for an empty count, which is the case for a Single unit. The main and
            ' inner units are then stored as empty strings.
            cmd.Parameters.AddWithValue("@unitnos", Val(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@unittype", ComboBoxEdit1.Text)
            cmd.ExecuteNonQuery()
        End If
        trans.Commit()

        MsgBox("Saved Successfully..!!")
        trans = Nothing
        cmd = Nothing

        sqlConnection1.Close()
        sqlConnection1.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub

' trans is Nothing when the error came before BeginTransaction, and the check skips the rollback
' in that case.
L0:     If trans IsNot Nothing Then trans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If sqlConnection1 IsNot Nothing Then sqlConnection1.Dispose()
    End Sub

    ''' <summary>
    ''' Cancels the save confirmation. The panel is hidden and input restarts at the type selector.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ComboBoxEdit1.Focus()
        GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes every unitmast row whose unit equals the trimmed name in TextEdit4, after a rights
    ''' check and a Yes/No confirmation. The affected-row count is not read. An unmatched name
    ''' deletes nothing but still ends with the success message and the reset.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        On Error GoTo L0
        If Not GeneralSetting.HaveRight(Me.Name, "RDelete") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub

        End If
        Dim response As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")


        If response = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim connString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConnection1 As New SqlConnection(connString)
        sqlConnection1.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection1
        Dim trans As SqlTransaction
        trans = sqlConnection1.BeginTransaction
        cmd.Transaction = trans
        cmd.CommandText = "DELETE unitmast WHERE  unit=@unit"
        cmd.Parameters.AddWithValue("@unit", Trim(TextEdit4.Text))
        cmd.ExecuteNonQuery()
        trans.Commit()
        MsgBox("Successfully Deleted..!!")
        trans = Nothing
        cmd = Nothing

        sqlConnection1.Close()
        sqlConnection1.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub

' Errors can come before the connection or transaction exist, for example inside HaveRight. In
' those cases they are still Nothing, which these checks allow for.
L0:     If trans IsNot Nothing Then trans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If sqlConnection1 IsNot Nothing Then sqlConnection1.Dispose()

    End Sub

    ''' <summary>
    ''' The last input step. Enter/Tab shows the confirmation panel with the save button focused, so
    ''' a second Enter saves.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl3.Visible = True
            SimpleButton1.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Each typed character in TextEdit4, TextEdit3 and TextEdit1 is replaced by what
    ''' CurBalance.TCase returns for that character and the field's current text.
    ''' </summary>
    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub TextEdit3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit3.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Replacing Tab with Keys.None stops the base class from moving focus on Tab. Focus order is
    ''' then left to the Enter/Tab branches of the KeyDown handlers. Escape asks for confirmation
    ''' before the form is disposed.
    ''' </summary>
    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim response As MsgBoxResult
            response = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The DialogResult is tested against MsgBoxResult. Both enums give Yes the value 6, so
            ' the comparison holds.
            If response = MsgBoxResult.Yes Then


                Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Closes the form as the Escape path does, but without asking.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The menu items forward to the toolbar buttons, so each action has a single handler.
    ''' </summary>
    Private Sub NewUnitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUnitToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteUnitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteUnitToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Toggles the GroupControl7 panel. Each time it opens, it is sized to 463 × 450 at the form's
    ''' top-left corner and its data is reloaded.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Not (GroupControl7.Visible) Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(463, 450)
            GroupControl7.Location = New Point(0, 0)

            LoadGroupData()
        Else
            GroupControl7.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Opens a reader over gensetting and advances to its first row when one exists.
    ''' CommandBehavior.CloseConnection ties closing the connection to the reader, and the Using
    ''' block disposes the connection when the method ends.
    ''' </summary>
    Private Sub LoadGroupData()
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using connection As SqlConnection = New SqlConnection(connectionString)
            connection.Open()
            Dim Sel As String = "SELECT * FROM gensetting"
            Dim cmd As SqlCommand = New SqlCommand(Sel, connection)
            Dim dataReader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dataReader
                If .HasRows Then
                    .Read()

                End If
            End With
        End Using


    End Sub
End Class
