''' <summary>
''' The first steps of a new company, each opened through Main's own menu item, and the
''' genoptions flag that shows this form at start-up.
''' </summary>
Public Class QuickStart

    ''' <summary>
    ''' The box starts from ShowQuickForm(), so the start-up choice already in effect is shown
    ''' before the user changes it.
    ''' </summary>
    Private Sub QuickStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckEdit1.Checked = ShowQuickForm()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Each step button clicks Main's own menu item, so the same handler runs as when that item
        ' is chosen from Main's menu.
        Main.CompanySettingsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Main.ToolStripMenuItem27.PerformClick()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Main.UserCreationToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Main.jouToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Main.ItemMasterToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        ' Dispose closes the form and releases it without touching the start-up setting.
        Me.Dispose()
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' SetQuickForm runs only when the box differs from GeneralSetting.ShowQuick, so a value
        ' equal to that setting is not written again.
        If CheckEdit1.Checked <> GeneralSetting.ShowQuick Then SetQuickForm(CheckEdit1.Checked)
    End Sub
End Class
