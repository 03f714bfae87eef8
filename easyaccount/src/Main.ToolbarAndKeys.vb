' The code opens the application's feature forms from toolbar buttons, menu items, a label and
' keyboard shortcuts on the main form, and decides whether the current user may see each one.
' Almost every handler calls HaveRight with the target form's Name and the right "RView", then
' either shows that form or shows the same "NO RIGHTS" message box. The re-order report handler
' builds a Crystal report at run time, points each of its tables at the configured database, and
' keeps the open report in the ReOrderReport field until the next run replaces it.
' ProcessDialogKey intercepts O, Tab and Escape for the whole form. Two helpers read single
' settings from the database through the "MyConnectionString" app setting: one fills the
' help-video tree, the other starts an external calculator program.
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the item master modally: ShowDialog does not return until that form closes, so the
    ''' main form cannot be used meanwhile. The rights lookup is keyed on the form's Name property,
    ''' so renaming the form in the designer changes which rights entry controls this button.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Unlike the item master, Show is modeless: the handler returns at once and the main form
    ''' stays usable while the purchase form is open.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If HaveRight(PurchaseDC.Name, "RView") Then
            PurchaseDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same check-then-show sequence as the other buttons; a user without the "RView" right for
    ''' this form only gets the message box and the form is never shown.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If HaveRight(PurchaseBillCash.Name, "RView") Then
            PurchaseBillCash.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(SalesDC.Name, "RView") Then
            SalesDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The sale bill form is gated the same way; the blank line before Exit Sub has no effect on
    ''' the flow.
    ''' </summary>
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        If HaveRight(SaleBill.Name, "RView") Then
            SaleBill.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' One button serves two different forms, chosen by the CSInvUsePOStoCASHBILL setting, and the
    ''' rights check uses the Name of whichever form was chosen.
    ''' </summary>
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        ' For example, when the flag is True a user who holds "RView" only on CashBill is refused,
        ' because the check is made against POS instead.
        If CSInvUsePOStoCASHBILL = True Then
            If HaveRight(POS.Name, "RView") Then
                POS.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
        Else
            ' Flag False path: CashBill is checked and shown, and POS is never touched.
            If HaveRight(CashBill.Name, "RView") Then
                CashBill.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler and the voucher buttons that follow, up to the receipt button, each gate one
    ''' accounting voucher form on its own "RView" right, so each right is granted or refused
    ''' separately.
    ''' </summary>
    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        If HaveRight(AcJournal.Name, "RView") Then
            AcJournal.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        If HaveRight(AcContra.Name, "RView") Then
            AcContra.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        If HaveRight(AcPurchase.Name, "RView") Then
            AcPurchase.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        If HaveRight(AcSales.Name, "RView") Then
            AcSales.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click
        If HaveRight(AcPayment.Name, "RView") Then
            AcPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        If HaveRight(AcReceipt.Name, "RView") Then
            AcReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The feedback button opens the email form only when the user holds that form's view right.
    ''' </summary>
    Private Sub TSBtnCustFeedBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtnCustFeedBack.Click
        If HaveRight(email.Name, "RView") Then
            email.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The admin settings form sits behind the same per-form check, so even administrators need an
    ''' "RView" entry under that form's Name to reach it.
    ''' </summary>
    Private Sub AdminSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminSettingsToolStripMenuItem.Click
        If HaveRight(adminPass.Name, "RView") Then
            adminPass.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The date-wise purchase and sales report forms are each checked against their own Name, not
    ''' against a shared report right.
    ''' </summary>
    Private Sub DatewisePurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatewisePurchaseToolStripMenuItem.Click
        If HaveRight(RptPurchase.Name, "RView") Then
            RptPurchase.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub DatewiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatewiseSalesToolStripMenuItem.Click
        If HaveRight(RptSales.Name, "RView") Then
            RptSales.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' This menu item is gated on the KitYield form's own right.
    ''' </summary>
    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        If HaveRight(KitYield.Name, "RView") Then
            KitYield.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Holds the report currently shown in RptForm, so that it stays alive while the viewer uses it
    ''' and can be closed and disposed when a newer report replaces it.
    ''' </summary>
    Private ReOrderReport As ReportDocument

    ''' <summary>
    ''' Builds the re-order alert report from scratch on every click rather than reusing
    ''' ReOrderReport. Unlike the other menu items, it makes no HaveRight check before showing the
    ''' report.
    ''' </summary>
    Private Sub ShowReOrderQtyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowReOrderQtyToolStripMenuItem.Click
        Dim myReport As New ReportDocument
        Dim tabl As Table

        Dim TableLog As TableLogOnInfo


        ' The .rpt file is looked up in a Reports folder next to the executable, so the report
        ' ships with the application and is not taken from the database.
        myReport.FileName = Application.StartupPath & "\Reports\ReportPurAlert.rpt"

        ' Turning off saved data means the report runs its queries when shown, so the viewer shows
        ' current stock instead of any data stored in the file.
        myReport.ReportOptions.EnableSaveDataWithReport = False

        ' Each table's logon is replaced separately; a table left out would keep whatever
        ' connection was saved in the .rpt file.
        For Each tabl In myReport.Database.Tables

            TableLog = tabl.LogOnInfo
            ' Server and database come from GetServerName and GetDBPathName, and the SQL
            ' credentials come from the SQLUserName and SQLPassword variables, so the report
            ' follows the connection the rest of the application is using.
            TableLog.ConnectionInfo.ServerName = GetServerName()
            TableLog.ConnectionInfo.DatabaseName = GetDBPathName()
            TableLog.ConnectionInfo.Password = SQLPassword
            TableLog.ConnectionInfo.UserID = SQLUserName

            ' APPLY NEW LOGON ONTO THE TABLE
            tabl.ApplyLogOnInfo(TableLog)

        Next tabl

        ' The report is limited to the current company by passing MyCompanyID as its CompID
        ' parameter.
        myReport.SetParameterValue("CompID", MyCompanyID)

        ' The new report is attached to the viewer before the old one is released, so the viewer
        ' never refers to a disposed report.
        With RptForm
            .Text = "RE-PURCHASE ORDER QUANTITY"
            .CrystalReportViewer1.ReportSource = myReport
            .Show()
        End With

        ' On the first click ReOrderReport is Nothing and nothing is closed; on the second click
        ' the first click's report is closed and disposed here, after the viewer has already
        ' switched to the new one.
        If ReOrderReport IsNot Nothing Then
            ReOrderReport.Close()
            ReOrderReport.Dispose()
        End If
        ' Keeping the reference lets the next click release this report.
        ReOrderReport = myReport


    End Sub

    ''' <summary>
    ''' Runs for keys the form treats as dialog keys, so these shortcuts act on the whole form.
    ''' keyData carries modifier flags, so each comparison matches only the bare key: Shift+O
    ''' arrives as Keys.O Or Keys.Shift and does not equal Keys.O.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' A plain O opens the item opening-change form after the usual rights check. The key still
        ' goes on to the base call afterwards, because nothing here returns early.
        If keyData = Keys.O Then

            If HaveRight(ItemOpChange.Name, "RView") Then
                ItemOpChange.Show()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If

        ElseIf keyData = Keys.Tab Then
            ' Replacing Tab with Keys.None before the base call means the base class never sees a
            ' Tab, so the form does not move focus between controls on Tab.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' XtraMessageBox returns a DialogResult, which is stored in a MsgBoxResult and
            ' compared with MsgBoxResult.Yes; this works because both enums give Yes the same
            ' value, 6. Answering No leaves the form open, and the Escape key still reaches the
            ' base call.
            Dim Msg As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Msg = MsgBoxResult.Yes Then
                ' The form is disposed and then End stops the whole process at once, so no other
                ' form gets a chance to close normally.
                Me.Dispose()
                End
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


    ''' <summary>
    ''' Rebuilds TreeView2 with one root node per caption in videoindex, in videotag order. It has
    ''' no declared return type and always returns Nothing, so callers can only use it for this side
    ''' effect.
    ''' </summary>
    Private Function LoadHelpVideo()
        TreeView2.Nodes.Clear()
        ' Opens its own connection from the app setting rather than the SQLUserName and
        ' SQLPassword variables the report uses; the Using block closes the connection even if the
        ' query throws.
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim ReadCaption As SqlDataReader
            Dim MyCommand1 As SqlCommand
            Dim GetData1 As String

            ' Sorting by videotag rather than by caption sets the order of the help entries in the
            ' tree.
            GetData1 = "SELECT videocaption FROM videoindex ORDER BY videotag"
            MyCommand1 = New SqlCommand(GetData1, MyConnection)

            ReadCaption = MyCommand1.ExecuteReader()

            ' An empty videoindex table leaves the tree empty, because it was cleared before the
            ' query ran.
            If ReadCaption.HasRows = True Then
                While ReadCaption.Read = True

                    With ReadCaption
                        ' Each caption is added as a text node with no child nodes and no stored
                        ' tag, so the node text is the only link back to its row.
                        TreeView2.Nodes.Add(ReadCaption("videocaption"))
                    End With
                End While
            End If

        End Using
        ' The Nothing return value carries no meaning.
        Return Nothing
    End Function

    ''' <summary>
    ''' The stock ledger form is gated like the other reports.
    ''' </summary>
    Private Sub ToolStripMenuItem87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem87.Click
        If HaveRight(StockLedger.Name, "RView") Then
            StockLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub CreditPurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditPurchaseToolStripMenuItem.Click
        If HaveRight(RptPurCC.Name, "RView") Then
            RptPurCC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clicking this label opens the data import form, under the same rights check as the menu
    ''' items.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If HaveRight(DataImport.Name, "RView") Then
            DataImport.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The TDS and FBT calculator menus each check their own form's right.
    ''' </summary>
    Private Sub TDSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TDSToolStripMenuItem.Click
        If HaveRight(CalcTDS.Name, "RView") Then
            CalcTDS.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CToolStripMenuItem.Click
        If HaveRight(CalcFBT.Name, "RView") Then
            CalcFBT.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AToolStripMenuItem.Click 'Calculate Capital Gains
        If HaveRight(CalcCapGain.Name, "RView") Then
            CalcCapGain.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The sub-order menu items, from the order and its delivery notes through billing, payment and
    ''' party lists, each check the "RView" right of the form they open.
    ''' </summary>
    Private Sub SubOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubOrderToolStripMenuItem.Click
        If HaveRight(SubOrder.Name, "RView") Then
            SubOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub InputDCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputDCToolStripMenuItem.Click
        If HaveRight(SubInDC.Name, "RView") Then
            SubInDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SubOrderBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubOrderBillToolStripMenuItem.Click
        If HaveRight(SubBill.Name, "RView") Then
            SubBill.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub PaymentToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentToolStripMenuItem1.Click
        If HaveRight(SubPayment.Name, "RView") Then
            SubPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SubOrderPartyListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubOrderPartyListToolStripMenuItem.Click
        If HaveRight(SubList.Name, "RView") Then
            SubList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The bill due list form gets its own rights entry, separate from the sub-order party list.
    ''' </summary>
    Private Sub ToolStripMenuItem91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem91.Click
        If HaveRight(SubBillDueList.Name, "RView") Then
            SubBillDueList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The VAT report and CST master forms are gated separately, so a user may see one without the
    ''' other.
    ''' </summary>
    Private Sub VATReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VATReportToolStripMenuItem.Click
        If HaveRight(RptInvVAT.Name, "RView") Then
            RptInvVAT.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

    End Sub

    Private Sub CSTMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTMasterToolStripMenuItem.Click
        If HaveRight(VATMast.Name, "RView") Then
            VATMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Purchase and sales ledgers are gated on their own forms' Names.
    ''' </summary>
    Private Sub PurchaseLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseLedgerToolStripMenuItem.Click
        If HaveRight(PurLedger.Name, "RView") Then
            PurLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SalesLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesLedgerToolStripMenuItem.Click
        If HaveRight(SalesLedger.Name, "RView") Then
            SalesLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Group and ledger sorting forms follow the same check-then-show sequence.
    ''' </summary>
    Private Sub GroupNameSortingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupNameSortingToolStripMenuItem.Click
        If HaveRight(GroupSort.Name, "RView") Then
            GroupSort.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub LedgerNameSortingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerNameSortingToolStripMenuItem.Click
        If HaveRight(LedgerSort.Name, "RView") Then
            LedgerSort.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The company deletion form is opened modally with ShowDialog, so the main form is blocked
    ''' until it closes.
    ''' </summary>
    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        If HaveRight(DelComp.Name, "RView") Then
            DelComp.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Starts an external calculator whose path is stored in the database. There is no rights check
    ''' on this menu item.
    ''' </summary>
    Private Sub ToolStripMenuItem98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem98.Click
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim ReadRecords As SqlDataReader
            Dim MyCommand As SqlCommand

            ' Only the first row of genoptions is read; any further rows are ignored.
            MyCommand = New SqlCommand("SELECT calcpath FROM genoptions", MyConnection)

            ' CloseConnection makes closing the reader also close the connection; the Using block
            ' disposes the connection in any case.
            ReadRecords = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With ReadRecords
                ' If genoptions has no rows, the click does nothing and shows no message.
                If .HasRows Then
                    .Read()
                    ' Shell starts the program with normal focus and does not wait for it (Wait is
                    ' False), so the menu returns at once.
                    Shell(.Item("calcpath"), AppWinStyle.NormalFocus, False)
                End If
            End With

        End Using
    End Sub

    ''' <summary>
    ''' The voucher type and ledger opening forms are gated on their own rights.
    ''' </summary>
    Private Sub NewVoucherTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVoucherTypeToolStripMenuItem.Click
        If HaveRight(VoucherType.Name, "RView") Then
            VoucherType.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub LedgerOpeningEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerOpeningEntryToolStripMenuItem.Click
        If HaveRight(LedgerOpenChange.Name, "RView") Then
            LedgerOpenChange.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripMenuItem93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem93.Click 'CASH PAYMENT
        If HaveRight(AcCashPayment.Name, "RView") Then
            AcCashPayment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The cash receipt form is gated separately from the cash payment form above it.
    ''' </summary>
    Private Sub ToolStripMenuItem94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem94.Click
        If HaveRight(AcCashReceipt.Name, "RView") Then
            AcCashReceipt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The item return menu opens SubOutDC, so the rights check uses that form's Name and not the
    ''' menu's label.
    ''' </summary>
    Private Sub ItemReturnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemReturnToolStripMenuItem.Click
        If HaveRight(SubOutDC.Name, "RView") Then
            SubOutDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SubOrderPartyLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubOrderPartyLedgerToolStripMenuItem.Click
        If HaveRight(SubLedger.Name, "RView") Then
            SubLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The leave approval and attendance forms are each gated on the form they open.
    ''' </summary>
    Private Sub ToolStripMenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem44.Click 'LEAVE APPROVAL
        If HaveRight(LeaveAppL.Name, "RView") Then
            LeaveAppL.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SingleEmployeeAttendanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleEmployeeAttendanceToolStripMenuItem.Click
        If HaveRight(EmpAttLedger.Name, "RView") Then
            EmpAttLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub AttendanceSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceSummaryToolStripMenuItem.Click
        If HaveRight(AttendSummery.Name, "RView") Then
            AttendSummery.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The employee permission form follows the same check.
    ''' </summary>
    Private Sub EmployeePermissionEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeePermissionEntryToolStripMenuItem.Click
        If HaveRight(EmpPermit.Name, "RView") Then
            EmpPermit.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The salary statement and salary structure forms are gated separately, so payroll viewing and
    ''' structure editing can be granted apart.
    ''' </summary>
    Private Sub SalaryStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalaryStatementToolStripMenuItem.Click
        If HaveRight(SalaryStmnt.Name, "RView") Then
            SalaryStmnt.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub SalaryStructureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalaryStructureToolStripMenuItem.Click
        If HaveRight(SalStructure.Name, "RView") Then
            SalStructure.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

End Class
