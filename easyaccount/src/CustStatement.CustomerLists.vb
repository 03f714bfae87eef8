' Fills the selection controls of the customer outstanding statement form from the SQL Server
' database named by the MyConnectionString app setting. On load, LoadSetting prepares the form and
' fills the line and place combo boxes, whose text later filters the customer list. LoadCustomers
' then rebuilds the checked customer list for whichever RadioGroup1 option is chosen, giving each
' item a ledger ID as its value and a ledger name as its text. Every query opens its own
' connection inside a Using block and passes the company, year, line, place and agent as
' parameters rather than joining them into the SQL text.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub LoadSetting()
        Me.Text = GeneralSetting.FText("Customer Outstanding Statement")
        ' Giving TextBox1 the form's background colour makes it blend into the form.
        TextBox1.BackColor = Me.BackColor
        Me.Width = 869
        ' The earliest selectable date is the company start date, formatted with the company date
        ' format and parsed back by CDate, so the result depends on CDate reading that format
        ' under the current culture.
        DateEdit1.Properties.MinValue = CDate(Format(CompSetModule.CSFromDate, CompSetModule.CSDateFormat))
        DateEdit1.DateTime = CompSetModule.CSLastDate
        ' The combo boxes are filled before any customer list is built, because options 2 and 3
        ' read their text.
        LoadPartyPlace()
        LoadLineNAmes()
        LoadAgents()
        ' AgentID is what option 5 filters on; left at 0, option 5 matches bills whose AgentID is
        ' 0, which option 4 excludes with AgentID > 0.
        LedgerID = 0
        AgentID = 0
    End Sub

    Private Sub CustStatement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form also disposes it and calls FlushMemory.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub CustStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSetting()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is replaced by Keys.None before reaching the base handler, so Tab does not move
        ' focus through dialog-key processing.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape disposes, and so closes, the form, then the key is still passed to the base
            ' handler.
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Clears the list and refills it from one of six queries chosen by RadioGroup1.SelectedIndex;
    ''' any other index leaves the list empty.
    ''' </summary>
    Private Sub LoadCustomers()
        CheckedListBoxControl1.Items.Clear()
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim sdr As SqlDataReader
            ' Option 0 lists every Sundry Debtors ledger of the current company that has a row for
            ' the current year, sorted by name.
            If RadioGroup1.SelectedIndex = 0 Then
                Dim MyCommand As New SqlCommand("SELECT LedgerMast.LedgerName, LedgerMastYear.LedgerID FROM LedgerMast" & _
                " INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
                " INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
                " WHERE (GrpMast.SubGroup = 'Sundry Debtors') AND (LedgerMastYear.Year = @Year)" & _
                " AND (LedgerMast.CompID = @CompID)" & _
                " ORDER BY LedgerMast.LedgerName", MyConnection)
                ' If substitutes an empty string when CurAcYear is Nothing, because a parameter
                ' whose value is Nothing is not sent to the server and the query would fail.
                MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                ' CloseConnection closes the connection when the reader closes; the Using block
                ' disposes it in any case.
                sdr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                With sdr
                    If .HasRows Then
                        Do While .Read
                            ' Inside the With block, !ledgerid and !ledgername look up columns by
                            ' name through the reader's default indexer.
                            CheckedListBoxControl1.Items.Add(!ledgerid, !ledgername)
                        Loop
                    End If
                End With
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                ' The inner join to partymast drops debtors that have no partymast row, unlike
                ' option 0; sorting by line groups customers of the same line together, with no
                ' ordering by name within a line.
                Dim MyCommand As New SqlCommand("SELECT LedgerMast.LedgerName, LedgerMastYear.LedgerID, partymast.line FROM LedgerMast" & _
               " INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
               " INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
               " INNER JOIN partymast ON PartyMast.LedgerID=LEdgerMastYEar.LedgerID" & _
               " WHERE (GrpMast.SubGroup = 'Sundry Debtors') AND (LedgerMastYear.Year = @Year)" & _
               " AND (LedgerMast.CompID = @CompID)" & _
               "  ORDER BY partymast.line", MyConnection)
                MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                sdr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                With sdr
                    If .HasRows Then
                        Do While .Read
                            CheckedListBoxControl1.Items.Add(!ledgerid, !ledgername)
                        Loop
                    End If
                End With
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                Dim MyCommand As New SqlCommand("SELECT LedgerMast.LedgerName, LedgerMastYear.LedgerID FROM LedgerMast" & _
                        " INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
                        " INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
                        " INNER JOIN partymast ON PartyMast.LedgerID=LEdgerMastYEar.LedgerID" & _
                        " WHERE partymast.line = @Line and (GrpMast.SubGroup = 'Sundry Debtors') AND (LedgerMastYear.Year = @Year)" & _
                        " AND (LedgerMast.CompID = @CompID)" & _
                        "  ORDER BY LedgerMast.LedgerName", MyConnection)
                ' Option 2 keeps only parties whose line exactly equals the text in ComboBoxEdit1.
                MyCommand.Parameters.AddWithValue("@Line", If(ComboBoxEdit1.Text, String.Empty))
                MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                sdr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                With sdr
                    If .HasRows Then
                        Do While .Read
                            CheckedListBoxControl1.Items.Add(!ledgerid, !ledgername)
                        Loop
                    End If
                End With
            ElseIf RadioGroup1.SelectedIndex = 3 Then
                Dim MyCommand As New SqlCommand("SELECT LedgerMast.LedgerName, LedgerMastYear.LedgerID FROM LedgerMast" & _
                   " INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID" & _
                   " INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID" & _
                   " INNER JOIN partymast ON PartyMast.LedgerID=LEdgerMastYEar.LedgerID" & _
                   " WHERE partymast.place = @Place and (GrpMast.SubGroup = 'Sundry Debtors') AND (LedgerMastYear.Year = @Year)" & _
                   " AND (LedgerMast.CompID = @CompID)" & _
                   " ORDER BY LedgerMast.LedgerName", MyConnection)
                ' Option 3 does the same for the place shown in ComboBoxEdit2.
                MyCommand.Parameters.AddWithValue("@Place", If(ComboBoxEdit2.Text, String.Empty))
                MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                sdr = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                With sdr
                    If .HasRows Then
                        Do While .Read
                            CheckedListBoxControl1.Items.Add(!ledgerid, !ledgername)
                        Loop
                    End If
                End With
            ElseIf RadioGroup1.SelectedIndex = 4 Then
                ' Option 4 is based on sales bills, not the group or the year: a ledger qualifies
                ' if any bill of the company has an agent. Grouping by agent repeats a customer
                ' once per agent, so ledger 12 with bills under agents 3 and 5 is added twice.
                Dim qstr As String = "SELECT LedgerMast.LedgerName, LedgerMast.LedgerID, SalesBillMain.AgentID" & _
                        " FROM SalesBillMain INNER JOIN" & _
                        " LedgerMast ON SalesBillMain.LedgerID = LedgerMast.LedgerID" & _
                        " WHERE (SalesBillMain.AgentID > 0) AND (SalesBillMain.CompID = @CompID)" & _
                        " GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID, SalesBillMain.AgentID" & _
                        " ORDER BY SalesBillMain.AgentID"
                Dim MyCommand As New SqlCommand(qstr, MyConnection)
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                ' This reader is opened without CloseConnection; the connection is closed when the
                ' Using block ends.
                Dim AgentSdr As SqlDataReader = MyCommand.ExecuteReader()
                If AgentSdr.HasRows Then
                    With AgentSdr
                        Do While .Read     'Reading the data records from the Datareader object
                            CheckedListBoxControl1.Items.Add(!ledgerid, !ledgername)
                        Loop
                    End With
                End If
            ElseIf RadioGroup1.SelectedIndex = 5 Then
                ' Option 5 lists ledgers billed under the single agent held in AgentID, sorted by
                ' name.
                Dim qstr As String = "SELECT LedgerMast.LedgerName, LedgerMast.LedgerID, SalesBillMain.AgentID" & _
                        " FROM SalesBillMain INNER JOIN" & _
                        " LedgerMast ON SalesBillMain.LedgerID = LedgerMast.LedgerID" & _
                        " WHERE SalesBillMain.AgentID = @AgentID AND (SalesBillMain.CompID = @CompID)" & _
                        " GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID, SalesBillMain.AgentID" & _
                        " ORDER BY LedgerMast.LedgerName"

                Dim MyCommand As New SqlCommand(qstr, MyConnection)
                MyCommand.Parameters.AddWithValue("@AgentID", AgentID)
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim AgentSdr As SqlDataReader = MyCommand.ExecuteReader()
                With AgentSdr
                    If .HasRows Then
                        Do While .Read     'Reading the data records from the Datareader object
                            CheckedListBoxControl1.Items.Add(!ledgerid, !ledgername)
                        Loop
                    End If
                End With
            End If
        End Using
        ' Focus returns to the option group, so the user can pick another filter straight away.
        RadioGroup1.Focus()
    End Sub

    Private Sub LoadLineNAmes()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            ' GROUP BY yields each line once, in sorted order, for the current company only.
            Dim MyCommand As New SqlCommand("SELECT Line FROM Partymast WHERE compid = @CompID Group BY line ORDER BY line", MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim sdr As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With sdr
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit1.Properties.Items.Add(!line)
                    Loop
                End If
            End With
            ' Selecting the first entry gives option 2 a line to filter on before the user picks
            ' one.
            ComboBoxEdit1.SelectedIndex = 0
        End Using
    End Sub

    Private Sub LoadPartyPlace()
        ComboBoxEdit2.Properties.Items.Clear()
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            ' Distinct places of the current company, in sorted order, fill the place filter.
            Dim MyCommand As New SqlCommand("SELECT place FROM Partymast WHERE compid = @CompID Group BY place ORDER BY place", MyConnection)
            MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim sdr As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With sdr
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit2.Properties.Items.Add(!place)
                    Loop
                End If
            End With
            ' The first place is preselected so option 3 has a value to filter on.
            ComboBoxEdit2.SelectedIndex = 0
        End Using
    End Sub


End Class
