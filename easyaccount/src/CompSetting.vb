' Edits the current company's compmast row. Load reads that row into CheckEdit1 to CheckEdit26 by
' index through Columns, and also fills the currency and date-format fields. Save builds a single
' UPDATE from the same Columns list, copies the values into the application-wide CS globals so
' they apply at once, and closes the form. Columns, the Checks array and the global assignments in
' Save all depend on the same order. A new setting needs a new entry in all three places.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' The current company's settings: the compmast columns that CompSel loads into CompSetModule.
''' </summary>
Public Class CompSetting
    ''' <summary>
    ''' The compmast columns behind CheckEdit1 to CheckEdit26, in that order.
    ''' </summary>
    Dim Columns() As String = {"inexorpl", "usedrcr", "usecrdrentry", "showledbalonentrydate", "ledgermonthlyview", "showitemdescription", "issrallitems", "puralert", "printcashbillimm", "dealeropt", "multigodown", "usepostocash", "updatesalesprice", "updatepurprice", "usediffsalescompany", "enablevat", "enablest", "enabletds", "enabletcs", "enableexcise", "enablefbt", "useitemfilter", "showpreyrunpaidrecd", "usepurtax", "usesalestax", "usepartydiscount"}
    ''' <summary>
    ''' Checks is filled only in Load. Save reads Checks(i) alongside Columns(i), so Load must run
    ''' before Save.
    ''' </summary>
    Dim Checks() As CheckEdit

    Private Sub CompSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Company Settings")
        ' The order of this array must match Columns. Checks(i) shows and saves Columns(i).
        Checks = New CheckEdit() {CheckEdit1, CheckEdit2, CheckEdit3, CheckEdit4, CheckEdit5, CheckEdit6, CheckEdit7, CheckEdit8, CheckEdit9, CheckEdit10, CheckEdit11, CheckEdit12, CheckEdit13, CheckEdit14, CheckEdit15, CheckEdit16, CheckEdit17, CheckEdit18, CheckEdit19, CheckEdit20, CheckEdit21, CheckEdit22, CheckEdit23, CheckEdit24, CheckEdit25, CheckEdit26}
        Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT * FROM compmast WHERE compid=@compid", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using Dr As SqlDataReader = Cmd.ExecuteReader()
                ' If no compmast row matches, the controls keep their designer values, and a later
                ' save updates no rows.
                If Dr.Read() Then
                    For i As Integer = 0 To Columns.Length - 1
                        ' CBool raises an exception on a DBNull column, so every flag column must
                        ' hold a value.
                        Checks(i).Checked = CBool(Dr(Columns(i)))
                    Next
                    TextEdit1.Text = Dr("currencyname")
                    TextEdit2.Text = Dr("currencysymbol")
                    TextEdit3.Text = Dr("decsymbol")
                    ComboBoxEdit1.Text = Dr("dateformat")
                End If
            End Using
        End Using
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Here the rights check runs before input validation, so a user without rights never sees
        ' the validation message.
        If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Only the currency name and date format are required. The currency symbol and decimal
        ' symbol may be saved blank.
        If Trim(TextEdit1.Text) = "" Or Trim(ComboBoxEdit1.Text) = "" Then
            MessageBox.Show("Please Type CURRENCY NAME and DATE FORMAT..!!", "SETTINGS..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Using Con As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' The command starts with empty text because its SQL is built in the loop below,
            ' alongside the parameters.
            Dim Cmd As New SqlCommand("", Con)
            Dim Sql As String = "UPDATE compmast SET currencyname=@currencyname, currencysymbol=@currencysymbol, decsymbol=@decsymbol, dateformat=@dateformat"
            For i As Integer = 0 To Columns.Length - 1
                ' Column names come from the fixed Columns array, never from user input. Each name
                ' serves as both the column and the parameter name. For example, i = 0 appends ",
                ' inexorpl=@inexorpl".
                Sql = Sql & ", " & Columns(i) & "=@" & Columns(i)
                Cmd.Parameters.AddWithValue("@" & Columns(i), Checks(i).Checked)
            Next
            ' The WHERE clause is appended only after the loop, so every SET item comes before it.
            Cmd.CommandText = Sql & " WHERE compid=@compid"
            Cmd.Parameters.AddWithValue("@currencyname", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@currencysymbol", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@decsymbol", Trim(TextEdit3.Text))
            Cmd.Parameters.AddWithValue("@dateformat", Trim(ComboBoxEdit1.Text))
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.ExecuteNonQuery()
        End Using
        ' The settings take effect at once, the way CompSel sets them when the company is loaded.
        CSGenCurName = Trim(TextEdit1.Text)
        CSGenCurSymbol = Trim(TextEdit2.Text)
        CSGenDecSymbol = Trim(TextEdit3.Text)
        CSDateFormat = Trim(ComboBoxEdit1.Text)
        ' These assignments read the CheckEdit controls by number, not through Columns. Moving an
        ' entry in Columns without also changing this list would load a global from the wrong
        ' setting.
        CSACUseInExforPL = CheckEdit1.Checked
        CSACUseDrCr = CheckEdit2.Checked
        UseCrDrInEntries = CheckEdit3.Checked
        ShowBalOnEntryDate = CheckEdit4.Checked
        ShowLedgerMonthlyView = CheckEdit5.Checked
        UseItemDescription = CheckEdit6.Checked
        ISSalesReturnAllItems = CheckEdit7.Checked
        CSInvPurAlert = CheckEdit8.Checked
        CSInvPrintCashBill = CheckEdit9.Checked
        CSInvUseDealerOpt = CheckEdit10.Checked
        CSInvUseMultiGodown = CheckEdit11.Checked
        CSInvUsePOStoCASHBILL = CheckEdit12.Checked
        CSInvSalesPriceUpdate = CheckEdit13.Checked
        CSInvPurPriceUpdate = CheckEdit14.Checked
        CSUseDiffSalesCompany = CheckEdit15.Checked
        CSTaxEnableVATCST = CheckEdit16.Checked
        CSTaxEnableST = CheckEdit17.Checked
        CSTaxEnableTDS = CheckEdit18.Checked
        CSTaxEnableTCS = CheckEdit19.Checked
        CSTaxEnableExcise = CheckEdit20.Checked
        CSTaxEnableFBT = CheckEdit21.Checked
        CSUseItemFilter = CheckEdit22.Checked
        CSShowPreYearEntries = CheckEdit23.Checked
        UsePurchaseTax = CheckEdit24.Checked
        UseSalesTax = CheckEdit25.Checked
        UsePartyDisPer = CheckEdit26.Checked
        ' The labels used for debit and credit sides follow the Dr/Cr setting.
        If CSACUseDrCr Then
            DrTo = "Dr"
            CrBy = "Cr"
        Else
            DrTo = "To"
            CrBy = "By"
        End If
        ' The main form's godown master menu is shown only while multiple godowns are enabled.
        Main.GodownMasterToolStripMenuItem.Visible = CSInvUseMultiGodown
        MsgBox("Saved Successfully..!!")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Cancel closes the form without writing anything. The globals keep the values they had
        ' before the form opened.
        Me.Dispose()
    End Sub
End Class
