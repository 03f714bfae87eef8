Imports easyaccount

''' <summary>Financial statements and account reports (issue 9), each opened from Main's menu.</summary>
Public Class ReportTests
    <Fact>
    Public Sub ServiceTaxMasterSavesAServiceAndRefusesAnEmptyName()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ServiceTaxToolStripMenuItem)
                   Dim Frm = Session.Forms.STax
                   Frm.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type SERVICE NAME..!!", Ui.Shown)
                   Frm.TextEdit1.Text = "AD"
                   Frm.TextEdit2.Text = "Advertising"
                   Frm.TextEdit5.Text = "10"
                   Frm.SimpleButton1.PerformClick()
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT tax FROM stmast WHERE stname = 'Advertising'")))
                   Assert.Equal("Advertising", Frm.STMastQueryDataGridView.Item("STNameCol", Picks.RowOf(Frm.STMastQueryDataGridView, "STNameCol", "Advertising")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub TaxCalculatorsOpenFromMain()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.TDSToolStripMenuItem)
                   Session.Forms.Main.CToolStripMenuItem.PerformClick()
                   Session.Forms.Main.AToolStripMenuItem.PerformClick()
                   Assert.True(Session.Forms.CalcTDS.Visible And Session.Forms.CalcFBT.Visible And Session.Forms.CalcCapGain.Visible)
               End Sub)
    End Sub
End Class
