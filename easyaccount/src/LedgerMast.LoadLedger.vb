' Fills the ledger master form when a ledger is picked from the lookup grid, and drives keyboard
' movement between the form's fields. On Enter or Tab in the grid, the chosen name is looked up in
' ledgermast for the current company. Its groupid leads to grpmast, which sets the Balance Sheet
' or Profit & Loss choice and the group labels, and decides whether the duty/tax panel or the
' per-tax setting helpers apply. The full ledger row then fills every tax, TDS, excise, FBT,
' depreciation and indirect field, and LedgerMastYear supplies the opening balance; GrpID,
' LedgerID, IsDutyTaxLedger, IsSVat, ReLoad and ObjTop are form state written along the way. The
' remaining handlers move focus in fixed chains, pass typed characters through TCase, refuse blank
' or negative values, and refilter the TDS category grid as text changes.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Enter or Tab starts a load; any other key leaves the form untouched. The ledger name is
    ''' taken from the qledgername column of the grid's current row.
    ''' </summary>
    Private Sub DGVLedMastQuery_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVLedMastQuery.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVLedMastQuery
                TextEdit30.Text = .Item("qledgername", .CurrentRow.Index).Value
            End With

            ' The grid is hidden only after its value has been copied into TextEdit30, which every
            ' query below reads.
            DGVLedMastQuery.Visible = False
            Dim connString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using cn As New SqlConnection(connString)
                cn.Open()

                ' The duty/tax fields are reset before any query, so a ledger whose row is not
                ' found at the later steps shows blanks and 0.00 rather than the previous ledger's
                ' values.
                ComboBoxEdit6.Text = ""
                TextEdit10.Text = ""
                TextEdit11.Text = "0.00"
                ComboBoxEdit7.Text = ""
                CheckEdit15.Checked = False
                IsDutyTaxLedger = False
                ' PrimaryName and GroupIsNull are filled from the group row and then used to
                ' choose and fill the second grpmast query.
                Dim PrimaryName As String = ""
                Dim GroupIsNull As Boolean = False
                Try
                    Dim StrSQL As String

                    ' The name is trimmed for this query, and only the first matching row is read.
                    ' When no row matches, the else branch at the end returns focus to the name
                    ' box.
                    Dim cmd As New SqlCommand("SELECT * FROM ledgermast where ledgername=@ledgername and compid =" & MyCompanyID, cn)
                    cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit30.Text))
                    Dim opDataReader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With opDataReader
                        If .HasRows = True Then
                            .Read()
                            ' GrpID comes from the ledger row here and is written again from the
                            ' group row and from the second ledger read.
                            GrpID = .Item("groupid")

                            StrSQL = "SELECT * FROM grpmast where groupid=" & GrpID
                            cmd = New SqlCommand(StrSQL, cn)
                            Dim opDataRead As SqlDataReader
                            opDataRead = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                            With opDataRead
                                If .HasRows = True Then
                                    .Read()
                                    ' Any primarygrp other than "Balance Sheet" is treated as
                                    ' Profit & Loss. PrimaryName is then rebuilt from that choice
                                    ' rather than copied, and it becomes the @primarygrp value in
                                    ' the next query.
                                    If .Item("primarygrp") = "Balance Sheet" Then
                                        Me.RadioGroup1.SelectedIndex = 0
                                        PrimaryName = "Balance Sheet"
                                    Else
                                        Me.RadioGroup1.SelectedIndex = 1
                                        PrimaryName = "Profit & Loss Account"
                                    End If
                                    ' When groupname is null, the combo shows the subgroup name
                                    ' instead and GroupIsNull switches the next query to its IS
                                    ' NULL form.
                                    If Not IsDBNull(.Item("groupname")) Then
                                        Me.ComboBoxEdit3.Text = .Item("groupname")
                                    Else
                                        Me.ComboBoxEdit3.Text = .Item("subgroup")
                                        GrpID = .Item("groupid")
                                        GroupIsNull = True
                                    End If
                                    ' Label50 and Label51 hold subprimary and subgroup. They
                                    ' become query parameters below, and Label51 also decides
                                    ' whether excise applies.
                                    Label50.Text = .Item("subprimary")
                                    Label51.Text = .Item("subgroup")
                                End If
                            End With
                            Dim srtsql2 As String = ""
                            Dim cmd2 As SqlCommand
                            Dim opDataRead2 As SqlDataReader
                            ' A null groupname above selects the row whose groupname is NULL.
                            ' Otherwise the row must match all four names plus the company.
                            If GroupIsNull Then
                                srtsql2 = "SELECT * FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and groupname IS NULL and compid=" & Val(MyCompanyID)
                            Else
                                srtsql2 = "SELECT * FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and groupname=@groupname and compid=" & Val(MyCompanyID)
                            End If
                            cmd2 = New SqlCommand(srtsql2, cn)
                            cmd2.Parameters.AddWithValue("@primarygrp", PrimaryName)
                            cmd2.Parameters.AddWithValue("@subprimary", Label50.Text)
                            cmd2.Parameters.AddWithValue("@subgroup", Label51.Text)
                            ' @groupname is added on both branches. The IS NULL text has no
                            ' placeholder for it, so in that case its value plays no part in the
                            ' match.
                            cmd2.Parameters.AddWithValue("@groupname", ComboBoxEdit3.Text)
                            opDataRead2 = cmd2.ExecuteReader
                            With opDataRead2
                                If .HasRows = True Then
                                    .Read()
                                    ' ObjTop starts at 0 for each load, so the duty/tax label and
                                    ' combo are placed at Top 25 every time, not pushed further
                                    ' down by earlier loads.
                                    ObjTop = 0
                                    ' A "Duties & Taxes" subgroup shows the duty/tax panel and
                                    ' hides and clears seven tax check boxes (3, 7, 8, 9, 10, 11
                                    ' and 13), so a duty/tax ledger carries none of those flags.
                                    If .Item("subgroup") = "Duties & Taxes" Then
                                        IsDutyTaxLedger = True
                                        GroupControl2.Visible = True
                                        Label5.Visible = True
                                        ComboBoxEdit6.Visible = True
                                        ObjTop = ObjTop + 25
                                        Label5.Top = ObjTop
                                        ComboBoxEdit6.Top = ObjTop
                                        CheckEdit3.Visible = False
                                        CheckEdit3.Checked = False
                                        CheckEdit7.Visible = False
                                        CheckEdit7.Checked = False
                                        CheckEdit8.Visible = False
                                        CheckEdit8.Checked = False
                                        CheckEdit9.Visible = False
                                        CheckEdit9.Checked = False
                                        CheckEdit10.Visible = False
                                        CheckEdit10.Checked = False
                                        CheckEdit11.Visible = False
                                        CheckEdit11.Checked = False
                                        CheckEdit13.Visible = False
                                        CheckEdit13.Checked = False
                                    Else
                                        ' Outside Duties & Taxes, each tax helper runs only when
                                        ' its company-wide CSTaxEnable switch is on, and it is
                                        ' passed the group row's own flag for that tax.
                                        IsDutyTaxLedger = False
                                        Label5.Visible = False
                                        ComboBoxEdit6.Visible = False
                                        If CSTaxEnableVATCST = True Then
                                            ' VAT applies when either pvat or svat is set, and
                                            ' IsSVat follows svat alone. For example, pvat True
                                            ' and svat False gives IsSVat False and
                                            ' VATSetting(True).
                                            If .Item("pvat") = True Or .Item("svat") = True Then
                                                If .Item("svat") = True Then
                                                    IsSVat = True
                                                Else
                                                    IsSVat = False
                                                End If
                                                VATSetting(True)
                                            Else
                                                IsSVat = False
                                                VATSetting(False)
                                            End If
                                        End If
                                        If CSTaxEnableST = True Then
                                            STSetting(.Item("st"))
                                        End If
                                        If CSTaxEnableTDS = True Then
                                            TDSSetting(.Item("tds"))
                                        End If
                                        If CSTaxEnableTCS = True Then
                                            TCSSetting(.Item("tcs"))
                                        End If
                                        If CSTaxEnableExcise = True Then
                                            ' Excise is offered only to Sundry Debtors and Sundry
                                            ' Creditors subgroups, and then only when excise is
                                            ' enabled for the company.
                                            If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
                                                ExciseSetting(.Item("excise"))
                                            End If
                                        End If
                                        If CSTaxEnableFBT = True Then
                                            FBTSetting(.Item("fbt"))
                                        End If
                                        ' Unlike the other helpers, the depreciation setting has
                                        ' no company switch and runs for every group that is not
                                        ' Duties & Taxes.
                                        DepriSetting(.Item("depriciation"))
                                    End If
                                End If
                            End With

                            ' The ledger is read again, this time matched on name, GrpID and
                            ' company together. Unlike the first lookup, the name is not trimmed.
                            Dim StrSQL1 As String = "SELECT * FROM LedgerMast WHERE LedgerMast.LedgerName = @ledgername AND (LedgerMast.GroupID = " & GrpID & ") AND (LedgerMast.CompID = " & MyCompanyID & ")"
                            Dim cmd1 As SqlCommand
                            Dim opDataRead1 As SqlDataReader


                            cmd1 = New SqlCommand(StrSQL1, cn)
                            cmd1.Parameters.AddWithValue("@ledgername", TextEdit30.Text)
                            opDataRead1 = cmd1.ExecuteReader
                            With opDataRead1
                                If .HasRows = True Then
                                    .Read()
                                    CheckEdit2.Visible = True
                                    GroupControl2.Visible = True
                                    LedgerID = .Item("ledgerid")
                                    GrpID = .Item("groupid")
                                    ' ReLoad stays True only while the fields below are assigned
                                    ' from the row, and it returns to False once they are all set.
                                    ReLoad = True
                                    ObjTop = 0
                                    With opDataRead1
                                        ' This line can only set IsDutyTaxLedger; it never clears
                                        ' it. A True value from the Duties & Taxes group step is
                                        ' therefore kept whatever this column holds.
                                        If .Item("isdutytax") = "True" Then
                                            IsDutyTaxLedger = True
                                        End If
                                        ComboBoxEdit6.Text = .Item("dutytaxtype")
                                        TextEdit10.Text = .Item("dtname")
                                        ' Amounts are formatted with the CSGenDecNos format
                                        ' string. The indirect percentage further down is the
                                        ' exception and always uses two decimals.
                                        TextEdit11.Text = Format(.Item("dttax"), CSGenDecNos)
                                        ComboBoxEdit7.Text = .Item("calcmethod")
                                        CheckEdit15.Checked = .Item("dtignoretds")
                                        ' dtissalestax is the only column tested for DBNull. When
                                        ' it is null, IsDTSalesTax keeps whatever value it already
                                        ' had.
                                        If Not IsDBNull(.Item("dtissalestax")) Then
                                            IsDTSalesTax = .Item("dtissalestax")
                                        End If
                                        LedgerID = .Item("ledgerid")
                                        CheckEdit1.Checked = .Item("active")
                                        DutyTaxID.Text = .Item("dutytaxid")
                                        CheckEdit3.Checked = .Item("isvat")
                                        TextEdit6.Text = .Item("vatclass")
                                        TextEdit7.Text = Format(.Item("vatper"), CSGenDecNos)
                                        VATID.Text = .Item("vatid")
                                        ' The ledger's own issvat value overrides the IsSVat that
                                        ' was worked out from the group's pvat and svat flags.
                                        IsSVat = .Item("issvat")
                                        CheckEdit7.Checked = .Item("isst")
                                        TextEdit9.Text = .Item("stcat")
                                        ServiceTaxID.Text = .Item("stid")
                                        CheckEdit8.Checked = .Item("istds")
                                        LabelControl1.Text = .Item("tdsid")
                                        CheckEdit9.Checked = .Item("istcs")
                                        ComboBoxEdit11.Text = .Item("tdsdedcoltype")
                                        TextEdit11.Text = Format(.Item("dttax"), CSGenDecNos)
                                        CheckEdit5.Checked = .Item("tdsislower")
                                        ComboBoxEdit12.Text = .Item("tdssection")
                                        TextEdit12.Text = Format(.Item("tdslowerrate"), CSGenDecNos)
                                        CheckEdit17.Checked = .Item("tdsignorelimit")
                                        TextEdit41.Text = Format(.Item("tdsloweramt"), CSGenDecNos)
                                        CheckEdit10.Checked = .Item("isexcise")
                                        TextEdit3.Text = .Item("exreg")
                                        TextEdit8.Text = .Item("exrange")
                                        TextEdit23.Text = .Item("exdiv")
                                        TextEdit24.Text = .Item("excomm")
                                        ComboBoxEdit8.Text = .Item("expurchase")
                                        CheckEdit11.Checked = .Item("isfbt")
                                        TextEdit19.Text = .Item("fbtcat")
                                        TextEdit20.Text = .Item("fbtsection")
                                        FBTID.Text = .Item("fbtid")
                                        CheckEdit13.Checked = .Item("isdepri")
                                        TextEdit1.Text = Format(.Item("istdepri"), CSGenDecNos)
                                        TextEdit25.Text = Format(.Item("iinddepri"), CSGenDecNos)
                                        CheckEdit4.Checked = .Item("indirectaffect")
                                        TextEdit42.Text = FormatNumber(.Item("indirectaffper"), 2)
                                        ComboBoxEdit2.Text = .Item("indirectaffcalcfrom")
                                    End With

                                    ReLoad = False
                                    ' This applies only to Profit & Loss ledgers. The opening
                                    ' balance is editable just for the Opening Stock and Closing
                                    ' Stock groups; other Profit & Loss ledgers are locked and set
                                    ' to 0.00. A Balance Sheet ledger leaves both controls'
                                    ' read-only state as it was.
                                    If RadioGroup1.SelectedIndex = 1 Then
                                        If ComboBoxEdit3.Text = "Opening Stock" Or ComboBoxEdit3.Text = "Closing Stock" Then
                                            TextEdit2.Properties.ReadOnly = False
                                            ComboBoxEdit4.Properties.ReadOnly = False
                                        Else
                                            TextEdit2.Properties.ReadOnly = True
                                            ComboBoxEdit4.Properties.ReadOnly = True
                                            TextEdit2.Text = "0.00"
                                        End If
                                    End If
                                    Dim connString1 As String = ConfigurationManager.AppSettings("MyConnectionString")
                                    ' The year lookup runs on a second connection, cn1, which is
                                    ' opened and disposed entirely inside this block.
                                    Using cn1 As New SqlConnection(connString1)
                                        cn1.Open()
                                        Dim cmdStr As SqlCommand
                                        Dim DataReadStr As SqlDataReader

                                        ' The opening balance is per ledger, per company and per
                                        ' accounting year, and only CurAcYear is read. With no row
                                        ' for that year, they show the form's start values, 0.00 Dr.
                                        cmdStr = New SqlCommand("SELECT LedgerMastYear.OpBalance, LedgerMastYear.DrCr FROM LedgerMastYEar WHERE ledgerid=" & LedgerID & " and year=@year and compid=" & MyCompanyID, cn1)
                                        cmdStr.Parameters.AddWithValue("@year", CurAcYear)
                                        DataReadStr = cmdStr.ExecuteReader(CommandBehavior.CloseConnection)
                                        With DataReadStr
                                            If .HasRows = True Then
                                                .Read()
                                                ' This writes TextEdit2 even for a locked Profit &
                                                ' Loss ledger, so the 0.00 set above is replaced
                                                ' whenever a row for the year exists.
                                                TextEdit2.Text = Format(.Item("opbalance"), CSGenDecNos)
                                                ComboBoxEdit4.Text = .Item("drcr")
                                            Else
                                                TextEdit2.Text = "0.00"
                                                ComboBoxEdit4.Text = "Dr"
                                            End If
                                        End With
                                    End Using
                                    ' Focus moves to the group combo only when the second ledger
                                    ' read found a row. If that read finds nothing, focus is not
                                    ' moved.
                                    ComboBoxEdit3.Focus()
                                End If
                            End With
                        Else
                            TextEdit30.Focus()
                        End If
                    End With

                Catch ex As Exception
                    ' Any failure during the load shows Err.Number and Err.Description. Fields
                    ' already filled before the failure keep their new values.
                    MessageBox.Show(Err.Number & " - " & Err.Description)
                End Try
                ' The connection is closed explicitly here, and the Using block also disposes it
                ' on the way out.
                cn.Close()
            End Using

        End If
    End Sub

    ''' <summary>
    ''' These menu items click the matching toolbar buttons, so the menu and the toolbar share a
    ''' single handler for each action.
    ''' </summary>
    Private Sub NewLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLedgerToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteLedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLedgerToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Exit disposes the form first and then calls MemoryManagement.FlushMemory.
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Enter or Tab on ComboBoxEdit1 moves focus to TextEdit4.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit4.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        ' Each KeyPress handler in this file replaces the typed character with what TCase returns
        ' for that character and the control's current text, before the control receives it.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab on TextEdit31 goes to ComboBoxEdit9, the first step of the chain ComboBoxEdit9,
    ''' TextEdit38, ComboBoxEdit14 and ComboBoxEdit10.
    ''' </summary>
    Private Sub TextEdit31_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit31.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit9.Focus()
        End If

    End Sub

    Private Sub TextEdit32_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit32.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank field takes the ledger name on Enter or Tab. For example, an empty
            ' TextEdit32 with ledger name "Cash" becomes "Cash" before focus moves to TextEdit21.
            If Trim(TextEdit32.Text) = "" Then
                TextEdit32.Text = TextEdit30.Text
                TextEdit21.Focus()
            Else

                TextEdit21.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit32.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit32.Text)
    End Sub

    Private Sub TextEdit32_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit32.Validating
        ' Leaving the field by other means, such as a mouse click, is refused while it is blank,
        ' because no default is filled in on that path.
        If Trim(TextEdit32.Text) = "" Then
            e.Cancel = True
            TextEdit32.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on TextEdit33 moves focus to TextEdit26.
    ''' </summary>
    Private Sub TextEdit33_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit33.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit26.Focus()
        End If
    End Sub

    Private Sub TextEdit33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit33.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit33.Text)
    End Sub

    Private Sub TextEdit34_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit34.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' TextEdit34 gets the same ledger-name default as TextEdit32 on Enter or Tab, but it
            ' has no Validating check, so it can still be left blank by clicking away.
            If Trim(TextEdit34.Text) = "" Then
                TextEdit34.Text = TextEdit30.Text
            End If
            ' This starts the chain TextEdit39, TextEdit35, TextEdit36, TextEdit37, TextEdit40 and
            ' then TextEdit2, which the handlers below continue.
            TextEdit39.Focus()
        End If
    End Sub

    Private Sub TextEdit34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit34.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit34.Text)
    End Sub

    Private Sub TextEdit35_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit35.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit36.Focus()
        End If
    End Sub

    Private Sub TextEdit35_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit35.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit35.Text)
    End Sub

    Private Sub TextEdit36_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit36.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit37.Focus()
        End If
    End Sub

    Private Sub TextEdit36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit36.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit36.Text)
    End Sub

    Private Sub TextEdit37_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit37.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit40.Focus()
        End If
    End Sub

    Private Sub TextEdit37_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit37.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit37.Text)
    End Sub

    Private Sub TextEdit38_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit38.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number, so "-5" becomes 0 on Enter or Tab, while text with no
            ' leading number counts as 0 and is left unchanged.
            If Val(TextEdit38.Text) < 0 Then
                TextEdit38.Text = 0
            End If
            ComboBoxEdit14.Focus()
        End If
    End Sub

    Private Sub TextEdit38_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit38.Validating
        ' A negative value also blocks leaving the field by any other route, because Validating
        ' cancels the move and returns focus here.
        If Val(TextEdit38.Text) < 0 Then
            e.Cancel = True
            TextEdit38.Focus()
        End If
    End Sub

    Private Sub TextEdit40_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit40.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit40.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit40.Text)
    End Sub

    Private Sub TextEdit39_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit39.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit35.Focus()
        End If
    End Sub

    Private Sub TextEdit39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit39.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit39.Text)
    End Sub

    Private Sub ComboBoxEdit11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.TextChanged
        ' Every text change shows the TDS category grid and refills it. Blank text loads the whole
        ' list through FillByTDSCat; any other text is passed to FillByTDSCatLike.
        TDSCatQueryDataGridView.Visible = True
        If Trim(ComboBoxEdit11.Text) = "" Then
            Try
                Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
            Catch ex As Exception
                ' A failed fill only shows the message; the grid stays visible with whatever rows
                ' it already held.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, ComboBoxEdit11.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit11.Text)
    End Sub


    Private Sub TextEdit41_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit41.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A negative amount is reset to "0.00" and focus stays here. Otherwise focus goes to
            ' the first enabled control of ComboBoxEdit12, TextEdit12 and CheckEdit17, in that
            ' order.
            If Val(TextEdit41.Text) < 0 Then
                TextEdit41.Text = "0.00"
                TextEdit41.Focus()
            Else
                If ComboBoxEdit12.Enabled = True Then
                    ComboBoxEdit12.Focus()
                ElseIf TextEdit12.Enabled = True Then
                    TextEdit12.Focus()
                Else
                    CheckEdit17.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ' Opening the drop-down as soon as the combo gets focus lets a value be picked from the
        ' keyboard straight away.
        ComboBoxEdit9.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        ' Only Enter advances from this combo, unlike the fields that also accept Tab.
        If e.KeyCode = Keys.Enter Then
            TextEdit38.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit14_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit14.GotFocus
        ' ComboBoxEdit14 also opens its drop-down as soon as it gets focus.
        ComboBoxEdit14.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit14.KeyDown
        ' Enter on ComboBoxEdit14 moves focus to ComboBoxEdit10, and Tab is not handled here.
        If e.KeyCode = Keys.Enter Then
            ComboBoxEdit10.Focus()
        End If
    End Sub
End Class
