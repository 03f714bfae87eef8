' Prepares the ledger master form when it loads and handles the ways it is closed. On Load,
' LoadSettings resets the form-level IDs and flags, runs the group and line-name loaders, and
' points seven table adapters at the "MyConnectionString" app setting. It then resets the editors,
' calls GetOpBalance and focuses TextEdit30. Escape, ToolStripButton3 and FormClosing each dispose
' the form and then call MemoryManagement.FlushMemory.
Imports easyaccount.GeneralSetting
Imports System.Windows.Forms

Partial Public Class LedgerMast

    Inherits System.Windows.Forms.Form

    Private Sub LoadSettings()
        Me.Text = (FText("Ledger Master"))

        ' IDs and flags are reset before any loader runs, so the later calls see zero IDs and
        ' false flags.
        GrpID = 0
        ObjTop = 0
        LedgerID = 0

        IsSVat = False
        TDSTax = False
        TCSTax = False
        FocusFrom = ""
        IsDutyTaxLedger = False
        ReLoad = False
        IsDTSalesTax = False
        PartyID = 0

        Call LoadAllGroups()

        Call LoadAllLineNames()

        ' All seven adapters read the same app setting, and they must have it before they query;
        ' if the key is absent, AppSettings returns Nothing for every one of them.
        Me.TAExciseMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAFBTCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TASTMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATCSCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TATDSCatQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAVATMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Me.TALedgerMastLedger.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        CurBalance.GetAllLedgerBalanceUpdated()

        ' Text is given the Integer 0, which Visual Basic converts to the string "0".
        VATID.Text = 0
        ServiceTaxID.Text = 0
        DutyTaxID.Text = 0
        FBTID.Text = 0

        ' All six grids get the same fixed height of 569.
        VATMastQueryDataGridView.Height = 569
        ExciseMastQueryDataGridView.Height = 569
        STMastQueryDataGridView.Height = 569
        TDSCatQueryDataGridView.Height = 569
        TCSCatQueryDataGridView.Height = 569
        FBTCatQueryDataGridView.Height = 569

        ComboBoxEdit6.Text = ""
        TextEdit10.Text = ""
        TextEdit11.Text = "0.00"
        ComboBoxEdit7.Text = ""
        CheckEdit15.Checked = False
        With ComboBoxEdit4
            .Text = "Dr"
        End With

        ' GetOpBalance is called only after the editors above have been reset.
        Call GetOpBalance()

        TextEdit30.Focus()

    End Sub
    ''' <summary>
    ''' Escape asks for confirmation first. The DialogResult is cast to MsgBoxResult, whose Yes
    ''' value matches DialogResult.Yes. Every key, Escape included, is still passed to the base
    ''' handler.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Dim msg = CType(DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
            If msg = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


    ''' <summary>
    ''' Each tick flips the label's visibility, so it blinks at the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            If ToolStripStatusLabel1.Visible = True Then
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub LedgerMast_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Load only delegates to LoadSettings.
    ''' </summary>
    Private Sub LedgerMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadSettings()
    End Sub

End Class
