Imports easyaccount

Public Class ScratchS15
    Shared Sub Log(ByVal s As String)
        IO.File.AppendAllText("/tmp/s15/probe.log", s & vbLf)
    End Sub
    Shared Errors As New List(Of String)
    Shared Sub Trace(ByVal Frm As Form, ByVal Done As Control, ParamArray Values() As String)
        Dim Left As New List(Of String)(Values)
        For i = 1 To 60
            If Done.Visible Then Log("DONE") : Exit Sub
            Dim C = Entry.Focused(Frm)
            If C Is Nothing Then Log("no focus") : Exit Sub
            Dim At = Left.FindIndex(Function(v) v.StartsWith(C.Name & "="))
            If At >= 0 Then
                Dim Value = Left(At).Substring(C.Name.Length + 1)
                Left.RemoveAt(At)
                If Value = "[x]" Then CallByName(C, "Checked", CallType.Let, True) Else C.Text = Value
                Ui.Pump()
            End If
            Log(i & " " & C.Name & " [" & C.Text & "] shown=" & String.Join(" | ", Ui.Shown) & " err=" & String.Join(" | ", Errors.Select(Function(x) x.Substring(0, Math.Min(400, x.Length)))))
            Ui.Shown.Clear() : Errors.Clear()
            Session.Press(C, Keys.Enter)
            Ui.Pump()
        Next
    End Sub
    Shared Sub Dump(ByVal ParamArray Qs() As String)
        For Each q In Qs
            Try
                Log(q & " => " & Convert.ToString(Session.Scalar(q)))
            Catch ex As Exception
                Log(q & " => EXC " & ex.Message)
            End Try
        Next
    End Sub
    <Fact>
    Public Sub Probe()
        IO.File.WriteAllText("/tmp/s15/probe.log", "")
        Ui.Run(Sub()
                   AddHandler Application.ThreadException, Sub(sender, e) Errors.Add(e.Exception.ToString())
                   MasterTests.Open(Function(M) M.PurchaseBillToolStripMenuItem, Sub()
                                                                                       SalesTests.Accounts() : SalesTests.Party("Claim Seller", "Supplier") : SalesTests.Item("W01", "Mixer", 2000)
                                                                                       Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) SELECT 'Service Charges', GroupID, @p0, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE GroupName = 'Service Income' AND CompID = @p0", GeneralSetting.MyCompanyID)
                                                                                       Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) SELECT LedgerID, @p0, 0, 'Cr', CompID, 0, 'Cr', 'True' FROM LedgerMast WHERE LedgerName='Service Charges'", CompSetModule.CurAcYear)
                                                                                   End Sub)
                   Dim PB = Entry.Opened(Of PurchaseBill)()
                   Entry.Fill(PB, PB.GroupControl5, "TextEdit2=Claim Seller", "TextEdit26=SB-1", "TextEdit14=4000", "TextEdit19=Mixer", "TextEdit20=2", "TextEdit22=2000", "TextEdit19=")
                   PB.SimpleButton1.PerformClick()
                   PB.Close()
                   Log("purchase: " & String.Join(" | ", Ui.Shown))
                   Dump("SELECT purbillno FROM purbillmain", "SELECT purbillrefno FROM purbillmain", "SELECT COUNT(*) FROM purbilldetail")
                   Ui.Shown.Clear()
                   Session.Forms.Main.SupplierSubmissionToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.WarrentySubmit
                   Trace(F, F.SimpleButton1, "TextEdit2=Claim Seller", "TextEdit11=SB-1", "TextEdit11=", "TextEdit19=Mixer", "TextEdit20=1", "TextEdit19=")
                   Log("after: " & String.Join(" | ", Ui.Shown)) : Ui.Shown.Clear()
                   F.SimpleButton1.PerformClick()
                   Log("save: " & String.Join(" | ", Ui.Shown) & " err=" & String.Join(" | ", Errors)) : Ui.Shown.Clear() : Errors.Clear()
                   Dump("SELECT COUNT(*) FROM claimsubmitmain", "SELECT suppliername FROM claimsubmitmain", "SELECT itemname FROM claimsubmitsub", "SELECT qty FROM claimsubmitsub", "SELECT COUNT(*) FROM claimsubmitbills")
                   Session.Forms.Main.ReplacementReceiveToolStripMenuItem.PerformClick()
                   Dim R = Session.Forms.WarrentyReceive
                   Trace(R, R.SimpleButton1, "TextEdit2=Claim Seller", "TextEdit19=Mixer", "TextEdit19=", "ComboBoxEdit9=Repair", "TextEdit12=0", "TextEdit12=250", "TextEdit11=SSB-7")
                   Log("after: " & String.Join(" | ", Ui.Shown)) : Ui.Shown.Clear()
                   R.SimpleButton1.PerformClick()
                   Log("save: " & String.Join(" | ", Ui.Shown) & " err=" & String.Join(" | ", Errors)) : Ui.Shown.Clear() : Errors.Clear()
                   Dump("SELECT COUNT(*) FROM claimreceive", "SELECT servicecharge FROM claimreceive", "SELECT isreturn FROM claimsubmitsub", "SELECT returnid FROM claimsubmitsub", "SELECT SUM(credit) FROM transdata WHERE ledgername='Claim Seller'", "SELECT SUM(debit) FROM transdata WHERE ledgername='Service Charges'")
               End Sub)
    End Sub
End Class
