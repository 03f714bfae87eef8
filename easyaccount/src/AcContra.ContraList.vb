' Handles the credit side, narration and reports of a contra-voucher form whose entry grid holds
' each posting as a pair of rows: an entry row with Dr/Cr, ledger, debit and credit, followed by a
' row showing that ledger's resulting balance. Committing a credit amount writes it to the grid,
' updates the balance row and re-totals both sides. It then moves to the next pair, adds a new
' pair for the short side, or, once balanced at the last pair, opens the narration box, whose
' suggestion list is refilled from the Narration table as the user types. A separate panel lists
' saved contra transactions from transdata for a date range, and PrintLedgerBook turns that list
' into 80-column text pages, previewed on one call and printed on the next. ProcessDialogKey
' suppresses Tab navigation so the KeyDown handlers receive Tab, and asks before closing on
' Escape.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO

Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        ' Any runtime error in this handler resumes at the following statement, so a failed grid
        ' access skips only that one step.
        On Error Resume Next
        Dim i As Integer
        ' Tab reaches this handler because ProcessDialogKey turns it into no key before the form's
        ' own navigation.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Nothing is written to the grid while Val(TextEdit3.Text) is zero or less. The
            ' message, status text and error mark stay until the entry completes.
            If Val(TextEdit3.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit3.Focus()
                Exit Sub
            End If

            ' The amount is normalised to two decimals before storage, such as 1500 becoming
            ' 1,500.00 under common regional settings; CDec below reads this formatted text back.
            TextEdit3.Text = FormatNumber(TextEdit3.Text, 2)


            With DataGridView1
                ' Column 3 is the credit column of the entry row. The row right below it carries
                ' the ledger's current amount, its side and the balance text.
                .Item(3, .CurrentRow.Index).Value = TextEdit3.Text

                TextEdit3.Visible = False

                ' A Cr balance grows by the credit: 500 Cr plus a 200 credit shows 700 Cr in the
                ' CSGenDecNos format.
                If Trim(DataGridView1.Item("curDrCr", DataGridView1.CurrentRow.Index + 1).Value) = "Cr" Then
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(DataGridView1.Item("Curamt", DataGridView1.CurrentRow.Index + 1).Value + CDec(TextEdit3.Text)), CSGenDecNos) & " " & DataGridView1.Item("curDrCr", DataGridView1.CurrentRow.Index + 1).Value
                ElseIf Trim(DataGridView1.Item("curDrCr", DataGridView1.CurrentRow.Index + 1).Value) = "Dr" Then
                    ' A Dr balance is reduced by the credit and keeps its Dr side while it is
                    ' larger: 500 Dr less 200 shows 300 Dr.
                    If DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value > CDec(TextEdit3.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(DataGridView1.Item("Curamt", DataGridView1.CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & DataGridView1.Item("curDrCr", DataGridView1.CurrentRow.Index + 1).Value
                    ElseIf DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value < CDec(TextEdit3.Text) Then
                        ' When the credit exceeds the Dr balance the side flips: 500 Dr with a 700
                        ' credit shows 200 Cr.
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit3.Text) - DataGridView1.Item("Curamt", DataGridView1.CurrentRow.Index + 1).Value), CSGenDecNos) & " Cr"
                    Else
                        ' Equal amounts leave zero with the existing side label, so 500 Dr less
                        ' 500 shows 0 Dr.
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(DataGridView1.Item("Curamt", DataGridView1.CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & DataGridView1.Item("curDrCr", DataGridView1.CurrentRow.Index + 1).Value

                    End If


                End If

            End With
            ' Both form-level totals are recomputed from every grid row on each commit rather than
            ' adjusted, so edits to earlier rows are picked up too.
            TotDbAmt = 0
            TotCrAmt = 0
            For i = 0 To DataGridView1.RowCount - 1
                TotDbAmt += DataGridView1.Item(2, i).Value
            Next
            For i = 0 To DataGridView1.RowCount - 1
                ' The current row's credit is taken from the edit box text, which was just written
                ' to the same cell above.
                If DataGridView1.Item(3, i).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotCrAmt += TextEdit3.Text
                Else
                    TotCrAmt += DataGridView1.Item(3, i).Value
                End If
            Next


            With DataGridView1
                ' Balanced at the last entry row, whose balance row is the grid's final row, opens
                ' the narration panel. Otherwise the cursor skips the balance row to column 1 of
                ' the next entry row.
                If TotCrAmt = TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                    End If

                ElseIf TotCrAmt > TotDbAmt Then
                    ' More credit than debit calls for a debit line. A new entry/balance pair is
                    ' appended and its column 0 takes DrTo, so debits of 1,000 against credits of
                    ' 1,200 add a DrTo pair.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = .Item(1, .CurrentRow.Index + 2)


                ElseIf TotCrAmt < TotDbAmt Then
                    ' Less credit than debit appends a pair marked with CrBy instead.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = .Item(1, .CurrentRow.Index + 2)

                End If
            End With
            ' This point is reached only after a valid amount. It clears the warning timer, error
            ' mark and status label set by the zero-amount branch.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        ' Leaving the box is blocked while the text is not numeric or not positive, so focus stays
        ' until a usable credit amount is typed.
        If Not IsNumeric(TextEdit3.Text) Or Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The suggestion grid is shown and loaded: the whole Narration table when the box is blank,
    ''' else rows matched by FillByNarrate on the typed text. Load errors are shown in a message box
    ''' rather than raised.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown

        ' Up or Down hands focus to the suggestion grid only when it has rows to move through.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If


        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then


            With NarrationDataGridView
                ' With suggestions present, Enter copies the highlighted narration into the box
                ' and puts the caret after it, and that text change refilters the list through
                ' TextChanged. Only an empty list advances to GroupControl3 and SimpleButton1 and
                ' hides the list.
                If .RowCount > 0 Then
                    TextEdit4.Text = .Item("colnarration", .CurrentRow.Index).Value
                    TextEdit4.Focus()
                    TextEdit4.SelectionStart = Len(TextEdit4.Text)
                Else
                    GroupControl3.Visible = True
                    SimpleButton1.Focus()
                    NarrationDataGridView.Visible = False
                End If
            End With


        End If
    End Sub

    ''' <summary>
    ''' Same refill as on focus, repeated on every text change so the suggestion list follows what
    ''' is typed.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Swaps the current entry row between Dr and Cr and moves its amount between debit column 2
    ''' and credit column 3. Odd rows are balance rows and are left alone. Val of an empty cell is
    ''' 0, so blank amounts move too, while a negative amount stays in place. Returns Nothing in
    ''' every case.
    ''' </summary>
    Private Function ChDrCr()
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
        Return (Nothing)
    End Function

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by TCase's result for that character and the box's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub


    ''' <summary>
    ''' Tab is replaced by no key before reaching the base class, so the form never moves focus on
    ''' Tab and the KeyDown handlers see it instead. Escape disposes the form after a Yes answer and
    ''' then calls FlushMemory. Other keys pass through unchanged.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim ans As MsgBoxResult

        If keyData = Keys.Tab Then
            keyData = Nothing
        ElseIf keyData = Keys.Escape Then
            ans = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ans = MsgBoxResult.Yes Then
                Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)

    End Function

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim obj As LedList
        ' A cleared selection gives index -1 and leaves SearchLedID as it was. Otherwise the item
        ' is a LedList whose ItemData is stored in SearchLedID.
        If Me.ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        obj = Me.ComboBoxEdit3.Properties.Items(Me.ComboBoxEdit3.SelectedIndex)
        SearchLedID = obj.ItemData

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' LedgerMast opens modally only when HaveRight grants RView for its name.
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If

    End Sub

    Private Sub ToolStripLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel4.Click
        ' Rebuilds the form in place by disposing every control, then running the designer layout
        ' and LoadSettings again. Disposing a control removes it from Controls, so index 0 keeps
        ' moving on until the collection is empty.
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()

    End Sub

#Region "Group: Frm"
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Toggles the listing panel. Showing it pins the panel over the form at 0,0 with a fixed
        ' 784 by 483 size and reloads the data each time.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills DataGridView3 with saved contra transactions. Each record yields two rows: the
    ''' transaction line, then its narration in the name column. One totals row closes the list even
    ''' when nothing matched, so two records give rows 0 to 3 plus totals at row 4.
    ''' </summary>
    Private Sub LoadGroupData()
        With DataGridView3
            .Rows.Clear()
        End With

        Dim TotDr, TotCr As Decimal
        TotDr = 0
        TotCr = 0
        ' ridx follows the row just added, which relies on the grid having been cleared first.
        Dim ridx As Integer = 0

        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(ConString)

            cn.Open()
            ' Only rows whose voucher type and name are Contra are read, within the two pickers'
            ' dates and for the current year and company. DESC applies only to entryrefno within
            ' each date, and dates themselves ascend.
            Dim SqlStr As String = "SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE date>=@fromdate and date<=@todate and vouchertype = 'Contra' and vouchername='Contra' and year=@year and compid=@compid ORDER BY date, entryrefno DESC"
            Dim MyCmd As SqlCommand = New SqlCommand(SqlStr, cn)
            ' Dates are passed as MM/dd/yyyy text rather than as DateTime values.
            MyCmd.Parameters.AddWithValue("@fromdate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            MyCmd.Parameters.AddWithValue("@todate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            MyCmd.Parameters.AddWithValue("@year", CStr(CurAcYear))
            MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim MyRdr As SqlDataReader
            ' CloseConnection ties the connection to the reader, and the Using block also closes
            ' it when the method ends.
            MyRdr = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With MyRdr
                If MyRdr.HasRows = True Then
                    Do While MyRdr.Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", ridx).Value = Format(MyRdr.Item("date"), CSDateFormat)
                            .Item("BillNoCol", ridx).Value = MyRdr.Item("entryrefno")
                            .Item("BillNameCol", ridx).Value = MyRdr.Item("ledgername")
                            .Item("refnocol", ridx).Value = MyRdr.Item("refno")
                            .Item("subtotalcol", ridx).Value = Format(MyRdr.Item("debit"), CSGenDecNos)
                            ' The running sums use the raw reader values, while the cells get text
                            ' formatted with CSGenDecNos.
                            TotDr += MyRdr.Item("debit")
                            .Item("billamountcol", ridx).Value = Format(MyRdr.Item("credit"), CSGenDecNos)
                            TotCr += MyRdr.Item("credit")
                            .Item("billidcol", ridx).Value = MyRdr.Item("transid")

                            ridx += 1
                            .Rows.Add()
                            .Item("BillNameCol", ridx).Value = MyRdr.Item("narration")
                            ridx += 1

                        End With
                    Loop
                End If
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", ridx).Value = "Total..."
                    .Item("subtotalcol", ridx).Style.BackColor = Color.Yellow
                    .Item("billamountcol", ridx).Style.BackColor = Color.Yellow
                    .Item("billnamecol", ridx).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", ridx).Value = Format(TotDr, CSGenDecNos)
                    .Item("billamountcol", ridx).Value = Format(TotCr, CSGenDecNos)


                End With
            End With

            DataGridView3.Focus()
        End Using
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Lays out DataGridView3 as text pages of 47 lines, printing every row except the grid's last.
    ''' The page count is the ceiling of (RowCount - 1) / 47: 100 rows give 99 lines, 99 mod 47 is
    ''' 5, so 2 + 1 = 3 pages.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim FLCount, COUNTER, NoOfFL As Integer
        Dim StrBuild As String
        Dim GrandTotal, DrTot, CrTot As Decimal
        GrandTotal = 0
        DrTot = 0
        CrTot = 0

        NoOfFL = 0
        StrBuild = ""
        FLCount = 47
        If (DataGridView3.RowCount - 1) Mod FLCount = 0 Then
            NoOfFL = ((DataGridView3.RowCount - 1) / FLCount)
        Else
            NoOfFL = ((DataGridView3.RowCount - 1) \ FLCount) + 1
        End If

        ' COUNTER runs across pages, so each page continues where the previous one stopped.
        COUNTER = 0
        For k = 1 To NoOfFL
            StrBuild = StrBuild & DayBookHeader(k)

            With DataGridView3
                ' Columns 0 to 4 go into fields of 11, 10, 29, 15 and 15 characters, 80 in total,
                ' matching the header width. Empty cells go through the single-argument FT call
                ' with the same width.
                For j = 0 To FLCount - 1
                    If Trim(.Item(0, COUNTER).Value) <> "" Then
                        StrBuild = StrBuild & FT(1, Trim(.Item(0, COUNTER).Value), 11)
                    Else
                        StrBuild = StrBuild & FT(11)
                    End If

                    If Trim(.Item(1, COUNTER).Value) <> "" Then
                        StrBuild = StrBuild & FT(2, Trim(.Item(1, COUNTER).Value), 10)
                    Else
                        StrBuild = StrBuild & FT(10)
                    End If

                    If Trim(.Item(2, COUNTER).Value) <> "" Then
                        StrBuild = StrBuild & FT(1, Trim(.Item(2, COUNTER).Value), 29)
                    Else
                        StrBuild = StrBuild & FT(29)
                    End If

                    If Trim(.Item(3, COUNTER).Value) <> "" Then
                        StrBuild = StrBuild & FT(3, Format(.Item(3, COUNTER).Value, CSGenDecNos), 15)
                        ' The debit and credit totals sum the printed cells across all pages, so a
                        ' middle page's footer shows the running total so far.
                        DrTot += .Item(3, COUNTER).Value
                    Else
                        StrBuild = StrBuild & FT(15)
                    End If

                    If Trim(.Item(4, COUNTER).Value) <> "" Then
                        StrBuild = StrBuild & FT(3, Format(.Item(4, COUNTER).Value, CSGenDecNos), 15)
                        CrTot += .Item(4, COUNTER).Value
                    Else
                        StrBuild = StrBuild & FT(15)
                    End If

                    StrBuild = StrBuild & vbCrLf
                    ' Reaching row RowCount - 2, the last printed row, ends the page early, which
                    ' leaves the final page shorter than 47 lines.
                    If COUNTER = .RowCount - 2 Then
                        Exit For
                    Else
                        COUNTER += 1
                    End If
                Next
            End With

            ' Only the last page ends with the Total footer; earlier pages get the Carried down
            ' footer.
            If k = NoOfFL Then
                StrBuild = StrBuild & DayBookFooter(True, DrTot, CrTot)
            Else
                StrBuild = StrBuild & DayBookFooter(False, DrTot, CrTot)
            End If
        Next

        TextBox1.Text = StrBuild

        ' The first call only shows the preview in TextBox1. A call while the preview is visible
        ' writes it to LBText.txt in the temp folder and passes that file to the print command in
        ' a hidden window, without waiting.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else

            Dim MyPath As String = Path.Combine(Path.GetTempPath(), "LBText.txt")
            Dim MyWork1 As StreamWriter = New StreamWriter(MyPath)

            MyWork1.WriteLine(TextBox1.Text)
            MyWork1.Close()

            Dim MyProc As New Process
            With MyProc.StartInfo
                .FileName = "cmd.exe"
                .Arguments = "/c print """ & MyPath & """"
                .UseShellExecute = False
                .ErrorDialog = False
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            MyProc.Start()

        End If

    End Sub

    ''' <summary>
    ''' Builds one page heading: the upper-cased company name between control characters, the
    ''' address, a title with the picker date range, the page number, then column captions between
    ''' two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim StrTmp, StrTmp2, StrTmp3 As String
        StrTmp = ""
        StrTmp3 = Chr(14) & UCase(MyCompanyName) & Chr(18)
        StrTmp = StrTmp & vbCrLf
        StrTmp = StrTmp & FT(2, StrTmp3, 80) & vbCrLf

        StrTmp = StrTmp & FT(2, GetCompanyAddress, 80) & vbCrLf

        StrTmp = StrTmp & vbCrLf
        StrTmp2 = "CONTRA Entry Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        StrTmp3 = "Page No : " & PgNumber
        ' The page number is pushed to the right edge by padding to 80 characters. A 50-character
        ' title and "Page No : 2" (11 characters) get 19 spaces between them, and the line is
        ' wrapped in ESC sequences.
        StrTmp = StrTmp & Chr(27) & "E" & StrTmp2 & Replicate(" ", 80 - (StrTmp2.Length + StrTmp3.Length)) & StrTmp3 & Chr(27) & "F" & vbCrLf

        StrTmp = StrTmp & Replicate("-", 80) & vbCrLf
        StrTmp = StrTmp & Replicate(" ", 4) & "DATE" & _
               Replicate(" ", 4) & "CONTRA NO" & _
               Replicate(" ", 12) & "DETAILS" & _
               Replicate(" ", 18) & "DEBIT" & _
               Replicate(" ", 9) & "CREDIT" & vbCrLf
        StrTmp = StrTmp & Replicate("-", 80) & vbCrLf
        Return StrTmp
    End Function

    ''' <summary>
    ''' Both variants place their label to end at character 46 (31 + 15 and 38 + 8), so the two
    ''' amount fields sit in the same place on intermediate and last pages. The last page uses =
    ''' rules instead of -.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim StrTmp As String
        StrTmp = ""
        If IsLastPage = False Then
            StrTmp = StrTmp & Replicate("-", 80) & vbCrLf
            StrTmp = StrTmp & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & _
                FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            StrTmp = StrTmp & Replicate("-", 80) & vbCrLf
        Else
            StrTmp = StrTmp & Replicate("=", 80) & vbCrLf
            StrTmp = StrTmp & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & _
                 FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            StrTmp = StrTmp & Replicate("=", 80) & vbCrLf
        End If
        Return StrTmp
    End Function
#End Region

End Class
