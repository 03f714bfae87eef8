Imports easyaccount
Public Class ScratchS10
    Public Shared Sub Trace(ByVal Frm As Form, ByVal Done As Control, ParamArray Values() As String)
        Dim Left As New List(Of String)(Values)
        For i = 1 To 60
            If Done.Visible Then Console.WriteLine("TRACE done") : Exit Sub
            Dim C = Entry.Focused(Frm)
            Dim At = Left.FindIndex(Function(v) v.StartsWith(C.Name & "="))
            Console.WriteLine("TRACE " & C.Name & " [" & C.Text & "]" & If(At >= 0, " <- " & Left(At), ""))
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
    Shared Sub Tax()
        Dim T = VoucherTests.Ledger("Output VAT 5", "Duties & Taxes")
        Session.Scalar("UPDATE ledgermast SET isdutytax='True', dttax=5, dutytaxtype='VAT', dtissalestax='True', calcmethod='On Total Sales', indirectaffect='False' WHERE ledgerid=@p0", T)
    End Sub
    Shared Sub Dump(ByVal Sql As String)
        Using Connection As New SqlClient.SqlConnection(Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Connection.Open()
            Dim R = New SqlClient.SqlCommand(Sql, Connection).ExecuteReader()
            While R.Read()
                Dim L As New List(Of String)
                For i = 0 To R.FieldCount - 1 : L.Add(R.GetName(i) & "=" & CStr(If(IsDBNull(R(i)), "NULL", R(i)))) : Next
                Console.WriteLine("ROW " & String.Join(" ", L))
            End While
        End Using
    End Sub

    <Fact>
    Public Sub SaleCycle()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SaleBillToolStripMenuItem, Sub()
                                                                                   SalesTests.Accounts() : SalesTests.Party("Ravi Traders", "Customer") : SalesTests.Item("S01", "Soap", 25)
                                                                                   Session.Scalar("UPDATE itemmaster SET vatper=5 WHERE itemname='Soap'")
                                                                                   Tax()
                                                                               End Sub)
                   Dim F = Entry.Opened(Of SaleBill)()
                   Trace(F, F.GroupControl5, "TextEdit2=Ravi", "TextEdit19=Soap", "TextEdit20=2", "TextEdit22=30", "TextEdit19=")
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Console.WriteLine("LABEL1 " & F.Label1.Text & " LABEL2 " & F.Label2.Text)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT salesbillid, salesbillrefno, billamount, subtotal, creditcash FROM salesbillmain")
                   Dump("SELECT ledgername, drcr, debit, credit, entryrefno, refno FROM transdata")
                   Dump("SELECT itemname, qty, price, amount, transtype FROM itemtrans")
                   F = Entry.Opened(Of SaleBill)()
                   F.ToolStripButton4.PerformClick()
                   Dim G = F.DataGridView3
                   Console.WriteLine("LIST " & G.RowCount & " " & String.Join(",", G.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("billnamecol").Value))))
                   G.CurrentCell = G.Item(0, 0)
                   Session.Press(G, Keys.Enter)
                   Ui.Pump()
                   Console.WriteLine("RECALLED " & F.TextEdit2.Text & " " & F.Label1.Text & " rows " & F.DataGridView1.RowCount & " focus " & Entry.Focused(F).Name)
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("qtycol", 0)
                   Ui.Pump()
                   Console.WriteLine("EDIT focus " & Entry.Focused(F).Name)
                   Trace(F, F.GroupControl5, "TextEdit20=4", "TextEdit19=")
                   Console.WriteLine("LABEL1 " & F.Label1.Text & " LABEL2 " & F.Label2.Text)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT salesbillid, salesbillrefno, billamount, subtotal, creditcash FROM salesbillmain")
                   Dump("SELECT ledgername, drcr, debit, credit, entryrefno, refno FROM transdata")
                   Dump("SELECT itemname, qty, price, amount FROM salesbilldetail")
                   F = Entry.Opened(Of SaleBill)()
                   F.ToolStripButton4.PerformClick()
                   G = F.DataGridView3
                   G.CurrentCell = G.Item(0, 0)
                   Session.Press(G, Keys.Enter)
                   Ui.Pump()
                   Dim Closer As New Timer With {.Interval = 100}
                   AddHandler Closer.Tick, Sub()
                                               If Session.Forms.RptForm.Visible Then
                                                   Console.WriteLine("RPT " & Session.Forms.RptForm.Text & " " & CType(Session.Forms.RptForm.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ParameterValues("SalesBillID"))
                                                   Session.Forms.RptForm.Close()
                                               End If
                                           End Sub
                   Closer.Start()
                   F.ToolStripButton5.PerformClick()
                   Closer.Stop()
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump()
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT salesbillid, salesbillrefno, billamount, subtotal, creditcash FROM salesbillmain")
                   Dump("SELECT ledgername, drcr, debit, credit, entryrefno, refno FROM transdata")
               End Sub)
    End Sub
    <Fact>
    Public Sub CashCycle()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.RetailSaleBillToolStripMenuItem, Sub()
                                                                                         SalesTests.Accounts() : SalesTests.Item("O11", "Oil Tin", 120)
                                                                                         Session.Scalar("UPDATE itemmaster SET vatper=5 WHERE itemname='Oil Tin'")
                                                                                         Tax()
                                                                                     End Sub)
                   Dim F = Entry.Opened(Of CashBill)()
                   Trace(F, F.GroupControl5, "TextEdit19=Oil Tin", "TextEdit20=3", "TextEdit22=100", "TextEdit19=")
                   Console.WriteLine("LABEL1 " & F.Label1.Text & " LABEL2 " & F.Label2.Text)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT salesbillid, salesbillrefno, billamount, subtotal, creditcash, customername FROM salesbillmain")
                   Dump("SELECT ledgername, drcr, debit, credit, entryrefno, refno FROM transdata")
                   Dump("SELECT itemname, qty, price, amount FROM salesbilldetail")
                   Console.WriteLine("STOCK " & CurStockFunctions.GetCurStock(CInt(Session.Scalar("SELECT itemid FROM itemmaster WHERE itemname='Oil Tin'")), "Oil Tin", CompSetModule.CSToDate, True))
                   F = Entry.Opened(Of CashBill)()
                   F.ToolStripButton10.PerformClick()
                   Dim G = F.DataGridView3
                   Console.WriteLine("LIST " & G.RowCount & " " & String.Join(",", G.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("billnamecol").Value))))
                   G.CurrentCell = G.Item(0, 0)
                   Session.Press(G, Keys.Enter)
                   Ui.Pump()
                   Console.WriteLine("RECALLED " & F.TextEdit2.Text & " " & F.Label1.Text & " rows " & F.DataGridView1.RowCount & " focus " & Entry.Focused(F).Name)
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("qtycol", 0)
                   Ui.Pump()
                   Console.WriteLine("EDIT focus " & Entry.Focused(F).Name)
                   Trace(F, F.GroupControl5, "TextEdit20=4", "TextEdit19=")
                   Console.WriteLine("LABEL1 " & F.Label1.Text & " LABEL2 " & F.Label2.Text)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT salesbillid, salesbillrefno, billamount, subtotal, creditcash FROM salesbillmain")
                   Dump("SELECT ledgername, drcr, debit, credit, entryrefno, refno FROM transdata")
                   F = Entry.Opened(Of CashBill)()
                   F.ToolStripButton10.PerformClick()
                   G = F.DataGridView3
                   G.CurrentCell = G.Item(0, 0)
                   Session.Press(G, Keys.Enter)
                   Ui.Pump()
                   Dim Closer As New Timer With {.Interval = 100}
                   AddHandler Closer.Tick, Sub()
                                               If Session.Forms.RptForm.Visible Then
                                                   Console.WriteLine("RPT " & Session.Forms.RptForm.Text & " " & CType(Session.Forms.RptForm.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ParameterValues("SalesBillID"))
                                                   Session.Forms.RptForm.Close()
                                               End If
                                           End Sub
                   Closer.Start()
                   F.ToolStripButton5.PerformClick()
                   Closer.Stop()
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump()
                   Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT salesbillid, salesbillrefno, billamount, subtotal, creditcash FROM salesbillmain")
                   Dump("SELECT ledgername, drcr, debit, credit, entryrefno, refno FROM transdata")
               End Sub)
    End Sub
End Class