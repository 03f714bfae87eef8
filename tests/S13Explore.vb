Imports easyaccount
Imports System.IO
' TEMPORARY exploration (s13): walks a form by Enter and logs the focus path.
Public Class S13Explore
    Shared Sub Log(s As String)
        File.AppendAllText("/tmp/s13/explore.txt", s & vbLf)
    End Sub
    Shared Sub Walk(ByVal Frm As Form, ByVal Done As Control, ParamArray Values() As String)
        Dim Left As New List(Of String)(Values)
        Dim seen = 0
        For i = 1 To 60
            If Done.Visible Then Log("DONE visible") : Exit Sub
            Dim C = Entry.Focused(Frm)
            If C Is Nothing Then Log("no focus") : Exit Sub
            Dim At = Left.FindIndex(Function(v) v.StartsWith(C.Name & "="))
            Dim typed = ""
            If At >= 0 Then
                Dim Value = Left(At).Substring(C.Name.Length + 1)
                Left.RemoveAt(At)
                typed = " <- " & Value
                If Value = "[x]" Then CallByName(C, "Checked", CallType.Let, True) Else C.Text = Value
                Ui.Pump()
            End If
            Log(i & " " & C.Name & " (" & C.GetType().Name & ") text=" & C.Text & typed)
            Session.Press(C, Keys.Enter)
            Ui.Pump()
            While seen < Ui.Shown.Count
                Log("   MSG " & Ui.Shown(seen)) : seen += 1
            End While
        Next
    End Sub
    Shared Function Item(M As Object, n As String) As ToolStripItem
        Return CType(M.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(M), ToolStripItem)
    End Function
    Shared Function Ctl(F As Object, n As String) As Control
        Return CType(F.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(F), Control)
    End Function

    <Fact>
    Public Sub Explore()
        Dim Job = Environment.GetEnvironmentVariable("S13JOB")
        Ui.Run(Sub()
                   Dim errs As New List(Of String)
                   AddHandler Application.ThreadException, Sub(s, e) Log("THREADEXC " & e.Exception.ToString())
                   Dim M = StockTests.Main(Sub() Setup(Job))
                   Dim Parts = Environment.GetEnvironmentVariable("S13WALK").Split("|"c)
                   Item(M, Parts(0)).PerformClick()
                   Dim F = Application.OpenForms.Cast(Of Form).Last()
                   Log("== " & Job & " form " & F.Name & " focus " & Entry.Focused(F)?.Name)
                   Try
                       Walk(F, Ctl(F, Parts(1)), Parts.Skip(2).ToArray())
                   Catch ex As Exception
                       Log("EXC " & ex.ToString())
                   End Try
                   Log("shown: " & String.Join(" | ", Ui.Shown))
               End Sub)
    End Sub

    Shared Sub Setup(Job As String)
        Select Case Job
            Case "job"
                SalesTests.Accounts() : SalesTests.Party("Card Buyer", "Job Work") : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
            Case "sub"
                SalesTests.Accounts() : SalesTests.Party("Raja Works", "Sub Order") : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
        End Select
    End Sub
End Class
