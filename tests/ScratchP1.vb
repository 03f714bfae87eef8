' throwaway (p1)
Public Class ScratchP1
    <Fact>
    Public Sub Dump()
        Call New VoucherTests().DebitNoteIsSaved()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem51, Sub()
                                                                         VoucherTests.CashLedger()
                                                                         VoucherTests.Ledger("Contra First", "Bank Accounts")
                                                                         VoucherTests.Ledger("Contra Second", "Cash on Hand")
                                                                     End Sub)
                   Dim Frm = Session.Forms.AcContra
                   Dim C = Function(Name As String) Frm.Controls.Find(Name, True)(0)
                   Dim D = Sub(s As String)
                               Console.WriteLine("== " & s & " shown=" & String.Join("|", Ui.Shown) & " focus=" & If(Frm.ActiveControl Is Nothing, "", Frm.ActiveControl.Name))
                               For r = 0 To Frm.DataGridView1.RowCount - 1
                                   Dim l = ""
                                   For Each col As DataGridViewColumn In Frm.DataGridView1.Columns
                                       l &= col.Name & "=" & Convert.ToString(Frm.DataGridView1.Item(col.Index, r).Value) & "; "
                                   Next
                                   Console.WriteLine(l)
                               Next
                           End Sub
                   Session.Press(C("DateEdit1"), Keys.Enter)
                   VoucherTests.PickLedger(C("TextEdit1"), "Contra First")
                   D("first")
                   C("TextEdit2").Text = "0"
                   Session.Press(C("TextEdit2"), Keys.Enter)
                   D("zero")
                   C("TextEdit2").Text = "400"
                   Session.Press(C("TextEdit2"), Keys.Enter)
                   D("amt")
                   VoucherTests.PickLedger(C("TextEdit1"), "Contra Second")
                   D("second")
                   Session.Press(C("TextEdit3"), Keys.Enter)
                   D("second amt")
                   C("TextEdit4").Text = "Voucher test"
                   Session.Press(C("TextEdit4"), Keys.Enter)
                   D("narr")
                   CType(C("SimpleButton1"), Button).PerformClick()
                   D("save")
               End Sub)
    End Sub
End Class
