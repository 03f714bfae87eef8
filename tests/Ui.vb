Imports System.Collections.Generic
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs a test's steps the way a user's session runs them: on a thread of their own, where the
''' program's default form instances (My.Forms) live, and answers the message boxes the forms show,
''' keeping their texts for the test to read.
''' </summary>
Public Module Ui
    ''' <summary>The texts of the message boxes shown while the steps ran, in order.</summary>
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>The button pressed on a message box that has it (else the first button).</summary>
    Public Answer As String = "Yes"

    Public Sub Run(ByVal Steps As Action)
        Dim Failure As Exception = Nothing
        WinFormsCompat.Apply()
        Shown.Clear()
        Answer = "Yes"
        Dim Worker As New Thread(
            Sub()
                Dim Ticker As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler Ticker.Tick, AddressOf AnswerBoxes
                Ticker.Start()
                ' An error in a form's Load comes here, as it would to the user, instead of ending the run.
                AddHandler Application.ThreadException, Sub(Source, Args) If Failure Is Nothing Then Failure = Args.Exception
                Try
                    Steps()
                Catch ex As Exception
                    Failure = ex
                Finally
                    Ticker.Stop()
                    For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
                        Open.Dispose()
                    Next
                    ' The default instances made on this thread, shown or not, go with it.
                    For Each Field In GetType(easyaccount.My.MyProject.MyForms).GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                        TryCast(Field.GetValue(easyaccount.My.MyProject.Forms), Form)?.Dispose()
                    Next
                End Try
            End Sub)
        Worker.SetApartmentState(ApartmentState.STA)
        Worker.Start()
        ' A step that waits for a window no test answers ends the test instead of the run. All Ledger Print
        ' takes near two minutes over the ledgers a whole run has made.
        If Not Worker.Join(TimeSpan.FromMinutes(4)) Then
            Worker.Abort()
            Throw New TimeoutException("The steps did not finish within four minutes; message boxes shown: " & String.Join(" | ", Shown))
        End If
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>Lets the form's queued events (timers, shown, painting) run.</summary>
    Public Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Box.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim TextField = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(CStr(TextField?.GetValue(Box)))
            Dim Buttons = Box.Controls.OfType(Of Button)().ToList()
            Dim Pressed = If(Buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answer), Buttons.FirstOrDefault())
            If Pressed IsNot Nothing Then Pressed.PerformClick() Else Box.Close()
        Next
    End Sub
End Module
