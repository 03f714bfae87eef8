' Runs the load-time setup and customer search for the sales quote form. Each lookup method opens
' its own SqlConnection from the "MyConnectionString" app setting, filters by MyCompanyID and,
' where needed, CurAcYear, and then either fills a DevExpress combo box or returns a company flag.
' Typing in TextEdit2 refills the PartyMastQuery grid through TAPartyMastQuery. Enter or Tab, in
' the text box or in the grid, copies the chosen party's address, ledger, price group, discount
' and due days into the form and shared fields, shows the ledger balance and hides the grid.
' Timer1 blinks a status label while no customer is chosen, and closing or Exit releases sales DC
' and bills before disposing the form.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

#Region "SalesBill Global Settings"
    ''' <summary>
    ''' Fills ComboBoxEdit18 with active ledgers in the 'Bank Accounts' subgroup, each as a LedList
    ''' pairing name and id, ordered by name. The inner join on LedgerMastYear drops any ledger that
    ''' has no row for CurAcYear.
    ''' </summary>
    Private Sub LoadBankNames()
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myconn As New SqlConnection(MyConnectionString)
            myconn.Open()

            Dim sqlstr As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Bank Accounts')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim mysqlcmd As New SqlCommand(sqlstr, myconn)
            mysqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            mysqlcmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim Dr As SqlDataReader = mysqlcmd.ExecuteReader
            ' Cleared before reading so that calling this again does not add the banks twice.
            ComboBoxEdit18.Properties.Items.Clear()
            If Dr.HasRows Then
                Do While Dr.Read
                    With ComboBoxEdit18
                        .Properties.Items.Add(New LedList(Dr.Item("ledgername"), Dr.Item("ledgerid")))
                    End With
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Reads the company's compmast row and, as a side effect, stores its print format in
    ''' SalesPrintFormat. If the company has no row, it returns False and SalesPrintFormat keeps its
    ''' previous value.
    ''' </summary>
    Private Function IsSalesDescFromPurchase() As Boolean
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myconn As New SqlConnection(MyConnectionString)
            myconn.Open()
            Dim sqlcmd As New SqlCommand("SELECT salesdescfrpurchase, printformat FROM compmast WHERE compid=@CompID", myconn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim MyData As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyData
                If .HasRows Then
                    .Read()
                    ' Assigning to the function name sets the return value; the column value is
                    ' converted to Boolean here.
                    IsSalesDescFromPurchase = .Item("salesdescfrpurchase")
                    SalesPrintFormat = .Item("printformat")
                End If
            End With
        End Using
    End Function

#End Region

#Region "Timer"
    ''' <summary>
    ''' Each tick flips the label's visibility, which makes it blink. The timer is switched on when
    ''' no customer matches and switched off once a customer is selected.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the same release, dispose and flush sequence as the Exit menu item.
    ''' </summary>
    Private Sub SalesQuote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReleaseSalesDC()
        ReleaseSalesBills()
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub SalesQuote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LoadFrom is True, LoadSettings is skipped. Only ComboBoxEdit6 is hidden, the grid's
        ' current cell is cleared, TextEdit26 is disabled and the date field gets focus.
        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False
            With DataGridView2
                .CurrentCell = Nothing
            End With
            DateEdit1.Focus()
            TextEdit26.Enabled = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Lists each distinct price list number for the company in descending order, so the highest
    ''' number comes first.
    ''' </summary>
    Private Sub LoadPriceLists()
        ComboBoxEdit19.Properties.Items.Clear()
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myconn As New SqlConnection(MyConnectionString)
            myconn.Open()
            Dim sqlcmd As New SqlCommand("SELECT pricelistno FROM pricelist WHERE compid=@CompID GROUP BY pricelistno ORDER BY pricelistno DESC", myconn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim MyData As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyData
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit19.Properties.Items.Add(.Item("pricelistno"))
                    Loop
                End If
            End With
            ' The Integer 0 becomes the text "0", so the box shows 0 whatever items were loaded,
            ' including when none were.
            ComboBoxEdit19.Text = 0
        End Using
    End Sub

#Region "Toolbar"
    ''' <summary>
    ''' Resets the form in place by disposing its components and every control, then rebuilding them
    ''' with InitializeComponent and LoadSettings.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Index 0 is disposed each time because disposing a control removes it from Controls, and
        ' the rest shift down until the count reaches zero.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' The menu item only clicks the toolbar button, so the delete logic stays in one handler.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' This also delegates to a toolbar button, in the same way as the delete menu item.
    ''' </summary>
    Private Sub ViewPFInvoicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPFInvoicesToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ReleaseSalesDC()
        ReleaseSalesBills()
        Me.Dispose()
        FlushMemory()
    End Sub
#End Region

    ''' <summary>
    ''' Returns the company's singlenumbersystem flag, or False when no compmast row exists.
    ''' </summary>
    Private Function IsSingleNumberSystem() As Boolean
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myconn As New SqlConnection(MyConnectionString)
            myconn.Open()
            Dim sqlcmd As New SqlCommand("SELECT singlenumbersystem FROM compmast WHERE compid=@CompID", myconn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim MyData As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyData
                If .HasRows Then
                    .Read()
                    IsSingleNumberSystem = .Item("singlenumbersystem")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Returns the highest Salesbillrefno plus one for the company and year. Numbering is per
    ''' voucher name (ComboBoxEdit11.Text) unless the company uses a single number system. For
    ''' example, a highest value of 41 gives 42, and no rows gives 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using myconn As New SqlConnection(MyConnectionString)
            myconn.Open()
            Dim sqlstr As String = ""
            ' IsSingleNumberSystem opens a second connection while this one is still open.
            If IsSingleNumberSystem() = False Then
                sqlstr = "SELECT Salesbillrefno FROM SalesProMain WHERE salesvname =@VName and CompID =@CompID and year=@Year ORDER BY Salesbillrefno DESC"
            Else
                sqlstr = "SELECT Salesbillrefno FROM SalesProMain WHERE CompID =@CompID and year=@Year ORDER BY Salesbillrefno DESC"
            End If
            Dim sqlcmd As New SqlCommand(sqlstr, myconn)
            ' @VName is added in both cases; only the per-voucher query refers to it.
            sqlcmd.Parameters.AddWithValue("@VName", ComboBoxEdit11.Text)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlcmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim MyData As SqlDataReader = sqlcmd.ExecuteReader
            If MyData.HasRows Then
                MyData.Read()
                NextOrderNo = MyData.Item("Salesbillrefno") + 1
                ' Exit Function inside Using still disposes the connection.
                Exit Function
            End If
            NextOrderNo = 1
        End Using
    End Function    'GENERATES NEXT BILL NO

#Region "Customer Search"
    Private Sub DateEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is collapsed so that a keystroke does
        ' not replace the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
            ' Shows the month's sales total for the entered date using CSGenDecNos decimal
            ' formatting.
            LabelControl25.Text = Format(TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
        End If
    End Sub

    ''' <summary>
    ''' Shows the party grid and refills it on focus, using the same query choice as TextChanged. An
    ''' empty box lists every matching party, otherwise a name filter is applied. UseCustSupList
    ''' decides whether Customer is paired with Contractor or with Supplier.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown

        ' Error 13 (type mismatch, such as a null cell read into a field) resumes at the next
        ' line. The field then keeps the default set just before the reads.
        On Error GoTo TextEdit2KeyDownErrorTrap
        ' Up or Down moves focus into the grid only when it has rows, so the arrow keys can pick a
        ' party.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                ' Defaults are set first so that a cell skipped by the error trap leaves a known
                ' value: ledger 0, no price group, 0 discount, "LESS".
                LedgerID = 0
                PriceGrp = ""
                CustDisPer = 0
                DisType = "LESS"
                With PartyMastQueryDataGridView
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value

                    ' The due date is the entry date plus the party's due days; for example, 1
                    ' March plus 30 days gives 31 March.
                    DateEdit6.DateTime = DateAdd(DateInterval.Day, .Item("duedayscol", .CurrentRow.Index).Value, DateEdit1.DateTime)

                    ComboBoxEdit8.Focus()
                    ' ShowBalOnEntryDate chooses whether the balance is taken as of the entry date
                    ' or as of CSToDate. The label keeps the text of the last pair returned.
                    If ShowBalOnEntryDate Then
                        Dim MyReturn = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In MyReturn
                            LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim MyReturn = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In MyReturn
                            LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If

                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no matching party, the name is cleared, the status label starts blinking
                ' and focus returns to the name box.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub

TextEdit2KeyDownErrorTrap:
        ' Any other error is shown with its number and description, and the handler then ends.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is passed through TCase together with the current text before it is
        ' inserted.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus stays in the name box until it is non-blank and the grid has at least one match.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Does the same selection as Enter or Tab in TextEdit2, starting from the grid itself, and
    ''' uses the same error-13 trap and defaults.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo PartyMastQueryDataGridViewKeyDownErrorTrap
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            LedgerID = 0
            PriceGrp = ""
            CustDisPer = 0
            DisType = "LESS"
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                CustDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                DateEdit6.DateTime = DateAdd(DateInterval.Day, .Item("duedayscol", .CurrentRow.Index).Value, DateEdit1.DateTime)
                ' The name is set after every other cell has been read. Changing TextEdit2.Text
                ' fires TextChanged, which refills the grid's table.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                ' With more than one voucher name available, ComboBoxEdit11 is enabled so that one
                ' can be chosen. Otherwise focus skips straight to ComboBoxEdit8.
                If ComboBoxEdit11.Properties.Items.Count > 1 Then
                    ComboBoxEdit11.Enabled = True
                    ComboBoxEdit11.Focus()
                Else
                    ComboBoxEdit8.Focus()
                End If
                If ShowBalOnEntryDate = True Then
                    Dim MyReturn = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In MyReturn
                        LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    Dim MyReturn = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In MyReturn
                        LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                End If

                ' Once a party is selected, the grid is hidden and the missing-customer blink is
                ' stopped.
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub

PartyMastQueryDataGridViewKeyDownErrorTrap:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region

End Class
