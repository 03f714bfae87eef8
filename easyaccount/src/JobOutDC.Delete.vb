' Handles deleting, reloading, navigating and printing a sub-order delivery challan on the
' JobOutDC form. Entering a DC number in TextEdit7 loads the challan header and item rows into the
' form. That load sets JobDCID, Label3 and the customer and ledger IDs, which the delete then uses
' to choose the rows to remove. Deleting removes the item rows and the header in one transaction
' and, when IsSingleStkSystem is set, the matching stock entries in a second transaction on
' another connection. The find panel's listing can be laid out as 80-column text pages, previewed
' in TextBox1, printed through the system print command or saved to a text file.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository


Partial Public Class JobOutDC
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Delete Entry"
    ''' <summary>
    ''' Deletes the challan that was last loaded through TextEdit7. JobDCID, Label3 and TextEdit7
    ''' must still hold that challan's values, or the WHERE clauses match nothing and the method
    ''' still reports success.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Every failure from here on jumps to DelErr, including a failed Open before any
        ' transaction exists.
        On Error GoTo DelErr
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' DefaultButton1 makes Yes the default, so pressing Enter on this prompt confirms the
        ' delete.
        Dim Ct As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, "DELETE,,?!")
        If Ct = MsgBoxResult.No Then Exit Sub
        Dim StockConn As SqlConnection
        Dim StockTrans As SqlTransaction
        Dim DelCmd As SqlCommand
        Dim StockCmd As SqlCommand
        Dim DelConn As SqlConnection
        Dim DelTrans As SqlTransaction

        ' Challan tables live in the database named by MyConnectionString, while stock entries use
        ' StockConStr, so two connections and two transactions are needed.
        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
        DelConn = New SqlConnection(connectionString)
        DelConn.Open()
        DelCmd = New SqlCommand
        DelCmd.Connection = DelConn
        DelTrans = DelConn.BeginTransaction
        DelCmd.Transaction = DelTrans

        StockConn = New SqlConnection(StockConStr)
        StockConn.Open()
        StockCmd = New SqlCommand()
        StockCmd.Connection = StockConn
        ' The stock transaction is begun and later committed even when IsSingleStkSystem is False
        ' and no stock command runs.
        StockTrans = StockConn.BeginTransaction
        StockCmd.Transaction = StockTrans

        'DELETE DELIVERY CHALLAN
        DelCmd.CommandText = "DELETE from JobOutDCSub WHERE JobDCID=" & JobDCID & " and dcrefno=@dcrefno and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
        ' Item rows are deleted before the header. Both statements filter on the same JobDCID,
        ' reference no., DC no., company and year.
        DelCmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
        DelCmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
        DelCmd.Parameters.AddWithValue("@year", CurAcYear)
        DelCmd.ExecuteNonQuery()
        ' The parameters added above stay on DelCmd, so this header delete reuses the same
        ' @dcrefno, @dcno and @year values.
        DelCmd.CommandText = "DELETE from JobOutDCMain WHERE JobDCID=" & JobDCID & " and dcrefno=@dcrefno and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
        DelCmd.ExecuteNonQuery()

        'DELETE DC FROM STOCK DATABASE
        If IsSingleStkSystem = True Then
            ' Stock entries for this challan are found by company name and ID, year, the fixed
            ' type 'SubOut DC' and JobDCID stored as transid.
            StockCmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='SubOut DC' and transid=" & JobDCID
            StockCmd.Parameters.AddWithValue("@compname", MyCompanyName)
            StockCmd.Parameters.AddWithValue("@year", CurAcYear)
            StockCmd.ExecuteNonQuery()
        End If

        ' The two transactions are on different connections, so the commits are independent; the
        ' stock commit goes first.
        StockTrans.Commit()
        DelTrans.Commit()

        ' Release the connections only after both commits succeed. The error path disposes them
        ' itself.
        DelTrans = Nothing : DelCmd = Nothing : DelConn.Close() : DelConn.Dispose()
        StockTrans = Nothing : StockCmd = Nothing : StockConn.Close() : StockConn.Dispose()

        MsgBox("Deleted Successfully..!!")

        ' Runs the same action as the New DC menu item, so the form resets after a successful
        ' delete.
        ToolStripButton1.PerformClick()
        Exit Sub
