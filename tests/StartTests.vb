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
End Class
