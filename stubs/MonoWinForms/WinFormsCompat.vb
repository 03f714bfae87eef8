' Stand-in for the .NET Framework's Windows Forms where Mono's, which runs the program here, does
' otherwise. The program finds grid columns by name in any case ("itemcodecol" for ItemCodeCol),
' as .NET's DataGridView allows; Mono's compares names case-sensitively. Apply puts .NET's rule
' in place, through Harmony, for the lookups the program makes. A column's Width set below its
' MinimumWidth takes the minimum, as on .NET; Mono throws. A bound grid whose list is reset finds
' its columns' fields again by DataPropertyName, as on .NET; Mono maps them only when it binds, so a
' grid bound before its BindingSource had its list (a form's InitializeComponent run again) stays blank.
' A modal form disposed while in ShowDialog ends its dialog and enables the forms it disabled again, as
' on .NET; Mono ends the dialog but enables them only when the form is closed, so its owner stayed disabled.
' A key that moves to a row a grid does not have (Ctrl+Home in a grid with no rows) moves nowhere, as on .NET;
' Mono throws, and under Mono an exception that no handler takes ends the program.
' A picture box's ImageLocation set from a worker thread (the chart workers) is loaded on the box's own thread:
' .NET's GDI+ takes the load on any thread, Mono's libgdiplus, drawing at the same time, crashes the process.
' For the same reason a font or font family that nobody disposed is not freed by the finalizer thread, where
' libgdiplus freed a font family twice while the forms' thread used it (a crash at random); the process frees it at its end.
' A tool strip's control host left undisposed (a form whose InitializeComponent ran again) is not finalized: on .NET
' its finalizer leaves the control alone; Mono's disposed it there, laying out and measuring text on the finalizer thread.
' An exception from an event handler that reaches the message loop, with nothing attached to Application.ThreadException, shows
' the ThreadExceptionDialog, as on .NET: Continue (Ignore) goes on, Quit (Abort) ends the program. Mono shows it only when
' Environment.UserInteractive, false off Windows, and otherwise wrote the error to the console and ended the program.
' A tool strip's text box keeps the width it is given, as on .NET (its preferred size is its own width); Mono's asked its TextBox, 4 pixels.
' A form once shown stacks its controls in the order of its Controls, the first on top, as on .NET; under Mono its menu and tool
' strips came up over the editors the form lays on its tool strip (Sales Rep Tour's Open Tour and Find Tour), which a click could not reach.
Imports System.Reflection
Imports System.Windows.Forms
Imports HarmonyLib