' Any error lands here; a transaction still open is rolled back and both connections are released.
DelErr:
        ' SqlTransaction.Connection becomes Nothing after Commit or Rollback, so only a
        ' still-pending transaction is rolled back. For example, if the stock commit succeeds and
        ' DelTrans.Commit fails, only the challan transaction rolls back and the stock rows stay
        ' deleted.
        If DelTrans IsNot Nothing AndAlso DelTrans.Connection IsNot Nothing Then DelTrans.Rollback()
        If StockTrans IsNot Nothing AndAlso StockTrans.Connection IsNot Nothing Then StockTrans.Rollback()
        If DelConn IsNot Nothing Then DelConn.Dispose()
        If StockConn IsNot Nothing Then StockConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region

    ''' <summary>
    ''' Closing disposes the form before calling FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose() : Call FlushMemory()
    End Sub

    ''' <summary>
    ''' Menu items delegate to toolbar buttons through PerformClick, so each command, with its
    ''' rights checks, lives in one click handler.
    ''' </summary>
    Private Sub NewDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDCMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ViewDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDCMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDCMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindDCMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab in the DC number field looks up an existing challan for the current customer,
    ''' ledger, company and year. When it finds one, it fills the header and the item grid. When
    ''' there is no match, the form stays as a new entry and focus moves to the DC date.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SUB ORDER DELIVERY CHALLAN NO..!!" : Timer1.Enabled = True
                MsgBox("Please Type SUB ORDER DELIVERY CHALLAN NO..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DC NUMBER..?!") : TextEdit7.Focus() : Exit Sub
            End If
            Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
            Using Connection As New SqlConnection(connectionString)
                Connection.Open()
                ' CustomerID and LedgerID must already be set from the earlier customer selection,
                ' because the lookup is limited to that party.
                Dim SqlString As String = "SELECT * FROM JobOutDCMain WHERE dcno=@dcno and CustomerID=" & CustomerID & " and ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and year=@year"
                Dim Command As New SqlCommand(SqlString, Connection)
                Command.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                Command.Parameters.AddWithValue("@year", CurAcYear)
                Dim Dr As SqlDataReader = Command.ExecuteReader
                If Dr.HasRows = True Then
                    Dr.Read()
                    With Dr
                        ' The DC number is locked once an existing challan is loaded, so the
                        ' delete and reload keep using the number that was found.
                        TextEdit7.Properties.ReadOnly = True
                        Label3.Text = !dcrefno
                        JobDCNumber = !dcrefno
                        JobDCID = !JobDCID
                        DateEdit1.DateTime = Format(!dcrefdate, CSDateFormat)
                        TextEdit2.Text = !CustomerName
                        TextEdit3.Text = !street
                        TextEdit4.Text = !area
                        TextEdit5.Text = !place
                        TextEdit6.Text = !pincode
                        ' LedgerID and CustomerID are overwritten from the stored row. For a
                        ' matched row they equal the values used in the filter.
                        LedgerID = !ledgerid
                        CustomerID = !CustomerID
                        TextEdit7.Text = !dcno
                        DateEdit2.DateTime = !dcdate
                        TextEdit8.Text = !transportname
                        TextEdit9.Text = !vehicleno
                        TextEdit24.Text = !receiptno
                        ComboBoxEdit5.Text = !freight
                        TextEdit25.Text = !packingdetails
                        TextEdit15.Text = !remarks
                        TextEdit11.Text = !dcby
                    End With
                    ' The header reader must be closed before the item query runs on the same
                    ' connection, because a connection with an open reader cannot execute another
                    ' command.
                    Dr.Close()

                    'Loading dataload
                    Dim j As Integer
                    DataGridView1.Rows.Clear()
                    ' DataLoad is True only while rows are filled from the database here and is
                    ' cleared once the loop ends.
                    DataLoad = True
                    j = 0
                    ' Item rows are tied to the header by the JobDCID and reference no. just read,
                    ' and slno ordering keeps the grid in the saved line order.
                    Dim StrQuery As String = "SELECT * FROM JobOutDCSub WHERE JobDCID=" & JobDCID & " and dcrefno=@dcrefno and dcno=@dcno and CompID =" & MyCompanyID & " and year=@year order by slno"
                    Dim MainCmd As New SqlCommand(StrQuery, Connection)
                    MainCmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
                    MainCmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                    MainCmd.Parameters.AddWithValue("@year", CurAcYear)
                    Dim Dr1 As SqlDataReader = MainCmd.ExecuteReader
                    If Dr1.HasRows = True Then
                        Do While Dr1.Read = True
                            With DataGridView1
                                .Rows.Add()
                                ' Taken right after Rows.Add, RowCount gives each added row a
                                ' serial number that grows with the row order.
                                .Item("slnocol", j).Value = .RowCount
                                .Item("itemcodecol", j).Value = Dr1!itemcode
                                .Item("itemnamecol", j).Value = Dr1!itemname
                                ' Quantities in the main unit keep the item's stored decimal
                                ' places, while other units show whole numbers. For example, qty 4
                                ' with Decimal 2 shows 4.00 in the main unit and 4 otherwise.
                                If Dr1!qtyunit = Dr1!mainunit Then
                                    .Item("qtycol", j).Value = FormatNumber(Dr1!qty, Dr1!Decimal)
                                Else
                                    .Item("qtycol", j).Value = FormatNumber(Dr1!qty, 0)
                                End If
                                .Item("qtyunitcol", j).Value = Dr1!qtyunit
                                .Item("itemidcol", j).Value = Dr1!itemid
                                .Item("mainunitcol", j).Value = Dr1!mainunit
                                .Item("innerunitcol", j).Value = Dr1!innerunit
                                .Item("unittypecol", j).Value = Dr1!unittype
                                .Item("decplacecol", j).Value = Dr1!Decimal
                                .Item("unitnoscol", j).Value = Dr1!unitnos
                                .Item("descriptioncol", j).Value = Dr1!description
                                .Item("godnamecol", j).Value = Dr1!godname
                                .Item("godidcol", j).Value = Dr1!godid
                                ' The loaded item ID is stored a second time in olditemidcol, so
                                ' the row keeps the item it had when read.
                                .Item("olditemidcol", j).Value = Dr1!itemid
                                .Item("jobcardidcol", j).Value = Dr1!jobcardid
                                .Item("partyrefnocol", j).Value = Dr1!partyrefno
                                .Item("lotcol", j).Value = Dr1!lot
                                j = j + 1
                            End With
                        Loop
                        ' Clearing the current cell leaves no row selected after the load.
                        DataGridView1.CurrentCell = Nothing
                    End If
                    DataLoad = False
                    DateEdit2.Focus()
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                Else
                    DateEdit2.Focus() : Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                    Exit Sub
                End If
            End Using
        End If
    End Sub

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        ' Enter and Tab move focus through the header fields in a fixed chain: TextEdit8,
        ' TextEdit9, ComboBoxEdit5, TextEdit24, TextEdit25, then TextEdit11.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit9.Focus()
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each keystroke is passed through TCase together with the field's current text, and the
        ' returned character replaces it.
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then ComboBoxEdit5.Focus()
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit25.Focus()
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit11.Focus()
    End Sub

    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit25.Text)
    End Sub

    ''' <summary>
    ''' An empty DC number cancels validation, which holds focus in the field until a number is
    ''' typed.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Trim(TextEdit7.Text) = "" Then
            e.Cancel = True : TextEdit7.Focus() : Exit Sub
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Hiding the confirmation panel returns focus to the first customer field for further
        ' editing.
        GroupControl5.Visible = False : TextEdit2.Focus()
    End Sub


    ''' <summary>
    ''' Tab becomes Keys.None before base processing, so the form does not move focus on Tab and the
    ''' KeyDown handlers decide the next field. Escape asks for confirmation before disposing the
    ''' form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Ct As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Ct = MsgBoxResult.Yes Then Me.Dispose() : Call FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' When the whole date text is selected, the selection is cleared so the next keystroke
        ' edits the date instead of replacing all of it.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Entering the grid always needs a first row, so an empty grid gets one row
                ' numbered 1 before the cursor moves to its party reference cell.
                If .RowCount = 0 Then
                    .Rows.Add()
                    .Item("slnocol", 0).Value = 1
                End If
                .CurrentCell = .Item("partyrefnocol", 0)
            End With

        End If
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit24.Focus()
    End Sub

    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        ' Leaving the remarks field shows the confirmation panel and focuses its first button.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then GroupControl5.Visible = True : SimpleButton1.Focus()
    End Sub

    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit15.Text)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The find panel toggles. Opening it stretches it over the form from the top-left corner
        ' and reloads its list through LoadGroupData, and closing it returns focus to the
        ' reference date.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New System.Drawing.Size(795, 547)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False : DateEdit1.Focus()
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Reloads the list and hides the print preview panel that PrintLedgerBook shows.
        LoadGroupData()
        GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!") : Exit Sub
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!") : Exit Sub
        ExportExcel()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Saves the current preview text to a .txt file. The default file name is the form name
        ' followed by today's date as ddMMyyyy.
        Dim w As StreamWriter = Nothing
        Dim SaveFilePath As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    SaveFilePath = .FileName
                    w = New StreamWriter(.FileName)
                    w.Write(TextBox1.Text)
                End If
            End With
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        Finally
            ' The writer is closed whether or not the write threw. It stays Nothing if the dialog
            ' was cancelled.
            If (Not w Is Nothing) Then w.Close()
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False : DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Builds fixed-width print text from DataGridView3, one header per page and one footer after
    ''' each page, and places it in TextBox1.
    ''' </summary>
    Private Sub PrintLedgerBook()
        ' With Resume Next, any failing line is skipped, so a bad cell value leaves a gap in the
        ' text instead of stopping the print.
        On Error Resume Next
        Dim i, RowNos, j As Integer
        Dim StrForPrint As String
        ' DrTotal and CrTotal stay 0 and are only passed on to DayBookFooter.
        Dim DrTotal As Decimal = 0
        Dim CrTotal As Decimal = 0
        Dim PgCount As Integer = 0
        StrForPrint = ""
        RowNos = 47
        ' Pages needed for RowCount - 1 rows at 47 per page. 94 rows give 2
        ' pages, and 50 rows give 50 \ 47 + 1 = 2. An empty grid still yields one page.
        If (DataGridView3.RowCount - 1) Mod RowNos = 0 Then PgCount = CInt((DataGridView3.RowCount - 1) / RowNos) Else PgCount = (DataGridView3.RowCount - 1) \ RowNos + 1
        ' j walks the grid across all pages and is not reset per page, so page 2 continues at the
        ' row after page 1's last.
        j = 0
        If PgCount = 0 Then PgCount = 1
        For i = 1 To PgCount
            StrForPrint = StrForPrint & DayBookHeader(i)
            With DataGridView3
                ' 0 To RowNos - 1 prints up to 47 rows per page.
                For L As Integer = 0 To RowNos - 1
                    ' Each column is padded or cut to a fixed width: 11, 8, 30, 8, 10 and 12
                    ' characters. Blank cells become the same width of spaces so later columns
                    ' stay aligned.
                    If Trim(.Item(0, j).Value) <> "" Then
                        StrForPrint = StrForPrint & FT(1, Trim(.Item(0, j).Value), 11)
                    Else
                        StrForPrint = StrForPrint & FT(11)
                    End If
                    If Trim(.Item(1, j).Value) <> "" Then
                        StrForPrint = StrForPrint & FT(1, Trim(.Item(1, j).Value), 8)
                    Else
                        StrForPrint = StrForPrint & FT(8)
                    End If
                    If Trim(.Item(2, j).Value) <> "" Then
                        StrForPrint = StrForPrint & FT(1, Trim(.Item(2, j).Value), 30)
                    Else
                        StrForPrint = StrForPrint & FT(30)
                    End If
                    If Trim(.Item(3, j).Value) <> "" Then
                        StrForPrint = StrForPrint & FT(1, Trim(.Item(3, j).Value), 8)
                    Else
                        StrForPrint = StrForPrint & FT(8)
                    End If
                    If Trim(.Item(4, j).Value) <> "" Then
                        StrForPrint = StrForPrint & FT(1, Trim(.Item(4, j).Value), 10)
                    Else
                        StrForPrint = StrForPrint & FT(10)
                    End If
                    If Trim(.Item(5, j).Value) <> "" Then
                        StrForPrint = StrForPrint & FT(1, Trim(.Item(5, j).Value), 12)
                    Else
                        StrForPrint = StrForPrint & FT(12)
                    End If
                    StrForPrint = StrForPrint & vbCrLf
                    ' At the last grid row the page loop stops early and j stays put, so the final
                    ' page holds only the remaining rows.
                    If j = .RowCount - 1 Then Exit For Else j = j + 1
                Next
            End With
            ' Only the last page gets the closing footer style. Every other page gets the
            ' page-break style.
            If i = PgCount Then StrForPrint = StrForPrint & DayBookFooter(True, DrTotal, CrTotal) Else StrForPrint = StrForPrint & DayBookFooter(False, DrTotal, CrTotal)
        Next
        TextBox1.Text = StrForPrint
        ' The first call only shows the preview panel. A call while it is visible writes the text
        ' to LBText.txt in the temp folder and sends it to the print command in a hidden cmd window.
        If GroupControl4.Visible = False Then GroupControl4.Visible = True Else Dim pth As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")) : pth.WriteLine(TextBox1.Text) : pth.Close() : Dim proc As New Process : proc.StartInfo.FileName = "cmd.exe" : proc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """" : proc.StartInfo.UseShellExecute = False : proc.StartInfo.ErrorDialog = False : proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden : proc.Start()
    End Sub

    ''' <summary>
    ''' Builds one page header: the company name and address centred in 80 columns, a title line
    ''' with the date range and page number, and the column headings between dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim StrForPrint, StrHead As String
        StrForPrint = ""
        StrHead = Chr(14) & UCase(MyCompanyName) & Chr(18)
        StrForPrint = StrForPrint & vbCrLf & FT(2, StrHead, 80) & vbCrLf
        StrForPrint = StrForPrint & FT(2, GetCompanyAddress, 80) & vbCrLf & vbCrLf
        Dim Title, TitleL As String
        Title = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        TitleL = "Page No : " & PgNumber
        ' The spaces pad the title and page label to 80 columns. For example, a 50-character title
        ' and "Page No : 3" (11 characters) get 80 - 61 = 19 spaces between them.
        StrForPrint = StrForPrint & Chr(27) & "E" & Title & Replicate(" ", 80 - (Title.Length + TitleL.Length)) & TitleL & Chr(27) & "F" & vbCrLf
        StrForPrint = StrForPrint & Replicate("-", 80) & vbCrLf
        StrForPrint = StrForPrint & "DC.DATE" & Replicate(" ", 4) & "DC NO" & Replicate(" ", 3) & "SUPPLIER NAME" & Replicate(" ", 17) & "IS BILLED" & Replicate(" ", 2) & "BILL NO" & Replicate(" ", 2) & "BILL DATE" & vbCrLf
        StrForPrint = StrForPrint & Replicate("-", 80) & vbCrLf
        DayBookHeader = StrForPrint
    End Function

    ''' <summary>
    ''' Ends a page with a dashed rule, or with an equals-sign rule on the last page. The total
    ''' arguments are not used.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim StrForPrint As String
        StrForPrint = ""
        If IsLastPage = False Then
            StrForPrint = StrForPrint & Replicate("-", 80) & vbCrLf
        Else
            StrForPrint = StrForPrint & Replicate("=", 80) & vbCrLf
        End If
        DayBookFooter = StrForPrint
    End Function

End Class
