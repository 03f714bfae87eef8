Imports easyaccount

' s11's scratch driver (not kept).
Public Class ScratchS11
    Friend Shared Sub Log(ByVal Msg As String)
        Console.WriteLine("S11| " & Msg)
    End Sub
    Friend Shared Sub Boxes()
        Log("boxes: " & String.Join(" | ", Ui.Shown))
        Ui.Shown.Clear()
    End Sub
    Friend Shared Sub TaxLedger(ByVal Name As String, ByVal Per As Decimal)
        Dim ID = VoucherTests.Ledger(Name, "Duties & Taxes")
        Session.Scalar("UPDATE ledgermast SET isdutytax='True', dttax=@p1, dutytaxtype='VAT', dtissalestax='True', calcmethod='VAT Rate', indirectaffect='False' WHERE ledgerid=@p0", ID, Per)
    End Sub
    Friend Shared Sub VatItem(ByVal Code As String, ByVal Name As String, ByVal Rate As Decimal, ByVal Vat As Decimal)
        SalesTests.Item(Code, Name, Rate, Vat)
    End Sub
    Friend Shared Sub Fill(ByVal Frm As Form, ByVal Done As Control, ParamArray Values() As String)
        Dim Left As New List(Of String)(Values)
        For i = 1 To 60
            If Done.Visible Then Exit Sub
            Dim C = Entry.Focused(Frm)
            Log("focus " & If(C Is Nothing, "-", C.Name) & " text=" & If(C Is Nothing, "", C.Text))
            Dim At = Left.FindIndex(Function(v) v.StartsWith(C.Name & "="))
            If At >= 0 Then
                Dim Value = Left(At).Substring(C.Name.Length + 1)
                Left.RemoveAt(At)
                If Value = "[x]" Then CallByName(C, "Checked", CallType.Let, True) Else C.Text = Value
                Ui.Pump()
            End If
            Session.Press(C, Keys.Enter)
            Ui.Pump()
            If Ui.Shown.Count > 0 Then Boxes()
        Next
        Log("Fill did not finish")
    End Sub

    <Fact>
    Public Sub Quote()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.CustomerQuotationToolStripMenuItem, Sub()
                                                                                            SalesTests.Accounts() : SalesTests.Party("Quote Buyer", "Customer") : VatItem("Q01", "Quoted Pen", 10, 5) : TaxLedger("VAT 5%", 5)
                                                                                        End Sub)
                   Log("usesalestax " & CompSetModule.UseSalesTax)
                   Dim F = Session.Forms.SalesQuote
                   Log("no " & F.TextEdit26.Text)
                   Fill(F, F.GroupControl5, "TextEdit2=Quote Buyer", "TextEdit19=Quoted Pen", "TextEdit20=5", "TextEdit22=12", "TextEdit19=")
                   Log("totals " & F.Label2.Text & " / " & F.Label1.Text)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Boxes()
                   Dim No = Session.Scalar("SELECT MAX(salesbillrefno) FROM salespromain")
                   Log("saved no " & No.ToString() & " amt " & Session.Scalar("SELECT billamount FROM salespromain WHERE salesbillrefno=@p0", No).ToString() & " subs " & Session.Scalar("SELECT COUNT(*) FROM salesprosub").ToString())
                   F = Session.Forms.SalesQuote
                   Log("after save: visible " & F.Visible & " no " & F.TextEdit26.Text & " enabled " & F.TextEdit26.Enabled)
                   F.TextEdit26.Text = No.ToString()
                   Session.Press(F.TextEdit26, Keys.Enter)
                   Ui.Pump() : Boxes()
                   Log("recalled " & F.TextEdit2.Text & " rows " & F.DataGridView1.RowCount & " total " & F.Label1.Text)
                   Fill(F, F.GroupControl5, "TextEdit19=Quoted Pen", "TextEdit20=6", "TextEdit19=")
                   Log("totals " & F.Label2.Text & " / " & F.Label1.Text)
                   Ui.Answer = "No"
                   F.SimpleButton1.PerformClick()
                   Ui.Answer = "Yes"
                   Boxes()
                   Log("edited amt " & Session.Scalar("SELECT billamount FROM salespromain WHERE salesbillrefno=@p0", No).ToString() & " count " & Session.Scalar("SELECT COUNT(*) FROM salespromain").ToString())
                   F = Session.Forms.SalesQuote
                   F.TextEdit26.Text = No.ToString()
                   Session.Press(F.TextEdit26, Keys.Enter)
                   Ui.Pump() : Boxes()
                   F.ToolStripButton5.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("print viewers " & Application.OpenForms.OfType(Of RptForm)().Count())
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("after delete count " & Session.Scalar("SELECT COUNT(*) FROM salespromain").ToString())
               End Sub)
    End Sub

    Friend Shared Sub Save(ByVal Yes As DevExpress.XtraEditors.SimpleButton)
        Ui.Answer = "No"
        Yes.PerformClick()
        Ui.Answer = "Yes"
        Ui.Pump() : Boxes()
    End Sub
    Friend Shared Function Fld(ByVal O As Object, ByVal N As String) As String
        Return Convert.ToString(O.GetType().GetField(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(O))
    End Function
    Friend Shared Function Q(ByVal Sql As String, ParamArray V() As Object) As String
        Return Convert.ToString(Session.Scalar(Sql, V))
    End Function

    <Fact>
    Public Sub Order()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.OrderEstimateToolStripMenuItem, Sub()
                                                                                        SalesTests.Accounts() : SalesTests.Party("Order Buyer", "Customer") : VatItem("E01", "Eraser", 5, 5) : TaxLedger("VAT 5%", 5)
                                                                                    End Sub)
                   Dim F = Session.Forms.SalesOrder
                   Fill(F, F.GroupControl5, "TextEdit2=Order Buyer", "TextEdit19=Eraser", "TextEdit20=4", "TextEdit22=5", "TextEdit19=")
                   Log("totals " & F.Label2.Text & " / " & F.Label1.Text)
                   Save(F.SimpleButton1)
                   Log("saved " & Q("SELECT salesorderamount FROM salesordermain WHERE customername='Order Buyer'") & " id " & Q("SELECT MAX(salesordid) FROM salesordermain"))
                   F = Session.Forms.SalesOrder
                   F.ToolStripButton4.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("list rows " & F.DataGridView3.RowCount)
                   If F.DataGridView3.RowCount > 0 Then
                       F.DataGridView3.CurrentCell = F.DataGridView3.Rows(Picks.RowOf(F.DataGridView3, "billidcol", CInt(Q("SELECT MAX(salesordid) FROM salesordermain")))).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                       Session.Press(F.DataGridView3, Keys.Enter)
                       Ui.Pump() : Boxes()
                   End If
                   Log("recalled " & F.TextEdit2.Text & " rows " & F.DataGridView1.RowCount & " total " & F.Label1.Text & " no " & F.Label3.Text & " id " & Fld(F, "SalesOrderID"))
                   Fill(F, F.GroupControl5, "TextEdit19=Eraser", "TextEdit20=6", "TextEdit19=")
                   Log("totals " & F.Label2.Text & " / " & F.Label1.Text)
                   Save(F.SimpleButton1)
                   Log("id now " & Fld(F, "SalesOrderID") & " label3 " & F.Label3.Text)
                   Log("edited " & Q("SELECT salesorderamount FROM salesordermain WHERE salesordid=(SELECT MAX(salesordid) FROM salesordermain)") & " count " & Q("SELECT COUNT(*) FROM salesordermain") & " details " & Q("SELECT COUNT(*) FROM salesorderdetail"))
                   F = Session.Forms.SalesOrder
                   F.ToolStripButton4.PerformClick()
                   F.DataGridView3.CurrentCell = F.DataGridView3.Rows(Picks.RowOf(F.DataGridView3, "billidcol", CInt(Q("SELECT MAX(salesordid) FROM salesordermain")))).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                   Session.Press(F.DataGridView3, Keys.Enter)
                   Ui.Pump() : Boxes()
                   F.ToolStripButton5.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("print viewers " & Application.OpenForms.OfType(Of RptForm)().Count())
                   F.ToolStripButton10.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("viewers " & Application.OpenForms.OfType(Of RptForm)().Count())
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("after delete count " & Q("SELECT COUNT(*) FROM salesordermain"))
               End Sub)
    End Sub

    Friend Shared Sub Recall(ByVal G As DataGridView, ByVal Col As String, ByVal ID As Object)
        Log("list rows " & G.RowCount)
        G.CurrentCell = G.Rows(Picks.RowOf(G, Col, ID)).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Session.Press(G, Keys.Enter)
        Ui.Pump() : Boxes()
    End Sub

    <Fact>
    Public Sub DC()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.DeliveryChallanToolStripMenuItem, Sub()
                                                                                          SalesTests.Accounts() : SalesTests.Party("DC Buyer", "Customer") : VatItem("D01", "Duster", 8, 5) : TaxLedger("VAT 5%", 5)
                                                                                      End Sub)
                   Dim F = Entry.Opened(Of SalesDC)()
                   Fill(F, F.GroupControl5, "TextEdit2=DC Buyer", "TextEdit7=", "TextEdit7=SDC-1", "ComboBoxEdit6=Direct DC", "TextEdit19=Duster", "TextEdit20=6", "TextEdit22=8", "TextEdit19=")
                   Log("filled")
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT MAX(salesdcid) FROM salesdcmain")
                   Log("saved id " & ID.ToString() & " " & Q("SELECT dcno FROM salesdcmain WHERE salesdcid=@p0", ID) & " trans " & Q("SELECT SUM(qty) FROM itemtrans WHERE itemname='Duster' and transtype LIKE '%DC%'") & " " & Q("SELECT MAX(transtype) FROM itemtrans WHERE itemname='Duster'"))
                   F = Entry.Opened(Of SalesDC)()
                   F.ToolStripButton4.PerformClick()
                   Ui.Pump() : Boxes()
                   Recall(F.DataGridView3, "purdcidcol", ID)
                   Log("recalled " & F.TextEdit2.Text & " rows " & F.DataGridView1.RowCount & " no " & F.TextEdit7.Text & " id " & Fld(F, "SalesDCID"))
                   Fill(F, F.GroupControl5, "TextEdit19=Duster", "TextEdit20=7", "TextEdit19=")
                   Log("stock " & F.LabelControl29.Text)
                   Save(F.SimpleButton1)
                   Log("edited qty " & Q("SELECT SUM(qty) FROM salesdcsub WHERE salesdcid=@p0", ID) & " count " & Q("SELECT COUNT(*) FROM salesdcmain") & " trans " & Q("SELECT SUM(qty) FROM itemtrans WHERE itemname='Duster'"))
                   F = Entry.Opened(Of SalesDC)()
                   F.ToolStripButton4.PerformClick()
                   Recall(F.DataGridView3, "purdcidcol", ID)
                   F.ToolStripButton5.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("print viewers " & Application.OpenForms.OfType(Of RptForm)().Count())
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("after delete count " & Q("SELECT COUNT(*) FROM salesdcmain") & " trans " & Q("SELECT SUM(qty) FROM itemtrans WHERE itemname='Duster'"))
               End Sub)
    End Sub

    Friend Shared Function Ledgers() As String
        Dim R As New List(Of String)
        Using C As New System.Data.SqlClient.SqlConnection(Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            C.Open()
            Dim Rd = New System.Data.SqlClient.SqlCommand("SELECT vouchertype, entryrefno, ledgername, debit, credit FROM transdata ORDER BY vouchertype, entryrefno, slno", C).ExecuteReader()
            While Rd.Read()
                R.Add(Rd(0).ToString() & "#" & Rd(1).ToString() & " " & Rd(2).ToString() & " " & Rd(3).ToString() & "/" & Rd(4).ToString())
            End While
        End Using
        Return String.Join("; ", R)
    End Function

    <Fact>
    Public Sub SReturn()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalesReturnToolStripMenuItem, Sub()
                                                                                      SalesTests.Accounts() : SalesTests.Party("Return Buyer", "Customer") : VatItem("R21", "Ribbon", 15, 5) : TaxLedger("VAT 5%", 5)
                                                                                  End Sub)
                   Dim F = Session.Forms.SalesReturn
                   Fill(F, F.GroupControl5, "TextEdit2=Return Buyer", "TextEdit19=Ribbon", "TextEdit20=2", "TextEdit22=15", "TextEdit19=")
                   Log("totals " & F.Label2.Text & " / " & F.Label1.Text)
                   Save(F.SimpleButton1)
                   Dim ID = Session.Scalar("SELECT MAX(salesreturnid) FROM salesreturnmain")
                   Log("saved id " & ID.ToString() & " amt " & Q("SELECT billamount FROM salesreturnmain WHERE salesreturnid=@p0", ID))
                   Log("ledgers " & Ledgers())
                   F = Session.Forms.SalesReturn
                   F.ToolStripButton4.PerformClick()
                   Ui.Pump() : Boxes()
                   Recall(F.DataGridView3, "billidcol", ID)
                   Log("recalled " & F.TextEdit2.Text & " rows " & F.DataGridView1.RowCount & " id " & Fld(F, "SalesReturnID") & " total " & F.Label1.Text)
                   Fill(F, F.GroupControl5, "TextEdit19=Ribbon", "TextEdit20=3", "TextEdit19=")
                   Log("totals " & F.Label2.Text & " / " & F.Label1.Text)
                   Save(F.SimpleButton1)
                   Log("edited amt " & Q("SELECT billamount FROM salesreturnmain WHERE salesreturnid=@p0", ID) & " count " & Q("SELECT COUNT(*) FROM salesreturnmain"))
                   Log("ledgers " & Ledgers())
                   F = Session.Forms.SalesReturn
                   F.ToolStripButton4.PerformClick()
                   Recall(F.DataGridView3, "billidcol", ID)
                   F.ToolStripButton10.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("print viewers " & Application.OpenForms.OfType(Of RptForm)().Count())
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("after delete count " & Q("SELECT COUNT(*) FROM salesreturnmain"))
                   Log("ledgers " & Ledgers())
               End Sub)
    End Sub

    <Fact>
    Public Sub Receipt()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ReToolStripMenuItem, Sub()
                                                                            SalesTests.Accounts() : SalesTests.Party("Paying Buyer", "Customer")
                                                                            Session.Scalar("INSERT INTO salesbillmain (salesbillrefno, salesdate, customerid, ledgerid, customername, creditcash, billamount, partamt, ispaymentrecd, isotherbill, iscancelled, compid, year, salesmanname, salesmanempid) SELECT 901, @p0, partyid, ledgerid, name, 'Credit Bill', 500, 0, 'False', 'False', 'False', compid, @p1, '', 0 FROM partymast WHERE name='Paying Buyer'", CompSetModule.CSLastDate, CompSetModule.CurAcYear)
                                                                        End Sub)
                   Dim F = Session.Forms.CustReceipt
                   Fill(F, F.GroupControl5, "TextEdit2=Paying Buyer", "TextEdit7=500", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Save(F.SimpleButton3)
                   Dim ID = Session.Scalar("SELECT MAX(receiptid) FROM custreceipt")
                   Log("saved " & ID.ToString() & " amt " & Q("SELECT amount FROM custreceipt WHERE receiptid=@p0", ID) & " paid " & Q("SELECT ispaymentrecd FROM salesbillmain WHERE salesbillrefno=901"))
                   Log("ledgers " & Ledgers())
                   F = Session.Forms.CustReceipt
                   F.ToolStripButton5.PerformClick()
                   Ui.Pump() : Boxes()
                   Recall(F.DataGridView3, "receiptidcol", ID)
                   Log("recalled " & F.TextEdit2.Text & " amt " & F.TextEdit7.Text & " id " & Fld(F, "ReceiptID"))
                   Fill(F, F.GroupControl5, "TextEdit7=400", "ComboBoxEdit2=Billwise", "CheckEdit1=[x]")
                   Save(F.SimpleButton3)
                   Log("edited amt " & Q("SELECT amount FROM custreceipt WHERE receiptid=@p0", ID) & " count " & Q("SELECT COUNT(*) FROM custreceipt"))
                   Log("ledgers " & Ledgers())
                   F = Session.Forms.CustReceipt
                   F.ToolStripButton5.PerformClick()
                   Recall(F.DataGridView3, "receiptidcol", ID)
                   F.ToolStripButton2.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("print " & F.GroupControl11.Visible & " " & F.TextBox2.Text)
                   F.ToolStripButton3.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("after delete count " & Q("SELECT COUNT(*) FROM custreceipt") & " paid " & Q("SELECT ispaymentrecd FROM salesbillmain WHERE salesbillrefno=901"))
                   Log("ledgers " & Ledgers())
               End Sub)
    End Sub

    <Fact>
    Public Sub PList()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem39, Sub() SalesTests.Item("P71", "Pencil Box", 40))
                   Dim F = Session.Forms.PriceList
                   Log("no " & F.TextEdit1.Text & " focus " & Entry.Focused(F).Name)
                   Dim No = F.TextEdit1.Text
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Ui.Pump() : Boxes()
                   Log("rows " & F.DataGridView1.RowCount)
                   Dim Row = Picks.RowOf(F.DataGridView1, "itemnamecol", "Pencil Box")
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("pricecol", Row)
                   Ui.Pump()
                   Log("focus " & Entry.Focused(F).Name & " " & F.TextEdit4.Visible)
                   F.TextEdit4.Text = "33"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Ui.Pump() : Boxes()
                   Log("focus " & Entry.Focused(F).Name & " price cell " & Convert.ToString(F.DataGridView1.Item("pricecol", Row).Value))
                   Session.Press(Entry.Focused(F), Keys.Enter)
                   Ui.Pump() : Boxes()
                   F.ToolStripButton5.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("saved " & Q("SELECT price FROM pricelist WHERE itemname='Pencil Box' and pricelistno=@p0", CInt(No)) & " rows " & Q("SELECT COUNT(*) FROM pricelist"))
                   F = Session.Forms.PriceList
                   Log("next no " & F.TextEdit1.Text)
                   F.TextEdit1.Text = No
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Ui.Pump() : Boxes()
                   Log("recalled rows " & F.DataGridView1.RowCount & " price " & Convert.ToString(F.DataGridView1.Item("pricecol", Picks.RowOf(F.DataGridView1, "itemnamecol", "Pencil Box")).Value))
                   F.ToolStripButton3.PerformClick()
                   Ui.Pump() : Boxes()
                   Log("after delete " & Q("SELECT COUNT(*) FROM pricelist"))
               End Sub)
    End Sub
End Class
