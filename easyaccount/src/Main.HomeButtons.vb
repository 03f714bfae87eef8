' Routes the home screen's buttons, link labels, navigation-bar items, menu item and toolbar
' buttons to the application's forms, each behind the same permission gate. Every handler with a
' body passes the target form's Name and the "RView" right to GeneralSetting.HaveRight. On True it
' opens the form, and otherwise it shows one information box and opens nothing. Forms open either
' modeless with Show, which leaves the home screen usable, or modal with ShowDialog, which blocks
' the handler until the form closes. The company-selection handlers rely on that blocking order,
' and the cash-bill button picks one of two forms from the CSInvUsePOStoCASHBILL setting.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub NavBarItem58_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem58.LinkClicked

    End Sub

    Private Sub NavBarItem61_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem61.LinkClicked

    End Sub

    ''' <summary>
    ''' Opens comp modally, so the user must close it before the home screen responds again.
    ''' SimpleButton43 reaches the same form through the same check.
    ''' </summary>
    Private Sub NavBarItem64_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem64.LinkClicked
        ' The rights lookup is keyed on the target form's Name property, not on the control that
        ' was clicked. Every entry point to one form therefore shares a single permission entry,
        ' and changing that form's Name changes which entry is consulted.
        If GeneralSetting.HaveRight(comp.Name, "RView") = True Then
            comp.ShowDialog()
        Else
            ' A refusal only informs the user. No form is created or shown, and the handler ends
            ' here.
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' One of four entry points to company selection, with LinkLabel12, SimpleButton44 and
    ''' ToolStripButton1. All four share the same modal-then-close sequence.
    ''' </summary>
    Private Sub NavBarItem65_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem65.LinkClicked
        If GeneralSetting.HaveRight(CompSel.Name, "RView") = True Then
            ' ShowDialog blocks this handler until CompSel is closed, which is why the following
            ' call cannot run while the selection is still being made.
            CompSel.ShowDialog()
            ' Runs only after the selection dialog returns. The dialog's result is not examined,
            ' so this step also happens when the user dismisses CompSel without choosing anything.
            CloseAllOpenForms()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NavBarItem66_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem66.LinkClicked

    End Sub

    ''' <summary>
    ''' The sales-side buttons from here on open their forms modeless with Show, so several
    ''' documents can be open next to the home screen at once.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        If GeneralSetting.HaveRight(SalesDC.Name, "RView") = True Then
            ' Show returns at once, and control goes straight back to the message loop with
            ' SalesDC alongside the home screen.
            SalesDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the sales order form. The check and the opening call name the same form, so
    ''' the right tested always matches the form shown.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If GeneralSetting.HaveRight(SalesOrder.Name, "RView") = True Then
            SalesOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the sale bill form modeless, under its own Name-keyed right.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        If GeneralSetting.HaveRight(SaleBill.Name, "RView") = True Then
            SaleBill.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the sales return form under the same pattern as the other sales documents.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        If GeneralSetting.HaveRight(SalesReturn.Name, "RView") = True Then
            SalesReturn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' CustReceipt is reachable both from this button and from ReToolStripMenuItem. Both use the
    ''' same Name-keyed check, so granting or revoking the right affects both.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        If GeneralSetting.HaveRight(CustReceipt.Name, "RView") = True Then
            CustReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Menu counterpart of SimpleButton4. It has the same check and the same modeless opening of
    ''' CustReceipt.
    ''' </summary>
    Private Sub ReToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReToolStripMenuItem.Click
        If GeneralSetting.HaveRight(CustReceipt.Name, "RView") = True Then
            CustReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' This button stands for whichever cash-sale form the CSInvUsePOStoCASHBILL setting selects,
    ''' and it is read at click time rather than when the screen loads.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' The setting is checked before any rights lookup, and each branch then tests the right of
        ' its own form. A user may therefore be allowed through one branch and refused by the
        ' other. For example, with the setting True and RView granted only on CashBill, clicking
        ' shows the no-rights message.
        If CSInvUsePOStoCASHBILL = True Then
            If GeneralSetting.HaveRight(POS.Name, "RView") = True Then
                POS.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        Else
            ' Fallback path when the POS setting is False, gated on CashBill's own Name rather
            ' than POS's.
            If GeneralSetting.HaveRight(CashBill.Name, "RView") = True Then
                CashBill.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the sales quotation form modeless.
    ''' </summary>
    Private Sub LinkLabel25_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel25.LinkClicked
        If GeneralSetting.HaveRight(SalesQuote.Name, "RView") = True Then
            SalesQuote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the sales price group form modeless.
    ''' </summary>
    Private Sub LinkLabel24_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel24.LinkClicked
        If GeneralSetting.HaveRight(SalePriceGrp.Name, "RView") = True Then
            SalePriceGrp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' ItemMaster is opened modally here and also from LinkLabel2 and LinkLabel14. All three use
    ''' ShowDialog, so the item master always blocks the home screen while it is open.
    ''' </summary>
    Private Sub LinkLabel23_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel23.LinkClicked
        If GeneralSetting.HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub


    ''' <summary>
    ''' Kit is opened modally from this link and from LinkLabel3 and LinkLabel13, all under Kit's
    ''' single right.
    ''' </summary>
    Private Sub LinkLabel22_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel22.LinkClicked
        If GeneralSetting.HaveRight(Kit.Name, "RView") = True Then
            Kit.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' LedgerMast is opened modally from this link and from LinkLabel4 and LinkLabel27, so ledger
    ''' editing always blocks the home screen until it is closed.
    ''' </summary>
    Private Sub LinkLabel21_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel21.LinkClicked
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' The purchase-side buttons from here open their forms modeless, mirroring the sales group
    ''' above.
    ''' </summary>
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        If GeneralSetting.HaveRight(PurchaseOrder.Name, "RView") = True Then
            PurchaseOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the purchase delivery challan form modeless.
    ''' </summary>
    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        If GeneralSetting.HaveRight(PurchaseDC.Name, "RView") = True Then
            PurchaseDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens PurchaseBillCash. The cash-bill choice made in SimpleButton3 does not apply
    ''' here, so this button always targets this one form.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        If GeneralSetting.HaveRight(PurchaseBillCash.Name, "RView") = True Then
            PurchaseBillCash.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the purchase return form modeless.
    ''' </summary>
    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        If GeneralSetting.HaveRight(PurchaseReturn.Name, "RView") = True Then
            PurchaseReturn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' PurPayment is reachable from three buttons: this one, SimpleButton13 and SimpleButton33. All
    ''' three check the same right and open the same form.
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        If GeneralSetting.HaveRight(PurPayment.Name, "RView") = True Then
            PurPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Same target and check as SimpleButton11, so either button gives identical behaviour.
    ''' </summary>
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        If GeneralSetting.HaveRight(PurPayment.Name, "RView") = True Then
            PurPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Gates and opens the purchase price group form modeless.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If GeneralSetting.HaveRight(PurPriceGrp.Name, "RView") = True Then
            PurPriceGrp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Same modal ItemMaster path as LinkLabel23, placed among the purchase links.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If GeneralSetting.HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Same modal Kit path as LinkLabel22, placed among the purchase links.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If GeneralSetting.HaveRight(Kit.Name, "RView") = True Then
            Kit.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Same modal LedgerMast path as LinkLabel21, placed among the purchase links.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' The accounting voucher buttons from here each open one voucher form modeless under that
    ''' form's own right.
    ''' </summary>
    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        If GeneralSetting.HaveRight(AcJournal.Name, "RView") = True Then
            AcJournal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the contra voucher form modeless.
    ''' </summary>
    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        If GeneralSetting.HaveRight(AcContra.Name, "RView") = True Then
            AcContra.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the payment voucher form modeless.
    ''' </summary>
    Private Sub SimpleButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton23.Click
        If GeneralSetting.HaveRight(AcPayment.Name, "RView") = True Then
            AcPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' AcDBNote is opened from this button and from SimpleButton20, both behind the same AcDBNote
    ''' right.
    ''' </summary>
    Private Sub SimpleButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton21.Click
        If GeneralSetting.HaveRight(AcDBNote.Name, "RView") = True Then
            AcDBNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Gates and opens the purchase voucher form modeless.
    ''' </summary>
    Private Sub SimpleButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton19.Click
        If GeneralSetting.HaveRight(AcPurchase.Name, "RView") = True Then
            AcPurchase.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the sales voucher form modeless.
    ''' </summary>
    Private Sub SimpleButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton18.Click
        If GeneralSetting.HaveRight(AcSales.Name, "RView") = True Then
            AcSales.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the receipt voucher form modeless.
    ''' </summary>
    Private Sub SimpleButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton22.Click
        If GeneralSetting.HaveRight(AcReceipt.Name, "RView") = True Then
            AcReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' AcCrNote is opened from this button and from SimpleButton25, both behind the same AcCrNote
    ''' right.
    ''' </summary>
    Private Sub SimpleButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton24.Click
        If GeneralSetting.HaveRight(AcCrNote.Name, "RView") = True Then
            AcCrNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Second entry point to AcDBNote, identical in check and opening to SimpleButton21.
    ''' </summary>
    Private Sub SimpleButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton20.Click
        If GeneralSetting.HaveRight(AcDBNote.Name, "RView") = True Then
            AcDBNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Second entry point to AcCrNote, identical in check and opening to SimpleButton24.
    ''' </summary>
    Private Sub SimpleButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton25.Click
        If GeneralSetting.HaveRight(AcCrNote.Name, "RView") = True Then
            AcCrNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' The report buttons from here open their views modeless, so a report can stay open while the
    ''' user works in other forms.
    ''' </summary>
    Private Sub SimpleButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton27.Click
        If GeneralSetting.HaveRight(DayBookView.Name, "RView") = True Then
            DayBookView.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Gates and opens the ledger view modeless.
    ''' </summary>
    Private Sub SimpleButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton28.Click
        If GeneralSetting.HaveRight(LedgerView.Name, "RView") = True Then
            LedgerView.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the balance sheet view modeless.
    ''' </summary>
    Private Sub SimpleButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton29.Click
        If GeneralSetting.HaveRight(BalSheet.Name, "RView") = True Then
            BalSheet.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the profit and loss view modeless.
    ''' </summary>
    Private Sub SimpleButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton30.Click
        If GeneralSetting.HaveRight(PLAc.Name, "RView") = True Then
            PLAc.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the trial balance view modeless.
    ''' </summary>
    Private Sub SimpleButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton31.Click
        If GeneralSetting.HaveRight(TrialBal.Name, "RView") = True Then
            TrialBal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the cash book view modeless.
    ''' </summary>
    Private Sub LinkLabel26_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel26.LinkClicked
        If GeneralSetting.HaveRight(CashBook.Name, "RView") = True Then
            CashBook.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Third entry point to the modal LedgerMast form, among the accounting links.
    ''' </summary>
    Private Sub LinkLabel27_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel27.LinkClicked
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the group master modeless. Unlike LedgerMast it does not block the home
    ''' screen.
    ''' </summary>
    Private Sub LinkLabel28_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel28.LinkClicked
        If GeneralSetting.HaveRight(MastGroup.Name, "RView") = True Then
            MastGroup.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the customer statement modeless.
    ''' </summary>
    Private Sub LinkLabel30_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel30.LinkClicked
        If GeneralSetting.HaveRight(CustStatement.Name, "RView") = True Then
            CustStatement.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the ledger list modeless.
    ''' </summary>
    Private Sub LinkLabel29_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel29.LinkClicked
        If GeneralSetting.HaveRight(LedgersList.Name, "RView") = True Then
            LedgersList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Link version of the company-selection path. CloseAllOpenForms runs only once CompSel's modal
    ''' dialog has been closed, and it runs whatever that dialog returns.
    ''' </summary>
    Private Sub LinkLabel12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        If GeneralSetting.HaveRight(CompSel.Name, "RView") = True Then
            CompSel.ShowDialog()
            CloseAllOpenForms()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the budget master modeless.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        If GeneralSetting.HaveRight(BudgetMast.Name, "RView") = True Then
            BudgetMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    ''' <summary>
    ''' Gates and opens the godown master modeless.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        If GeneralSetting.HaveRight(GodownMast.Name, "RView") = True Then
            GodownMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' CompSetting is opened modally, so the home screen stays blocked until the settings form is
    ''' closed. No follow-up step runs after it returns.
    ''' </summary>
    Private Sub LinkLabel17_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        If GeneralSetting.HaveRight(CompSetting.Name, "RView") = True Then
            CompSetting.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Third entry point to the modal ItemMaster form, among the master links.
    ''' </summary>
    Private Sub LinkLabel14_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        If GeneralSetting.HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Third entry point to the modal Kit form, among the master links.
    ''' </summary>
    Private Sub LinkLabel13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        If GeneralSetting.HaveRight(Kit.Name, "RView") = True Then
            Kit.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the new-calendar form modeless.
    ''' </summary>
    Private Sub LinkLabel16_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        If GeneralSetting.HaveRight(CalendarNew.Name, "RView") = True Then
            CalendarNew.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the calendar schedule form modeless.
    ''' </summary>
    Private Sub LinkLabel18_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel18.LinkClicked
        If GeneralSetting.HaveRight(CalendarSchedule.Name, "RView") = True Then
            CalendarSchedule.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Third entry point to PurPayment, with the same check and modeless opening as SimpleButton11
    ''' and SimpleButton13.
    ''' </summary>
    Private Sub SimpleButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton33.Click
        If GeneralSetting.HaveRight(PurPayment.Name, "RView") = True Then
            PurPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Second entry point to comp, with the same modal opening as NavBarItem64.
    ''' </summary>
    Private Sub SimpleButton43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton43.Click
        If GeneralSetting.HaveRight(comp.Name, "RView") = True Then
            comp.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Button version of the company-selection path. The modal dialog must close before
    ''' CloseAllOpenForms runs.
    ''' </summary>
    Private Sub SimpleButton44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton44.Click
        If GeneralSetting.HaveRight(CompSel.Name, "RView") = True Then
            CompSel.ShowDialog()
            CloseAllOpenForms()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Toolbar version of the company-selection path, with the same check, modal dialog and
    ''' follow-up close step as the other three entry points.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If GeneralSetting.HaveRight(CompSel.Name, "RView") = True Then
            CompSel.ShowDialog()
            CloseAllOpenForms()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Gates and opens the unit master modeless from the toolbar. It is the only entry point to
    ''' UnitMaster on this screen.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If GeneralSetting.HaveRight(UnitMaster.Name, "RView") = True Then
            UnitMaster.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

End Class