Public Module WinFormsCompat
    Private Applied As Boolean

    Public Sub Apply()
        If Applied Then Exit Sub
        Applied = True
        Dim Patcher As New Harmony("easyaccount.winforms")
        Dim Columns = GetType(DataGridViewColumnCollection)
        Patcher.Patch(Columns.GetProperty("Item", New Type() {GetType(String)}).GetGetMethod(), Prefix("ColumnByName"))
        Patcher.Patch(Columns.GetMethod("Contains", New Type() {GetType(String)}), Prefix("ContainsByName"))
        Patcher.Patch(GetType(DataGridView).GetProperty("Item", New Type() {GetType(String), GetType(Integer)}).GetGetMethod(), Prefix("CellByName"))
        Patcher.Patch(GetType(DataGridViewColumn).GetProperty("Width").GetSetMethod(), Prefix("WidthAtLeastMinimum"))
        Patcher.Patch(GetType(DataGridView).GetMethod("ResetRows", BindingFlags.NonPublic Or BindingFlags.Instance), Prefix("MapBoundColumns"))
        Patcher.Patch(GetType(Form).GetMethod("Dispose", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {GetType(Boolean)}, Nothing), Prefix("EnableOwnersOfModal"))
        Patcher.Patch(GetType(DataGridView).GetMethod("MoveCurrentCell", BindingFlags.NonPublic Or BindingFlags.Instance), Prefix("MoveWithinRows"))
        Patcher.Patch(GetType(PictureBox).GetProperty("ImageLocation").GetSetMethod(), Prefix("ImageLocationOnItsThread"))
        Patcher.Patch(GetType(Drawing.Font).GetMethod("Finalize", BindingFlags.NonPublic Or BindingFlags.Instance), Prefix("KeepFontOnFinalizerThread"))
        Patcher.Patch(GetType(Drawing.FontFamily).GetMethod("Finalize", BindingFlags.NonPublic Or BindingFlags.Instance), Prefix("KeepFontOnFinalizerThread"))
        Patcher.Patch(GetType(ToolStripControlHost).GetConstructor(New Type() {GetType(Control)}), postfix:=Prefix("HostNotFinalized"))
        Patcher.Patch(GetType(Application).GetMethod("OnThreadException"), Prefix("ErrorDialog"))
        Patcher.Patch(GetType(ToolStripTextBox).GetMethod("GetPreferredSize"), postfix:=Prefix("TextBoxKeepsWidth"))
        Patcher.Patch(GetType(Form).GetMethod("OnShown", BindingFlags.NonPublic Or BindingFlags.Instance), postfix:=Prefix("StackAsControlsAre"))
    End Sub

    Private Function Prefix(ByVal Name As String) As HarmonyMethod
        Return New HarmonyMethod(GetType(WinFormsCompat).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Static))
    End Function

    Private Function Find(ByVal Columns As DataGridViewColumnCollection, ByVal ColumnName As String) As DataGridViewColumn
        For Each Column As DataGridViewColumn In Columns
            If String.Equals(Column.Name, ColumnName, StringComparison.OrdinalIgnoreCase) Then Return Column
        Next
        Return Nothing
    End Function

    Private Function ColumnByName(ByVal __instance As DataGridViewColumnCollection, ByVal columnName As String, ByRef __result As DataGridViewColumn) As Boolean
        __result = Find(__instance, columnName)
        Return False
    End Function

    Private Function ContainsByName(ByVal __instance As DataGridViewColumnCollection, ByVal columnName As String, ByRef __result As Boolean) As Boolean
        __result = Find(__instance, columnName) IsNot Nothing
        Return False
    End Function

    Private Function CellByName(ByVal __instance As DataGridView, ByVal columnName As String, ByVal rowIndex As Integer, ByRef __result As DataGridViewCell) As Boolean
        Dim Column = Find(__instance.Columns, columnName)
        If Column Is Nothing Then Throw New ArgumentException("Column '" & columnName & "' not found.", NameOf(columnName))
        __result = __instance.Rows(rowIndex).Cells(Column.Index)
        Return False
    End Function

    Private Sub MapBoundColumns(ByVal __instance As DataGridView)
        Dim FindIndex = GetType(DataGridView).GetMethod("FindDataColumnIndex", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim DataColumnIndex = GetType(DataGridViewColumn).GetProperty("DataColumnIndex", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each Column As DataGridViewColumn In __instance.Columns
            DataColumnIndex.SetValue(Column, FindIndex.Invoke(__instance, New Object() {Column}))
        Next
    End Sub

    Private Sub EnableOwnersOfModal(ByVal __instance As Form, ByVal disposing As Boolean)
        If Not disposing OrElse Not __instance.Modal Then Exit Sub
        Dim Disabled = CType(GetType(Form).GetField("disabled_by_showdialog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(__instance), ArrayList)
        For Each Owner As Form In Disabled
            Owner.Enabled = True
        Next
        Disabled.Clear()
        CType(GetType(Form).GetField("modal_dialogs", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), ArrayList).Remove(__instance)
    End Sub

    Private Function MoveWithinRows(ByVal __instance As DataGridView, ByVal y As Integer) As Boolean
        Return y < __instance.Rows.Count
    End Function

    Private Function ImageLocationOnItsThread(ByVal __instance As PictureBox, ByVal value As String) As Boolean
        If Not __instance.IsHandleCreated OrElse Not __instance.InvokeRequired Then Return True
        __instance.BeginInvoke(New Action(Sub() __instance.ImageLocation = value))
        Return False
    End Function

    Private Function KeepFontOnFinalizerThread() As Boolean
        Return False
    End Function

    Private Sub StackAsControlsAre(ByVal __instance As Form)
        __instance.BeginInvoke(New Windows.Forms.MethodInvoker(Sub() GetType(Control).GetMethod("UpdateChildrenZOrder", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(__instance, Nothing)))
    End Sub

    Private Sub TextBoxKeepsWidth(ByVal __instance As ToolStripTextBox, ByRef __result As Drawing.Size)
        __result = New Drawing.Size(__instance.TextBox.Width, __result.Height)
    End Sub

    Private Sub HostNotFinalized(ByVal __instance As ToolStripControlHost)
        GC.SuppressFinalize(__instance)
    End Sub

    Private Function ErrorDialog(ByVal t As Exception) As Boolean
        If GetType(Application).GetField("ThreadException", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing) IsNot Nothing Then Return True
        Using Dialog As New ThreadExceptionDialog(t)
            If Dialog.ShowDialog() = DialogResult.Abort Then Application.Exit()
        End Using
        Return False
    End Function

    Private Sub WidthAtLeastMinimum(ByVal __instance As DataGridViewColumn, ByRef value As Integer)
        If value < __instance.MinimumWidth Then value = __instance.MinimumWidth
    End Sub
End Module
