''' <summary>
''' Fills an entry form as its user does, from the keyboard: Enter on the field that has the focus,
''' the form's own KeyDown handlers moving on, and a value typed into a field when the focus comes to
''' it ("Field=Value"; a field named twice takes its values in turn; "[x]" ticks a check box).
''' </summary>
Public Module Entry
    Public Function Focused(ByVal Frm As Form) As Control
        Dim C As Control = Frm.ActiveControl
        While TypeOf C Is ContainerControl AndAlso CType(C, ContainerControl).ActiveControl IsNot Nothing
            C = CType(C, ContainerControl).ActiveControl
        End While
        While C IsNot Nothing AndAlso C.Name = "" AndAlso C.Parent IsNot Nothing
            C = C.Parent
        End While
        Return C
    End Function

    ''' <summary>Whether two controls overlap on the screen, whatever their parents (a pick list over the box being typed in).</summary>
    Public Function Overlap(ByVal A As Control, ByVal B As Control) As Boolean
        Return A.Parent.RectangleToScreen(A.Bounds).IntersectsWith(B.Parent.RectangleToScreen(B.Bounds))
    End Function

    ''' <summary>Presses Enter field after field until Done shows (at most 60 keys).</summary>
    Public Sub Fill(ByVal Frm As Form, ByVal Done As Control, ParamArray Values() As String)
        Dim Left As New List(Of String)(Values)
        For i = 1 To 60
            If Done.Visible Then Exit Sub
            Dim C = Focused(Frm)
            Dim At = Left.FindIndex(Function(v) v.StartsWith(C.Name & "="))
            If At >= 0 Then
                Dim Value = Left(At).Substring(C.Name.Length + 1)
                Left.RemoveAt(At)
                If Value = "[x]" Then CallByName(C, "Checked", CallType.Let, True) Else C.Text = Value
                Ui.Pump()
            End If
            Session.Press(C, Keys.Enter)
            Ui.Pump()
        Next
    End Sub

    ''' <summary>The form of this type that the last menu click opened.</summary>
    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function
End Module
