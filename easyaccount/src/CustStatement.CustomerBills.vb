' Part of the CustStatement form that lists parties, shows the unpaid credit bills of one selected
' party and starts the statement load. Choosing a party in CheckedListBoxControl1 fills the
' address box, rebuilds DataGridView1 from salesbillmain and shows the party's balance in
' LabelControl5. RadioGroup1 sets which filter combo (ComboBoxEdit1, ComboBoxEdit2 or the agent
' list in ComboBoxEdit3) gets focus, and SimpleButton1 reads RadioGroup4 and RadioGroup1 to choose
' between LoadCustomers and LoadPendingBillsFormat. RadioGroup2 checks, clears or inverts every
' party in the list at once. Every database method opens its own connection from the
' MyConnectionString app setting and closes it before returning.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills ComboBoxEdit3 with LedList items, each holding a ledger name and its ledger ID. Only
    ''' active ledgers of the current company that sit in the Agents group under Sundry Payable are
    ''' included.
    ''' </summary>
    Private Sub LoadAgents()
        Dim strconn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(strconn)
            con.Open()
            ' The inner join on LedgerMastYear drops any ledger that has no row for CurAcYear.
            ' ORDER BY keeps the combo in alphabetical order.
            Dim strsql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Sundry Payable')) AND (GrpMast.GroupName IN ('Agents')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) and (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlCommand(strsql, con)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim SReader As SqlDataReader = cmd.ExecuteReader()
            ' The list is cleared after the query runs, so calling this again replaces the entries
            ' rather than adding duplicates, and an empty result leaves the combo empty.
            ComboBoxEdit3.Properties.Items.Clear()
            If SReader.HasRows Then
                While SReader.Read
                    With Me.ComboBoxEdit3
                        .Properties.Items.Add(New LedList(CStr(SReader.Item("ledgername")), CInt(SReader.Item("ledgerid"))))
                    End With
                End While
            End If
        End Using
    End Sub
    ''' <summary>
    ''' The customer list is reloaded on focus only in the first mode; the other modes wait for a
    ''' filter choice and the button.
    ''' </summary>
    Private Sub RadioGroup1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.GotFocus
        If Me.RadioGroup1.SelectedIndex = 0 Then
            LoadCustomers()
        End If
    End Sub
    ''' <summary>
    ''' A key press in any mode moves the user to the control that mode needs. Modes 0 and 4 jump to
    ''' the load button. Modes 2, 3 and 5 open the matching combo and focus it. Mode 1 opens
    ''' ComboBoxEdit1's popup without moving focus.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If RadioGroup1.SelectedIndex = 0 Then
            SimpleButton1.Focus()
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            Me.ComboBoxEdit1.ShowPopup()
        ElseIf RadioGroup1.SelectedIndex = 2 Then
            Me.ComboBoxEdit1.ShowPopup()
            Me.ComboBoxEdit1.Focus()
        ElseIf RadioGroup1.SelectedIndex = 3 Then
            Me.ComboBoxEdit2.ShowPopup()
            Me.ComboBoxEdit2.Focus()
        ElseIf RadioGroup1.SelectedIndex = 4 Then
            Me.SimpleButton1.Focus()
        ElseIf RadioGroup1.SelectedIndex = 5 Then
            Me.ComboBoxEdit3.ShowPopup()
            Me.ComboBoxEdit3.Focus()
        End If
    End Sub
    Private Sub CheckedListBoxControl1_ItemCheck(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl1.ItemCheck
        If e.State = CheckState.Checked Then

        End If
    End Sub
    ''' <summary>
    ''' Each item's Description is the party name and its Value is the ledger ID. That ID drives the
    ''' address lookup, the bill grid and the balance lookup, in that order.
    ''' </summary>
    Private Sub CheckedListBoxControl1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl1.SelectedValueChanged
        On Error Resume Next
        ' On Error Resume Next skips any statement that fails, so a failed address, bill or
        ' balance lookup leaves that display blank while the later steps still run.
        TextBox1.Text = ""
        LabelControl5.Text = ""
        ' SelectedIndex is below zero when nothing is selected, so the address and balance stay
        ' cleared and the bill grid is left as it was.
        If CheckedListBoxControl1.SelectedIndex < 0 Then Exit Sub
        TextBox1.Text = GetCustomerAddress(CheckedListBoxControl1.Items(CheckedListBoxControl1.SelectedIndex).Description, CInt(CheckedListBoxControl1.Items(CheckedListBoxControl1.SelectedIndex).Value))
        Call LoadSinglePartyBills(CInt(CheckedListBoxControl1.Items(CheckedListBoxControl1.SelectedIndex).Value))
        ' CurLedBalance receives the ledger ID, CSToDate and CurAcYear, and its dictionary pairs
        ' an amount with a text suffix for display.
        Dim ResultDic As Dictionary(Of Decimal, String) = CurLedBalance(CInt(CheckedListBoxControl1.Items(CheckedListBoxControl1.SelectedIndex).Value), CSToDate, CurAcYear)
        Dim kvp As KeyValuePair(Of Decimal, String)
        ' The label is overwritten on each pass, so only the last entry shows; an empty result
        ' leaves the balance text blank.
        If ResultDic IsNot Nothing Then
            For Each kvp In ResultDic
                LabelControl5.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 with the party's open credit bills, sorted by date and then by
    ''' reference number. Bills that are flagged as other bills or as paid are left out. For each
    ''' bill, the received amount is the sales return amount plus the part payments received. For
    ''' example, a bill of 1000 with a return of 100 and part payments of 250 shows 350 received and
    ''' 650 balance.
    ''' </summary>
    Private Sub LoadSinglePartyBills(ByVal ExLedgerID As Integer)
        On Error GoTo L0
        Me.DataGridView1.Rows.Clear()
        Dim Sl As Integer = 0
        Dim strconn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(strconn)
            con.Open()
            Dim strsql As String = "SELECT salesbillrefno, salesdate, billamount, salesbillid FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and ispaymentrecd='False' and ledgerid =@LedgerID and compid=@CompID ORDER BY SalesDate, salesbillrefno"
            Dim cmd As New SqlCommand(strsql, con)
            cmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' CloseConnection closes the connection together with the reader, and the Using block
            ' still disposes it when the block ends.
            Dim SqlReader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If SqlReader.HasRows Then
                While SqlReader.Read
                    With Me.DataGridView1
                        ' Sl works as the row index only because the grid was emptied at the
                        ' start, so each newly added row's index equals Sl.
                        .Rows.Add()
                        .Item("billnocol1", Sl).Value = SqlReader.Item("Salesbillrefno")
                        .Item("billdatecol1", Sl).Value = Format(SqlReader.Item("salesdate"), CSDateFormat)
                        .Item("billamtcol1", Sl).Value = Format(SqlReader.Item("billamount"), CSGenDecNos)
                        .Item("recdamtcol1", Sl).Value = Format((GetSalesReturnAmount(CInt(SqlReader.Item("salesbillid"))) + GetReceivedPartAmt(CInt(SqlReader.Item("salesbillid")))), CSGenDecNos)
                        ' The balance is computed from the two cells' formatted texts, so both
                        ' amounts are already rounded to CSGenDecNos before the subtraction.
                        .Item("balamtcol1", Sl).Value = Format((CDec(.Item("billamtcol1", Sl).Value) - CDec(.Item("recdamtcol1", Sl).Value)), CSGenDecNos)
                        ' Math.Abs makes the day count positive whichever side of today the sale
                        ' date falls. For a sale made 12 days ago the cell reads "12 Days".
                        .Item("duedayscol1", Sl).Value = Math.Abs(DateDiff(DateInterval.Day, Today, CDate(SqlReader.Item("salesdate")))) & " Days"
                        Sl += 1
                    End With
                End While
            End If
        End Using
        ' Exit Sub keeps the normal path from falling into the error handler. After an error, any
        ' rows already added stay in the grid.
        Exit Sub
