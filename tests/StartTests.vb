' Drives the program's start through its real forms: a refused login, the seeded user's sign-in to
' the company and Main, Main taking clicks after a dialog disposes itself, and an unhandled error
' in a form. Results are read from the GeneralSetting and CompSetModule globals and from the forms
' held in Session.Forms.
Imports System.Reflection

''' <summary>The start: Login, company selection and Main.</summary>
Public Class StartTests
    <Fact>
    Public Sub WrongPasswordIsRefused()
        Ui.Run(Sub()
                   ' The name is blanked first, so the equality check after LogIn proves the wrong
                   ' password left it unset.
                   GeneralSetting.MyUserName = ""
                   Session.LogIn(Session.SeededUser, "wrong")
                   Assert.Equal("", GeneralSetting.MyUserName)
                   Assert.Contains("NO USER NAME FOUND...!!", Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub SeededUserReachesTheCompanyAndMain()
        Ui.Run(Sub()
                   Session.SignIn()
                   Assert.Equal("admin", GeneralSetting.MyUserName)
                   Assert.Equal("Admin", GeneralSetting.MyUserGrp)
                   Assert.Equal("Demo Company", GeneralSetting.MyCompanyName)
                   Assert.Equal("2026-2027", CompSetModule.CurAcYear)
                   Session.Forms.Main.Show()
                   Assert.True(Session.Forms.Main.MenuStrip1.Items.Count > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub MainTakesClicksAgainAfterADialogDisposesItself()
        Ui.Run(Sub()
                   Dim Settings = Session.Forms.GenSetting
                   ' BeginInvoke queues the click behind the Shown event, so the button is pressed
                   ' only once the dialog is up and running modally.
                   AddHandler Settings.Shown, Sub(s, e) Settings.BeginInvoke(Sub() Settings.SimpleButton2.PerformClick())
                   MasterTests.Open(Function(M) M.ToolStripMenuItem27)
                   Assert.True(Settings.IsDisposed)
                   ' A modal dialog disables its owner while it runs, so Main must be enabled
                   ' again, and a further menu click must still open VATMast.
                   Assert.True(Session.Forms.Main.Enabled)
                   Session.Forms.Main.VATMasterToolStripMenuItem.PerformClick()
                   Assert.True(Session.Forms.VATMast.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Enter in TDS on Salary's empty payee list throws in its KeyDown; with no ThreadException handler the
    ''' error dialog shows, as on .NET, and Continue returns to the form (under Mono the program ended).
    ''' </summary>
    <Fact>
    Public Sub AnErrorNoHandlerTakesShowsTheErrorDialogAndContinueGoesOn()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem76)
                   Dim F = Session.Forms.TDSSalary
                   ' Application keeps its ThreadException subscribers in this private static
                   ' field. The value is saved here, cleared just before posting and restored in
                   ' the Finally, so later tests keep their handler.
                   Dim Handlers = GetType(Application).GetField("ThreadException", BindingFlags.NonPublic Or BindingFlags.Static)
                   Dim Attached = Handlers.GetValue(Nothing)
                   Dim Shown As String = Nothing
                   ' The error dialog runs its own modal loop, so this timer, ticking every 50 ms
                   ' on the UI thread, records the dialog's exception text and presses Ignore, the
                   ' Continue button.
                   Dim Ticker As New Timer With {.Interval = 50, .Enabled = True}
                   AddHandler Ticker.Tick, Sub()
                                               For Each Dialog In Application.OpenForms.OfType(Of ThreadExceptionDialog)().ToList()
                                                   Shown = Dialog.Controls("labelException").Text
                                                   CType(Dialog.Controls("buttonIgnore"), Button).PerformClick()
                                               Next
                                           End Sub
                   Dim Xplat = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
                   Dim Msg = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
                   Handlers.SetValue(Nothing, Nothing)
                   ' Enter posted to the message loop, as the keyboard sends it (Session.Press calls the handler itself).
                   Try
                       ' Posting to the grid's handle makes its KeyDown run from the message loop
                       ' rather than from the test's own call, so the exception takes the
                       ' unhandled path instead of reaching the test.
                       Xplat.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, New Type() {GetType(IntPtr), Msg, GetType(IntPtr), GetType(IntPtr)}, Nothing).Invoke(Nothing, New Object() {F.TDSPayeeListQueryDataGridView.Handle, [Enum].ToObject(Msg, &H100), New IntPtr(Keys.Enter), IntPtr.Zero})
                       Ui.Pump()
                   Finally
                       Handlers.SetValue(Nothing, Attached)
                       Ticker.Dispose()
                   End Try
                   Assert.Contains("Object reference", Shown)
                   Assert.True(F.Visible)
               End Sub)
    End Sub
End Class
