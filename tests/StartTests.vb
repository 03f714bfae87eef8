''' <summary>The start: Login, company selection and Main.</summary>
Public Class StartTests
    <Fact>
    Public Sub WrongPasswordIsRefused()
        Ui.Run(Sub()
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
                   AddHandler Settings.Shown, Sub(s, e) Settings.BeginInvoke(Sub() Settings.SimpleButton2.PerformClick())
                   MasterTests.Open(Function(M) M.ToolStripMenuItem27)
                   Assert.True(Settings.IsDisposed)
                   Assert.True(Session.Forms.Main.Enabled)
                   Session.Forms.Main.VATMasterToolStripMenuItem.PerformClick()
                   Assert.True(Session.Forms.VATMast.Visible)
               End Sub)
    End Sub
End Class