L0:     MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Reads the party's first partymast row and builds a multi-line address: the name, street,
    ''' area, "place - pincode" and phone. Each line is added only if its field is not blank. If the
    ''' ledger has no partymast row, the result is an empty string and even the name is left out.
    ''' </summary>
    Private Function GetCustomerAddress(ByVal ExPartyName As String, ByVal ExLedgerID As Integer) As String
        Dim strAddress As String = ""
        Dim strconn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(strconn)
            con.Open()
            Dim cmd As New SqlCommand("SELECT * FROM partymast WHERE LedgerID=@LedgerID", con)
            cmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            Dim SReader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SReader
                If .HasRows Then
                    .Read()
                    If Trim(ExPartyName) <> "" Then strAddress = strAddress & ExPartyName & vbNewLine
                    If Trim(.Item("street")) <> "" Then strAddress += .Item("street") & vbNewLine
                    If Trim(.Item("area")) <> "" Then strAddress += .Item("area") & vbNewLine
                    ' Only place is tested for blank here, so the pincode is appended whenever
                    ' place has text, even if the pincode is empty.
                    If Trim(.Item("place")) <> "" Then strAddress += .Item("place") & " - " & .Item("pincode") & vbNewLine
                    If Trim(.Item("phone")) <> "" Then strAddress += .Item("phone") & vbNewLine
                End If
            End With
            Return strAddress
        End Using
    End Function
    ''' <summary>
    ''' Builds the same lines as GetCustomerAddress, but every line after the name is indented by
    ''' ten spaces through Replicate for printed output.
    ''' </summary>
    Private Function GetCustomerAddressPrint(ByVal ExPartyName As String, ByVal ExLedgerID As Integer) As String
        Dim strAddress As String = ""
        Dim strconn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(strconn)
            con.Open()
            Dim cmd As New SqlCommand("SELECT * FROM partymast WHERE LedgerID=@LedgerID", con)
            cmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            Dim SReader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SReader
                If .HasRows Then
                    .Read()
                    If Trim(ExPartyName) <> "" Then strAddress = strAddress & ExPartyName & vbNewLine
                    If Trim(.Item("street")) <> "" Then strAddress += Replicate(" ", 10) & .Item("street") & vbNewLine
                    If Trim(.Item("area")) <> "" Then strAddress += Replicate(" ", 10) & .Item("area") & vbNewLine
                    If Trim(.Item("place")) <> "" Then strAddress += Replicate(" ", 10) & .Item("place") & " - " & .Item("pincode") & vbNewLine
                    If Trim(.Item("phone")) <> "" Then strAddress += Replicate(" ", 10) & .Item("phone") & vbNewLine
                End If
            End With
            Return strAddress
        End Using
    End Function
    ''' <summary>
    ''' Returns one line, "name - place", from the first partymast row. The result is empty if the
    ''' name is blank or the ledger has no row.
    ''' </summary>
    Private Function GetCustomerPlacePrint(ByVal ExPartyName As String, ByVal ExLedgerID As Integer) As String
        Dim strAddress As String = ""
        Dim strconn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(strconn)
            con.Open()
            Dim cmd As New SqlCommand("SELECT * FROM partymast WHERE LedgerID=@LedgerID", con)
            cmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            Dim SReader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SReader
                If .HasRows Then
                    .Read()
                    If Trim(ExPartyName) <> "" Then strAddress += ExPartyName & " - " & .Item("place") & vbNewLine
                End If
            End With
            Return strAddress
        End Using
    End Function
    ''' <summary>
    ''' Walks every grid row and adds billamtcol minus partamtcol to a running total; an empty grid
    ''' leaves the total at zero.
    ''' </summary>
    Private Sub GetCustomerPendingAmount()
        Dim TotalPendingAmount As Decimal = 0
        With DataGridView1
            For i As Integer = 0 To .RowCount - 1
                If .RowCount > 0 Then
                    TotalPendingAmount = TotalPendingAmount + (CDec(.Item("billamtcol", i).Value) - CDec(.Item("partamtcol", i).Value))
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Index 0 checks every party, 1 unchecks every party and 2 inverts each item's state. An empty
    ''' list makes no change.
    ''' </summary>
    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        If Me.CheckedListBoxControl1.Items.Count > 0 Then
            If RadioGroup2.SelectedIndex = 0 Then
                For i As Integer = 0 To Me.CheckedListBoxControl1.Items.Count - 1
                    Me.CheckedListBoxControl1.Items(i).CheckState = CheckState.Checked
                Next
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                For i As Integer = 0 To Me.CheckedListBoxControl1.Items.Count - 1
                    Me.CheckedListBoxControl1.Items(i).CheckState = CheckState.Unchecked
                Next
            ElseIf RadioGroup2.SelectedIndex = 2 Then
                For i As Integer = 0 To Me.CheckedListBoxControl1.Items.Count - 1
                    If Me.CheckedListBoxControl1.Items(i).CheckState = CheckState.Checked Then
                        Me.CheckedListBoxControl1.Items(i).CheckState = CheckState.Unchecked
                    Else
                        Me.CheckedListBoxControl1.Items(i).CheckState = CheckState.Checked
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selecting the whole text on focus lets the first typed character replace the old value.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        TextEdit1.SelectAll()
    End Sub
    ''' <summary>
    ''' TCase receives the typed character and the current text, and its result replaces the
    ''' keystroke. TextEdit2 to TextEdit7 follow the same pattern.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub
    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit3.Text)
    End Sub
    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub
    Private Sub TextEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit5.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit5.Text)
    End Sub
    Private Sub TextEdit6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit6.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit6.Text)
    End Sub
    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub
    ''' <summary>
    ''' When RadioGroup4 is at 0, the customer list is loaded according to the RadioGroup1 mode.
    ''' Modes 1 and 2 need a value in ComboBoxEdit1 and mode 3 needs one in ComboBoxEdit2; modes 4
    ''' and 5 load nothing from here. Any other RadioGroup4 index calls LoadPendingBillsFormat
    ''' instead.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If RadioGroup4.SelectedIndex = 0 Then
            If RadioGroup1.SelectedIndex = 0 Then
                LoadCustomers()
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                If ComboBoxEdit1.Text <> "" Then
                    LoadCustomers()
                End If
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                If ComboBoxEdit1.Text <> "" Then
                    LoadCustomers()
                End If
            ElseIf RadioGroup1.SelectedIndex = 3 Then
                If ComboBoxEdit2.Text <> "" Then
                    LoadCustomers()
                End If
            End If
        Else
            LoadPendingBillsFormat()
        End If
    End Sub
End Class
