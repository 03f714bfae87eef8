' Handles the sales voucher form's keyboard checks on two duty percentage boxes, Dr/Cr flipping in
' the entry grid, toolbar commands, and a text listing of Sales debit entries that can be
' previewed, printed or saved. LoadGroupData fills DataGridView3 from transdata for the DateEdit2
' to DateEdit3 range, the current year and the company. PrintLedgerBook then reads that grid by
' column position, splits it into pages of 47 lines and wraps each page in DayBookHeader and
' DayBookFooter text. The result lives in TextBox1, which ToolStripButton9 saves to a file and a
' second print request sends to the Windows print command. Focus moves come from Enter/Tab KeyDown
' handlers, because ProcessDialogKey turns Tab into no key.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.IO
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab commits the percentage typed in TextEdit13, and ComboBoxEdit2's text names the
    ''' duty in the prompts. Non-numeric and negative input each get the status-bar text, an error
    ''' icon and a message box, then focus returns and nothing is calculated.
    ''' </summary>
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit13.Text) Then
                ToolStripStatusLabel1.Text = "Please Type " & ComboBoxEdit2.Text & " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit13, "Please Type " & ComboBoxEdit2.Text & " %..!!")
                MessageBox.Show("Please Type " & ComboBoxEdit2.Text & " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit13.Focus()
                Exit Sub
            End If
            If Val(TextEdit13.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & ComboBoxEdit2.Text & " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit13, "Please Type " & ComboBoxEdit2.Text & " %..!!")
                MessageBox.Show("Please Type " & ComboBoxEdit2.Text & " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit13.Focus()
                Exit Sub
            End If
            ' On valid input the value is rewritten with two decimals before GetExciseCalculation
            ' runs, so "5" becomes "5.00". Focus then moves on to ComboBoxEdit3 and the error
            ' marks are cleared.
            TextEdit13.Text = FormatNumber(TextEdit13.Text, 2)
            GetExciseCalculation()
            ComboBoxEdit3.Focus()
            Timer1.Enabled = True
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the box while its text is non-numeric or negative, so the user
    ''' cannot leave it by mouse either; the KeyDown path applies the same test.
    ''' </summary>
    Private Sub TextEdit13_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit13.Validating
        If Not IsNumeric(TextEdit13.Text) Or Val(TextEdit13.Text) < 0 Then
            e.Cancel = True
            TextEdit13.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same checks as TextEdit13, but the prompts are named after ComboBoxEdit3. On success the
    ''' calculation result is pushed into the entry grid and GroupControl4 is hidden.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit12.Text) Then
                ToolStripStatusLabel1.Text = "Please Type " & ComboBoxEdit3.Text & " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit12, "Please Type " & ComboBoxEdit3.Text & " %..!!")
                MessageBox.Show("Please Type " & ComboBoxEdit3.Text & " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
                Exit Sub
            End If
            If Val(TextEdit12.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & ComboBoxEdit3.Text & " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit12, "Please Type " & ComboBoxEdit3.Text & " %..!!")
                MessageBox.Show("Please Type " & ComboBoxEdit3.Text & " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
                Exit Sub
            End If
            TextEdit12.Text = FormatNumber(TextEdit12.Text, 2)
            GetExciseCalculation()
            ' Label13's text goes into creditcol of grid row 4 with two decimals and digit
            ' grouping turned off (the fifth argument), so 1234.5 is written as "1234.50"; the
            ' cursor is then placed on that cell.
            DataGridView1.Item("creditcol", 4).Value = FormatNumber(Label13.Text, 2, , , TriState.False)
            DataGridView1.CurrentCell = DataGridView1.Item("creditcol", 4)
            GroupControl4.Visible = False
            Timer1.Enabled = True
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit12.Validating
        If Not IsNumeric(TextEdit12.Text) Or Val(TextEdit12.Text) < 0 Then
            e.Cancel = True
            TextEdit12.Focus()
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

    ''' <summary>
    ''' Swaps the side of the current DataGridView1 row: column 0 flips between "Dr" and "Cr", and
    ''' the amount moves from column 2 to column 3 or back. Only even-indexed rows are touched; odd
    ''' rows and rows holding neither marker are left alone. Example: row 2 reads "Dr" with 500 in
    ''' column 2; afterwards it reads "Cr" with 500 in column 3 and column 2 empty.
    ''' </summary>
    Private Sub ChDrCr()
        With DataGridView1
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    If Val(.Item(2, .CurrentRow.Index).Value) >= 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = Nothing
                    End If
                ElseIf .Item(0, .CurrentRow.Index).Value = "Cr" Then
                    .Item(0, .CurrentRow.Index).Value = "Dr"
                    If Val(.Item(3, .CurrentRow.Index).Value) >= 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = Nothing
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before the base call, so the form's own Tab navigation does
    ''' nothing and the KeyDown handlers that test for Tab choose the next control. Escape asks for
    ''' confirmation and, on Yes, disposes the form and calls FlushMemory.
    ''' </summary>
    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            If MsgBoxResult.Yes = _
   XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", _
   MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Items in ComboBoxEdit5 are LedList objects, and the chosen one's ItemData becomes SelLedID.
    ''' A negative index means nothing is selected and leaves SelLedID unchanged.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Dim cv As LedList
        If Me.ComboBoxEdit5.SelectedIndex < 0 Then Exit Sub
        cv = CType(Me.ComboBoxEdit5.Properties.Items.Item(Me.ComboBoxEdit5.SelectedIndex), LedList)
        Me.SelLedID = cv.ItemData
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Opening LedgerMast requires the "RView" right on that form's name; otherwise only a
        ' message is shown.
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit7 with the voucher names defined for VType, with GROUP BY removing
    ''' duplicate names. More than one name leaves the box enabled for a choice. Exactly one
    ''' disables it with that name preselected. No rows leave it empty, with its Enabled state as
    ''' before.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        Dim objcmd As SqlCommand
        Dim strsql As String
        Dim srd As SqlDataReader
        ComboBoxEdit7.Properties.Items.Clear()

        Dim ConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(ConnString)
            con.Open()
            strsql = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            objcmd = New SqlCommand(strsql, con)
            objcmd.Parameters.AddWithValue("@VType", VType)
            ' CloseConnection ties the connection to the reader, and the Using block also disposes
            ' the connection when it ends.
            srd = objcmd.ExecuteReader(CommandBehavior.CloseConnection)

            With srd
                If .HasRows Then
                    While .Read
                        ComboBoxEdit7.Properties.Items.Add(srd("Vouchername"))
                    End While
                    If ComboBoxEdit7.Properties.Items.Count > 1 Then
                        ComboBoxEdit7.Enabled = True
                    Else
                        ComboBoxEdit7.Enabled = False
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                End If
            End With
        End Using

    End Sub
    ''' <summary>
    ''' Opening the drop-down on focus lets the user pick a voucher name from the keyboard straight
    ''' away; Enter or Tab then moves on to TextEdit14.
    ''' </summary>
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the form in place: components and every child control are disposed, then
    ''' InitializeComponent recreates them and LoadSettings runs again. Disposing a control removes
    ''' it from Controls, which is why the loop keeps disposing index 0 until the count reaches
    ''' zero.
    ''' </summary>
    Private Sub ToolStripSplitButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Toggles the listing panel GroupControl7. When shown, it is placed at the form's top-left at
    ''' a fixed 784 by 483 size, and the Sales entries are reloaded each time.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData("Sales")
        Else
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the Sales list into DataGridView3 and hides the GroupControl6 preview panel.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData("Sales")
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData("Sales")
    End Sub

    ''' <summary>
    ''' Printing and Excel export each check their own right ("RPrint" or "RExcel") against this
    ''' form's name before running.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not GeneralSetting.HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If Not GeneralSetting.HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Writes the preview text in TextBox1 to a .txt file whose default name is the form name
    ''' followed by today's date as ddMMyyyy. Any exception is shown as a message, and the Finally
    ''' block closes the writer whether or not the write succeeded.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim SaveFile As String
        Dim prnFile As StreamWriter = Nothing
        SaveFile = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today(), "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    SaveFile = .FileName
                    prnFile = New StreamWriter(.FileName)
                    prnFile.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not (prnFile Is Nothing) Then
                prnFile.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Enter or Tab opens the selected entry through ExDataLoad with its bill number and voucher
    ''' name, and Handled stops the grid from also moving to the next row. Narration rows carry a
    ''' voucher name but no bill number, so CInt gives 0 for them.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            With DataGridView3
                ExDataLoad(CInt(.Item("billnocol", .CurrentRow.Index).Value), CStr(.Item("vouchernamecol", .CurrentRow.Index).Value))
                GroupControl7.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Lists the debit-side transdata lines of Vtype for the DateEdit2 to DateEdit3 range (both
    ''' ends inclusive), the current accounting year and the company, with the highest entry number
    ''' first within a date. Each record takes two grid rows, one for the amounts and one for its
    ''' narration, and a yellow total row is appended last. Sno is the index of the next row, which
    ''' relies on the Rows.Clear at the start. Example: three records fill rows 0 to 5, and the
    ''' total lands in row 6.
    ''' </summary>
    Private Sub LoadGroupData(ByVal Vtype As String)
        DataGridView3.Rows.Clear()
        Dim strsql As String
        Dim Sno As Integer
        Dim SumDr, SumCr As Decimal
        Dim MyConnectionString As String
        Dim objcmd As SqlCommand

        SumDr = 0
        SumCr = 0
        Sno = 0
        MyConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            con.Open()
            strsql = "SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno, vouchername FROM transdata WHERE drcr='Dr' and date>=@FromDate and date<=" & _
              "@ToDate and vouchertype = @VType and year=@Year and compid=@CompID ORDER BY date, entryrefno DESC"
            objcmd = New SqlCommand(strsql, con)
            ' Dates go to the query as month/day/year strings rather than as date values.
            objcmd.Parameters.AddWithValue("@FromDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            objcmd.Parameters.AddWithValue("@ToDate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            objcmd.Parameters.AddWithValue("@VType", Vtype)
            objcmd.Parameters.AddWithValue("@Year", CurAcYear)
            objcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim drd As SqlDataReader = objcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With drd
                If .HasRows Then
                    While .Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", Sno).Value = Format(drd("date"), CSDateFormat)
                            .Item("BillNoCol", Sno).Value = drd("entryrefno")
                            .Item("refnocol", Sno).Value = drd("refno")
                            .Item("BillNameCol", Sno).Value = drd("ledgername")
                            .Item("subtotalcol", Sno).Value = Format(drd("debit"), CSGenDecNos)
                            ' Running sums for the total row are kept as Decimal, separate from
                            ' the formatted strings shown in the cells.
                            SumDr = SumDr + CDec(drd("debit"))
                            .Item("billamountcol", Sno).Value = Format(drd("credit"), CSGenDecNos)
                            SumCr = SumCr + CDec(drd("credit"))
                            .Item("billidcol", Sno).Value = drd("transid")
                            .Item("vouchernamecol", Sno).Value = drd("vouchername")
                            Sno = Sno + 1
                            .Rows.Add()
                            .Item("BillNameCol", Sno).Value = drd("narration")
                            .Item("vouchernamecol", Sno).Value = drd("vouchername")
                            Sno = Sno + 1
                        End With

                    End While
                End If
            End With
            ' The total row is added even when the query returns nothing, so the grid always ends
            ' with it.
            With DataGridView3
                .Rows.Add()
                .Item("BillNameCol", Sno).Value = "Total..."
                .Item("subtotalcol", Sno).Style.BackColor = Color.Yellow
                .Item("billamountcol", Sno).Style.BackColor = Color.Yellow
                .Item("billnamecol", Sno).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", Sno).Value = Format(SumDr, CSGenDecNos)
                .Item("billamountcol", Sno).Value = Format(SumCr, CSGenDecNos)
            End With
            drd = Nothing
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Turns DataGridView3 into fixed-width text, 47 body lines per page, reading cells by column
    ''' position 0 to 4. The last grid row is left out of the count and never printed. Instead, the
    ''' totals come from DrTotal and CrTotal, which add up columns 3 and 4 of each printed row. The
    ''' first call shows the preview panel; a call while it is visible also prints.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim LineCount As Integer
        Dim CurLine As Integer
        Dim val As String
        Dim DrTotal As Decimal
        Dim CrTotal As Decimal
        Dim TotalPageCount, Pagecount As Integer
        Dim CurRow As Integer
        Dim Prn As StreamWriter

        DrTotal = 0
        CrTotal = 0
        TotalPageCount = 0
        val = ""
        LineCount = 47
        CurRow = 0
        ' The page count is the number of rows excluding the last, divided by 47 and rounded up.
        ' RowCount 95 gives 94 rows and 2 pages, and RowCount 50 gives 49 rows and 2 pages.
        ' RowCount 1 gives 0 pages and an empty preview.
        If (DataGridView3.RowCount - 1) Mod LineCount = 0 Then
            TotalPageCount = (DataGridView3.RowCount - 1) / LineCount
        Else
            TotalPageCount = (DataGridView3.RowCount - 1) \ LineCount + 1
        End If

        For Pagecount = 1 To TotalPageCount
            val = val & DayBookHeader(Pagecount)
            ' CurLine runs from 0 to LineCount - 1, so a page takes up to 47 passes.
            For CurLine = 0 To LineCount - 1
                With DataGridView3
                    ' The width arguments across the five columns, 11+10+29+15+15, add up to 80,
                    ' matching the 80-character rules in the header.
                    If Trim(CStr(.Item(0, CurRow).Value)) <> "" Then
                        val = val & FT(1, Trim(CStr(.Item(0, CurRow).Value)), 11)
                    Else
                        val = val & FT(11)
                    End If
                    If Trim(CStr(.Item(1, CurRow).Value)) <> "" Then
                        val = val & FT(2, Trim(CStr(.Item(1, CurRow).Value)), 10)
                    Else
                        val = val & FT(10)
                    End If
                    If Trim(CStr(.Item(2, CurRow).Value)) <> "" Then
                        val = val & FT(1, Trim(CStr(.Item(2, CurRow).Value)), 29)
                    Else
                        val = val & FT(29)
                    End If
                    If Trim(CStr(.Item(3, CurRow).Value)) <> "" Then
                        val = val & FT(3, Format(.Item(3, CurRow).Value, CSGenDecNos), 15)
                        DrTotal = DrTotal + CDec(.Item(3, CurRow).Value)
                    Else
                        val = val & FT(15)
                    End If
                    If Trim(CStr(.Item(4, CurRow).Value)) <> "" Then
                        val = val & FT(3, Format(.Item(4, CurRow).Value, CSGenDecNos), 15)
                        CrTotal = CrTotal + CDec(.Item(4, CurRow).Value)
                    Else
                        val = val & FT(15)
                    End If
                    val = val & Chr(13) + Chr(10)
                    ' Stops after row RowCount - 2, the last row before the grid's final one. With
                    ' rows 0 to 6 that is row 5, so the total row 6 is never printed as a body
                    ' line.
                    If CurRow = .RowCount - 2 Then
                        Exit For
                    End If
                    CurRow = CurRow + 1
                End With
            Next
            ' Totals are cumulative, so each intermediate footer carries the running sum down and
            ' the last page's footer shows the grand total.
            If Pagecount = TotalPageCount Then
                val = val & DayBookFooter(True, DrTotal, CrTotal)
            Else
                val = val & DayBookFooter(False, DrTotal, CrTotal)
            End If
        Next
        TextBox1.Text = val

        If Not GroupControl6.Visible Then
            GroupControl6.Visible = True
        Else
            ' Printing goes through a temp file, LBText.txt, handed to the Windows print command
            ' in a hidden cmd window; the file is overwritten on each print.
            Dim PrnPath As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
            Prn = New StreamWriter(PrnPath)
            Prn.WriteLine(TextBox1.Text)
            Prn.Close()
            Dim myProcess As New Process()
            myProcess.StartInfo.FileName = "cmd.exe"
            myProcess.StartInfo.Arguments = "/c print """ & PrnPath & """"
            'Instructs the program not start in a new window
            myProcess.StartInfo.UseShellExecute = False
            'Makes sure there are no error dialog boxes
            myProcess.StartInfo.ErrorDialog = False
            'Sets the window to hidden since nothing will go to the screen
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            'Starts the Process
            myProcess.Start()
        End If
    End Sub
    ''' <summary>
    ''' Builds the page heading: the company name between control characters, the address, a
    ''' subheading with the date range and page number, and ruled column titles.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim objString As String
        Dim HeadLine, SubHead, PgNum As String

        objString = ""
        HeadLine = Chr(14) & UCase(MyCompanyName) & Chr(18)
        objString = objString & Chr(13) + Chr(10)
        objString = objString & FT(2, HeadLine, 80) & Chr(13) + Chr(10)
        objString = objString & FT(2, GetCompanyAddress(), 80) & Chr(13) + Chr(10)
        objString = objString & Chr(13) + Chr(10)
        SubHead = "SALES Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        PgNum = "Page No : " & PgNumber
        ' Padding fills the gap so the subheading and page number together span 80 characters; a
        ' 50-character subheading and "Page No : 3" (11 characters) get 19 spaces. The pair is
        ' wrapped in ESC-prefixed control sequences.
        objString = objString & Chr(27) + Chr(69) + SubHead + Replicate(" ", 80 - (SubHead.Length + PgNum.Length)) + PgNum + Chr(27) + Chr(70)
        objString = objString & Chr(13) + Chr(10)
        objString = objString & Replicate("-", 80) + Chr(13) + Chr(10)
        ' The column titles are laid out by fixed space counts and come to 79 characters.
        objString = objString & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "DB NOTE NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 18) & "DEBIT" & Replicate(" ", 9) & "CREDIT" + Chr(13) + Chr(10)
        objString = objString & Replicate("-", 80) & Chr(13) + Chr(10)
        Return objString
    End Function
    ''' <summary>
    ''' Both variants end their label at column 46 (31 spaces plus 15 characters, or 38 plus 8), so
    ''' the debit and credit figures land in the same places on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim objString As String
        objString = ""
        If Not IsLastPage Then
            objString = objString & Replicate("-", 80) & Chr(13) + Chr(10)
            objString = objString & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & Chr(13) + Chr(10)
            objString = objString & Replicate("-", 80) & Chr(13) + Chr(10)
        Else
            objString = objString & Replicate("=", 80) & Chr(13) + Chr(10)
            objString = objString & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & Chr(13) + Chr(10)
            objString = objString & Replicate("=", 80) & Chr(13) + Chr(10)
        End If
        Return objString
    End Function

End Class
