' Supports a sales-bill form by loading lookup lists from SQL Server into combo boxes, moving
' keyboard focus through the entry fields in a fixed order on Enter or Tab, working out the next
' sales number and printing the saved bill. Each database routine reads the connection string from
' the application settings, opens its own connection and filters by the current company ID and, in
' most queries, by the current accounting year. Handlers share form-level state such as
' SalesLedgerID, SalesBillID and PStr. Printing first checks the user's print right and the
' company's invoice-copy flag. It then either builds a text layout, writes it to a temp file and
' can send it to the printer through cmd, or binds a Crystal report to the saved bill and shows it
' in RptForm.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBoxEdit8 with the active ledgers in the 'Sales Account' subgroup for this
    ''' company. A ledger is listed only if it has a row for the current year and the voucher
    ''' structure for the voucher type in ComboBoxEdit11 admits its group. Each item is a LedList
    ''' holding the name and ID, which ComboBoxEdit8_SelectedIndexChanged reads back. The return
    ''' value is always Nothing, so the method is used only for its effect on the list.
    ''' </summary>
    Private Function LoadLedgers()
        Dim myConnectionString As String
        myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(myConnectionString)
            MyConnection.Open()

            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader

            Dim SqlStr As String
            ' The VTypeStru join matches either the subgroup or the group name, and the IsSubGroup
            ' filter keeps only the structure rows marked as subgroups. The LedgerMastYear join
            ' drops ledgers that have no row for @Year.
            SqlStr = "SELECT LedgerMast.LedgerName, " & _
                     "GrpMast.SubGroup, " & _
                     "LedgerMast.LedgerID " & _
                     "FROM LedgerMast " & _
                     "INNER JOIN GrpMast " & _
                     "ON LedgerMast.GroupID = GrpMast.GroupID " & _
                     "INNER JOIN LedgerMastYear " & _
                     "ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                     "INNER JOIN VTypeStru " & _
                     "ON VTypeStru.GroupName = GrpMast.SubGroup OR VTypeStru.GroupName = GrpMast.GroupName " & _
                     "WHERE " & _
                     "(GrpMast.SubGroup IN ('Sales Account')) AND " & _
                     "(LedgerMast.Active = 'True') AND " & _
                     "(LedgerMast.CompID = " & GeneralSetting.MyCompanyID & ") AND " & _
                     "(VTypeStru.IsSubGroup = 'True') AND " & _
                     "(VTypeStru.VoucherName = @VoucherName) AND " & _
                     "(LedgerMastYear.Year = @Year) " & _
                     "ORDER BY LedgerMast.LedgerName"
            MyCommand = New SqlCommand(SqlStr, MyConnection)
            MyCommand.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
            ' If() passes an empty string when CurAcYear is Nothing, so the parameter is given a
            ' string rather than a null value.
            MyCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            MyReader = MyCommand.ExecuteReader

            ' The list is cleared before reading so that repeated loads do not stack entries. When
            ' the query returns no rows, the list is left empty.
            ComboBoxEdit8.Properties.Items.Clear()
            If MyReader.HasRows Then
                Do While MyReader.Read
                    With ComboBoxEdit8
                        .Properties.Items.Add(New LedList(MyReader.Item("ledgername"), MyReader.Item("ledgerid")))
                    End With
                Loop
            End If
        End Using

        Return Nothing

    End Function

    ''' <summary>
    ''' Enter or Tab moves on to the bill-type combo, ComboBoxEdit9.
    ''' </summary>
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit9.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Stores the ID of the chosen sales ledger. The cast expects the LedList items that
    ''' LoadLedgers adds.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged

        Dim tmpEnt As LedList
        ' SelectedIndex is -1 when nothing is selected, for example after the list is cleared.
        ' Leaving early avoids indexing Items with -1.
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        tmpEnt = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
        SalesLedgerID = tmpEnt.ItemData

    End Sub

    ''' <summary>
    ''' Opens the drop-down as soon as the field gets focus, so the bill type can be picked from the
    ''' keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.GotFocus
        ComboBoxEdit9.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The cash ledger check runs before focus moves. When the check fails, the message is
            ' shown and focus stays on this combo.
            If IsCashLedgerFound() = False Then
                MsgBox("CASH Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
            ComboBoxEdit10.Focus()
            ' Only a "Cash Bill" resolves the cash ledger ID, and this happens after focus has
            ' moved to ComboBoxEdit10.
            If ComboBoxEdit9.Text = "Cash Bill" Then
                FindCashLedgerID()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text. An entry of "", "abc" or "-3" therefore cancels
    ''' validation and keeps focus here, while "12" passes.
    ''' </summary>
    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        If Val(TextEdit26.Text) <= 0 Then
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest Sales entryrefno for this company and year plus one. For example, if the
    ''' last entry is 41, the result is 42; if there are no Sales rows yet, the result is 1. If an
    ''' exception occurs, the message is shown and the function returns Integer's default, 0.
    ''' </summary>
    Private Function LoadSalesNo() As Integer

        Try
            Dim myConnectionString As String
            myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using MyConnection As New SqlConnection(myConnectionString)
                MyConnection.Open()

                Dim MyReader As SqlDataReader
                Dim MyCommand As SqlCommand
                Dim SqlStr As String

                ' ORDER BY ... DESC together with TOP 1 returns the single largest reference
                ' number.
                SqlStr = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Sales' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@Year order by entryrefno DESC"

                MyCommand = New SqlCommand(SqlStr, MyConnection)
                MyCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                MyReader = MyCommand.ExecuteReader

                Using MyReader
                    If MyReader.HasRows Then
                        MyReader.Read()
                        Return Val(MyReader.Item("entryrefno") + 1)
                    Else
                        Return 1
                    End If
                End Using
            End Using

        Catch myerror As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

    End Function

    ''' <summary>
    ''' A click reloads ComboBoxEdit2 with the distinct customer names from this year's sales bills;
    ''' GROUP BY removes repeated names. ComboBoxEdit3 is cleared at the same time because its bill
    ''' numbers belong to a particular customer. Both lists are cleared only when rows are found, so
    ''' with no rows the old items remain.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click

        Try
            Dim myConnectionString As String
            Dim Myconnection As SqlConnection
            myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Myconnection = New SqlConnection(myConnectionString)
            Using Myconnection
            Myconnection.Open()

            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand
            Dim mystr As String

            mystr = "SELECT customername FROM Salesbillmain WHERE year=@Year and compid=" & GeneralSetting.MyCompanyID & " group by customername"
            MyCommand = New SqlCommand(mystr, Myconnection)
            MyCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            MyReader = MyCommand.ExecuteReader

            If MyReader.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While MyReader.Read()
                    ComboBoxEdit2.Properties.Items.Add(MyReader.Item("customername"))
                Loop
            End If
            End Using

        Catch myerror As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing until a customer is chosen in ComboBoxEdit2. It then lists that customer's
    ''' distinct sales bill reference numbers for the current company and year.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click

        If ComboBoxEdit2.Text = "" Then
            Exit Sub
        End If

        Try
            Dim myConnectionString As String
            Dim Myconnection As SqlConnection
            myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Myconnection = New SqlConnection(myConnectionString)
            Using Myconnection
            Myconnection.Open()

            Dim MyReader As SqlDataReader
            Dim MyCommand As SqlCommand
            Dim mystr As String

            mystr = "SELECT Salesbillrefno FROM Salesbillmain WHERE customername=@CustomerName and year=@Year and compid=" & GeneralSetting.MyCompanyID & " group by Salesbillrefno"
            MyCommand = New SqlCommand(mystr, Myconnection)
            MyCommand.Parameters.AddWithValue("@CustomerName", ComboBoxEdit2.Text)
            MyCommand.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            MyReader = MyCommand.ExecuteReader

            If MyReader.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While MyReader.Read()
                    ComboBoxEdit3.Properties.Items.Add(MyReader.Item("Salesbillrefno"))
                Loop
            End If
            End Using

        Catch myerror As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

        ' Reloads the bill for the picked entry. It passes the position within ComboBoxEdit3, 0
        ' and the voucher type from ComboBoxEdit11.
        DataReload(ComboBoxEdit3.SelectedIndex, 0, ComboBoxEdit11.Text)

    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A "Direct Bill" opens the panel that starts at TextEdit27. Every other bill type
            ' goes on to the selection in CheckedComboBoxEdit2.
            If ComboBoxEdit10.Text = "Direct Bill" Then
                PanelManPODC.Visible = True
                TextEdit27.Focus()
            Else
                CheckedComboBoxEdit2.Focus()
            End If
        End If

    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' For a DC bill, the grid is loaded from the chosen DCs only when the bill is new
            ' (SalesBillID = 0), so an existing bill keeps its rows. An empty grid afterwards
            ' means no DC was selected, and focus goes back to the selection.
            If ComboBoxEdit10.Text = "DC Bill" Then
                If SalesBillID = 0 Then
                    LoadDataGrid()
                End If
                If DataGridView1.Rows.Count > 0 Then
                    ' UseSubUnit decides whether entry starts in the sub-unit column or the
                    ' quantity column of the first row.
                    If UseSubUnit = True Then
                        DataGridView1.CurrentCell = DataGridView1.Item("subunitcol", 0)
                    Else
                        DataGridView1.CurrentCell = DataGridView1.Item("qtycol", 0)
                    End If
                Else
                    MsgBox("DC NUMBER Not Selected..!! Please Select ONE DC NUMBER at least..!!", MsgBoxStyle.Critical, "SELECTION NOT FOUND..!!")
                    CheckedComboBoxEdit2.Focus()
                    Exit Sub
                End If
            Else
                ' For other bill types, an empty grid gets one starting row with zero IDs and a
                ' blank godown name, and entry begins in column 1.
                With DataGridView1
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        .Item("olditemidcol", 0).Value = 0
                        .Item("subunitcol", 0).Value = 0
                        DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                        .Item("godidcol", 0).Value = 0
                        .Item("godnamecol", 0).Value = ""
                    End If
                    DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
                End With
            End If
        End If

    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An "Excise" voucher shows the excise group and starts at DateEdit2. Otherwise, when
            ' the separate sales-company option is on, its group is shown; if not, GroupControl5
            ' is shown with focus on SimpleButton1.
            If ComboBoxEdit11.Text = "Excise" Then
                GroupControl6.Visible = True
                DateEdit2.Focus()
            Else
                If CompSetModule.CSUseDiffSalesCompany = True Then
                    GroupControl9.Visible = True
                    ComboBoxEdit13.Focus()
                Else
                    GroupControl9.Visible = False
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts the scheme discount for the current grid row, recomputes the row amount and totals,
    ''' and then moves to the next place for entry.
    ''' </summary>
    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' A negative discount is refused. The status text is set, Timer1 is started and a
                ' message is shown, then focus goes back to TextEdit23 with nothing recalculated.
                If Val(TextEdit14.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!", MsgBoxStyle.Information, "SCHEME DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Exit Sub
                End If
                With DataGridView1
                    TextEdit14.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' CurBalance.AmountCalc computes the row amount from the row's quantity and
                    ' price units, quantity, price, unit set-up and decimal places. It also takes
                    ' the discounts in TextEdit23 and TextEdit14 and the form's DisType.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, TextEdit14.Text, .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    ' These calls come after the row amount is written, so they work from the
                    ' updated value.
                    FindTaxLedger()
                    TotalCalc()

                    ' On bills other than DC bills, a new row is added only when the current row
                    ' is the last one, so later rows are not duplicated. Entry then continues at
                    ' the next row's item code.
                    If ComboBoxEdit10.Text <> "DC Bill" Then
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            .Item("subunitcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentRow is now the next row, so this numbers the new row. For
                        ' example, moving from index 2 to index 3 gives it serial 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    Else
                        ' On a DC bill the rows come from the DCs, so no row is added. After the
                        ' last row, entry moves to the add/less grid, which gets a first row if it
                        ' is empty; otherwise entry goes to the next row's quantity.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            DataGridView1.CurrentCell = Nothing
                            If DataGridView2.RowCount = 0 Then
                                DataGridView2.Rows.Add()
                            End If
                            DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                            DGVItemMaster.Visible = False
                        Else
                            .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                        End If
                    End If
                    ' Stops the status message timer and hides the label once the row has been
                    ' accepted.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The menu item runs the same print routine as the toolbar button.
        ToolStripButton5.PerformClick()
    End Sub

    ''' <summary>
    ''' Each tick shows or hides both labels based on LabelControl24's state, so the two blink in
    ''' step.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl24.Visible = False Then
            LabelControl24.Visible = True
            LabelControl25.Visible = True
        Else
            LabelControl24.Visible = False
            LabelControl25.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the GroupControl5 panel and returns entry to DateEdit1.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Reads dosprintno from the first row of genoptions to choose the text layout. With no rows
    ''' the result is 0, which matches no Case in the print routine, so no layout generator runs.
    ''' </summary>
    Private Function GetDosPrintNumber() As Integer

        Dim myConnectionString As String
        myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Myconnection As New SqlConnection(myConnectionString)
            Myconnection.Open()

            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim mystr As String
            mystr = "SELECT dosprintno FROM genoptions"

            MyCommand = New SqlCommand(mystr, Myconnection)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                If .HasRows Then
                    .Read()
                    Return .Item("dosprintno")
                End If
            End With
        End Using

    End Function

    ''' <summary>
    ''' Prints the current bill, identified by SalesBillID. The user's "RPrint" right is checked
    ''' first.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim PO As Boolean = False
        Dim myConnectionString As String
        myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(myConnectionString)
            MyConnection.Open()

            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader

            ' invcopytype is read as a Boolean. When it is true, the copy-type panel with
            ' RadioGroup1 is shown and this routine stops without printing.
            MyCommand = New SqlCommand("SELECT invcopyType FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID, MyConnection)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                If .HasRows Then
                    .Read()
                    PO = MyReader.Item("invcopytype")
                End If
            End With

        End Using

        TextBox1.Text = ""
        TextBox2.Text = ""
        If PO = True Then
            PanelControl2.Visible = True
            RadioGroup1.SelectedIndex = 0
            RadioGroup1.Focus()
            Exit Sub
        End If
        ' For "Dos Print", dosprintno picks one of ten layout generators. The text written to the
        ' file is PStr, so the chosen generator has to leave the bill text there.
        If SalesPrintFormat = "Dos Print" Then
            GroupControl11.Visible = True

            Select Case GetDosPrintNumber()
                Case 1
                    GenerateBRIBERIOSalesBill(SalesBillID)
                Case 2
                    GenerateFENDABEXSalesBill(SalesBillID)
                Case 3
                    GenerateCalmenixSalesBill(SalesBillID)
                Case 4
                    GenerateSCASalesBill(SalesBillID)
                Case 5
                    GenerateMitedorSalesBill(SalesBillID)
                Case 6
                    GenerateMireLiaSalesBill(SalesBillID)
                Case 7
                    GenerateSMSSalesBill(SalesBillID)
                Case 8
                    GenerateLordebexSalesBill(SalesBillID)
                Case 9
                    GenerateCalraFenSaleeBill(SalesBillID)
                Case 10
                    GenerateMitaTiaSaleeBill(SalesBillID)
            End Select

            ' Enlarges GroupControl11 to the size of GroupControl1 and moves it to the top-left
            ' corner, so it covers that area.
            GroupControl11.Size = GroupControl1.Size
            GroupControl11.Location = New Point(0, 0)
            ' The same temp file name is used for every print, so each print overwrites the
            ' previous one.
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt")
            Dim sw As New StreamWriter(PrintFile)

            sw.WriteLine(PStr)
            sw.Close()

            ' The file is sent to the printer only when CSInvPrintCashBill is set; otherwise the
            ' text is written to the file and the routine ends.
            If CSInvPrintCashBill = True Then
                If HaveRight(Me.Name, "RPrint") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    Exit Sub
                End If
                Dim procToRun As New Process

                procToRun.StartInfo.FileName = "cmd.exe"
                ' "type file > prn" copies the text straight to the PRN printer device. The quotes
                ' keep temp paths that contain spaces intact.
                procToRun.StartInfo.Arguments = "/c type """ & PrintFile & """ > prn"
                procToRun.StartInfo.UseShellExecute = False
                procToRun.StartInfo.ErrorDialog = False
                procToRun.StartInfo.WindowStyle = ProcessWindowStyle.Minimized

                procToRun.Start()

            End If
        ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then

            ' Loads SaleBillCrM.rpt from the Reports folder under the application folder. Turning
            ' off saved data makes the report read current rows from the database.
            Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            rptDoc.FileName = Application.StartupPath & "\Reports\SaleBillCrM.rpt"

            rptDoc.ReportOptions.EnableSaveDataWithReport = False

            Dim tblLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

            Dim myTable As CrystalDecisions.CrystalReports.Engine.Table

            ' Points every report table at the application's server and database. The local
            ' ".\SQLEXPRESS" instance uses Windows authentication; any other server uses the
            ' stored SQL login.
            For Each myTable In rptDoc.Database.Tables
                tblLogonInfo = myTable.LogOnInfo
                tblLogonInfo.ConnectionInfo.ServerName = GetServerName()
                tblLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                If tblLogonInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tblLogonInfo.ConnectionInfo.Password = ""
                    tblLogonInfo.ConnectionInfo.UserID = ""
                    tblLogonInfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    tblLogonInfo.ConnectionInfo.Password = SQLPassword
                    tblLogonInfo.ConnectionInfo.UserID = SQLUserName
                    tblLogonInfo.ConnectionInfo.IntegratedSecurity = False
                End If
                myTable.ApplyLogOnInfo(tblLogonInfo)
            Next 'myTable

            ' The bill ID goes to both report parameters. Salesno joins the prefix and the bill
            ' number, so a prefix "INV/" with bill 105 gives "INV/105".
            rptDoc.SetParameterValue("SalesBillID", SalesBillID)
            rptDoc.SetParameterValue("SalesBillID1", SalesBillID)
            rptDoc.SetParameterValue("Salesno", GetSalesBillPrefix() & TextEdit26.Text)
            rptDoc.SetParameterValue("LedBankID", BankID)
            rptDoc.SetParameterValue("PrintType", "")

            ' ShowDialog blocks until the report viewer is closed.
            With RptForm
                .Text = "SALES BILL NO : " & TextEdit26.Text & " PRINT"
                .CrystalReportViewer1.ReportSource = rptDoc
                .ShowDialog()
            End With
        End If


    End Sub

    ''' <summary>
    ''' Returns the company's materialprefix, or the empty string when no compmast row matches the
    ''' company ID.
    ''' </summary>
    Private Function GetSalesBillPrefix() As String
        Dim myConnectionString As String
        Dim pref As String = ""
        myConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(myConnectionString)
            MyConnection.Open()

            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader

            MyCommand = New SqlCommand("SELECT materialprefix, serviceprefix FROM compmast WHERE compid=" & GeneralSetting.MyCompanyID, MyConnection)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MyReader
                If .HasRows Then
                    .Read()
                    pref = .Item("materialprefix")
                End If
            End With

            Return pref
        End Using
    End Function

End Class
