' throwaway smoke (p1): opens each form of issues 7-9 from Main's menu
Public Class SmokeP1
    <Fact>
    Public Sub OpenAll()
        Dim Items = ("NarrationListToolStripMenuItem " &
            "LedgerToolStripMenuItem AccountListsToolStripMenuItem LedgerMonthlyBreakUpToolStripMenuItem AllLedgerPrintToolStripMenuItem GroupMasterToolStripMenuItem CreateABudgetToolStripMenuItem NewVoucherTypeToolStripMenuItem CreateInventoryVoucherTypeToolStripMenuItem VATMasterToolStripMenuItem CSTMasterToolStripMenuItem ExciseMasterToolStripMenuItem FBTCategoryMasterToolStripMenuItem FBTListMasterToolStripMenuItem ToolStripMenuItem75 TCSPayeeCategoryMasterToolStripMenuItem TCSCategoryMasterToolStripMenuItem LedgerOpeningEntryToolStripMenuItem LedgerNameSortingToolStripMenuItem GroupNameSortingToolStripMenuItem " &
            "BalanceSheetToolStripMenuItem").Split(" "c)
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim M = Session.Forms.Main
                   M.Show()
                   For Each Name In Items
                       Console.WriteLine("=== " & Name)
                       Dim Before = Application.OpenForms.Cast(Of Form).ToList()
                       Try
                           Dim Item = CType(M.GetType().GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(M), ToolStripItem)
                           Item.PerformClick()
                           Ui.Pump()
                       Catch ex As Exception
                           Console.WriteLine("EXC " & Name & ": " & ex.ToString())
                       End Try
                       For Each F In Application.OpenForms.Cast(Of Form).ToList()
                           If Not Before.Contains(F) Then Console.WriteLine("OPENED " & F.Name & " visible=" & F.Visible) : F.Dispose()
                       Next
                       If Ui.Shown.Count > 0 Then Console.WriteLine("SHOWN " & String.Join(" | ", Ui.Shown)) : Ui.Shown.Clear()
                   Next
               End Sub)
    End Sub
End Class
