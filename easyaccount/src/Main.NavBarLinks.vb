' Routes the main window's menu clicks and navigation-bar link clicks to their target windows,
' each behind a permission check. Every handler follows the same path. It passes the target's Name
' with the literal "RView" to GeneralSetting.HaveRight. If that returns True it opens the target;
' otherwise it shows a fixed information box and opens nothing. Handlers are bound with Handles
' clauses, so each named control must stay declared WithEvents on Main, and only one link reads a
' setting before it chooses which target to check.
Imports DevExpress.XtraWaitForm
Imports DevExpress.XtraNavBar
Imports easyaccount.EasyGenInstance


Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The rights key comes from LedgerView.Name at run time rather than from a fixed string, so
    ''' changing that Name property changes which permission entry is looked up. Show opens the
    ''' window modelessly and returns at once, so the main window stays usable.
    ''' </summary>
    Private Sub LedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerToolStripMenuItem.Click
        If GeneralSetting.HaveRight(LedgerView.Name, "RView") Then
            LedgerView.Show()
        Else
            ' A denial is reported only through this information box: nothing opens, nothing is
            ' thrown, and the handler ends without any other effect.
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates BalSheet under its own Name; NavBarItem42 checks the same key, so one permission entry
    ''' controls both the menu path and the link path.
    ''' </summary>
    Private Sub BalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        If GeneralSetting.HaveRight(BalSheet.Name, "RView") Then
            BalSheet.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates PLAc with the same key that NavBarItem43 uses, so granting or withdrawing it affects
    ''' both entry points together.
    ''' </summary>
    Private Sub ProfitLossAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitLossAccountToolStripMenuItem.Click
        If GeneralSetting.HaveRight(PLAc.Name, "RView") Then
            PLAc.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' The control name gives no hint of its target; the code opens TrialBal, which NavBarItem44
    ''' also guards with the same key.
    ''' </summary>
    Private Sub ToolStripMenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem47.Click
        If GeneralSetting.HaveRight(TrialBal.Name, "RView") Then
            TrialBal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Among these handlers, only this one opens CustStatement, so this is the single place in the
    ''' file where its view right is enforced.
    ''' </summary>
    Private Sub CreateStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateStatementToolStripMenuItem.Click
        If GeneralSetting.HaveRight(CustStatement.Name, "RView") Then
            CustStatement.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' LedgersList is checked under its own Name, separately from LedgerView and LedgerMast, so a
    ''' user may be allowed one of these windows and refused another.
    ''' </summary>
    Private Sub AccountListsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountListsToolStripMenuItem.Click
        If GeneralSetting.HaveRight(LedgersList.Name, "RView") Then
            LedgersList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Opens Attendance under the same key as NavBarItem57, so both the menu path and the link path
    ''' follow one permission entry.
    ''' </summary>
    Private Sub AttendanceTimeSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceTimeSheetToolStripMenuItem.Click
        If GeneralSetting.HaveRight(Attendance.Name, "RView") Then
            Attendance.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Gates VATMast on its view right; Show leaves the main window usable while it is open.
    ''' </summary>
    Private Sub VATMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VATMasterToolStripMenuItem.Click
        If GeneralSetting.HaveRight(VATMast.Name, "RView") Then
            VATMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for STax: the permission lookup uses STax.Name, so both the window's Name and
    ''' the stored rights entry must match for access.
    ''' </summary>
    Private Sub ServiceTaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceTaxToolStripMenuItem.Click
        If GeneralSetting.HaveRight(STax.Name, "RView") Then
            STax.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Opens TDSTCSMast when its view right is held; the key is that window's Name, not the menu
    ''' item's.
    ''' </summary>
    Private Sub ToolStripMenuItem79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem79.Click
        If GeneralSetting.HaveRight(TDSTCSMast.Name, "RView") Then
            TDSTCSMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Gates TDSCategory under its own Name, separately from TDSTCSMast and TDSSalary.
    ''' </summary>
    Private Sub ToolStripMenuItem75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem75.Click
        If GeneralSetting.HaveRight(TDSCategory.Name, "RView") Then
            TDSCategory.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Gates TDSSalary under its own Name; the menu control's number has no bearing on the check.
    ''' </summary>
    Private Sub ToolStripMenuItem76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem76.Click
        If GeneralSetting.HaveRight(TDSSalary.Name, "RView") Then
            TDSSalary.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    Private Sub TCSCategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCSCategoryMasterToolStripMenuItem.Click
        ' Permission is looked up under TDSTCSMast's Name, so the single entry for that window
        ' controls this item and ToolStripMenuItem79 together.
        If GeneralSetting.HaveRight(TDSTCSMast.Name, "RView") Then
            TDSTCSMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Opens TCSCategory only when the view right held under TCSCategory's Name is granted.
    ''' </summary>
    Private Sub TCSPayeeCategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCSPayeeCategoryMasterToolStripMenuItem.Click
        If GeneralSetting.HaveRight(TCSCategory.Name, "RView") Then
            TCSCategory.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Gates MastExcise on its view right, keyed by its Name.
    ''' </summary>
    Private Sub ExciseMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExciseMasterToolStripMenuItem.Click
        If GeneralSetting.HaveRight(MastExcise.Name, "RView") Then
            MastExcise.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Gates MastFBT; access follows the rights entry for MastFBT's Name and nothing else in this
    ''' handler.
    ''' </summary>
    Private Sub FBTCategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBTCategoryMasterToolStripMenuItem.Click
        If GeneralSetting.HaveRight(MastFBT.Name, "RView") Then
            MastFBT.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Opens FBTTypeList under its own key, separately from MastFBT.
    ''' </summary>
    Private Sub FBTListMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBTListMasterToolStripMenuItem.Click
        If GeneralSetting.HaveRight(FBTTypeList.Name, "RView") Then
            FBTTypeList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Navigation-bar links raise LinkClicked rather than Click, so from here on the handlers take
    ''' DevExpress NavBarLinkEventArgs; the gating is the same as in the menu handlers above.
    ''' </summary>
    Private Sub NavBarItem6_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem6.LinkClicked
        If GeneralSetting.HaveRight(CalendarSchedule.Name, "RView") Then
            CalendarSchedule.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' ShowDialog opens ItemMaster modally. The main window cannot be used until it closes, and
    ''' this handler does not return until then.
    ''' </summary>
    Private Sub NavBarItem8_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem8.LinkClicked
        If GeneralSetting.HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Kit is also opened modally, so the main window is blocked until the user closes it.
    ''' </summary>
    Private Sub NavBarItem9_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem9.LinkClicked
        If GeneralSetting.HaveRight(Kit.Name, "RView") Then
            Kit.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' CompSetting opens modally after the view-right check, so the main window cannot be used
    ''' while it is open.
    ''' </summary>
    Private Sub NavBarItem10_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem10.LinkClicked
        If GeneralSetting.HaveRight(CompSetting.Name, "RView") Then
            CompSetting.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' GenSetting is opened modally; its view right is looked up under GenSetting.Name, not under
    ''' GeneralSetting, the object that performs the check.
    ''' </summary>
    Private Sub NavBarItem76_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem76.LinkClicked
        If GeneralSetting.HaveRight(GenSetting.Name, "RView") Then
            GenSetting.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Opens PurchaseOrder modelessly once its view right is confirmed.
    ''' </summary>
    Private Sub NavBarItem20_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem20.LinkClicked
        If GeneralSetting.HaveRight(PurchaseOrder.Name, "RView") Then
            PurchaseOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates PurchaseDC under its own Name.
    ''' </summary>
    Private Sub NavBarItem21_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem21.LinkClicked
        If GeneralSetting.HaveRight(PurchaseDC.Name, "RView") Then
            PurchaseDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Opens PurPayment modelessly after checking the view right stored under PurPayment.Name.
    ''' </summary>
    Private Sub NavBarItem26_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem26.LinkClicked
        If GeneralSetting.HaveRight(PurPayment.Name, "RView") Then
            PurPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates PurchaseBillCash on its own view right.
    ''' </summary>
    Private Sub NavBarItem22_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem22.LinkClicked
        If GeneralSetting.HaveRight(PurchaseBillCash.Name, "RView") Then
            PurchaseBillCash.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates PurchaseReturn; access is refused through the same message box as everywhere else.
    ''' </summary>
    Private Sub NavBarItem24_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem24.LinkClicked
        If GeneralSetting.HaveRight(PurchaseReturn.Name, "RView") Then
            PurchaseReturn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NavBarItem25_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem25.LinkClicked
        If GeneralSetting.HaveRight(PurPayment.Name, "RView") Then
            PurPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Opens SalePriceGrp; NavBarItem28 checks the same key, so one permission entry governs both
    ''' links.
    ''' </summary>
    Private Sub NavBarItem27_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem27.LinkClicked
        If GeneralSetting.HaveRight(SalePriceGrp.Name, "RView") Then
            SalePriceGrp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' LedgerMast is opened modally. NavBarItem19 and NavBarItem45 do the same, so all three links
    ''' depend on the one rights entry keyed by LedgerMast.Name.
    ''' </summary>
    Private Sub NavBarItem29_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem29.LinkClicked
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates SalesQuote on its view right and opens it modelessly.
    ''' </summary>
    Private Sub NavBarItem11_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem11.LinkClicked
        If GeneralSetting.HaveRight(SalesQuote.Name, "RView") Then
            SalesQuote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates SalesOrder under its own Name.
    ''' </summary>
    Private Sub NavBarItem12_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem12.LinkClicked
        If GeneralSetting.HaveRight(SalesOrder.Name, "RView") Then
            SalesOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates SalesDC under its own Name.
    ''' </summary>
    Private Sub NavBarItem13_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem13.LinkClicked
        If GeneralSetting.HaveRight(SalesDC.Name, "RView") Then
            SalesDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates SaleBill under its own Name.
    ''' </summary>
    Private Sub NavBarItem14_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem14.LinkClicked
        If GeneralSetting.HaveRight(SaleBill.Name, "RView") Then
            SaleBill.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' The only handler here with two possible targets. The CompSetModule flag picks the target
    ''' first, and the check is then made only against the chosen window's rights. For example, with
    ''' the flag True, a user who has the POS right but lacks the CashBill right gets POS opened.
    ''' </summary>
    Private Sub NavBarItem15_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem15.LinkClicked
        ' The flag is read on every click, so a change to it takes effect on the next click
        ' without reopening the main window.
        If CompSetModule.CSInvUsePOStoCASHBILL Then
            If GeneralSetting.HaveRight(POS.Name, "RView") Then
                POS.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        Else
            ' Reached only when the flag is False; here the CashBill rights entry decides, and the
            ' POS entry is never consulted.
            If GeneralSetting.HaveRight(CashBill.Name, "RView") Then
                CashBill.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gates SalesReturn under its own Name.
    ''' </summary>
    Private Sub NavBarItem16_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem16.LinkClicked
        If GeneralSetting.HaveRight(SalesReturn.Name, "RView") Then
            SalesReturn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Same target and key as NavBarItem27, so both links open or refuse together.
    ''' </summary>
    Private Sub NavBarItem28_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem28.LinkClicked
        If GeneralSetting.HaveRight(SalePriceGrp.Name, "RView") Then
            SalePriceGrp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Same modal LedgerMast path as NavBarItem29 and NavBarItem45.
    ''' </summary>
    Private Sub NavBarItem19_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem19.LinkClicked
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcJournal under its own Name; the Ac-named windows below each keep a separate rights
    ''' entry.
    ''' </summary>
    Private Sub NavBarItem30_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem30.LinkClicked
        If GeneralSetting.HaveRight(AcJournal.Name, "RView") Then
            AcJournal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcContra on its view right.
    ''' </summary>
    Private Sub NavBarItem31_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem31.LinkClicked
        If GeneralSetting.HaveRight(AcContra.Name, "RView") Then
            AcContra.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcPurchase on its view right.
    ''' </summary>
    Private Sub NavBarItem32_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem32.LinkClicked
        If GeneralSetting.HaveRight(AcPurchase.Name, "RView") Then
            AcPurchase.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcDBNote, which NavBarItem39 also opens under the same key.
    ''' </summary>
    Private Sub NavBarItem33_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem33.LinkClicked
        If GeneralSetting.HaveRight(AcDBNote.Name, "RView") Then
            AcDBNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcPayment on its view right.
    ''' </summary>
    Private Sub NavBarItem34_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem34.LinkClicked
        If GeneralSetting.HaveRight(AcPayment.Name, "RView") Then
            AcPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcSales on its view right.
    ''' </summary>
    Private Sub NavBarItem35_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem35.LinkClicked
        If GeneralSetting.HaveRight(AcSales.Name, "RView") Then
            AcSales.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcCrNote, which NavBarItem38 also opens under the same key.
    ''' </summary>
    Private Sub NavBarItem36_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem36.LinkClicked
        If GeneralSetting.HaveRight(AcCrNote.Name, "RView") Then
            AcCrNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates AcReceipt on its view right.
    ''' </summary>
    Private Sub NavBarItem37_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem37.LinkClicked
        If GeneralSetting.HaveRight(AcReceipt.Name, "RView") Then
            AcReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NavBarItem38_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem38.LinkClicked
        If GeneralSetting.HaveRight(AcCrNote.Name, "RView") Then
            AcCrNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NavBarItem39_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem39.LinkClicked
        If GeneralSetting.HaveRight(AcDBNote.Name, "RView") Then
            AcDBNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates DayBookView on its view right and opens it modelessly.
    ''' </summary>
    Private Sub NavBarItem40_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem40.LinkClicked
        If GeneralSetting.HaveRight(DayBookView.Name, "RView") Then
            DayBookView.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Link counterpart of LedgerToolStripMenuItem_Click: same target, same key.
    ''' </summary>
    Private Sub NavBarItem41_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem41.LinkClicked
        If GeneralSetting.HaveRight(LedgerView.Name, "RView") Then
            LedgerView.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Link counterpart of BalanceSheetToolStripMenuItem_Click.
    ''' </summary>
    Private Sub NavBarItem42_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem42.LinkClicked
        If GeneralSetting.HaveRight(BalSheet.Name, "RView") Then
            BalSheet.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Link counterpart of ProfitLossAccountToolStripMenuItem_Click.
    ''' </summary>
    Private Sub NavBarItem43_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem43.LinkClicked
        If GeneralSetting.HaveRight(PLAc.Name, "RView") Then
            PLAc.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Link counterpart of ToolStripMenuItem47_Click, opening TrialBal.
    ''' </summary>
    Private Sub NavBarItem44_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem44.LinkClicked
        If GeneralSetting.HaveRight(TrialBal.Name, "RView") Then
            TrialBal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub


    ''' <summary>
    ''' Third modal entry to LedgerMast, alongside NavBarItem19 and NavBarItem29.
    ''' </summary>
    Private Sub NavBarItem45_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem45.LinkClicked
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates MastGroup under its own Name; unlike LedgerMast, it opens modelessly.
    ''' </summary>
    Private Sub NavBarItem46_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem46.LinkClicked
        If GeneralSetting.HaveRight(MastGroup.Name, "RView") Then
            MastGroup.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Link counterpart of AttendanceTimeSheetToolStripMenuItem_Click; the blank lines around the
    ''' body do not change the check.
    ''' </summary>
    Private Sub NavBarItem57_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem57.LinkClicked

        If GeneralSetting.HaveRight(Attendance.Name, "RView") Then
            Attendance.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If


    End Sub

End Class
