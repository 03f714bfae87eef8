' Lets the user enter journal vouchers in a grid, then lists and prints the journal entries
' already saved. Ledger lines sit on even rows of DataGridView1, and the row beneath each holds
' that ledger's current balance. The credit editor rewrites that balance text, re-adds both
' columns, then either opens the narration step or adds another line pair. A toggle panel fills
' DataGridView3 from the transdata table, two rows per record and a total row at the end.
' PrintLedgerBook pages that grid into fixed 80-column text, shows it in a preview box first, and
' on the next call sends it to print.
Option Explicit On
Imports DevExpress.XtraEditors
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Partial Public Class AcJournal
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        On Error Resume Next
        ' Enter and Tab both commit the credit amount, since ProcessDialogKey stops Tab from
        ' moving focus on its own.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            ' Val gives 0 for empty or non-numeric text, so a blank entry also lands here and
            ' keeps focus in the editor.
            If Val(Me.TextEdit3.Text) <= 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(Me.TextEdit1.Text) & "..!!"
                Me.Timer1.Enabled = True
                Me.ErrorProvider1.SetError(Me.TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(Me.TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(Me.TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit3.Focus()
                Exit Sub
            End If
            Me.TextEdit3.Text = FormatNumber(Me.TextEdit3.Text, 2)

            ' Column 3 is the credit column and column 2 the debit column.
            Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit3.Text
            Me.TextEdit3.Visible = False
            Dim i As Integer
            With Me.DataGridView1
                ' The row below the current one holds the ledger's balance (Curamt plus curDrCr),
                ' and its Detailscol shows that balance after this credit. For example, 500 Cr
                ' plus a credit of 200 gives "Cur Bal : 700 Cr".
                If Microsoft.VisualBasic.Trim(Me.DataGridView1.Item("curDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value) = "Cr" Then
                    Me.DataGridView1.Item("Detailscol", Me.DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format$(System.Math.Abs(Me.DataGridView1.Item("Curamt", Me.DataGridView1.CurrentRow.Index + 1).Value + CDec(Me.TextEdit3.Text)), CSGenDecNos) & " " & Me.DataGridView1.Item("curDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value
                ElseIf Microsoft.VisualBasic.Trim(Me.DataGridView1.Item("curDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value) = "Dr" Then
                    ' A credit reduces a Dr balance. 500 Dr with a credit of 200 leaves 300 Dr,
                    ' while a credit of 800 turns it into 300 Cr. Equal amounts fall to the Else
                    ' branch and show 0 with the old Dr suffix.
                    If Me.DataGridView1.Item("curamt", Me.DataGridView1.CurrentRow.Index + 1).Value > CDec(Me.TextEdit3.Text) Then
                        Me.DataGridView1.Item("Detailscol", Me.DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format$(System.Math.Abs(Me.DataGridView1.Item("Curamt", Me.DataGridView1.CurrentRow.Index + 1).Value - CDec(Me.TextEdit3.Text)), CSGenDecNos) & " " & Me.DataGridView1.Item("curDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value
                    ElseIf Me.DataGridView1.Item("curamt", Me.DataGridView1.CurrentRow.Index + 1).Value < CDec(Me.TextEdit3.Text) Then
                        Me.DataGridView1.Item("Detailscol", Me.DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format$(System.Math.Abs(CDec(Me.TextEdit3.Text) - Me.DataGridView1.Item("Curamt", Me.DataGridView1.CurrentRow.Index + 1).Value), CSGenDecNos) & " Cr"
                    Else
                        Me.DataGridView1.Item("Detailscol", Me.DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format$(System.Math.Abs(Me.DataGridView1.Item("Curamt", Me.DataGridView1.CurrentRow.Index + 1).Value - CDec(Me.TextEdit3.Text)), CSGenDecNos) & " " & Me.DataGridView1.Item("curDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value
                    End If
                End If
            End With
            ' Both totals are rebuilt from every row on each commit, so earlier edits in other
            ' rows are counted too.
            Me.TotDbAmt = Nothing
            Me.TotCrAmt = Nothing
            For i = 0 To Me.DataGridView1.RowCount - 1
                Me.TotDbAmt += Me.DataGridView1.Item(2, i).Value
            Next i
            For i = 0 To Me.DataGridView1.RowCount - 1
                ' For the current row, the credit is read from the editor's text, not from the
                ' cell.
                If Me.DataGridView1.Item(3, i).RowIndex = DataGridView1.CurrentRow.Index Then
                    Me.TotCrAmt = Me.TotCrAmt + Me.TextEdit3.Text
                Else
                    Me.TotCrAmt += Me.DataGridView1.Item(3, i).Value
                End If
            Next i
            With Me.DataGridView1
                If Me.TotCrAmt = Me.TotDbAmt Then
                    ' RowCount - 2 marks the last ledger row, which sits just above its balance
                    ' row. When the voucher balances there, input moves to narration entry in
                    ' GroupControl1 and the grid loses its current cell.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        Me.GroupControl1.Visible = True
                        Me.TextEdit4.Focus()
                        .CurrentCell = Nothing
                        Exit Sub
                    Else
                        ' The step is two rows, skipping the balance row, to land on the next
                        ' ledger row's column 1.
                        .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf Me.TotCrAmt > Me.TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        ' Credits exceed debits, so a new pair of rows is added and the new ledger
                        ' row is marked with DrTo for a balancing debit. For example, a debit of
                        ' 600 against a credit of 1000 calls for another debit line.
                        .Rows.Add(2)
                        Me.DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                ElseIf Me.TotCrAmt < Me.TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        Me.DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                End If
            End With
            Me.Timer1.Enabled = False
            Me.ErrorProvider1.Clear()
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        ' Leaving the editor is cancelled until it holds a positive number.
        If Not (IsNumeric(TextEdit3.Text)) Or Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        ' The narration list is refilled from the Narration table each time the box gets focus. It
        ' loads the full list when the box is empty and the FillByNarrate subset for the typed
        ' text otherwise. Errors are only shown to the user.
        Me.NarrationDataGridView.Visible = True
        If Trim(Me.TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, Me.TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            ' Up and Down arrows move into the suggestion grid only when it has rows to pick from.
            If Me.NarrationDataGridView.RowCount > 0 Then
                Me.NarrationDataGridView.Focus()
            Else
                Me.TextEdit4.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            ' Enter or Tab ends narration entry, shows GroupControl5, hands focus to SimpleButton1
            ' and hides the suggestions.
            Me.GroupControl5.Visible = True
            Me.SimpleButton1.Focus()
            Me.NarrationDataGridView.Visible = False
        End If
    End Sub

    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        ' Each keystroke refills the suggestions with the same rule as on focus.
        If Trim(Me.TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, Me.TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens an existing entry taken from the day book. LoadFrom is set so that the Load handler
    ''' skips a second LoadSettings call after ExDataLoad has filled the form.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub AcJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not LoadFrom Then LoadSettings()
    End Sub

    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        ' Resets the form by disposing its components and every control, then rebuilding the
        ' designer layout and settings. Disposing a control removes it from Controls, so the loop
        ' ends once the collection is empty.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Swaps the Dr/Cr label of the current ledger row and moves its amount to the other column.
    ''' Odd rows are balance rows and are left alone. A negative amount changes only the label. It
    ''' always returns Nothing.
    ''' </summary>
    Private Function ChDrCr()
        With Me.DataGridView1
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    If Not Val(.Item(2, .CurrentRow.Index).Value) < 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = Nothing
                    End If
                ElseIf .Item(0, .CurrentRow.Index).Value = "Cr" Then
                    .Item(0, .CurrentRow.Index).Value = "Dr"
                    If Not Val(.Item(3, .CurrentRow.Index).Value) < 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = Nothing
                    End If
                End If
            End If
        End With
        Return Nothing
    End Function

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced with what TCase returns for it, given the text already
        ' in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is turned into no key before the base handling, so focus never moves by Tab; the
        ' KeyDown handlers act on it instead.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim MyAns As MsgBoxResult
            ' Escape asks for confirmation. On Yes, the form is disposed and FlushMemory is
            ' called.
            MyAns = CType(DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question), Microsoft.VisualBasic.MsgBoxResult)
            If MyAns = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim SelLed As LedList
        ' A negative index means nothing is selected, and the stored ledger id is kept as it was.
        If Me.ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        ' Combo items are LedList objects, and their ItemData becomes the selected ledger id.
        SelLed = CType(Me.ComboBoxEdit3.Properties.Items(Me.ComboBoxEdit3.SelectedIndex), LedList)
        SelLedID = SelLed.ItemData
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The ledger master opens only if HaveRight grants the RView right for that form.
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Toggles the list panel. When it opens, the panel is pinned at the top-left at 784x483
        ' and reloaded with Journal entries for the chosen dates.
        If Me.GroupControl7.Visible = False Then
            Me.GroupControl7.Visible = True
            Me.GroupControl7.Location = New Point(0, 0)
            Me.GroupControl7.Size = New Size(784, 483)
            Call LoadGroupData("Journal")
        Else
            Me.GroupControl7.Visible = False
        End If
    End Sub

    Private Sub LoadGroupData(ByVal Vtype As String)
        Me.DataGridView3.Rows.Clear()
        Dim TotDebit As Decimal = Nothing
        Dim TotCredit As Decimal = Nothing
        Dim i As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As SqlConnection = New SqlConnection(MyConnectionString)
            Conn.Open()
            ' The date range includes both ends. A Nothing voucher type or year is sent as an
            ' empty string. Dates are sent as MM/dd/yyyy text.
            Dim cmd2 As SqlCommand = New SqlCommand("SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE date>=@FromDate and date<=@ToDate and vouchertype = @VType and year=@Year and compid=@CompID ORDER BY date, entryrefno DESC", Conn)
            cmd2.Parameters.AddWithValue("@FromDate", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd2.Parameters.AddWithValue("@ToDate", Format(Me.DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd2.Parameters.AddWithValue("@VType", If(Vtype, ""))
            cmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection Or CommandBehavior.CloseConnection)
            With reader
                If reader.HasRows Then
                    ' Each record fills two grid rows, with i as the running row index: its data
                    ' row, then a row holding only the narration. Three records use rows 0 to 5,
                    ' and the total row goes at index 6.
                    While reader.Read()
                        With Me.DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(reader!date, CSDateFormat)
                            .Item("BillNoCol", i).Value = reader!entryrefno
                            .Item("BillNameCol", i).Value = reader!ledgername
                            .Item("refnocol", i).Value = reader!refno
                            .Item("subtotalcol", i).Value = Format(reader!debit, CSGenDecNos)
                            ' CDec fails on a NULL debit or credit, so both columns must hold
                            ' values.
                            TotDebit = TotDebit + CDec(reader!debit)
                            .Item("billamountcol", i).Value = Format(reader!credit, CSGenDecNos)
                            TotCredit = TotCredit + CDec(reader!credit)
                            .Item("billidcol", i).Value = reader!transid
                            i = i + 1
                            .Rows.Add()
                            .Item("BillNameCol", i).Value = reader!narration
                            i = i + 1
                        End With
                    End While
                End If
            End With
            With Me.DataGridView3
                ' The total row comes last, with its amounts highlighted in yellow and the label
                ' right-aligned. PrintLedgerBook stops one row above it.
                .Rows.Add()
                .Item("BillNameCol", i).Value = "Total..."
                .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                .Item("billamountcol", i).Style.BackColor = Color.Yellow
                .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", i).Value = Format(TotDebit, CSGenDecNos)
                .Item("billamountcol", i).Value = Format(TotCredit, CSGenDecNos)
            End With
            Me.DataGridView3.Focus()
        End Using
    End Sub

    Private Sub PrintLedgerBook()
        Dim TotDebitTemp As Decimal : TotDebitTemp = Nothing
        Dim TotCreditTemp As Decimal : TotCreditTemp = Nothing
        Dim TotPage As Integer = 0
        Dim TxtStr As String = ""
        Dim RowCountPerPg As Integer
        ' Pages are 47 rows long. The page count rounds up over RowCount - 1 rows: 95 rows give
        ' 94/47 = 2 pages, and 100 rows give 99 \ 47 + 1 = 3 pages.
        RowCountPerPg = 47
        If (Me.DataGridView3.RowCount - 1) Mod RowCountPerPg = 0 Then
            TotPage = (Me.DataGridView3.RowCount - 1) / RowCountPerPg
        Else
            TotPage = (Me.DataGridView3.RowCount - 1) \ RowCountPerPg + 1
        End If
        Dim i As Integer
        Dim j As Integer
        ' i carries over between pages, so each page resumes at the row after the last one
        ' printed.
        i = 0
        For j = 1 To TotPage
            TxtStr = TxtStr & DayBookHeader(CInt(j))
            With Me.DataGridView3

                For PgCnt As Integer = 0 To RowCountPerPg - 1
                    ' The widths 11, 10, 29, 15 and 15 add up to the 80 columns of the header's
                    ' rule lines.
                    If Trim(.Item(0, i).Value) <> "" Then : TxtStr = TxtStr & FT(1, Trim(.Item(0, i).Value), 11) : Else : TxtStr = TxtStr & FT(11) : End If
                    If Trim(.Item(1, i).Value) <> "" Then : TxtStr = TxtStr & FT(2, Trim(.Item(1, i).Value), 10) : Else : TxtStr = TxtStr & FT(10) : End If
                    If Trim(.Item(2, i).Value) <> "" Then : TxtStr = TxtStr & FT(1, Trim(.Item(2, i).Value), 29) : Else : TxtStr = TxtStr & FT(29) : End If
                    ' The debit and credit totals are never reset between pages, so each footer
                    ' shows the running total up to that page.
                    If Trim(.Item(3, i).Value) <> "" Then : TxtStr = TxtStr & FT(3, Format(.Item(3, i).Value, CSGenDecNos), 15) : TotDebitTemp = TotDebitTemp + CDec(.Item(3, i).Value) : Else : TxtStr = TxtStr & FT(15) : End If
                    If Trim(.Item(4, i).Value) <> "" Then : TxtStr = TxtStr & FT(3, Format(.Item(4, i).Value, CSGenDecNos), 15) : TotCreditTemp = TotCreditTemp + CDec(.Item(4, i).Value) : Else : TxtStr = TxtStr & FT(15) : End If
                    TxtStr = TxtStr & vbNewLine
                    ' The last row printed is RowCount - 2, which leaves the grid's total row out
                    ' of the body and the sums.
                    If i = .RowCount - 2 Then Exit For
                    i = i + 1
                Next PgCnt
            End With
            If j = TotPage Then
                TxtStr = TxtStr & DayBookFooter(True, TotDebitTemp, TotCreditTemp)
            Else
                TxtStr = TxtStr & DayBookFooter(False, TotDebitTemp, TotCreditTemp)
            End If
        Next j
        Me.TextBox1.Text = TxtStr
        ' The first call only shows the text in the GroupControl4 preview. A later call, while the
        ' preview is visible, writes it to LBText.txt in the temp folder and sends it to the
        ' command shell's print command in a hidden window.
        If Me.GroupControl4.Visible = False Then
            Me.GroupControl4.Visible = True
        Else
            Dim LBFile As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
            Dim objWriter As New System.IO.StreamWriter(LBFile)
            objWriter.WriteLine(Me.TextBox1.Text)
            objWriter.Close()
            Dim theProcess As New Process
            theProcess.StartInfo.FileName = "cmd.exe"
            theProcess.StartInfo.Arguments = "/c print """ & LBFile & """"
            theProcess.StartInfo.UseShellExecute = False
            theProcess.StartInfo.ErrorDialog = False
            theProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            theProcess.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds a page header: the company name and address, the title line with the date range and
    ''' page number, then the column captions between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim TxtStr As String = ""
        Dim LeftHead, RightHead As String
        Dim ComName As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        TxtStr = TxtStr & vbNewLine
        TxtStr = TxtStr & FT(2, ComName, 80) & vbNewLine
        TxtStr = TxtStr & FT(2, GetCompanyAddress(), 80) & vbNewLine
        TxtStr = TxtStr & vbNewLine
        LeftHead = "JOURNAL Entry Details From " & Format(Me.DateEdit2.DateTime, CSDateFormat) & " To " & Format(Me.DateEdit3.DateTime, CSDateFormat) & "..."
        RightHead = "Page No : " & PgNumber
        ' The padding makes the page number end at column 80. For example, a 60-character title
        ' and "Page No : 1" (11 characters) get 9 spaces between them. The line is wrapped in
        ' Chr(27) sequences.
        TxtStr = TxtStr & Chr(27) & "E" & LeftHead & Replicate(" ", 80 - (LeftHead.Length + RightHead.Length)) & RightHead & Chr(27) & "F" & vbNewLine
        TxtStr = TxtStr & Replicate("-", 80) & vbNewLine
        TxtStr = TxtStr & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "DB NOTE NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 18) & "DEBIT" & Replicate(" ", 9) & "CREDIT" & vbNewLine
        TxtStr = TxtStr & Replicate("-", 80) & vbNewLine
        Return TxtStr
    End Function

    ''' <summary>
    ''' Both label lines come to 46 characters (31 + 15 for "Carried down...", 38 + 8 for
    ''' "Total..."). The debit and credit amounts therefore start at the same column on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim TxtStr As String = ""
        If Not IsLastPage Then
            TxtStr = TxtStr & Replicate("-", 80) & vbNewLine
            TxtStr = TxtStr & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbNewLine
            TxtStr = TxtStr & Replicate("-", 80) & vbNewLine
        Else
            TxtStr = TxtStr & Replicate("=", 80) & vbNewLine
            TxtStr = TxtStr & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbNewLine
            TxtStr = TxtStr & Replicate("=", 80) & vbNewLine
        End If
        Return TxtStr
    End Function

End Class
