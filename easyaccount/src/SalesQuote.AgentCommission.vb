' Handles the agent-commission part of the sales quote form, exports a grid to Excel, builds
' day-book footer text, looks up an item's purchase price and moves focus between editors on Enter
' or Tab. LoadAgents and LoadAgentCommissionLedgers fill two combos with LedList items. Selecting
' an item stores its ItemData in AgentLedgerID or AgentComLedgerID. AgentLedgerID then decides
' whether the percentage field TextEdit15 and the amount field TextEdit16 are checked at all. For
' a new bill (SalesBillID = 0), the amount is derived from the percentage and the value in Label1.
' The Validating handlers stop the user leaving those fields with values the KeyDown handlers
' would refuse.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an 80-column footer block. A page that is not the last gets dash rules and "Carried
    ''' down...". The last page gets "=" rules and "Total...". The padding makes both labels end at
    ''' column 46: 31 + 15 characters and 38 + 8 characters. Because of this, the debit and credit
    ''' totals, formatted with CSGenDecNos and passed to GeneralSetting.FT with widths 18 and 15,
    ''' start at the same column on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim F As String = ""
        If IsLastPage = False Then
            F = F & CurBalance.Replicate("-", 80) & vbCrLf
            F = F & CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            F = F & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            F = F & CurBalance.Replicate("=", 80) & vbCrLf
            F = F & CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            F = F & CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return F
    End Function
    ''' <summary>
    ''' Opens a visible new Excel workbook and writes a title block, a header row and the rows of
    ''' DataGridView3. The layout is row 1 for the company name, row 3 for the date-range title, row
    ''' 5 for the headers and row 6 onward for the data. The last grid column is never exported. For
    ''' example, a grid with 6 columns fills sheet columns A to E.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i, j As Integer, cellRowIndex As Integer, cellColumnIndex As Integer
        Dim oXL As Excel.Application = CType(CreateObject("Excel.Application"), Excel.Application)
        oXL.Visible = True
        Dim oWB As Excel.Workbook = oXL.Workbooks.Add
        Dim oSheet As Excel.Worksheet = oWB.ActiveSheet
        Dim oRng As Excel.Range
        cellRowIndex = 1 : cellColumnIndex = 1
        ' Resize stretches the single cell to ColumnCount - 1 columns before the merge. With 6
        ' grid columns this merges A1:E1.
        With oSheet.Range("A" & cellRowIndex, "A" & cellRowIndex).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        cellRowIndex += 2
        With oSheet.Range("A" & cellRowIndex, "A" & cellRowIndex).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            ' The title takes its range from DateEdit4 and DateEdit5, formatted with CSDateFormat.
            .Value = "PROFORMA INVOICE Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        End With
        cellRowIndex += 2
        With oSheet.Range("A" & cellRowIndex, "A" & cellRowIndex).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        ' The loop stops at ColumnCount - 2, so the header row covers the same width as the merged
        ' title rows.
        For j = 0 To DataGridView3.ColumnCount - 2
            oSheet.Cells(cellRowIndex, j + 1).value = DataGridView3.Columns.Item(j).HeaderText
        Next
        cellRowIndex += 1
        With DataGridView3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Row i of the grid lands on sheet row i + 6, because cellRowIndex is 6 at
                    ' this point.
                    oSheet.Cells(i + cellRowIndex, j + 1).value = Trim$(.Item(j, i).Value)
                Next
            Next
        End With
        ' After the row loop, i equals RowCount. With 10 rows, the range starts at the header row
        ' 5 and spans 11 rows, ending at row 15.
        oRng = oSheet.Range("A" & cellRowIndex - 1, "E" & cellRowIndex - 1).Resize(i + 1)
        oRng.Borders.Weight = 2
        ' The two-decimal format covers only the data rows of columns D and E. With 10 grid rows
        ' that is D6:E15.
        oRng = oSheet.Range("D" & cellRowIndex, "E" & cellRowIndex + i - 1) : oRng.NumberFormat = "0.00"
        ' AutoFit is applied to every sheet column touched by the first ColumnCount - 1 cells of
        ' row 1.
        oRng = oSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1) : oRng.EntireColumn.AutoFit()
        ' UserControl = True hands the Excel instance over to the user, so it stays open after
        ' this method returns. It is then minimized.
        oXL.UserControl = True : oXL.WindowState = Excel.XlWindowState.xlMinimized
        oRng = Nothing : oSheet = Nothing : oWB = Nothing : oXL = Nothing
    End Sub
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the four combos of the ComboBoxEdit13 to ComboBoxEdit16 entry chain.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ComboBoxEdit13.Text = "" : ComboBoxEdit14.Text = "" : ComboBoxEdit15.Text = "" : ComboBoxEdit16.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the drop-down as soon as the combo gets focus, including when focus arrives from the
    ''' Enter/Tab chain.
    ''' </summary>
    Private Sub ComboBoxEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.GotFocus
        ComboBoxEdit12.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit15.Focus()
    End Sub

    ''' <summary>
    ''' A negative index, as after Items.Clear, is ignored. Otherwise the selected item is read as a
    ''' LedList, and its ItemData becomes AgentLedgerID. Any value above zero switches on the
    ''' commission checks in the TextEdit15 and TextEdit16 handlers.
    ''' </summary>
    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        If ComboBoxEdit12.SelectedIndex < 0 Then Exit Sub
        Dim SupLst As LedList : SupLst = ComboBoxEdit12.Properties.Items(ComboBoxEdit12.SelectedIndex)
        AgentLedgerID = SupLst.ItemData
    End Sub

    ''' <summary>
    ''' With an agent chosen, Enter or Tab checks the percentage, rounds it to two decimals and
    ''' moves to the amount field. With no agent (AgentLedgerID = 0), focus skips straight to
    ''' ComboBoxEdit18, past both the amount and the commission-ledger fields.
    ''' </summary>
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If AgentLedgerID > 0 Then
                ' A negative or non-numeric percentage is rejected. Zero passes and is formatted like any
                ' other value.
                If Val(TextEdit15.Text) < 0 OrElse Not IsNumeric(TextEdit15.Text) Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION PERCENTAGE..!!"
                    ' Timer1 is switched on together with the status message. The success branch
                    ' switches it off and hides the label.
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION PERCENTAGE..!!", "AGENT COMMISSION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit15.Text = "0.00" : TextEdit15.Focus()
                Else
                    TextEdit15.Text = FormatNumber(TextEdit15.Text, 2)
                    ' The amount is recalculated only for a new bill. For an existing bill, the
                    ' amount already in TextEdit16 is kept. Example: 2.5 percent of a Label1 value
                    ' of 1000 gives 25, formatted with CSGenDecNos.
                    If SalesBillID = 0 Then TextEdit16.Text = Format((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100, CSGenDecNos)
                    TextEdit16.Focus()
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                End If
            Else
                ComboBoxEdit18.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit12 with active ledgers of the current company that belong to group
    ''' 'Agents' under sub-group 'Sundry Payable' and have a LedgerMastYear row for CurAcYear,
    ''' sorted by name. Each item is a LedList carrying the ledger name and LedgerID. The list is
    ''' cleared first, so calling this again replaces the entries rather than adding to them.
    ''' </summary>
    Private Sub LoadAgents()
        Dim MyConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using ConDie As New SqlConnection(MyConStr)
            ConDie.Open()
            Dim selquery As String
            selquery = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Sundry Payable')) AND (GrpMast.GroupName IN ('Agents')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) and (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"

            Dim GrpCmd As New SqlCommand(selquery, ConDie)
            GrpCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' A Nothing year is replaced by an empty string, so the parameter is still supplied to
            ' the query.
            GrpCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim GrpRs As SqlDataReader = GrpCmd.ExecuteReader()
            ComboBoxEdit12.Properties.Items.Clear()
            If GrpRs.HasRows = True Then
                While GrpRs.Read
                    With ComboBoxEdit12
                        .Properties.Items.Add(New LedList(GrpRs.Item("ledgername"), GrpRs.Item("ledgerid")))
                    End With
                End While
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Uses the same query shape as LoadAgents, but selects the 'Agent Commission' group under
    ''' 'Indirect Expenses'. It fills ComboBoxEdit17, whose selection sets AgentComLedgerID.
    ''' </summary>
    Private Sub LoadAgentCommissionLedgers()
        Dim MyConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using ConDie As New SqlConnection(MyConStr)
            ConDie.Open()
            Dim selquery As String
            selquery = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Indirect Expenses')) AND (GrpMast.GroupName IN ('Agent Commission')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"

            Dim GrpCmd As New SqlCommand(selquery, ConDie)
            GrpCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            GrpCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim GrpRs As SqlDataReader = GrpCmd.ExecuteReader()
            ComboBoxEdit17.Properties.Items.Clear()
            If GrpRs.HasRows = True Then
                While GrpRs.Read
                    With ComboBoxEdit17
                        .Properties.Items.Add(New LedList(GrpRs.Item("ledgername"), GrpRs.Item("ledgerid")))
                    End With
                End While
            End If
        End Using
    End Sub
    Private Sub ComboBoxEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.GotFocus
        ComboBoxEdit17.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab goes on to ComboBoxEdit18. This is the same field that TextEdit15 jumps to when
    ''' no agent is chosen.
    ''' </summary>
    Private Sub ComboBoxEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then ComboBoxEdit18.Focus()
    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        If ComboBoxEdit17.SelectedIndex < 0 Then Exit Sub
        Dim SupLst As LedList : SupLst = ComboBoxEdit17.Properties.Items(ComboBoxEdit17.SelectedIndex)
        AgentComLedgerID = SupLst.ItemData
    End Sub

    ''' <summary>
    ''' Runs the Enter key's negative check, so leaving the field by mouse cannot keep a negative
    ''' percentage either.
    ''' </summary>
    Private Sub TextEdit15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit15.Validating
        If AgentLedgerID > 0 Then
            If Val(TextEdit15.Text) < 0 Then
                e.Cancel = True : TextEdit15.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With an agent chosen, the amount must be non-blank and greater than zero before focus moves
    ''' to the commission-ledger combo. A refused amount is replaced by percentage × Label1 / 100.
    ''' If the percentage is 0.00, that gives zero again, so the user must type an amount. Without
    ''' an agent, Enter and Tab do nothing here.
    ''' </summary>
    Private Sub TextEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If AgentLedgerID > 0 Then
                If Trim(TextEdit16.Text) = "" OrElse CDbl(TextEdit16.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION AMOUNT..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION AMOUNT..!!", "AGENT COMMISSION AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit16.Text = Format((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100, CSGenDecNos) : TextEdit16.Focus()
                Else
                    TextEdit16.Text = FormatNumber(TextEdit16.Text, 2)
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                    ComboBoxEdit17.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the KeyDown check, but to focus leaving by any route: while an
    ''' agent is selected, a blank or non-positive amount cancels validation. This is stricter than
    ''' the percentage field, which accepts zero.
    ''' </summary>
    Private Sub TextEdit16_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit16.Validating
        If AgentLedgerID > 0 Then
            If Trim(TextEdit16.Text) = "" OrElse CDbl(TextEdit16.Text) <= 0 Then
                e.Cancel = True : TextEdit16.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row only while the grid holds more than one row. After the deletion,
    ''' totals are recalculated and then serial numbers are rewritten. Any runtime error jumps to L0
    ''' and is shown as its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo L0
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    TotalCalc() : ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rewrites slnocol with each row's 1-based position. For example, after row 2 of 4 is deleted,
    ''' the remaining rows read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' The first combo of this chain must not be blank before focus moves on. ComboBoxEdit14 and
    ''' ComboBoxEdit15 pass focus on even when empty.
    ''' </summary>
    Private Sub ComboBoxEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit13.Text) <> "" Then ComboBoxEdit14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed through CurBalance.TCase together with the current text, and
    ''' the result replaces the key. The same pattern repeats in the other KeyPress handlers below.
    ''' </summary>
    Private Sub ComboBoxEdit13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit13.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit13.Text)
    End Sub

    Private Sub ComboBoxEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then ComboBoxEdit15.Focus()
    End Sub

    Private Sub ComboBoxEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then ComboBoxEdit16.Focus()
    End Sub

    Private Sub ComboBoxEdit16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Only a non-blank value closes GroupControl9, shows GroupControl5 and puts focus on
            ' SimpleButton1.
            If Trim(ComboBoxEdit16.Text) <> "" Then GroupControl9.Visible = False : GroupControl5.Visible = True : SimpleButton1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit16.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit16.Text)
    End Sub

    Private Sub ComboBoxEdit14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit14.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit14.Text)
    End Sub

    Private Sub ComboBoxEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit15.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit15.Text)
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        ' Hides GroupControl11, clears TextBox2 and PStr, then raises ToolStripButton1's click
        ' handler.
        GroupControl11.Visible = False : TextBox2.Text = "" : PStr = "" : ToolStripButton1.PerformClick()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Sends whatever SalesBill.txt in the temp folder holds at that moment to the printer. The process is
        ' started and never waited on.
        Dim PrintProc As New Process
        With PrintProc
            .StartInfo.FileName = "cmd.exe"
            .StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """"
            .StartInfo.UseShellExecute = False
            .StartInfo.ErrorDialog = False
            .StartInfo.WindowStyle = ProcessWindowStyle.Minimized
            .Start()
        End With
    End Sub

    ''' <summary>
    ''' Returns the price from the latest purchase bill dated on or before ExDate for this item and
    ''' company. If there is none, it returns the item master's purchaserate. If that is missing
    ''' too, it returns 0. Example: purchases at 10 on the 1st and at 12 on the 15th give 12 for a
    ''' quote on the 20th and 10 for one on the 10th.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExITemID As Integer, ByVal ExDate As Date) As Decimal
        Dim MyConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using ConDie As New SqlConnection(MyConStr)
            ConDie.Open()
            Dim selquery As String = "SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE PurBillMain.PurchaseDate <= @PurDate AND (PurBillDetail.ItemID = @ItemID) AND (PurBillMain.CompID = @CompID) ORDER BY PurBillMain.PurchaseDate DESC"
            Dim GrpCmd As New SqlCommand(selquery, ConDie)
            ' Date strips the time of day, so purchases on the quote's own date are included.
            GrpCmd.Parameters.AddWithValue("@PurDate", ExDate.Date)
            GrpCmd.Parameters.AddWithValue("@ItemID", ExITemID)
            GrpCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection ties the connection's closing to this reader being closed.
            Dim GrpRs As SqlDataReader = GrpCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If GrpRs.HasRows = True Then
                GrpRs.Read() : GetPurchasePrice = GrpRs.Item("price")
            Else
                ' This fallback runs only when no purchase bill row was found.
                Dim GrpCmdMast As New SqlCommand("SELECT purchaserate FROM itemmaster where itemid=@ItemID and compid=@CompID", ConDie)
                GrpCmdMast.Parameters.AddWithValue("@ItemID", ExITemID)
                GrpCmdMast.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim GrpRsMast As SqlDataReader = GrpCmdMast.ExecuteReader(CommandBehavior.CloseConnection)
                If GrpRsMast.HasRows = True Then
                    GrpRsMast.Read() : GetPurchasePrice = GrpRsMast.Item("purchaserate")
                Else
                    GetPurchasePrice = 0
                End If
            End If
        End Using
    End Function

    Private Sub ComboBoxEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit19.GotFocus
        ComboBoxEdit19.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit19.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit10.Focus()
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit11.Focus()
    End Sub
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    Private Sub TextEdit27_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit27.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit13.Focus()
    End Sub

    Private Sub TextEdit27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit27.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit27.Text)
    End Sub

    ''' <summary>
    ''' When CSUseDiffSalesCompany is True, Enter or Tab opens GroupControl9 and starts the
    ''' ComboBoxEdit13 to ComboBoxEdit16 chain. Otherwise it goes straight to the end state of that
    ''' chain: GroupControl5 shown and SimpleButton1 focused.
    ''' </summary>
    Private Sub TextEdit28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit28.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CSUseDiffSalesCompany = True Then
                GroupControl9.Visible = True : ComboBoxEdit13.Focus()
            Else
                GroupControl9.Visible = False : GroupControl5.Visible = True : SimpleButton1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit28.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit28.Text)
    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The item master dialog opens only if HaveRight grants "RView" for that form's name.
        If HaveRight(My.Forms.ItemMaster.Name, "RView") = True Then My.Forms.ItemMaster.ShowDialog() Else MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
    End Sub

    ''' <summary>
    ''' When UseSalesDescFrPurchase is set, shows DGVPurBillDetailDesc and fills PurBillAllDetail
    ''' for the item in DataGridView1's current row. An empty TextEdit29 loads all descriptions for
    ''' that item. Typed text loads matching ones instead. The two fill methods take the item ID and
    ''' company ID in different argument positions. Any exception from a fill is shown in a message
    ''' box.
    ''' </summary>
    Private Sub TextEdit29_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit29.GotFocus
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            If Trim(TextEdit29.Text) = "" Then
                Try
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, TextEdit29.Text, MyCompanyID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub
End Class
