' Routes the main form's navigation bar and menu clicks to the program's screens. The navbar's
' group change swaps which of eight home panels fills the form and records a label in CurPanel,
' while the Home menu entries only expand navbar groups. Each menu handler that opens a form first
' asks HaveRight for the "RView" right keyed by that form's Name, and shows an information box
' instead when refused. Forms open either as their shared default instance, modeless with Show or
' modal with ShowDialog, or as a new instance per click. After a modal dialog returns, some
' handlers make a follow-up call such as CloseAllOpenForms or SqlUPSettings.
Imports DevExpress
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.UserSkins
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows exactly one home panel for the activated group. Each branch first sets Dock to None on
    ''' the other seven panels and hides them, then docks the chosen panel to Fill and shows it.
    ''' Clearing Dock before filling matters: two panels docked Fill in the same container would
    ''' both claim the client area and be laid out by z-order, so a stale panel could cover the
    ''' chosen one. Matching is by exact caption text. A group whose caption is not listed leaves
    ''' the shown panel and CurPanel unchanged, and renaming a caption in the designer drops that
    ''' group out of this handler.
    ''' </summary>
    Private Sub NavBarControl1_ActiveGroupChanged(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles NavBarControl1.ActiveGroupChanged
        ' Caption is compared with =, so case sensitivity follows the project's Option Compare
        ' setting. With the default binary compare, "company" would not match this branch.
        If e.Group.Caption = "Company" Then
            ' Every branch repeats two reset lists, Dock and Visible, naming each panel except its
            ' own. Adding a ninth panel means adding it to all eight branches, or that panel can
            ' stay docked to Fill under the new one.
            PanelAccounts.Dock = DockStyle.None
            PanelAuditor.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelCustomer.Dock = DockStyle.None
            PanelPayroll.Dock = DockStyle.None
            PanelReports.Dock = DockStyle.None
            PanelSup.Dock = DockStyle.None
            PanelAccounts.Visible = False
            PanelAuditor.Visible = False
            PanelJobWork.Visible = False
            PanelCustomer.Visible = False
            PanelPayroll.Visible = False
            PanelReports.Visible = False
            PanelSup.Visible = False
            PanelComp.Dock = DockStyle.Fill
            PanelComp.Visible = True
            ' Refresh repaints the panel at once instead of waiting for the next paint message.
            PanelComp.Refresh()
            ' CurPanel is set to a label chosen per branch, and it does not always equal the group
            ' caption. Payroll stores "Employees" and Auditor Desk stores "Auditor", so any
            ' comparison against CurPanel must use the strings written here.
            CurPanel = "Company"
        ElseIf e.Group.Caption = "Supplier" Then
            PanelAccounts.Dock = DockStyle.None
            PanelAuditor.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelComp.Dock = DockStyle.None
            PanelPayroll.Dock = DockStyle.None
            PanelReports.Dock = DockStyle.None
            PanelCustomer.Dock = DockStyle.None
            PanelAccounts.Visible = False
            PanelAuditor.Visible = False
            PanelJobWork.Visible = False
            PanelComp.Visible = False
            PanelCustomer.Visible = False
            PanelPayroll.Visible = False
            PanelReports.Visible = False
            PanelSup.Dock = DockStyle.Fill
            PanelSup.Visible = True
            PanelSup.Refresh()
            CurPanel = "Supplier"
        ElseIf e.Group.Caption = "Customer" Then
            PanelAccounts.Dock = DockStyle.None
            PanelAuditor.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelComp.Dock = DockStyle.None
            PanelPayroll.Dock = DockStyle.None
            PanelReports.Dock = DockStyle.None
            PanelSup.Dock = DockStyle.None
            PanelAccounts.Visible = False
            PanelAuditor.Visible = False
            PanelJobWork.Visible = False
            PanelComp.Visible = False
            PanelPayroll.Visible = False
            PanelReports.Visible = False
            PanelSup.Visible = False
            PanelCustomer.Dock = DockStyle.Fill
            PanelCustomer.Visible = True
            PanelCustomer.Refresh()
            CurPanel = "Customer"
        ElseIf e.Group.Caption = "Accounts" Then
            PanelAuditor.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelComp.Dock = DockStyle.None
            PanelCustomer.Dock = DockStyle.None
            PanelPayroll.Dock = DockStyle.None
            PanelReports.Dock = DockStyle.None
            PanelSup.Dock = DockStyle.None
            PanelAuditor.Visible = False
            PanelJobWork.Visible = False
            PanelComp.Visible = False
            PanelCustomer.Visible = False
            PanelPayroll.Visible = False
            PanelReports.Visible = False
            PanelSup.Visible = False
            ' PanelAccounts is the only panel left out of this branch's reset lists because it is
            ' the one being filled.
            PanelAccounts.Dock = DockStyle.Fill
            PanelAccounts.Visible = True
            PanelAccounts.Refresh()
            CurPanel = "Accounts"
        ElseIf e.Group.Caption = "Banking" Then
            ' The qualified name Windows.Forms.DockStyle is the same enum the other branches write
            ' as DockStyle. Only the spelling differs.
            PanelAccounts.Dock = Windows.Forms.DockStyle.None
            PanelAuditor.Dock = Windows.Forms.DockStyle.None
            PanelComp.Dock = Windows.Forms.DockStyle.None
            PanelCustomer.Dock = Windows.Forms.DockStyle.None
            PanelPayroll.Dock = Windows.Forms.DockStyle.None
            PanelReports.Dock = Windows.Forms.DockStyle.None
            PanelSup.Dock = Windows.Forms.DockStyle.None

            PanelAccounts.Visible = False
            PanelAuditor.Visible = False
            PanelComp.Visible = False
            PanelCustomer.Visible = False
            PanelPayroll.Visible = False
            PanelReports.Visible = False
            PanelSup.Visible = False

            ' The "Banking" caption shows PanelJobWork. No branch here matches a caption named
            ' after job work.
            PanelJobWork.Dock = Windows.Forms.DockStyle.Fill
            PanelJobWork.Visible = True
            PanelJobWork.Refresh()
            ' Banking is the one branch where the CurPanel label, the caption and the shown
            ' panel's name do not all line up: the caption is matched, but the panel is
            ' PanelJobWork.
            CurPanel = "Banking"
        ElseIf e.Group.Caption = "Payroll" Then
            PanelAccounts.Dock = DockStyle.None
            PanelAuditor.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelComp.Dock = DockStyle.None
            PanelCustomer.Dock = DockStyle.None
            PanelReports.Dock = DockStyle.None
            PanelSup.Dock = DockStyle.None
            PanelAccounts.Visible = False
            PanelAuditor.Visible = False
            PanelJobWork.Visible = False
            PanelComp.Visible = False
            PanelCustomer.Visible = False
            PanelReports.Visible = False
            PanelSup.Visible = False
            PanelPayroll.Dock = DockStyle.Fill
            PanelPayroll.Visible = True
            PanelPayroll.Refresh()
            ' The caption matched is "Payroll", but the stored label is "Employees".
            CurPanel = "Employees"
        ElseIf e.Group.Caption = "Auditor Desk" Then
            PanelAccounts.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelComp.Dock = DockStyle.None
            PanelCustomer.Dock = DockStyle.None
            PanelPayroll.Dock = DockStyle.None
            PanelReports.Dock = DockStyle.None
            PanelSup.Dock = DockStyle.None
            PanelAccounts.Visible = False
            PanelJobWork.Visible = False
            PanelComp.Visible = False
            PanelCustomer.Visible = False
            PanelPayroll.Visible = False
            PanelReports.Visible = False
            PanelSup.Visible = False
            PanelAuditor.Dock = DockStyle.Fill
            PanelAuditor.Visible = True
            PanelAuditor.Refresh()
            ' The caption "Auditor Desk" is stored as the shorter "Auditor".
            CurPanel = "Auditor"
        ElseIf e.Group.Caption = "Reports" Then
            PanelAccounts.Dock = DockStyle.None
            PanelAuditor.Dock = DockStyle.None
            PanelJobWork.Dock = DockStyle.None
            PanelComp.Dock = DockStyle.None
            PanelCustomer.Dock = DockStyle.None
            PanelPayroll.Dock = DockStyle.None
            PanelSup.Dock = DockStyle.None
            PanelAccounts.Visible = False
            PanelAuditor.Visible = False
            PanelJobWork.Visible = False
            PanelComp.Visible = False
            PanelCustomer.Visible = False
            PanelPayroll.Visible = False
            PanelSup.Visible = False
            ' Reports is the last branch. Any other caption falls through End If with every panel
            ' left as it was.
            PanelReports.Dock = DockStyle.Fill
            PanelReports.Visible = True
            PanelReports.Refresh()
            CurPanel = "Reports"
        End If
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the company dialog closes, so CloseAllOpenForms runs only
    ''' afterwards. The dialog result is not checked, so closing the dialog without a choice still
    ''' reaches CloseAllOpenForms.
    ''' </summary>
    Private Sub NavBarItem1_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        ' The right is looked up by the form's Name with "RView". Renaming a form changes the key
        ' passed to HaveRight for every entry that opens it.
        If HaveRight(CompSel.Name, "RView") Then
            ' CompSel is the default instance shown modally. ShowDialog does not dispose a form
            ' when it closes, so the next click reopens the same object with whatever field values
            ' it still holds.
            CompSel.ShowDialog()
            CloseAllOpenForms()
        Else
            ' Every refused check in this file shows this same text and opens nothing. The user
            ' gets no hint of which right was missing.
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    Private Sub ManageFinancialYearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageFinancialYearToolStripMenuItem.Click
        ' Writing = True on the Boolean result is the same test as the bare If in
        ' NavBarItem1_LinkClicked. Unlike CompSel, nothing runs here after FinYearMng closes.
        If (HaveRight(FinYearMng.Name, "RView") = True) Then
            FinYearMng.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' GenSetting is modal, so SqlUPSettings runs only after it closes. It runs whatever the dialog
    ''' result.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click

        If (HaveRight(GenSetting.Name, "RView") = True) Then
            ' Modal, so SqlUPSettings on the next line cannot run until the user dismisses
            ' GenSetting. Moving the call above ShowDialog would run it before any settings are
            ' changed.
            GenSetting.ShowDialog()
            SqlUPSettings()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' A click anywhere on the tab control lands here. The browser is refreshed only while
    ''' XtraTabPage2 is the selected page, and clicks on other pages do nothing.
    ''' </summary>
    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click
        ' Is compares object identity, so the test holds only for that exact page object, not for
        ' another page with the same caption. A click on the tab headers or the page area both
        ' raise this event.
        If (XtraTabControl1.SelectedTabPage Is XtraTabPage2) Then
            ' Refresh reloads the document the browser already shows. It does not navigate to a
            ' new address.
            WebBrowser1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The Home entries only set Expanded on their group. The panel swap and CurPanel are handled
    ''' in ActiveGroupChanged, not here.
    ''' </summary>
    Private Sub CompanyHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyHomeToolStripMenuItem.Click
        ' Only the group's expanded state changes. If NavBarGroup1 is already expanded, the click
        ' has no visible effect.
        NavBarGroup1.Expanded = True
    End Sub

    Private Sub SupplierHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierHomeToolStripMenuItem.Click
        NavBarGroup2.Expanded = True
    End Sub

    Private Sub CustomerHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerHomeToolStripMenuItem.Click
        NavBarGroup3.Expanded = True
    End Sub

    Private Sub AccountsHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsHomeToolStripMenuItem.Click
        NavBarGroup4.Expanded = True
    End Sub

    ''' <summary>
    ''' This entry drives NavBarGroup6. Across the Home entries here the group numbers run 1, 2, 3,
    ''' 4, 6 and 7, so the menu order is not a guide to which group each entry expands.
    ''' </summary>
    Private Sub EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EToolStripMenuItem.Click
        NavBarGroup6.Expanded = True
    End Sub
    Private Sub AuditorHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditorHomeToolStripMenuItem.Click
        NavBarGroup7.Expanded = True
    End Sub

    ''' <summary>
    ''' Modeless, on the default instance. Repeat clicks call Show on that same form rather than
    ''' opening a second copy, and the menu stays usable while it is open.
    ''' </summary>
    Private Sub CreateABudgetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateABudgetToolStripMenuItem.Click
        If (HaveRight(BudgetMast.Name, "RView") = True) Then
            ' Closing a form opened with Show disposes it. The next access to the BudgetMast
            ' default instance then builds a fresh form, so a reopened budget screen starts from
            ' its initial state.
            BudgetMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Modal: Main is blocked until ItemMaster closes, unlike the modeless screens opened with
    ''' Show.
    ''' </summary>
    Private Sub ItemMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemMasterToolStripMenuItem.Click
        If (HaveRight(ItemMaster.Name, "RView") = True) Then
            ' A form shown with ShowDialog is hidden, not disposed, on close. The default instance
            ' keeps its data between clicks unless ItemMaster clears it itself.
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub KitMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KitMasterToolStripMenuItem.Click
        If (HaveRight(Kit.Name, "RView") = True) Then
            ' Kit also opens modal on its default instance, with the same reuse on the next click
            ' as ItemMaster.
            Kit.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ChangeProductPriceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeProductPriceToolStripMenuItem.Click
        If (HaveRight(ChProSerPrice.Name, "RView") = True) Then

            ' ChProSerPrice opens modeless on its default instance. Clicking again while it is
            ' open brings back the same window rather than a second one.
            ChProSerPrice.Show()

        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NewGodownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGodownToolStripMenuItem.Click
        If (HaveRight(GodownMast.Name, "RView") = True) Then
            ' GodownMast is a single shared window. While it stays open, the rest of Main remains
            ' usable.
            GodownMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NarrationListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NarrationListToolStripMenuItem.Click
        If (HaveRight(Narration.Name, "RView") = True) Then
            Narration.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseOrderToolStripMenuItem.Click
        If (HaveRight(PurchaseOrder.Name, "RView") = True) Then
            ' Only one purchase order window exists through this entry, unlike PurchaseBill below,
            ' which opens a new window each time.
            PurchaseOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PurchaseDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseDCMenuItem.Click
        If (HaveRight(PurchaseDC.Name, "RView") = True) Then
            ' PurchaseDC uses the default instance, so a purchase delivery challan opens at most
            ' once at a time, while the sales challan entry opens a new SalesDC window per click.
            PurchaseDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' PurchaseBill's default instance is used only for its Name in the rights check. The window
    ''' shown is a new instance on every click, so several bills can be open side by side. SalesDC,
    ''' SaleBill and CashBill follow the same pattern.
    ''' </summary>
    Private Sub PurchaseBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseBillToolStripMenuItem.Click
        If (HaveRight(PurchaseBill.Name, "RView") = True) Then
            ' frm is a local variable, but the window stays open after the method ends because a
            ' shown form is held by the application's open-forms list until closed.
            Dim frm As New PurchaseBill
            frm.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PurchaseReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnToolStripMenuItem.Click
        If (HaveRight(PurchaseReturn.Name, "RView") = True) Then
            ' PurchaseReturn opens as its shared default instance.
            PurchaseReturn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PriceLevelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriceLevelToolStripMenuItem.Click
        If (HaveRight(PurPriceGrp.Name, "RView") = True) Then
            ' PurPriceGrp serves the purchase price levels entry. The sales side uses SalePriceGrp
            ' under its own right.
            PurPriceGrp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CustomerQuotationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerQuotationToolStripMenuItem.Click
        If (HaveRight(SalesQuote.Name, "RView") = True) Then
            ' SalesQuote and SalesOrder, next, each open as one shared window.
            SalesQuote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub OrderEstimateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderEstimateToolStripMenuItem.Click
        If (HaveRight(SalesOrder.Name, "RView") = True) Then
            SalesOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub DeliveryChallanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryChallanToolStripMenuItem.Click
        If (HaveRight(SalesDC.Name, "RView") = True) Then
            ' A new SalesDC per click means several sales challans can be edited at once, each
            ' with its own state.
            Dim frm As New SalesDC
            frm.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub SaleBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleBillToolStripMenuItem.Click
        If (HaveRight(SaleBill.Name, "RView") = True) Then
            ' SaleBill follows the same new-instance pattern as SalesDC and PurchaseBill.
            Dim frm As New SaleBill
            frm.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' CSInvUsePOStoCASHBILL chooses which form serves retail billing. The right checked is that of
    ''' the form actually opened, so a user may be allowed one path and refused the other. POS opens
    ''' as its single default instance, while CashBill opens as a new window on each click.
    ''' </summary>
    Private Sub RetailSaleBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetailSaleBillToolStripMenuItem.Click
        ' CSInvUsePOStoCASHBILL is read on every click, so a change to it takes effect on the next
        ' click without reopening Main.
        If CSInvUsePOStoCASHBILL Then
            If (HaveRight(POS.Name, "RView") = True) Then
                ' POS is the default instance. A second click while it is open does not create
                ' another POS window.
                POS.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        Else
            If (HaveRight(CashBill.Name, "RView") = True) Then
                ' A new CashBill is built on each click, the opposite of the POS path above.
                Dim frm As New CashBill
                frm.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        End If
    End Sub

    Private Sub SalesReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnToolStripMenuItem.Click
        If (HaveRight(SalesReturn.Name, "RView") = True) Then
            ' SalesReturn opens as its shared default instance.
            SalesReturn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem36.Click
        If (HaveRight(CustStatement.Name, "RView") = True) Then
            ' CustStatement opens as a single shared window under its own right.
            CustStatement.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentToolStripMenuItem.Click
        If (HaveRight(PurPayment.Name, "RView") = True) Then
            ' PurPayment is reached from the menu entry named PaymentToolStripMenuItem. The
            ' accounts voucher AcPayment below is a separate form with a separate right.
            PurPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PriceLevelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriceLevelsToolStripMenuItem.Click
        If (HaveRight(SalePriceGrp.Name, "RView") = True) Then
            ' SalePriceGrp is a different form from PurPriceGrp, so allowing one price-level
            ' screen does not allow the other.
            SalePriceGrp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub SupplierListsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierListsToolStripMenuItem.Click
        If (HaveRight(SupplierList.Name, "RView") = True) Then
            ' SupplierList and CustomerList, next, open modeless on their default instances.
            SupplierList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CustomerListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerListToolStripMenuItem.Click

        If (HaveRight(CustomerList.Name, "RView") = True) Then
            CustomerList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' LedgerMast opens modal, blocking Main until it closes.
    ''' </summary>
    Private Sub jouToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jouToolStripMenuItem.Click
        If (HaveRight(LedgerMast.Name, "RView") = True) Then
            ' LedgerMast is hidden, not disposed, when closed, so its default instance keeps state
            ' between openings, like the other ShowDialog forms here.
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub GroupMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupMasterToolStripMenuItem.Click
        If (HaveRight(MastGroup.Name, "RView") = True) Then
            ' MastGroup opens modeless, unlike LedgerMast, so Main stays usable while groups are
            ' edited.
            MastGroup.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem52.Click
        If (HaveRight(AcJournal.Name, "RView") = True) Then
            ' AcJournal, AcContra, AcSales, AcPurchase, AcPayment and AcReceipt each open as one
            ' shared window. A voucher screen therefore cannot be open twice at once.
            AcJournal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    Private Sub ToolStripMenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem51.Click
        If (HaveRight(AcContra.Name, "RView") = True) Then
            AcContra.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem53.Click
        If (HaveRight(AcSales.Name, "RView") = True) Then
            AcSales.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' This entry and ToolStripMenuItem57 both open the same AcCrNote default instance under the
    ''' same right. A second click from either entry shows that one form again rather than a new
    ''' one.
    ''' </summary>
    Private Sub ToolStripMenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem54.Click
        If (HaveRight(AcCrNote.Name, "RView") = True) Then
            ' The right is checked on each click, even when AcCrNote is already open from the twin
            ' entry.
            AcCrNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem56.Click
        If (HaveRight(AcPurchase.Name, "RView") = True) Then
            AcPurchase.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' This entry and ToolStripMenuItem59 both open the same AcDBNote default instance under the
    ''' same right. Changing the form or its right here without changing the twin entry leaves the
    ''' two menus out of step.
    ''' </summary>
    Private Sub ToolStripMenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem58.Click
        If (HaveRight(AcDBNote.Name, "RView") = True) Then
            ' The right is checked again even when the window is already open, so a refused user
            ' cannot bring a hidden AcDBNote forward from either entry.
            AcDBNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem55.Click
        If (HaveRight(AcPayment.Name, "RView") = True) Then
            AcPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem50.Click
        If (HaveRight(AcReceipt.Name, "RView") = True) Then
            AcReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Same form and right as ToolStripMenuItem58.
    ''' </summary>
    Private Sub ToolStripMenuItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem59.Click
        If (HaveRight(AcDBNote.Name, "RView") = True) Then
            ' Opening AcDBNote from this entry or from ToolStripMenuItem58 brings back the same
            ' window.
            AcDBNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Same form and right as ToolStripMenuItem54.
    ''' </summary>
    Private Sub ToolStripMenuItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem57.Click
        If (HaveRight(AcCrNote.Name, "RView") = True) Then
            ' AcCrNote is reached from two entries, which share one default instance between them.
            AcCrNote.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem60.Click
        If (HaveRight(CashBook.Name, "RView") = True) Then
            ' CashBook opens as its single shared window.
            CashBook.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    Private Sub DayBookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayBookToolStripMenuItem.Click
        If (HaveRight(DayBookView.Name, "RView") = True) Then
            ' DayBookView opens modeless on its default instance. Closing it disposes it, so the
            ' next click builds a fresh view.
            DayBookView.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

End Class
