Imports easyaccount
Imports System.IO
' TEMPORARY exploration (s13): walks a form by Enter and logs the focus path.
Public Class S13Explore
    Shared Sub Log(s As String)
        File.AppendAllText("/tmp/s13/explore.txt", s & vbLf)
    End Sub
    Shared Sub Walk(ByVal Frm As Form, ByVal Done As Control, ParamArray Values() As String)
        Dim Left As New List(Of String)(Values)
        Dim seen = 0
        For i = 1 To 60
            If Done.Visible Then Log("DONE visible") : Exit Sub
            Dim C = Entry.Focused(Frm)
            If C Is Nothing Then Log("no focus") : Exit Sub
            Dim At = Left.FindIndex(Function(v) v.StartsWith(C.Name & "="))
            Dim typed = ""
            If At >= 0 Then
                Dim Value = Left(At).Substring(C.Name.Length + 1)
                Left.RemoveAt(At)
                typed = " <- " & Value
                If Value = "[x]" Then CallByName(C, "Checked", CallType.Let, True) Else C.Text = Value
                Ui.Pump()
            End If
            Log(i & " " & C.Name & " (" & C.GetType().Name & ") text=" & C.Text & typed)
            Session.Press(C, Keys.Enter)
            Ui.Pump()
            While seen < Ui.Shown.Count
                Log("   MSG " & Ui.Shown(seen)) : seen += 1
            End While
        Next
    End Sub
    Shared Function Item(M As Object, n As String) As ToolStripItem
        Return CType(M.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(M), ToolStripItem)
    End Function
    Shared Function Ctl(F As Object, n As String) As Control
        Return CType(F.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(F), Control)
    End Function

    <Fact>
    Public Sub Explore()
        Dim Job = Environment.GetEnvironmentVariable("S13JOB")
        Ui.Run(Sub()
                   Dim errs As New List(Of String)
                   AddHandler Application.ThreadException, Sub(s, e) Log("THREADEXC " & e.Exception.ToString())
                   Dim M = StockTests.Main(Sub() Setup(Job))
                   Dim Parts = Environment.GetEnvironmentVariable("S13WALK").Split("|"c)
                   Item(M, Parts(0)).PerformClick()
                   Dim F = Application.OpenForms.Cast(Of Form).Last()
                   For Each pre In (If(Environment.GetEnvironmentVariable("S13PRE"), "")).Split(","c).Where(Function(x) x <> "")
                       CallByName(Ctl(F, pre.Split("="c)(0)), "SelectedIndex", CallType.Let, CInt(pre.Split("="c)(1)))
                   Next
                   Log("== " & Job & " form " & F.Name & " focus " & Entry.Focused(F)?.Name)
                   Try
                       Walk(F, Ctl(F, Parts(1)), Parts.Skip(2).ToArray())
                   Catch ex As Exception
                       Log("EXC " & ex.ToString())
                   End Try
                   Log("shown: " & String.Join(" | ", Ui.Shown))
               End Sub)
    End Sub

    Shared Sub Setup(Job As String)
        Select Case Job
            Case "job"
                SalesTests.Accounts() : SalesTests.Party("Card Buyer", "Job Work") : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
            Case "jobcard"
                SalesTests.Accounts() : SalesTests.Party("Card Buyer", "Job Work") : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
                Dim M = Session.Forms.Main
                M.Show()
                M.JobCardToolStripMenuItem.PerformClick()
                Dim F = Session.Forms.JobCard
                Entry.Fill(F, F.GroupControl5, "TextEdit2=Card Buyer", "TextEdit1=PR-1", "TextEdit18=J01", "TextEdit19=Shirt", "TextEdit20=10", "ComboBoxEdit5=Stitching", "TextEdit10=J02", "TextEdit22=Cloth", "TextEdit7=L1", "TextEdit23=5", "TextEdit10=")
                F.SimpleButton1.PerformClick()
                F.Close()
                Dim ds As New easyaccount.easyaccountDataSet1
                Dim ta As New easyaccount.easyaccountDataSet1TableAdapters.JobCardInfoTableAdapter
                ta.Connection.ConnectionString = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                ds.EnforceConstraints = False
                Using cn As New SqlClient.SqlConnection(Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
                    cn.Open()
                    Dim cm As New SqlClient.SqlCommand(ta.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ta)(7).CommandText, cn)
                    Log("SQL " & cm.CommandText)
                    cm.Parameters.AddWithValue("@Compid", GeneralSetting.MyCompanyID) : cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear) : cm.Parameters.AddWithValue("@PartyRefNo", "PR-1%")
                    Using r = cm.ExecuteReader()
                        While r.Read()
                            For q = 0 To r.FieldCount - 1
                                Log("R " & r.GetName(q) & "=" & r(q).ToString())
                            Next
                        End While
                    End Using
                End Using
                For k = 0 To 1
                    ds.JobCardInfo.Clear()
                    If k = 0 Then ta.FillByPartyRefNoLike(ds.JobCardInfo, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, "PR-1") Else ta.FillByPartyLot(ds.JobCardInfo, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, "PR-1")
                    For Each r As DataRow In ds.JobCardInfo.Rows
                        For Each c As DataColumn In ds.JobCardInfo.Columns
                            If Not c.AllowDBNull AndAlso r.IsNull(c) Then Log(k & " NULL in non-null col " & c.ColumnName)
                            Log(k & " " & c.ColumnName & "=" & r(c).ToString())
                        Next
                    Next
                Next
            Case "jobbill"
                SalesTests.Accounts() : SalesTests.Party("Card Buyer", "Job Work") : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
                Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) OUTPUT INSERTED.LedgerID SELECT 'Job Work Charges', GroupID, @p0, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE GroupName = 'Job Work Income' AND CompID = @p0", GeneralSetting.MyCompanyID)
                Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) SELECT LedgerID, @p0, 0, 'Dr', CompID, 0, 'Dr', 'True' FROM LedgerMast WHERE LedgerName='Job Work Charges'", CompSetModule.CurAcYear)
            Case "suborder"
                SubContractTests.Data("Raja Works", "Contractor")
                Session.Forms.Main.Show()
                SubContractTests.AddSubOrder(Session.Forms.Main, "Raja Works")
                Session.Forms.SubOrder.Close()
            Case "subbill"
                SubContractTests.Data("Raja Works", "Contractor")
                Session.Forms.Main.Show()
                SubContractTests.AddSubOrder(Session.Forms.Main, "Raja Works")
                SubContractTests.AddReceipt(Session.Forms.Main, "Raja Works")
                Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) SELECT 'Stitching Charges', GroupID, @p0, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE GroupName = 'Job Work Expense' AND CompID = @p0", GeneralSetting.MyCompanyID)
                Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) SELECT LedgerID, @p0, 0, 'Dr', CompID, 0, 'Dr', 'True' FROM LedgerMast WHERE LedgerName='Stitching Charges'", CompSetModule.CurAcYear)
            Case "subpay"
                SubContractTests.Data("Raja Works", "Contractor")
                Session.Forms.Main.Show()
                SubContractTests.AddSubBill(Session.Forms.Main, "Raja Works")
                Session.Forms.SubBill.Close()
            Case "usage"
                StockTests.AddUnit("Ltr") : StockTests.AddItem("O1", "Oil", "Ltr", 30) : Session.Scalar("INSERT INTO costcentmast (costcentre, compid) VALUES (@p0, @p1)", "Boiler", GeneralSetting.MyCompanyID)
            Case "sub"
                SalesTests.Accounts() : SalesTests.Party("Raja Works", "Contractor") : SalesTests.Item("J01", "Shirt", 50) : SalesTests.Item("J02", "Cloth", 20)
        End Select
    End Sub
End Class
