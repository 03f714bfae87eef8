' Builds the cash day book. It reads the cash ledger and a party's type from SQL Server, totals
' the grid's debit and credit columns against the cash opening balance to show a balance in one of
' two labels, and lays the grid out as a paged 80-column text report. FindCashLedgerID fills the
' shared CashLedgerID, CashLedgerName, CashOpBal and CashOpDrCr fields. GetCrDrTotalAmount needs
' CashLedgerID already set, and it overwrites the opening balance with the balance before
' DateEdit1's date. PrintDayBook reads those fields and calls DayBookHeader and DayBookFooter with
' running totals. CompSetModule.UseCrDrInEntries swaps the credit and debit columns and the
' balance labels throughout.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.Data
Imports DevExpress.XtraPrinting
Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joins the ledger to its PartyMast row and returns that row's Type, or an empty string when
    ''' the ledger has no party row. CloseConnection ties the connection to the reader, and the
    ''' Using block also disposes it when either Return leaves the block.
    ''' </summary>
    Private Function FindPartyType(ByVal ExLedgerID As Integer) As String
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim SQL1 As String = "Select PartyMast.Type FROM LedgerMast INNER JOIN PartyMast ON LedgerMast.LedgerID = PartyMast.LedgerID WHERE LedgerMast.LedgerID = " & ExLedgerID
            Dim MyCommand As New SqlCommand(SQL1, MyConnection)
            Dim MyDataReader As SqlDataReader
            MyDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyDataReader
                If .HasRows Then
                    .Read()
                    ' Only the first matching row is read, so if several party rows share the
                    ' LedgerID, the first one wins. A NULL Type makes CStr throw rather than
                    ' return empty.
                    Return CStr(!type)
                Else
                    Return ""
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Recomputes the cash balance for the grid. It seeds one side with the cash balance before
    ''' DateEdit1's date, adds every grid row's DebitCol and CreditCol, and shows the difference in
    ''' whichever label matches the larger side.
    ''' </summary>
    Private Sub GetCrDrTotalAmount()
        Dim DrTot As Decimal
        Dim CrTot As Decimal
        Dim Dict As Dictionary(Of Decimal, String)
        ' The loop keeps only the last pair in the dictionary. If the dictionary is empty,
        ' CashOpBal and CashOpDrCr keep whatever values FindCashLedgerID or an earlier call left.
        Dict = CurBalance.PreCashBalance(CashLedgerID, DateEdit1.DateTime)
        For Each KeyVal As KeyValuePair(Of Decimal, String) In Dict
            CashOpBal = FormatNumber(KeyVal.Key, 2)
            CashOpDrCr = KeyVal.Value
        Next

        ' The opening balance seeds only its own side. A value other than "Cr" or "Dr" leaves both
        ' totals at zero.
        If CashOpDrCr = "Cr" Then
            CrTot = FormatNumber(CashOpBal, 2)
        ElseIf CashOpDrCr = "Dr" Then
            DrTot = FormatNumber(CashOpBal, 2)
        End If
        ' Worked example: opening Dr 1,000.00, grid debits 500.00 and credits 2,000.00 give DrTot
        ' 1,500.00 and CrTot 2,000.00, so the credit branch shows 500.00.
        For i As Integer = 0 To TransDataQueryDataGridView.RowCount - 1
            DrTot += TransDataQueryDataGridView.Item("DebitCol", i).Value
            CrTot += TransDataQueryDataGridView.Item("CreditCol", i).Value
        Next
        ' With UseCrDrInEntries off, Label1 carries a debit-side balance and Label2 a credit-side
        ' one. With it on, the roles swap, matching the swapped columns in the printout.
        If CompSetModule.UseCrDrInEntries = False Then
            If DrTot > CrTot Then
                Label1.Visible = True
                Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, DrTot - CrTot)
                Label2.Visible = False
            ElseIf CrTot > DrTot Then
                Label2.Visible = True
                Label1.Visible = False
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, CrTot - DrTot)
            Else
                ' Equal totals write "0.00" to both labels but leave their visibility as earlier
                ' calls set it.
                Label1.Text = "0.00"
                Label2.Text = "0.00"
            End If
        Else
            If DrTot > CrTot Then
                Label2.Visible = True
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, DrTot - CrTot)
                Label1.Visible = False
            ElseIf CrTot > DrTot Then
                Label1.Visible = True
                Label2.Visible = False
                Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, CrTot - DrTot)
            Else
                Label1.Text = "0.00"
                Label2.Text = "0.00"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so it never moves focus between controls.
    ''' Escape disposes the form and flushes memory, and the key is still passed to the base handler
    ''' afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Same close path as the Escape key in ProcessDialogKey.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The print right is checked against this form's Name, so the permission is per form. Without
    ''' it, the handler stops before printing.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLineDatewiseDayBook()
    End Sub

    ''' <summary>
    ''' Builds the report text page by page. mCnt counts lines on the current page: the header adds
    ''' 10, and each grid row adds 2. After 22 rows the count is 54, and after the 23rd it is 56, so
    ''' a full page holds 23 rows. The page then ends with a carried-down footer and a form feed,
    ''' and the next row starts a new page whose header shows the running totals.
    ''' </summary>
    Private Sub PrintDayBook()
        Dim mCnt As Integer
        Dim mLine As String
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        GroupControl2.Visible = True
        Const FileName As String = "C:\DBText.txt"
        mLine = ""
        mCnt = 0
        Dim PgNumber As Integer = 0
        ' Seeding from the opening balance makes every brought-forward, carried-down and final
        ' total include it, the same way GetCrDrTotalAmount does.
        If CashOpDrCr = "Cr" Then
            CrTot = CashOpBal
            DrTot = 0
        ElseIf CashOpDrCr = "Dr" Then
            DrTot = CashOpBal
            CrTot = 0
        End If
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        ProgressBarControl1.Properties.Minimum = 0
        ' The bar takes one step per row, so its maximum is the last row index.
        ProgressBarControl1.Properties.Maximum = TransDataQueryDataGridView.RowCount - 1
        With TransDataQueryDataGridView
            For i As Integer = 0 To TransDataQueryDataGridView.RowCount - 1
                ' mCnt is zero at the start and after each page break, which is how a header gets
                ' emitted exactly at page starts.
                If mCnt = 0 Then
                    PgNumber += 1
                    mLine = mLine & DayBookHeader(PgNumber, DrTot, CrTot)
                    mCnt = mCnt + 10
                End If
                ' Grid columns are read by position here: 0 is the date, 1 the details, 2 the
                ' debit, 3 the credit and 4 a second-line text.
                If Trim(CStr(.Item(0, i).Value)) <> "" Then
                    mLine = mLine & GeneralSetting.FT(2, Trim(CStr(.Item(0, i).Value)), 12)
                Else
                    mLine = mLine & GeneralSetting.FT(12)
                End If
                If Trim(CStr(.Item(1, i).Value)) <> "" Then
                    mLine = mLine & GeneralSetting.FT(1, Trim(CStr(.Item(1, i).Value)), 34)
                Else
                    mLine = mLine & GeneralSetting.FT(34)
                End If
                'Debit and Credit
                If CompSetModule.UseCrDrInEntries = False Then
                    ' Only amounts above zero are printed and added to the running totals. Zero or
                    ' negative amounts leave a blank field and are not totalled.
                    If CDec(.Item(2, i).Value) > 0 Then
                        mLine = mLine & GeneralSetting.FT(3, FormatNumber(.Item(2, i).Value, 2), 17)
                        DrTot += CDec(.Item(2, i).Value)
                    Else
                        mLine = mLine & GeneralSetting.FT(17)
                    End If
                    If CDec(.Item(3, i).Value) > 0 Then
                        mLine = mLine & GeneralSetting.FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                        CrTot += CDec(.Item(3, i).Value)
                    Else
                        mLine = mLine & GeneralSetting.FT(17)
                    End If
                Else
                    ' When UseCrDrInEntries is on, credit is written before debit, matching the
                    ' column captions in DayBookHeader.
                    If CDec(.Item(3, i).Value) > 0 Then
                        mLine = mLine & GeneralSetting.FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                        CrTot += CDec(.Item(3, i).Value)
                    Else
                        mLine = mLine & GeneralSetting.FT(17)
                    End If
                    If CDec(.Item(2, i).Value) > 0 Then
                        mLine = mLine & GeneralSetting.FT(3, FormatNumber(.Item(2, i).Value, 2), 17)
                        DrTot += CDec(.Item(2, i).Value)
                    Else
                        mLine = mLine & GeneralSetting.FT(17)
                    End If
                End If
                ' Each row takes two report lines: the amounts line ending here, and a line built
                ' from column 4.
                mLine = mLine & vbCrLf
                'End Debit And Credit
                mCnt = mCnt + 1
                'Show Last Update Date
                If Trim(CStr(.Item(4, i).Value)) <> "" Then
                    mLine = mLine & GeneralSetting.FT(12, Trim(CStr(.Item(4, i).Value)))
                Else
                    mLine = mLine & GeneralSetting.FT(34)
                End If
                mLine = mLine & vbCrLf
                mCnt = mCnt + 1
                ' On the last row, the closing footer is appended and the loop ends. On other
                ' rows, the page break is taken only once mCnt reaches 55.
                If i = TransDataQueryDataGridView.RowCount - 1 Then
                    mLine = mLine & DayBookFooter(True, DrTot, CrTot)
                    Exit For 'jump to end
                Else
                    If mCnt >= 55 Then
                        mLine = mLine & DayBookFooter(False, DrTot, CrTot)
                        mCnt = 0
                        mLine = mLine & vbFormFeed
                    End If
                End If
                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                ' DoEvents lets the progress bar repaint and the form stay responsive while long
                ' grids are formatted.
                My.Application.DoEvents()
            Next i
        End With
        ProgressBarControl1.Visible = False
        ' The finished text is shown in TextBox1 and written to DBText.txt in the user's temp
        ' folder. StreamWriter replaces any earlier file there.
        TextBox1.Text = mLine
        Dim MyFile As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt"))
        MyFile.WriteLine(TextBox1.Text)
        MyFile.Close()
    End Sub

    ''' <summary>
    ''' Returns the page heading. It includes the company name and address, the date range with the
    ''' page number, the column captions in the order UseCrDrInEntries picks, and either the opening
    ''' balance (page 1) or brought-forward running totals (later pages).
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim ReportLine As String = ""
        Dim CompTitle As String = ChrW(14) & UCase(GeneralSetting.MyCompanyName) & ChrW(18)
        ReportLine = ReportLine & vbCrLf
        ReportLine = ReportLine & vbCrLf
        ReportLine = ReportLine & vbCrLf
        ReportLine = ReportLine & vbCrLf
        ReportLine = ReportLine & GeneralSetting.FT(2, CompTitle, 80) & vbCrLf
        ReportLine = ReportLine & GeneralSetting.FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        ReportLine = ReportLine & vbCrLf
        Dim Heading1 As String = "DAY BOOK DETAILS FROM " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat)
        Dim PgNo As String = "Page No : " & PgNumber
        ' The padding counts only Heading1 and PgNo, not the escape sequences. So a 46-character
        ' heading and "Page No : 3" (11 characters) get 23 spaces, putting the page number at the
        ' 80th column.
        ReportLine = ReportLine & ChrW(27) & "E" & Heading1 & CurBalance.Replicate(" ", 80 - (Heading1.Length + PgNo.Length)) & PgNo & ChrW(27) & "F" & vbCrLf
        ReportLine = ReportLine & CurBalance.Replicate("-", 80) & vbCrLf
        If CompSetModule.UseCrDrInEntries = False Then
            ReportLine = ReportLine & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 15) & "DETAILS" & CurBalance.Replicate(" ", 26) & "DEBIT" & CurBalance.Replicate(" ", 10) & "CREDIT" & vbCrLf
        Else
            ReportLine = ReportLine & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 15) & "DETAILS" & CurBalance.Replicate(" ", 26) & "CREDIT" & CurBalance.Replicate(" ", 10) & "DEBIT" & vbCrLf
        End If

        ReportLine = ReportLine & CurBalance.Replicate("-", 80) & vbCrLf
        If CompSetModule.UseCrDrInEntries = False Then
            ' On page 1, the totals passed in are still just the seeded opening balance, so only
            ' its own side is printed. In this mode, 17 spaces skip the debit field to put a
            ' credit balance under CREDIT.
            If PgNumber = 1 Then
                If CashOpDrCr = "Cr" Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Opening Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                ElseIf CashOpDrCr = "Dr" Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Opening Balance..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                End If
                ReportLine = ReportLine & vbCrLf
            Else
                ' Later pages print both running totals, in the same order as the column captions.
                ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Brought Forward..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                ReportLine = ReportLine & vbCrLf
            End If
        Else
            If PgNumber = 1 Then
                If CashOpDrCr = "Cr" Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Opening Balance..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                ElseIf CashOpDrCr = "Dr" Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Opening Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                End If
                ReportLine = ReportLine & vbCrLf
            Else
                ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Brought Forward..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                ReportLine = ReportLine & vbCrLf
            End If
        End If
        Return ReportLine
    End Function

    ''' <summary>
    ''' Loads the first active ledger in the "Cash on Hand" subgroup for the current company,
    ''' ordered by ledger name, with its yearly opening balance and side. With no match, the four
    ''' shared cash fields keep their previous values.
    ''' </summary>
    Private Sub FindCashLedgerID()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim SQL1 As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMastYear.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID=LedgerMastYear.LEdgerID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & GeneralSetting.MyCompanyID & " ORDER BY LedgerMast.LedgerName"
            Dim MyCommand As New SqlCommand(SQL1, MyConnection)
            Dim MyDataReader As SqlDataReader
            MyDataReader = MyCommand.ExecuteReader()
            If MyDataReader.HasRows Then
                MyDataReader.Read()
                With MyDataReader
                    CashLedgerID = CInt(!ledgerid)
                    CashLedgerName = CStr(!ledgername)
                    CashOpBal = CDec(!opbalance)
                    CashOpDrCr = CStr(!drcr)
                End With
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns the page-closing lines. Pages before the last show the running totals as carried
    ''' down. The last page shows the grand totals and a closing balance under the larger side's
    ''' column.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim ReportLine As String = ""
        If CompSetModule.UseCrDrInEntries = False Then
            If IsLastPage = False Then
                ReportLine = ReportLine & CurBalance.Replicate("-", 80) & vbCrLf
                ReportLine = ReportLine & CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                ReportLine = ReportLine & CurBalance.Replicate("-", 80) & vbCrLf
            Else
                ReportLine = ReportLine & CurBalance.Replicate("=", 80) & vbCrLf
                ReportLine = ReportLine & CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                ' Example: DrTot 1,500.00 and CrTot 2,000.00 print a closing balance of 500.00
                ' under CREDIT. When the totals are equal, 0.00 also lands under CREDIT in both
                ' modes.
                If DrTot > CrTot Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, FormatNumber(DrTot - CrTot, 2), 17) & vbCrLf
                ElseIf CrTot > DrTot Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
                Else
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
                End If
                ReportLine = ReportLine & CurBalance.Replicate("=", 80) & vbCrLf
            End If
        Else
            If IsLastPage = False Then
                ReportLine = ReportLine & CurBalance.Replicate("-", 80) & vbCrLf
                ' In this mode, credit is printed first, matching the swapped captions and the
                ' brought-forward line.
                ReportLine = ReportLine & CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                ReportLine = ReportLine & CurBalance.Replicate("-", 80) & vbCrLf
            Else
                ReportLine = ReportLine & CurBalance.Replicate("=", 80) & vbCrLf
                ReportLine = ReportLine & CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                If DrTot > CrTot Then
                    ' With columns swapped, the 17 spaces skip the credit field, so a debit
                    ' closing balance lands under DEBIT.
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(DrTot - CrTot, 2), 17) & vbCrLf
                ElseIf CrTot > DrTot Then
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
                Else
                    ReportLine = ReportLine & CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
                End If
                ReportLine = ReportLine & CurBalance.Replicate("=", 80) & vbCrLf
            End If
        End If
        Return ReportLine
    End Function
End Class
