' Loads an existing ledger into the ledger master form when the user confirms a name in the
' ledger-name box. Arrow keys move focus to the suggestion grid, and Enter or Tab accepts the
' typed or selected name. The handler then reads the ledger row and its group rows to set group
' labels and the group type. It also decides which duty, tax and depreciation sections are shown,
' fills every tax field from the ledger row, and fetches the opening balance for the current
' accounting year. It writes shared form fields such as GrpID, LedgerID, IsDutyTaxLedger, IsSVat
' and ReLoad, which other members of the partial class may read.
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key pressed in the ledger-name box, but database work happens only for Enter
    ''' or Tab.
    ''' </summary>
    Private Sub TextEdit30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit30.KeyDown
        'Key pressing in Ledger Name
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            With DGVLedMastQuery
                ' The arrow keys hand focus to the suggestion grid only when it has rows to move
                ' through; otherwise focus stays in the name box.
                If .RowCount > 0 Then
                    DGVLedMastQuery.Focus()
                Else
                    TextEdit30.Focus()
                End If
            End With
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Trim makes a name made only of spaces count as empty, so the handler shows the
            ' warning in four places (status bar, error icon, message box, focus) and loads
            ' nothing.
            If Trim(TextEdit30.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select/Type LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit30, "Please Select/Type LEDGER NAME..!!")
                MessageBox.Show("Please Select/Type LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit30.Focus()
                Exit Sub
            End If
            With DGVLedMastQuery
                If .RowCount > 0 Then
                    ' When the suggestion grid has rows, the name in its current row replaces
                    ' whatever was typed, so the later queries look up the chosen suggestion
                    ' rather than a partial entry.
                    TextEdit30.Text = .Item("qledgername", .CurrentRow.Index).Value
                End If
            End With
            ' The grid is hidden once a name has been accepted.
            DGVLedMastQuery.Visible = False
            Dim myconnection As SqlConnection
            Dim DRGrpMast As SqlDataReader
            Dim DRLedMast As SqlDataReader
            Dim MyConnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            myconnection = New SqlConnection(MyConnStr)
            Try
                myconnection.Open()
                ' The duty-tax fields and flag are reset before any query, so values from a
                ' previously shown ledger do not remain when the new name is not found.
                ComboBoxEdit6.Text = "" 'DutyTaxType
                TextEdit10.Text = "" 'DutyTaxName
                TextEdit11.Text = "0.00" 'DutyTaxType
                ComboBoxEdit7.Text = "" 'DutyTaxType
                CheckEdit15.Checked = False 'IgnoreInTDS
                IsDutyTaxLedger = False
                Dim sqlQuery As String
                Dim mycommand As SqlCommand
                ' The name is passed as a parameter and the company ID is joined into the text, so
                ' only ledgers of the current company match.
                sqlQuery = "SELECT * FROM ledgermast where ledgername=@ledgername and compid=" & GeneralSetting.MyCompanyID
                mycommand = New SqlCommand(sqlQuery, myconnection)
                mycommand.Parameters.AddWithValue("@ledgername", Trim(TextEdit30.Text))
                ' With CloseConnection, closing this reader also closes myconnection.
                DRLedMast = mycommand.ExecuteReader(CommandBehavior.CloseConnection)
                With DRLedMast
                    If .HasRows Then
                        .Read()
                        ' The ledger row's group ID drives both group lookups below.
                        GrpID = DRLedMast("groupid")
                        Dim mycommand2 As SqlCommand
                        ' The first group lookup fills the sub-primary and subgroup labels and the
                        ' group-type radio button, and it has no company filter.
                        Dim sqlGrpQuery As String = "SELECT * FROM grpmast where groupid=" & GrpID
                        mycommand2 = New SqlCommand(sqlGrpQuery, myconnection)
                        DRGrpMast = mycommand2.ExecuteReader(CommandBehavior.CloseConnection)
                        With DRGrpMast
                            If DRGrpMast.HasRows Then
                                DRGrpMast.Read()
                                Label50.Text = DRGrpMast.Item("subprimary")
                                Label51.Text = DRGrpMast.Item("subgroup")
                                ' Only the exact text "Balance Sheet" selects the first option
                                ' (index 0); any other primary group selects index 1, which later
                                ' decides whether the opening balance may be edited.
                                If DRGrpMast("primarygrp") = "Balance Sheet" Then
                                    RadioGroup1.SelectedIndex = 0
                                Else
                                    RadioGroup1.SelectedIndex = 1
                                End If
                                ' A group with no group name shows its subgroup name in the group
                                ' box instead.
                                If Not IsDBNull(DRGrpMast.Item("groupname")) Then
                                    ComboBoxEdit3.Text = DRGrpMast.Item("groupname")
                                Else
                                    ComboBoxEdit3.Text = DRGrpMast.Item("subgroup")
                                    GrpID = DRGrpMast.Item("groupid")
                                End If
                            End If
                        End With
                        Dim mycommand4 As SqlCommand
                        Dim GrpMast As String
                        ' The same group is read again, this time restricted to the current
                        ' company, and this row decides which tax sections appear.
                        GrpMast = "SELECT * FROM grpmast WHERE groupid=" & GrpID & " and compid=" & Val(GeneralSetting.MyCompanyID)
                        mycommand4 = New SqlCommand(GrpMast, myconnection)
                        DRGrpMast = mycommand4.ExecuteReader
                        With DRGrpMast
                            If .HasRows Then
                                .Read()
                                ' ObjTop is reset so the duty-type controls are laid out from the
                                ' top of their container.
                                ObjTop = 0
                                ' Ledgers in the "Duties & Taxes" subgroup get the duty-tax panel,
                                ' and all seven tax-flag checkboxes (VAT, ST, TDS, TCS, Excise,
                                ' FBT, depreciation) are hidden and cleared, since those options
                                ' do not apply to them.
                                If DRGrpMast("subgroup") = "Duties & Taxes" Then
                                    IsDutyTaxLedger = True
                                    GroupControl2.Visible = True
                                    Label5.Visible = True
                                    ComboBoxEdit6.Visible = True 'dutytaxtype
                                    ' Starting from 0, this places the duty-type label and combo
                                    ' 25 pixels from the top.
                                    ObjTop = ObjTop + 25
                                    Label5.Top = ObjTop
                                    ComboBoxEdit6.Top = ObjTop
                                    CheckEdit3.Visible = False 'IsVAT
                                    CheckEdit3.Checked = False
                                    CheckEdit7.Visible = False 'IsST
                                    CheckEdit7.Checked = False
                                    CheckEdit8.Visible = False 'IsTDS
                                    CheckEdit8.Checked = False
                                    CheckEdit9.Visible = False 'IsTCS
                                    CheckEdit9.Checked = False
                                    CheckEdit10.Visible = False 'IsExcise
                                    CheckEdit10.Checked = False
                                    CheckEdit11.Visible = False 'IsFBT
                                    CheckEdit11.Checked = False
                                    CheckEdit13.Visible = False 'IsDepri
                                    CheckEdit13.Checked = False
                                Else
                                    ' For any other group, each tax section is set up only if the
                                    ' company has that tax enabled, and the group row's own flag
                                    ' is passed to the setting routine.
                                    IsDutyTaxLedger = False
                                    Label5.Visible = False
                                    ComboBoxEdit6.Visible = False
                                    If CSTaxEnableVATCST = True Then
                                        ' VAT is switched on when the group has either purchase or
                                        ' sales VAT. For example, pvat True and svat False gives
                                        ' IsSVat False and VATSetting(True).
                                        If DRGrpMast("pvat") = True Or DRGrpMast("svat") = True Then
                                            If DRGrpMast("svat") = True Then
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
                                        STSetting(DRGrpMast("st"))
                                    End If
                                    If CSTaxEnableTDS = True Then
                                        TDSSetting(DRGrpMast("tds"))
                                    End If
                                    If CSTaxEnableTCS = True Then
                                        TCSSetting(DRGrpMast("tcs"))
                                    End If
                                    If CSTaxEnableExcise = True Then
                                        ' Excise is set up only for Sundry Debtors or Sundry
                                        ' Creditors, judged by Label51, which must already hold
                                        ' the subgroup from the first group lookup.
                                        If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
                                            ExciseSetting(DRGrpMast("excise"))
                                        End If
                                    End If
                                    If CSTaxEnableFBT = True Then
                                        FBTSetting(DRGrpMast("fbt"))
                                    End If
                                    ' Depreciation is set from the group's flag with no
                                    ' company-level enable check, unlike the other taxes.
                                    DepriSetting(DRGrpMast("depriciation"))
                                End If
                            End If
                        End With
                        ' The ledger is read a third time, matching name, the possibly updated
                        ' GrpID and company, and this row supplies every field shown below.
                        sqlQuery = "SELECT * FROM LedgerMast WHERE LedgerMast.LedgerName = @ledgername AND (LedgerMast.GroupID = " & GrpID & ") AND (LedgerMast.CompID = " & GeneralSetting.MyCompanyID & ")"
                        mycommand = New SqlCommand(sqlQuery, myconnection)
                        mycommand.Parameters.AddWithValue("@ledgername", Trim(TextEdit30.Text))
                        DRLedMast = mycommand.ExecuteReader
                        With DRLedMast
                            If .HasRows Then
                                .Read()
                                GroupControl2.Visible = True
                                CheckEdit2.Visible = True 'Active
                                LedgerID = DRLedMast("ledgerid")
                                GrpID = DRLedMast("groupid")
                                ' ReLoad stays True while the controls are being filled from the
                                ' row and returns to False once the last field is set.
                                ReLoad = True
                                ObjTop = 0
                                ' The flag is compared with the text "True" and is only ever set
                                ' to True here, so a True value from the "Duties & Taxes" group
                                ' test above is kept even if the ledger column says otherwise.
                                If DRLedMast("isdutytax") = "True" Then
                                    IsDutyTaxLedger = True
                                End If
                                ComboBoxEdit6.Text = DRLedMast("dutytaxtype")
                                TextEdit10.Text = DRLedMast("dtname")
                                TextEdit11.Text = Format(DRLedMast("dttax"), CSGenDecNos) 'DutyTaxPer
                                ComboBoxEdit7.Text = DRLedMast("calcmethod") 'Calc Based
                                CheckEdit15.Checked = CBool(DRLedMast("dtignoretds")) 'IgnoreInTDS
                                ' When dtissalestax is null, IsDTSalesTax keeps whatever value it
                                ' had before.
                                If Not IsDBNull(DRLedMast("dtissalestax")) Then
                                    IsDTSalesTax = CBool(DRLedMast("dtissalestax"))
                                End If
                                LedgerID = DRLedMast("ledgerid")
                                CheckEdit1.Checked = CBool(DRLedMast("active")) 'Active
                                DutyTaxID.Text = DRLedMast("dutytaxid")

                                ' The VAT, service tax, TDS/TCS, excise, FBT and depreciation
                                ' blocks copy stored ledger values into their controls whether or
                                ' not those sections were made visible above.
                                CheckEdit3.Checked = DRLedMast("isvat") 'IsVAT
                                TextEdit6.Text = DRLedMast("vatclass") 'VATClass
                                TextEdit7.Text = Format(DRLedMast("vatper"), CSGenDecNos) 'VATPercentage
                                VATID.Text = DRLedMast("vatid") 'VATCode
                                IsSVat = CBool(DRLedMast("issvat"))

                                CheckEdit7.Checked = DRLedMast("isst") 'IsST
                                TextEdit9.Text = DRLedMast("stcat") 'STCategory
                                ServiceTaxID.Text = DRLedMast("stid") 'SerTaxCode

                                CheckEdit8.Checked = DRLedMast("istds") 'IsTDS
                                LabelControl1.Text = DRLedMast("tdsid") 'TDSCode
                                CheckEdit9.Checked = DRLedMast("istcs") 'IsTCS
                                ComboBoxEdit11.Text = DRLedMast("tdsdedcoltype")  'TDSCalculatedBase
                                TextEdit11.Text = Format(DRLedMast("dttax"), CSGenDecNos)  'TDSRate
                                CheckEdit5.Checked = CBool(DRLedMast("tdsislower")) 'IsLowerDeduction
                                ComboBoxEdit12.Text = DRLedMast("tdssection")  'TDSSectionLimit
                                TextEdit12.Text = Format(DRLedMast("tdslowerrate"), CSGenDecNos)  'TDSLowerDeductionRate
                                CheckEdit17.Checked = CBool(DRLedMast("tdsignorelimit"))  'IgnoreLimitIfTDSNotDeducted
                                ' The relaxation limit always shows two decimals, for example 5
                                ' becomes "5.00", while the other amounts use the company's
                                ' decimal format.
                                TextEdit41.Text = Format(DRLedMast("tdsloweramt"), "0.00") 'TDSRelaxationLimit

                                CheckEdit10.Checked = CBool(DRLedMast("isexcise")) 'IsExcise
                                TextEdit3.Text = DRLedMast("exreg") 'ExciseRegistration
                                TextEdit8.Text = DRLedMast("exrange") 'ExciseRange
                                TextEdit23.Text = DRLedMast("exdiv") 'ExciseDivision
                                TextEdit24.Text = DRLedMast("excomm") 'ExciseCommissionerate
                                ComboBoxEdit8.Text = DRLedMast("expurchase") 'Excisepurchase

                                CheckEdit11.Checked = DRLedMast("isfbt") 'IsFBT
                                TextEdit19.Text = DRLedMast("fbtcat") 'FBTCategory
                                TextEdit20.Text = DRLedMast("fbtsection") 'FBTSection
                                FBTID.Text = DRLedMast("fbtid") 'FBTID

                                CheckEdit13.Checked = DRLedMast("isdepri") 'IsDepreciation
                                TextEdit1.Text = Format(DRLedMast("istdepri"), CSGenDecNos) 'ITDepriPer
                                TextEdit25.Text = Format(DRLedMast("iinddepri"), CSGenDecNos) 'IndecDepriPer

                                CheckEdit4.Checked = DRLedMast("indirectaffect") 'AffectIndirectly
                                ' FormatNumber with 2 digits adds digit grouping and rounds to two
                                ' places, for example 1234.5 becomes "1,234.50" under a culture
                                ' that groups with commas.
                                TextEdit42.Text = FormatNumber(DRLedMast("indirectaffper"), 2) 'IndirectlyPer
                                ComboBoxEdit2.Text = DRLedMast("indirectaffcalcfrom") 'CalcFrom
                                ReLoad = False
                                ' For non-Balance Sheet groups, an opening balance is allowed only
                                ' for Opening Stock and Closing Stock; every other group's balance
                                ' box and Dr/Cr box become read-only and the balance is set to
                                ' zero.
                                If RadioGroup1.SelectedIndex = 1 Then
                                    If ComboBoxEdit3.Text = "Opening Stock" Or ComboBoxEdit3.Text = "Closing Stock" Then
                                        TextEdit2.Properties.ReadOnly = False
                                        ComboBoxEdit4.Properties.ReadOnly = False
                                    Else
                                        TextEdit2.Properties.ReadOnly = True
                                        ComboBoxEdit4.Properties.ReadOnly = True
                                        TextEdit2.Text = "0.00" 'OpBalance
                                    End If
                                End If
                                ' The opening balance comes from a separate connection, filtered
                                ' by ledger, company and the current accounting year. When no row
                                ' exists for that year, they show the form's start values, 0.00 Dr.
                                Dim mycn3 As SqlConnection
                                Dim mDR3 As SqlDataReader
                                Dim cmd3 As SqlCommand
                                Dim MyStr3 As String = ConfigurationManager.AppSettings("MyConnectionString")
                                mycn3 = New SqlConnection(MyStr3)
                                Try
                                    mycn3.Open()
                                    ' The ledger and company IDs are joined into the query text,
                                    ' and the accounting year is passed as a parameter from
                                    ' CurAcYear.
                                    sqlQuery = "SELECT LedgerMastYear.OpBalance, LedgerMastYear.DrCr FROM LedgerMastYEar WHERE ledgerid=" & CStr(LedgerID) & " and year=@year and compid=" & CStr(GeneralSetting.MyCompanyID)
                                    cmd3 = New SqlCommand(sqlQuery, mycn3)
                                    cmd3.Parameters.AddWithValue("@year", CurAcYear)
                                    ' This reader closes mycn3 when it is closed, and the Finally
                                    ' block disposes the connection even if the read throws.
                                    mDR3 = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                                    With mDR3
                                        If mDR3.HasRows Then
                                            mDR3.Read()
                                            TextEdit2.Text = Format(mDR3("opbalance"), CSGenDecNos) 'OpBalance
                                            ComboBoxEdit4.Text = mDR3("drcr") 'DrCr
                                        Else
                                            TextEdit2.Text = "0.00"
                                            ComboBoxEdit4.Text = "Dr"
                                        End If
                                    End With
                                Finally
                                    If Not mycn3 Is Nothing Then
                                        mycn3.Dispose()
                                    End If
                                End Try
                                ' After an existing ledger has loaded, focus moves to the group
                                ' box so the user can continue editing.
                                ComboBoxEdit3.Focus()
                            End If
                        End With
                    Else
                        ' When no ledger has the name, nothing is loaded and focus moves to the
                        ' group box, ready for entering a new ledger's details.
                        ComboBoxEdit3.Focus()
                    End If
                    myconnection.Close()
                End With
            Finally
                ' Disposing in Finally releases the main connection even when a query or a field
                ' conversion throws.
                If Not myconnection Is Nothing Then
                    myconnection.Dispose()
                End If
            End Try
        End If
        ' The TDS category grid is hidden after every key press in the name box, not only after
        ' Enter or Tab.
        TDSCatQueryDataGridView.Visible = False
    End Sub
End Class
