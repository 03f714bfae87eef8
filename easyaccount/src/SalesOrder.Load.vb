' Code for the customer order/quotation entry form that sets the form up, numbers new orders and
' lets the user pick a customer from a filtered list. LoadSettings runs on load and again after
' the New button rebuilds every control; it points the table adapters at the configured connection
' string, fills the sales-executive list, takes the next order number and resets the customer
' fields. Typing in the customer name box refills PartyMastQueryDataGridView. Enter or Tab in that
' box or in the grid copies the current row into the address boxes and into the fields LedgerID,
' PriceGrp, CustDisPer, DisType and CustomerID. A name with no match clears those fields and looks
' up a cash ledger instead.
Imports System.Data.SqlClient

Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region


    ''' <summary>
    ''' Runs from both SalesOrder_Load and the New toolbar button, so after InitializeComponent
    ''' rebuilds the controls it is what restores the adapters' connection strings and clears every
    ''' customer and order field.
    ''' </summary>
    Private Sub LoadSettings()
        'Set form's Text property to name of the form set by user
        Me.Text = GeneralSetting.FText("Customer Order/Quotation Entry")

        'Connection settings for Table Adapters
        'Item Master
        TAItemMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        'Ledger Master
        TALedMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        'PartyMastQuery datagridview
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")


        'General Settings 
        LoadSalesGridColsType()
        ' The cash ledger fields are filled only by FindCashLedgerID, which runs when a typed
        ' customer name matches no party.
        CashLedgerID = 0
        CashLedgerName = ""

        ' The number is taken when the form opens, so two forms opened together for the same
        ' company and year show the same number.
        SalesOrderNumber = NextOrderNo()
        Label3.Text = SalesOrderNumber

        LoadSalesRepNames()

        ' Each of the three date boxes only accepts dates from CSFromDate to CSToDate and starts
        ' on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate

        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit1.Focus()

        ' Decides whether the party list pairs customers with contractors (False) or with
        ' suppliers (True).
        UseCustSupList = CheckIfSupCustListTogether()
        LedgerID = 0
        CustDisPer = 0
        DisType = "LESS"
        KitIDX = 0
        CustomerID = 0
        ItemMasterGridIDX = 0
        SalesExID = 0
        PriceGrp = ""

        SalesOrderID = 0
        LoadingExData = False

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SalesOrder_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub


    Private Sub SalesOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit7 with the sales executives of the current company; the Nothing it returns
    ''' is not used by LoadSettings.
    ''' </summary>
    Private Function LoadSalesRepNames()

        ' Cleared first so that running LoadSettings again after a reset does not add each name
        ' twice.
        ComboBoxEdit7.Properties.Items.Clear()

        Dim Constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(Constr)
            MyConnection.Open()

            'Get all sales executives of the current company
            Dim MySQL As String = "SELECT empname, empid FROM empmaster WHERE emptype='Sales Executive' and CompID = @CompID ORDER BY empname, empid"
            Dim MyDataReader As SqlDataReader
            Dim MyCommand As New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            MyDataReader = MyCommand.ExecuteReader()


            If MyDataReader.HasRows Then
                While MyDataReader.Read()
                    ' Each item is built from a row's name and id, sorted by name and then by id.
                    ComboBoxEdit7.Properties.Items.Add(New LedList(MyDataReader("empname"), MyDataReader("empid")))


                End While
            End If
        End Using


        Return Nothing

    End Function

#Region " Toolstrip button events "
    'Clicked New Sales Button on toolbar 
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Reset Form's controls to it's original look
        components.Dispose()
        ' Always disposes the first control; disposing a control removes it from its parent's
        ' Controls collection, so the count falls and the loop ends once no controls are left.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub


    Private Sub ViewSalesOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSalesOrderToolStripMenuItem.Click
        ComboBoxEdit1.Focus()

    End Sub


    ''' <summary>
    ''' Both menu items fire the matching toolbar button, so each action is carried out by one
    ''' handler whichever way it is started.
    ''' </summary>
    Private Sub DeleteOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOrderToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindSalesOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindSalesOrderToolStripMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Ends the form the same way as the FormClosing handler does.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

#End Region

    Private Function NextOrderNo() As Integer
        ' Get max Order No Till  date
        Dim Constr As String
        Dim MaxOrderNo As Integer = 0

        'Code to work On SqlClient 
        Constr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(Constr)
            MyConnection.Open()

            Dim MyDataReader As SqlDataReader
            Dim MySQL As String
            Dim MyCommand As SqlCommand

            ' Sorted descending so the first row read is the highest number used for this company
            ' in the current accounting year; numbering starts again for each year.
            MySQL = "SELECT salesorderno FROM salesordermain WHERE CompID = @CompID and year = @Year ORDER BY salesorderno DESC"
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            MyCommand.Parameters.AddWithValue("@Year", CurAcYear)
            MyDataReader = MyCommand.ExecuteReader()

            If MyDataReader.HasRows = True Then
                MyDataReader.Read()
                ' For example, if the highest stored number is 41 the new order gets 42; with no
                ' orders yet for the year the Else branch gives 1.
                MaxOrderNo = MyDataReader("salesorderno") + 1
            Else
                MaxOrderNo = 1
            End If
        End Using

        Return MaxOrderNo

    End Function



    Private Sub DateEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date is selected the selection is dropped first, so the key that was
        ' pressed does not replace the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()

        End If

    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus

        ' The list is shown again each time the name box gets focus; choosing a row, or pressing
        ' Enter on a name with no match, hides it.
        PartyMastQueryDataGridView.Visible = True

        If UseCustSupList = False Then
            ' Blank or whitespace-only text loads every party of both types; any other text is
            ' passed untrimmed to the Like query as a filter. A failed fill shows its message and
            ' leaves the list as it was.
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Contractor")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

        End If


    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo MyerrorHandler
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Up or Down moves into the list so a row can be picked with the keyboard; with an
            ' empty list focus stays in the name box.
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name starts Timer1, which makes the status message blink until a party is
            ' picked or a new one is typed.
            If Trim(TextEdit2.Text) = "" Then
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()

            ElseIf PartyMastQueryDataGridView.RowCount > 0 Then

                ' Pricing fields are reset before the copy, so a column that fails to convert
                ' leaves the default value in place.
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
                    ' The name is set last: TextChanged refills the list and moves its current row.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                    TextEdit7.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False

                End With

            Else
                'Party not found
                TextEdit3.Properties.ReadOnly = False
                ' With no matching party, the address boxes become editable so that the user can
                ' type the address of a new customer.
                TextEdit4.Properties.ReadOnly = False
                TextEdit5.Properties.ReadOnly = False
                TextEdit6.Properties.ReadOnly = False


                ' CustomerID 0 marks the order as having no listed party; the cash ledger found
                ' next is the only ledger data kept.
                TextEdit3.Focus()
                ' LedgerID, CustDisPer and DisType go back to their defaults on this path, so
                ' nothing from an earlier selection is kept.
                CustomerID = 0
                LedgerID = 0
                CustDisPer = 0
                DisType = "LESS"
                FindCashLedgerID()
                PriceGrp = ""

                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If


        End If

        Exit Sub

MyerrorHandler:
        ' Error 13 is Visual Basic's type mismatch, raised for example when a DBNull cell is
        ' assigned to a text box or number; Resume Next skips only that assignment, so the other
        ' columns are still copied.
        If Err.Number = 13 Then
            Resume Next

        End If

        ' Other errors are shown with their number and description and the handler then ends,
        ' leaving any later steps undone.
        MsgBox(CStr(Err.Number) & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Finds the company's cash ledger and stores it in CashLedgerID and CashLedgerName; the
    ''' Integer it returns is always 0.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer

        Dim Constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(Constr)
            MyConnection.Open()

            Dim MyDataReader As SqlDataReader
            ' TOP 1 with ORDER BY LedgerName picks the alphabetically first active ledger in the
            ' 'Cash on Hand' subgroup of the current company.
            Dim MySQL As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " _
            & "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " _
            & "WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            Dim MyCommand As New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            MyDataReader = MyCommand.ExecuteReader()

            ' If no such ledger exists, CashLedgerID and CashLedgerName keep their earlier values,
            ' which are 0 and an empty string after LoadSettings.
            If MyDataReader.HasRows Then
                MyDataReader.Read()
                With MyDataReader
                    CashLedgerID = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With

            End If

        End Using
        Return 0
    End Function

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced with what TCase returns for it, given the text already
        ' in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub



    ''' <summary>
    ''' Refills the list on every change, including the name written in code after a row is picked,
    ''' with the same party-type and blank-text rules as the GotFocus handler.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Contractor")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, Me.TextEdit2.Text, "Customer", CurAcYear, "Supplier")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

        End If


    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Picking a row in the list with Enter or Tab copies the same columns as the name box does;
    ''' here too the name is written last, after the other fields have been read from the current
    ''' row.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo MyerrorHandler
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
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                TextEdit7.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End With
        End If
        Exit Sub

MyerrorHandler:
        ' As in the name box handler, a type mismatch from a null column skips just that
        ' assignment.
        If Err.Number = 13 Then
            Resume Next

        End If

        MsgBox(CStr(Err.Number) & " - " & Err.Description)
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        ' Enter or Tab moves focus to CheckEdit1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit1.Focus()

        End If
    End Sub


End Class
