' Sets up an attendance form: its date range and time formats, a list of active employees,
' keyboard and close handling, and in-place editing of a daily attendance grid. Clicking an
' editable grid cell lays one of four editor controls over that cell, preloaded with the cell's
' value, and gives it focus. Clicks are ignored while the shared DataLoad flag is True, which
' LoadSetting clears at startup. Both Escape and closing the form dispose it and then call
' MemoryManagement.FlushMemory.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Tab is swapped for Keys.None before the base call, so Tab never moves focus between
    ''' controls. Escape asks for confirmation and disposes the form only on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim pResult As MsgBoxResult
            pResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If pResult = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub Attendance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub Attendance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSetting()
    End Sub
    ''' <summary>
    ''' Refills ComboBoxEdit3 with one LedList per active employee, ordered by name, each built from
    ''' the name and the numeric id. With no matching rows the list is left empty.
    ''' </summary>
    Private Function LoadEmployees()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using pSqlConnection As New SqlConnection(myConnectionString)
            pSqlConnection.Open()
            Dim pSQL As String
            Dim pSqlCommand As SqlCommand
            pSQL = "SELECT empname, empid FROM empmaster WHERE active='True' ORDER BY empname"
            pSqlCommand = New SqlCommand(pSQL, pSqlConnection)
            ' CloseConnection closes the connection when the reader closes. The Using block also
            ' disposes the connection whether or not a read fails.
            Dim pDataReader As SqlDataReader = pSqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With pDataReader
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit3.Properties.Items.Add(New LedList(CStr(.Item("empname")), CInt(.Item("empid"))))
                    Loop
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Resets the DataLoad and modkey flags, then limits both date pickers to the CSFromDate to
    ''' CSToDate range and starts them on CSLastDate.
    ''' </summary>
    Private Sub LoadSetting()
        DataLoad = False
        ' The "t" format string shows the two time editors' values as a short time.
        TextEdit2.Properties.DisplayFormat.FormatString = "t"
        TextEdit3.Properties.DisplayFormat.FormatString = "t"

        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate

        modkey = False
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
    End Sub
    ''' <summary>
    ''' Columns 0 to 3 are never editable. A row whose leaveappidcol or tournocol value is above
    ''' zero cannot be edited at all.
    ''' </summary>
    Private Sub DGVDayAttendance_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDayAttendance.CellClick
        If DataLoad Then Exit Sub
        With DGVDayAttendance
            If e.RowIndex >= 0 Then
                If e.ColumnIndex < 4 Then Exit Sub
                If CInt(.Item("leaveappidcol", e.RowIndex).Value) > 0 Then Exit Sub
                If CInt(.Item("tournocol", e.RowIndex).Value) > 0 Then Exit Sub
                If e.ColumnIndex = 4 Then
                    If (.Item(e.ColumnIndex, e.RowIndex).Value <> "") Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Else
                        ' Uses the current row's index, not e.RowIndex. For example, row 3 gives
                        ' (3 - 1) Mod 2 = 0 and selects item 1, while row 2 gives 1 and selects
                        ' item 0. Row 0 gives -1, because VB Mod keeps the sign, so it selects
                        ' item 0.
                        If ((.CurrentRow.Index - 1) Mod 2 = 0) Then
                            ComboBoxEdit1.SelectedIndex = 1
                        Else
                            ComboBoxEdit1.SelectedIndex = 0
                        End If
                    End If
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the combo over the cell in the grid's container. Width and height
                    ' come from the current cell.
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                ' Columns 5, 6 and 7 follow the same overlay pattern with TextEdit2, TextEdit3 and
                ' TextEdit1. The first two show their values in short-time format.
                If e.ColumnIndex = 5 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If

                If e.ColumnIndex = 7 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
            End If
        End With
    End Sub
End Class
