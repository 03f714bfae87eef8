Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs LoadSettings first so its resets of the ID fields and default dates happen before
    ''' LoadExData fills the form from the existing entry, rather than wiping values LoadExData may
    ''' set. LoadFrom is raised only after both finish.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        LoadExData(ExEntryRefNo, 2)
        LoadFrom = True
    End Sub

    Private Sub LoadPartyBanks()
        ' Clearing first keeps repeated calls from stacking duplicate entries in the list.
        ComboBoxEdit5.Properties.Items.Clear()

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using sqlconnect As SqlClient.SqlConnection = New SqlClient.SqlConnection(MyConnectionString)
            sqlconnect.Open()
            Dim sr As SqlClient.SqlDataReader
            ' GROUP BY on the one column yields each distinct party bank once, so the combo offers
            ' every bank name already used on earlier receipts.
            Dim sc As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT partybank FROM custreceipt GROUP BY partybank", sqlconnect)
            ' CloseConnection makes the connection close as soon as the reader is closed.
            sr = sc.ExecuteReader(CommandBehavior.CloseConnection)
            With sr
                If .HasRows Then
                    While .Read()
                        ComboBoxEdit5.Properties.Items.Add(sr("partybank"))
                    End While
                End If
            End With
        End Using
    End Sub

    Private Sub LoadSettings()
        Me.Text = FText("Customer Receipt Entry")
        CurBalance.GetAllLedgerBalanceUpdated()
        ' All three table adapters take the same configured connection string, replacing whatever
        ' they held before.
        TAPartyMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
        TALedMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
        TANarration.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")

        ' Only a warning is shown; loading continues even when no cash or bank ledger exists.
        If Not IsCashBankLedgerFound() Then
            MsgBox("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
        End If

        ' Zero marks each ID as not yet chosen, so the form starts as a new, empty receipt.
        CustomerID = 0
        LedgerID = 0
        IsDataLoading = False
        BankCashLedgerID = 0
        ReceiptID = 0
        TransRefNumber = 0
        HCustomerID = 0
        LoadPartyBanks()
        NarrationDataGridView.Visible = False

        UseCustSupList = CheckIfSupCustListTogether()

        ' The caption shows the number the next receipt will get.
        Label1.Text = CStr(NextReceiptNo())

        ' Each bound goes to text in CSDateFormat and back through CDate, so it keeps only the
        ' parts that format writes out. Every date editor gets the same range and starts at
        ' CSLastDate.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit3.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit3.DateTime = CSLastDate

        DateEdit4.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit4.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit4.DateTime = CSLastDate

        DateEdit5.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit5.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit5.DateTime = CSLastDate

        DateEdit6.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit6.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit6.DateTime = CSLastDate

        DateEdit1.Focus()
    End Sub
End Class
