' Saves the company master form, inserting a new company or updating the current one, and drives
' the form's field focus and date defaults. The save runs every statement on one connection and
' one transaction and picks its path from modkey: 1 inserts the compmast row, then its finyear
' row, then a copy of every gmast group row; 2 updates the company row. MakeDataTable refills
' GroupTable from gmast, on Load and again before each save, and the insert reads its columns by
' position. Load and DateEdit1's Enter or Tab key set the April-to-March year end in DateEdit2,
' which the save writes to the database.
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class comp
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any failing step from here on jumps to Errhand, which rolls back whatever statements
        ' have run, so an insert never leaves a company without its finyear or group rows.
        On Error GoTo Errhand
        Dim tran As SqlTransaction
        Dim dtFYear, dtFrom, dtTo As DateTime
        Dim ii, mm As Integer
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim ConnectionString As String
        Dim noofdecimal As Byte = 0
        Dim NewFinYear As New DateTime
        Dim MyFinYear As String = ""


        ii = 0
        ' Same appSettings key as MakeDataTable, so both read the same database.
        ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        conn = New SqlConnection(ConnectionString)
        conn.Open()
        cmd = New SqlCommand
        cmd.Connection = conn
        ' SqlClient refuses to run a command on a connection with a pending local transaction
        ' unless the command carries it, so every statement below reuses this one cmd.
        tran = conn.BeginTransaction
        cmd.Transaction = tran


        ' The financial year runs April to March. A date in June of year Y gives 31 March of Y+1
        ' and "Y-(Y+1)". A date in February of Y gives 31 March of Y and "(Y-1)-Y".
        If Month(DateEdit1.DateTime) >= 4 Then
            NewFinYear = New DateTime(Year(DateEdit1.DateTime) + 1, 3, 31)
            MyFinYear = Year(DateEdit1.DateTime) & "-" & Year(DateEdit1.DateTime) + 1
        ElseIf Month(DateEdit1.DateTime) <= 3 Then
            NewFinYear = New DateTime(Year(DateEdit1.DateTime), 3, 31)
            MyFinYear = Val(Year(DateEdit1.DateTime) - 1) & "-" & Year(DateEdit1.DateTime)
        End If

        ' Only these two digit formats set CurCulture; any other text leaves its earlier value,
        ' and the update writes that value to curculinfo.
        If ComboBoxEdit3.Text = "999,999,999.00" Then
            CurCulture = "en-US"

        ElseIf ComboBoxEdit3.Text = "99,99,99,999.00" Then
            CurCulture = "ta-IN"
        End If

        ' Any other choice leaves noofdecimal at 0, which is written as NoOfDec.
        If ComboBoxEdit4.Text = "0.00" Then
            noofdecimal = 2
        ElseIf ComboBoxEdit4.Text = "0.000" Then
            noofdecimal = 3

        End If

        ' DateEdit1 goes to FinYearFrom, DateEdit2 (the 31 March year end) to FinYearTo and
        ' DateEdit3 to BooksBeginFrom.
        dtFYear = DateEdit1.DateTime
        dtFrom = DateEdit2.DateTime
        dtTo = DateEdit3.DateTime

        ' Refills GroupTable on its own connection, outside the transaction, so the copied groups
        ' are gmast as it is at this click.
        Call MakeDataTable()

        mm = 0

        ' A modkey other than 1 or 2 runs no statement but still commits and shows the success
        ' message.
        If modkey = 1 Then
            ' Exit Sub skips the commit below, so the transaction is rolled back and the
            ' connection released here.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                conn.Dispose()
                Exit Sub
            End If
            ' Dates go in as MM/dd/yyyy text and checkboxes as the Boolean text "True" or "False",
            ' which SQL Server converts to bit. Typed text goes through parameters. OUTPUT
            ' INSERTED.CompID makes the new identity the single result that ExecuteScalar reads.
            cmd.CommandText = "INSERT INTO [dbo].[compmast] ([compname], [street], [area], [place], [pincode], [state], [country], [phone], [fax], [mobile], [web], [email], [FinYearFrom], [FinYearTo], [BooksBeginFrom], [active], [EnableVAT], [VATCountry], [VATState], [TIN], [cst], [CurrencyName], [CurrencySymbol], [DecSymbol], [DigitFormat], [NoOfDec], [Security], [Password], [FromYear], [ToYear], [CurYear], [inexorpl], [UseDrCr], [PurAlert], [PrintCashBillImm], [DealerOpt], [MultiGodown], [UsePOStoCash], [UpdateSalesPrice], [UpdatePurPrice], [AdjustOutCSTinVAT], [EnableST], [STEnableEduCess], [STEnableSheCess], [EnableTDS], [TDSSurchargeEnable], [TDSEduCessEnable], [TDSSheCessEnable], [EnableTCS], [TCSSurchargeEnable], [TCSEduCessEnable], [TCSSheCessEnable], [EnableExcise], [ExSurchargeEnable], [ExEduCessEnable], [ExSheCessEnable], [EnableFBT], [FBTSurchargeEnable], [FBTEduCessEnable], [FBTSheCessEnable], [EnableBCTT], [curculinfo], [issample], [compshort], [FirstInTime], [FirstOutTime], [SecondInTime], [SecondOutTime], [LessDepositFrom], [pan], [tan], [UseDiffSalesCompany], [ShowLedBalOnEntryDate], [showitemdescription], [usecrdrentry], [issrallitems], [shortname], [usepurchaseitems], [puritemdescription], [salesdescfrpurchase], [ledgermonthlyview], [printformat], [usesupcustlisttogether], [purchaseagent], [salesagent], [materialprefix], [serviceprefix], [rentalprefix], [useitemfilter], [Singlenumbersystem], [dateformat], [invcopytype], [showpreyrunpaidrecd], [sepcashbillslno], [UseSubUnit], [showtransinfo], [showgenitemdesc], [showagentinfo], [isvisible], [usepartydiscount], [UsePurTax], [UseSalesTax], [cashbillprice]) OUTPUT INSERTED.CompID VALUES (@compname, @street, @area, @place, @pincode, @state, @country, @phone, @fax, @mobile, @web, @email, '" & Format(dtFYear, "MM/dd/yyyy") & "', '" & Format(dtFrom, "MM/dd/yyyy") & "', '" & Format(dtTo, "MM/dd/yyyy") & "', '" & CheckEdit1.Checked & "', '" & CheckEdit3.Checked & "', @vatcountry, @vatstate, @tin, @cst, @currencyname, @currencysymbol, @decsymbol, @digitformat, " & noofdecimal & ", '" & CheckEdit2.Checked & "', @password, '" & Format(dtFYear, "MM/dd/yyyy") & "', '" & Format(NewFinYear, "MM/dd/yyyy") & "', '" & MyFinYear & "', 'True', 'True', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', 'False', @compshort, '9:00 AM', '1:30 PM', '2:30 PM', '8:00 PM', 'Nett Salary', "

            ' @compshort appears a second time here and fills shortname, so one parameter serves
            ' both columns.
            cmd.CommandText = cmd.CommandText & "@pan, @tan, 'False', 'False', 'False', 'False', 'False', @compshort, 'False', 'False', 'False', 'False', 'Report', 'False', 'False', 'False', '', '', '', 'False', 'False', @dateformat, 'False', 'False', 'False', 'False', 'True', 'False', 'False', 'True', 'True', 'True', 'True', 'Sales Rate');"
            cmd.Parameters.AddWithValue("@compname", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@state", ComboBoxEdit6.Text)
            cmd.Parameters.AddWithValue("@country", ComboBoxEdit7.Text)
            cmd.Parameters.AddWithValue("@phone", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@fax", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@mobile", Trim(TextEdit10.Text))
            cmd.Parameters.AddWithValue("@web", Trim(TextEdit11.Text))
            cmd.Parameters.AddWithValue("@email", Trim(TextEdit20.Text))
            cmd.Parameters.AddWithValue("@vatcountry", ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@vatstate", ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@tin", Trim(TextEdit15.Text))
            cmd.Parameters.AddWithValue("@cst", Trim(TextEdit21.Text))
            cmd.Parameters.AddWithValue("@currencyname", Trim(TextEdit12.Text))
            cmd.Parameters.AddWithValue("@currencysymbol", Trim(TextEdit18.Text))
            cmd.Parameters.AddWithValue("@decsymbol", Trim(TextEdit19.Text))
            cmd.Parameters.AddWithValue("@digitformat", ComboBoxEdit3.Text)
            cmd.Parameters.AddWithValue("@password", Trim(TextEdit16.Text))
            cmd.Parameters.AddWithValue("@compshort", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@pan", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@tan", Trim(TextEdit13.Text))
            cmd.Parameters.AddWithValue("@dateformat", ComboBoxEdit2.Text)

            ' The returned CompID is converted implicitly to Integer and keys the finyear and
            ' GrpMast rows below.
            ii = cmd.ExecuteScalar

            ' Cleared because the next statement uses only @compname; a leftover parameter would
            ' still be sent with it.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@compname", Trim(TextEdit1.Text))
            ' yearstartfrom takes DateEdit1, yearendto the 31 March end, year the "Y-(Y+1)" label
            ' and lastentrydate DateEdit3.
            cmd.CommandText = "INSERT INTO [dbo].[finyear] ([compname], [compid], [yearstartfrom], [yearendto], [year], [lastentrydate], [ledgerflag], [itemflag], [modifiedflag]) " & _
                "VALUES (@compname, " & ii & ", '" & Format(dtFYear, "MM/dd/yyyy") & "', '" & Format(dtFrom, "MM/dd/yyyy") & "', '" & MyFinYear & "', '" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "', '0', '0', 'False');"
            cmd.ExecuteNonQuery()

            ' Copies one GrpMast row for each gmast row, with slno set to the 0-based row index.
            ' Column 4 of gmast is not copied, and compid becomes the new ii. Column 15 goes in
            ' unquoted as the numeric sortno. An empty gmast copies no groups.
            For mm = 0 To GroupTable.Rows.Count - 1

                With GroupTable
                    cmd.CommandText = "INSERT INTO [dbo].[GrpMast] ([primarygrp], [subprimary], [subgroup], [groupname], [compid], [reserved], [active], [slno], [vatreturn], [svat], [pvat], [cst], [st], [tds], [tcs], [excise], [fbt], [depriciation], [sortno])" & _
                    "VALUES ('" & .Rows(mm).Item(0) & "', '" & .Rows(mm).Item(1) & "', '" & .Rows(mm).Item(2) & "', '" & .Rows(mm).Item(3) & "', " & ii & ", 'True', 'True', " & mm & ", '" & .Rows(mm).Item(5) & "', '" & .Rows(mm).Item(6) & "', '" & .Rows(mm).Item(7) & "', '" & .Rows(mm).Item(8) & "', '" & .Rows(mm).Item(9) & "', '" & .Rows(mm).Item(10) & "', '" & .Rows(mm).Item(11) & "', '" & .Rows(mm).Item(12) & "', '" & .Rows(mm).Item(13) & "', '" & .Rows(mm).Item(14) & "', " & .Rows(mm).Item(15) & ");"
                    cmd.ExecuteNonQuery()
                End With
            Next
            ' Group names that were written as empty text are set back to NULL, only for the new
            ' company.
            cmd.CommandText = "UPDATE GrpMast SET groupname=null WHERE groupname='' and compid=" & ii
            cmd.ExecuteNonQuery()
        ElseIf modkey = 2 Then
            ' Modifying needs the separate RModify right.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                conn.Dispose()
                Exit Sub
            End If

            ' The row is matched on both the name in TextEdit1 and the current company id.
            ' compname is not in the SET list, so the name cannot change here. If TextEdit1 no
            ' longer holds the stored name, no row is updated, yet the save still commits and
            ' reports success.
            cmd.CommandText = "UPDATE compmast SET " & _
                           "dateformat=@dateformat, " & _
                           "pan=@pan, " & _
                           "tan=@tan, " & _
                           "compshort=@compshort, " & _
                           "street=@street, " & _
                           "area=@area, " & _
                           "place=@place, " & _
                           "pincode=@pincode, " & _
                           "state=@state, " & _
                           "country=@country, " & _
                           "phone=@phone, " & _
                           "mobile=@mobile, " & _
                           "web=@web, " & _
                           "fax=@fax, " & _
                           "email=@email, " & _
                           "active='" & CheckEdit1.Checked & "', " & _
                           "enablevat='" & CheckEdit3.Checked & "', " & _
                           "vatcountry=@vatcountry, " & _
                           "vatstate=@vatstate, " & _
                           "tin=@tin, " & _
                           "cst=@cst, " & _
                           "currencyname=@currencyname, " & _
                           "currencysymbol=@currencysymbol, " & _
                           "decsymbol=@decsymbol, " & _
                           "digitformat=@digitformat, " & _
                           "noofdec=" & noofdecimal & ", " & _
                           "security='" & CheckEdit2.Checked & "', " & _
                           "password=@password, " & _
                           "curculinfo='" & CurCulture & "' " & _
                           "WHERE compname=@compname and compid=" & Val(GeneralSetting.MyCompanyID)
            ' SqlClient binds parameters by name, so their order here need not follow the SET
            ' list.
            cmd.Parameters.AddWithValue("@dateformat", ComboBoxEdit2.Text)
            cmd.Parameters.AddWithValue("@pan", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@tan", Trim(TextEdit13.Text))
            cmd.Parameters.AddWithValue("@compshort", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@state", Trim(ComboBoxEdit6.Text))
            cmd.Parameters.AddWithValue("@country", Trim(ComboBoxEdit7.Text))
            cmd.Parameters.AddWithValue("@phone", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@mobile", Trim(TextEdit10.Text))
            cmd.Parameters.AddWithValue("@web", Trim(TextEdit11.Text))
            cmd.Parameters.AddWithValue("@fax", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@email", Trim(TextEdit20.Text))
            cmd.Parameters.AddWithValue("@vatcountry", ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@vatstate", ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@tin", Trim(TextEdit15.Text))
            cmd.Parameters.AddWithValue("@cst", Trim(TextEdit21.Text))
            cmd.Parameters.AddWithValue("@currencyname", Trim(TextEdit12.Text))
            cmd.Parameters.AddWithValue("@currencysymbol", Trim(TextEdit18.Text))
            cmd.Parameters.AddWithValue("@decsymbol", Trim(TextEdit19.Text))
            cmd.Parameters.AddWithValue("@digitformat", ComboBoxEdit3.Text)
            cmd.Parameters.AddWithValue("@password", Trim(TextEdit16.Text))
            cmd.Parameters.AddWithValue("@compname", Trim(TextEdit1.Text))
            cmd.ExecuteNonQuery()
        End If

        ' Makes the company row, its finyear row and its groups (or the update) permanent
        ' together.
        tran.Commit()
        MsgBox("Saved Successfully..!!")
        ' tran is cleared so that a failure after the commit, such as in the click below, reaches
        ' Errhand without a rollback of a finished transaction.
        tran = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        ' Raises the same click as the New menu item.
        ToolStripButton1.PerformClick()
        Exit Sub

Errhand:
        ' tran is Nothing when the error came before BeginTransaction or after the commit, and
        ' then no rollback is tried.
        If Not tran Is Nothing Then tran.Rollback()
        If Not conn Is Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and sends focus back to TextEdit2.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TextEdit2.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Enter or Tab moves from the active checkbox to the VAT checkbox.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit3.Focus()
        End If
    End Sub

    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        If CheckEdit3.Checked = True Then
            ComboBoxEdit1.Enabled = True
            TextEdit15.Enabled = True
            TextEdit21.Enabled = True
            TextEdit7.Enabled = True
            TextEdit13.Enabled = True
            ComboBoxEdit1.Focus()
        Else
            ComboBoxEdit1.Enabled = False
            TextEdit15.Enabled = False
            TextEdit21.Enabled = False
            TextEdit7.Enabled = False
            TextEdit13.Enabled = False
            TextEdit12.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike CheckedChanged, this leaves TextEdit7 and TextEdit13 as they are and only sets the
    ''' other fields and the focus.
    ''' </summary>
    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit3.Checked = True Then
                ComboBoxEdit1.Enabled = True
                ComboBoxEdit1.Enabled = True
                TextEdit15.Enabled = True
                TextEdit21.Enabled = True
                ComboBoxEdit1.Focus()
            Else
                ComboBoxEdit1.Enabled = False
                ComboBoxEdit1.Enabled = False
                TextEdit15.Enabled = False
                TextEdit21.Enabled = False
                TextEdit12.Focus()
            End If
        End If
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        If CheckEdit2.Checked = True Then
            Label12.Visible = True
            Label20.Visible = True
            TextEdit16.Visible = True
            TextEdit17.Visible = True
            TextEdit16.Focus()
        Else
            Label12.Visible = False
            Label20.Visible = False
            TextEdit16.Visible = False
            TextEdit17.Visible = False
            TextEdit16.Text = ""
            TextEdit17.Text = ""
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same as CheckedChanged, except the password boxes keep their text when hidden.
    ''' </summary>
    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit2.Checked = True Then
                Label12.Visible = True
                Label20.Visible = True
                TextEdit16.Visible = True
                TextEdit17.Visible = True
                TextEdit16.Focus()
            Else
                Label12.Visible = False
                Label20.Visible = False
                TextEdit16.Visible = False
                TextEdit17.Visible = False
                GroupControl5.Visible = True
                SimpleButton1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed key is passed through CurBalance.TCase together with the text so far.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCompanyToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Rows are cleared first so repeated calls do not pile up duplicates. Fill opens and closes
    ''' the closed connection itself. The save reads the columns by position, so gmast's column
    ''' order matters.
    ''' </summary>
    Private Function MakeDataTable()

        GroupTable.Rows.Clear()


        Dim StrQuery As String
        StrQuery = "SELECT * FROM gmast"
        Dim da As System.Data.SqlClient.SqlDataAdapter
        Dim cmd As System.Data.SqlClient.SqlCommand
        Dim conn As SqlConnection
        Dim ConnectionString As String

        ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        conn = New SqlConnection(ConnectionString)
        cmd = New SqlCommand(StrQuery, conn)
        da = New SqlDataAdapter
        da.SelectCommand = cmd

        ' The invariant locale keeps the table's comparisons and formatting independent of the
        ' user's culture.
        GroupTable.Locale = System.Globalization.CultureInfo.InvariantCulture
        da.Fill(GroupTable)

    End Function

    ''' <summary>
    ''' Sets DateEdit1 and DateEdit3 to today and DateEdit2 to the 31 March that ends today's
    ''' April-to-March year.
    ''' </summary>
    Private Sub comp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .Text = GeneralSetting.FText("Company Master")
        End With

        Call MakeDataTable()
        DateEdit1.DateTime = Today
        DateEdit3.DateTime = Today
        If Month(DateEdit1.DateTime) >= 4 Then
            DateEdit2.DateTime = New DateTime(Year(DateEdit1.DateTime) + 1, 3, 31)
        ElseIf Month(DateEdit1.DateTime) <= 3 Then
            DateEdit2.DateTime = New DateTime(Year(DateEdit1.DateTime), 3, 31)
        End If
    End Sub

    ''' <summary>
    ''' The calendar drops down as soon as the date gets focus.
    ''' </summary>
    Private Sub DateEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.GotFocus
        DateEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' When the whole text is selected, the selection is cleared. On Enter or Tab, DateEdit2 is set
    ''' to the year end again. DateEdit3 is then limited to the range from DateEdit1 to that year
    ''' end and reset to DateEdit1.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Month(DateEdit1.DateTime) >= 4 Then
                DateEdit2.DateTime = New DateTime(Year(DateEdit1.DateTime) + 1, 3, 31)
            ElseIf Month(DateEdit1.DateTime) <= 3 Then
                DateEdit2.DateTime = New DateTime(Year(DateEdit1.DateTime), 3, 31)
            End If
            DateEdit3.Properties.MaxValue = DateEdit2.DateTime
            DateEdit3.Properties.MinValue = DateEdit1.DateTime
            DateEdit3.DateTime = DateEdit1.DateTime
            DateEdit3.Focus()
        End If
    End Sub

End Class
