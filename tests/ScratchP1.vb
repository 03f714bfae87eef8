' throwaway (p1)
Public Class ScratchP1
    <Fact>
    Public Sub Dump()
        Ui.Run(Sub()
                   Session.SignIn()
                   Session.Forms.Main.Show()
                   MasterTests.OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Frm.TextEdit30.Text = "Master Debtor"
                                               Session.Press(Frm.TextEdit30, Keys.Enter)
                                               Picks.Pick(Frm.ComboBoxEdit3, "Sundry Debtors")
                                               Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                               Frm.TextEdit2.Text = "250"
                                               Session.Press(Frm.TextEdit2, Keys.Enter)
                                               Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                               Session.Press(Frm.CheckEdit1, Keys.Enter)
                                               Frm.SimpleButton1.PerformClick()
                                           End Sub)
                   Console.WriteLine("grp=" & Convert.ToString(Session.Scalar("SELECT g.subgroup + '/' + ISNULL(g.groupname,'-') FROM ledgermast l JOIN grpmast g ON g.groupid = l.groupid WHERE l.ledgername = 'Master Debtor'")))
                   Console.WriteLine("party=" & Convert.ToString(Session.Scalar("SELECT COUNT(*) FROM partymast WHERE name = 'Master Debtor'")))
                   MasterTests.OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Frm.TextEdit30.Text = "Master Debtor"
                                               Session.Press(Frm.TextEdit30, Keys.Enter)
                                               Console.WriteLine("loaded grp=" & Frm.ComboBoxEdit3.Text & " op=" & Frm.TextEdit2.Text & " lbl51=" & Frm.Label51.Text & " shown=" & String.Join("|", Ui.Shown) & " focus=" & If(Frm.ActiveControl Is Nothing, "", Frm.ActiveControl.Name))
                                               Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                               Frm.TextEdit2.Text = "300"
                                               Session.Press(Frm.TextEdit2, Keys.Enter)
                                               Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                               Session.Press(Frm.CheckEdit1, Keys.Enter)
                                               Frm.SimpleButton1.PerformClick()
                                               Console.WriteLine("after edit; shown=" & String.Join("|", Ui.Shown))
                                           End Sub)
                   Console.WriteLine("op=" & Convert.ToString(Session.Scalar("SELECT opbalance FROM ledgermastyear INNER JOIN ledgermast ON ledgermast.ledgerid = ledgermastyear.ledgerid WHERE ledgername = 'Master Debtor'")))
                   MasterTests.OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                           Sub(Frm)
                                               Frm.TextEdit30.Text = "Master Debtor"
                                               Session.Press(Frm.TextEdit30, Keys.Enter)
                                               Frm.ToolStripButton2.PerformClick()
                                               Console.WriteLine("after del; shown=" & String.Join("|", Ui.Shown))
                                           End Sub)
                   Console.WriteLine("n=" & Convert.ToString(Session.Scalar("SELECT COUNT(*) FROM ledgermast WHERE ledgername = 'Master Debtor'")))
               End Sub)
    End Sub
End Class
