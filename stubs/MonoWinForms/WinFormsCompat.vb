' Stand-in for the .NET Framework's Windows Forms where Mono's, which runs the program here, does
' otherwise. The program finds grid columns by name in any case ("itemcodecol" for ItemCodeCol),
' as .NET's DataGridView allows; Mono's compares names case-sensitively. Apply puts .NET's rule
' in place, through Harmony, for the lookups the program makes.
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
End Module
