' Handles deleting the current sub-out delivery challan, plus keyboard navigation, the find panel
' and the text printout of the challan list for the SubOutDC form. Deletion runs two SQL
' transactions at once, one on the main accounts database and one on the stock database. Both are
' committed only after every statement has run, and both are rolled back by the error handler. The
' printout is built by PrintLedgerBook from DataGridView3 using DayBookHeader and DayBookFooter,
' and shown in TextBox1. ToolStripButton9 can save that text to a file, and PrintLedgerBook sends
' it to the printer on its second call.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deletes the challan identified by SubDCID, the reference number in Label3 and the challan
    ''' number in TextEdit7. Any runtime error jumps to label 10, which rolls back whatever was
    ''' opened.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo 10

        ' The rights check and the confirmation both return before any connection is opened, so
        ' refusing leaves nothing to clean up.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If

        Dim MsgBoxResult As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If MsgBoxResult = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Every statement on MyCmd joins MyTrans, so the party, line and header deletes and the
        ' flag resets all succeed or fail together on this connection.
        Dim MyConnstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConn As New SqlConnection(MyConnstring)
        MyConn.Open()
        Dim MyCmd As New SqlCommand
        MyCmd.Connection = MyConn
        Dim MyTrans As SqlTransaction
        MyTrans = MyConn.BeginTransaction
        MyCmd.Transaction = MyTrans

        ' The stock connection gets its own transaction, even when IsSingleStkSystem is false and
        ' no statement is run on it.
        Dim MyStkConn As New SqlConnection(StockConStr)
        MyStkConn.Open()
        Dim MyStkCmd As New SqlCommand
        MyStkCmd.Connection = MyStkConn
        Dim MyStkTrans As SqlTransaction
        MyStkTrans = MyStkConn.BeginTransaction
        MyStkCmd.Transaction = MyStkTrans

        ' The challan lines must be read before the DELETE statements below run, because their
        ' item and description pairs are what the flag resets match on. The reader uses a separate
        ' connection outside MyTrans.
        If UseSalesDescFrPurchase = True Then
            Dim MyAddConnstring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyAddConn As New SqlConnection(MyAddConnstring)
                MyAddConn.Open()
                ' CloseConnection ties the reader's lifetime to MyAddConn, and the Using block
                ' disposes that connection even if a reset inside the loop fails.
                Dim MySBDMD As New SqlCommand("SELECT description, itemid FROM SubOutDCSub WHERE Subdcid=" & SubDCID & " and dcrefno=@dcrefno and compid=" & MyCompanyID & " and year=@year", MyAddConn)
                MySBDMD.Parameters.AddWithValue("@dcrefno", Label3.Text)
                MySBDMD.Parameters.AddWithValue("@year", CurAcYear & "")
                Dim MySBDMdr As SqlDataReader
                MySBDMdr = MySBDMD.ExecuteReader(CommandBehavior.CloseConnection)
                With MySBDMdr
                    If .HasRows Then
                        Do While .Read
                            ' Parameters are cleared on every row, because MyCmd is reused and
                            ' @itemid/@description would otherwise be added twice on the second
                            ' row.
                            MyCmd.Parameters.Clear()
                            MyCmd.Parameters.AddWithValue("@itemid", MySBDMdr("itemid"))
                            MyCmd.Parameters.AddWithValue("@description", MySBDMdr("description"))
                            ' For each line, the same item and description pair is released in
                            ' purchase bills, item master boxes (matched on boxno), sales returns,
                            ' sub-in challans and direct sub bills. Rows in other bill types stay
                            ' marked as selected.
                            MyCmd.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & "" : MyCmd.ExecuteNonQuery()
                            MyCmd.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description" : MyCmd.ExecuteNonQuery()
                            MyCmd.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & "" : MyCmd.ExecuteNonQuery()
                            MyCmd.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & "" : MyCmd.ExecuteNonQuery()
                            MyCmd.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')" : MyCmd.ExecuteNonQuery()

                        Loop
                    End If
                End With
            End Using
        End If

        ' This clears the loop's last @itemid/@description pair before the header parameters are
        ' added, because all three deletes share this parameter set.
        MyCmd.Parameters.Clear()
        MyCmd.Parameters.AddWithValue("@dcrefno", Label3.Text)
        MyCmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
        MyCmd.Parameters.AddWithValue("@year", CurAcYear & "")

        ' The party rows are matched without dcno, while the line and header deletes below also
        ' require dcno to equal the trimmed TextEdit7 text.
        MyCmd.CommandText = "DELETE from SubOutDCparty WHERE Subdcid=" & SubDCID & " and dcrefno=@dcrefno and compid=" & MyCompanyID & " and year=@year"
        MyCmd.ExecuteNonQuery()


        MyCmd.CommandText = "DELETE from SubOutDCSub WHERE Subdcid=" & SubDCID & " and dcrefno=@dcrefno and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
        MyCmd.ExecuteNonQuery()
        MyCmd.CommandText = "DELETE from SubOutDCMain WHERE Subdcid=" & SubDCID & " and dcrefno=@dcrefno and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
        MyCmd.ExecuteNonQuery()


        ' Stock movements are removed only in the single-stock setup. They are matched on company
        ' name, company id, year, the 'SubOut DC' transaction type and SubDCID as transid.
        If IsSingleStkSystem = True Then
            MyStkCmd.Parameters.AddWithValue("@compname", MyCompanyName & "")
            MyStkCmd.Parameters.AddWithValue("@year", CurAcYear & "")
            MyStkCmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='SubOut DC' and transid=" & SubDCID & ""
            MyStkCmd.ExecuteNonQuery()
        End If
        ' The two commits are separate, and each covers only its own connection.
        MyTrans.Commit() : MyStkTrans.Commit()
        MsgBox("Deleted Successfully..!!")
        MyTrans = Nothing : MyCmd = Nothing : MyConn.Close() : MyConn.Dispose()
        MyStkTrans = Nothing : MyStkCmd = Nothing : MyStkConn.Close() : MyStkConn.Dispose()

        ' After a successful delete, this runs the same action as the New DC menu item.
        ToolStripButton1.PerformClick()


        Exit Sub
10:
        ' The Connection check skips a rollback when a transaction has already completed, since a
        ' committed or rolled-back SqlTransaction no longer has a connection.
        If MyTrans IsNot Nothing AndAlso MyTrans.Connection IsNot Nothing Then MyTrans.Rollback()
        If MyStkTrans IsNot Nothing AndAlso MyStkTrans.Connection IsNot Nothing Then MyStkTrans.Rollback()
        If MyConn IsNot Nothing Then MyConn.Dispose()
        If MyStkConn IsNot Nothing Then MyStkConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dispose()
        FlushMemory()
    End Sub
    ''' <summary>
    ''' The menu items reuse the toolbar buttons through PerformClick, so the rights checks and
    ''' confirmations in those handlers also apply from the menu.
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
    ''' Enter or Tab leaves the challan number only when it is not blank. A blank number shows the
    ''' prompt in the status bar, starts Timer1 and keeps focus here.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SUB ORDER DELIVERY CHALLAN NO..!!" : Timer1.Enabled = True
                MsgBox("Please Type SUB ORDER DELIVERY CHALLAN NO..!!", MsgBoxStyle.Information, "DC NUMBER..?!")
                TextEdit7.Focus()
            Else
                DateEdit2.Focus() : Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each KeyPress handler replaces the typed character with TCase's result, computed from the
    ''' character and the text already in the box.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit5.Focus()
        End If
    End Sub
    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit25.Focus()
        End If
    End Sub
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub
    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit25.Text)
    End Sub



    ''' <summary>
    ''' Validation is cancelled while the challan number is blank, so focus cannot leave TextEdit7
    ''' by mouse either.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Trim(TextEdit7.Text) = "" Then
            e.Cancel = True : TextEdit7.Focus()
        End If
    End Sub


    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl5.Visible = False : TextEdit2.Focus()
    End Sub

    ''' <summary>
    ''' Tab and Escape are intercepted before the base dialog handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Setting Tab to Nothing (no key) stops the form's own Tab focus movement, so the
            ' KeyDown handlers decide the next control.
            keyData = Nothing
        ElseIf keyData = Keys.Escape Then
            ' Escape closes and disposes the form only on Yes. Either way the key is still passed
            ' to the base method.
            Dim MsgBoxResult As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MsgBoxResult = MsgBoxResult.Yes Then
                Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function



    ''' <summary>
    ''' If the whole date text is selected, the selection is collapsed first.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit6.Focus()
        End If
    End Sub


    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit24.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Enter or Tab on TextEdit15 opens GroupControl5, and SimpleButton2 hides it again and returns
    ''' focus to TextEdit2.
    ''' </summary>
    Private Sub TextEdit15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True : SimpleButton1.Focus()
        End If
    End Sub


    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit15.Text)
    End Sub


    ''' <summary>
    ''' Toggles the find panel. When opened, it is resized to 795 by 547 at the form's origin and
    ''' refilled by LoadGroupData, and closing it returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Drawing.Size(795, 547)
            GroupControl7.Location = New Drawing.Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False : DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloading the list also hides GroupControl4, the preview panel, so the next print call
    ''' rebuilds and previews before anything is printed.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData() : GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub


    ''' <summary>
    ''' Printing and Excel export each check their own right, RPrint or RExcel, before doing
    ''' anything.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If
        PrintLedgerBook()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves the current preview text from TextBox1 to a .txt file. The default name is the form
    ''' name followed by today's date as eight digits, day month year.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim writer As System.IO.StreamWriter = Nothing
        Dim filestr As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    filestr = .FileName
                    ' If the user cancels the dialog, no writer is created and nothing is written.
                    writer = New StreamWriter(.FileName)
                    writer.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally, so a failed write still releases the file. The
            ' exception is shown and not rethrown.
            If Not writer Is Nothing Then
                writer.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False : DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Builds the text listing of DataGridView3 page by page. On Error Resume Next means a failing
    ''' cell read or file write skips that statement and carries on, instead of stopping the
    ''' printout.
    ''' </summary>
    Private Sub PrintLedgerBook()
        On Error Resume Next

        Dim r As Integer, LedgerTxt As String
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        Dim PagNumStartRow As Integer = 0
        LedgerTxt = ""

        ' Example of the page count with RecordsPerPage 47: RowCount 50 gives 49, and 49 \ 47 = 1
        ' with a remainder, so there are 2 pages. RowCount 95 gives 94, which divides exactly, so
        ' there are also 2 pages.
        Dim RecordsPerPage As Integer = 47 'for continous paper

        If (DataGridView3.RowCount - 1) Mod RecordsPerPage = 0 Then
            PagNumStartRow = (DataGridView3.RowCount - 1) \ RecordsPerPage
        Else
            PagNumStartRow = ((DataGridView3.RowCount - 1) \ RecordsPerPage) + 1
        End If
        r = 0
        ' RowCount 1 gives 0 pages by the formula, so at least one page with its header and footer
        ' is always produced.
        If PagNumStartRow = 0 Then
            PagNumStartRow = 1
        End If

        For PgNum As Integer = 1 To PagNumStartRow
            LedgerTxt = LedgerTxt & DayBookHeader(PgNum)

            With DataGridView3

                ' r carries across pages, so each page continues from the row where the previous
                ' page stopped. The loop ends early once r reaches the last grid index, RowCount -
                ' 1.
                For j As Integer = 0 To RecordsPerPage - 1
                    'Column - 1
                    If Trim(.Item(0, r).Value) <> "" Then
                        LedgerTxt = LedgerTxt & FT(1, Trim(.Item(0, r).Value), 11)
                    Else
                        LedgerTxt = LedgerTxt & FT(11)
                    End If
                    'Column - 2
                    If Trim(.Item(1, r).Value) <> "" Then
                        LedgerTxt = LedgerTxt & FT(1, Trim(.Item(1, r).Value), 8)
                    Else
                        LedgerTxt = LedgerTxt & FT(8)
                    End If
                    'Column - 3
                    If Trim(.Item(2, r).Value) <> "" Then
                        LedgerTxt = LedgerTxt & FT(1, Trim(.Item(2, r).Value), 30)
                    Else
                        LedgerTxt = LedgerTxt & FT(30)
                    End If
                    'Column - 4
                    If Trim(.Item(3, r).Value) <> "" Then
                        LedgerTxt = LedgerTxt & FT(1, Trim(.Item(3, r).Value), 8)
                    Else
                        LedgerTxt = LedgerTxt & FT(8)
                    End If
                    'Column - 5
                    If Trim(.Item(4, r).Value) <> "" Then
                        LedgerTxt = LedgerTxt & FT(1, Trim(.Item(4, r).Value), 10)
                    Else
                        LedgerTxt = LedgerTxt & FT(10)
                    End If
                    'Column - 6
                    If Trim(.Item(5, r).Value) <> "" Then
                        LedgerTxt = LedgerTxt & FT(1, Trim(.Item(5, r).Value), 12)
                    Else
                        LedgerTxt = LedgerTxt & FT(12)
                    End If


                    LedgerTxt = LedgerTxt & vbCrLf
                    ' This is the exit for the final short page. Without it, r would run past the
                    ' last row on that page.
                    If r = .RowCount - 1 Then
                        Exit For
                    End If
                    r = r + 1
                Next
            End With

            ' Only the final page gets the closing footer variant. DrTot and CrTot stay zero here
            ' because no row adds to them.
            If PgNum = PagNumStartRow Then
                LedgerTxt = LedgerTxt & DayBookFooter(True, DrTot, CrTot)
            Else
                LedgerTxt = LedgerTxt & DayBookFooter(False, DrTot, CrTot)
            End If

        Next PgNum
        TextBox1.Text = LedgerTxt

        ' The first call only fills and shows the preview panel and then jumps to the end. A
        ' second call, with the panel visible, sends the same text to the printer.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
            GoTo 10
        End If
        ' The text is written to LBText.txt in the temp folder, overwriting any earlier copy. It
        ' is then passed to the command shell's print command in a hidden window without waiting
        ' for it.
        Dim strText As String = TextBox1.Text
        Dim strfile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
        Dim writer As New StreamWriter(strfile)
        writer.WriteLine(strText)
        writer.Close()
        Dim proc As New Process
        proc.StartInfo.FileName = "cmd.exe"
        proc.StartInfo.Arguments = "/c print """ & strfile & """"
        proc.StartInfo.UseShellExecute = False
        proc.StartInfo.ErrorDialog = False
        proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        proc.Start()


10:
    End Sub
    ''' <summary>
    ''' Page header: the company name and address, the date range from DateEdit5 to DateEdit6 and
    ''' the page number on one line, then the column labels between two 80-character rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim DbLtrHead As String = ""
        ' The control characters around the name and title are sent to the printer along with the
        ' text.
        Dim Cname As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        DbLtrHead = DbLtrHead & vbCrLf
        DbLtrHead = DbLtrHead & FT(2, Cname, 80) & vbCrLf
        DbLtrHead = DbLtrHead & FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        DbLtrHead = DbLtrHead & vbCrLf
        Dim title As String = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        Dim strPg As String = "Page No : " & PgNumber

        ' Padding fills the line to 80 from the title and page-text lengths alone. For example, a
        ' 50-character title and "Page No : 3" (11 characters) give 19 spaces. A title longer than
        ' 69 characters leaves a negative count for Replicate.
        DbLtrHead = DbLtrHead & Chr(27) & "E" & title & Replicate(" ", 80 - (title.Length + strPg.Length)) & strPg & Chr(27) & "F" & vbCrLf

        DbLtrHead = DbLtrHead & Replicate("-", 80) & vbCrLf
        ' The first three label blocks are 11, 8 and 30 characters wide, the same widths the row
        ' loop gives columns 1 to 3.
        DbLtrHead = DbLtrHead & "DC.DATE" & Replicate(" ", 4) & "DC NO" & Replicate(" ", 3) & "SUPPLIER NAME" & Replicate(" ", 17) & "IS BILLED" & Replicate(" ", 2) & "BILL NO" & Replicate(" ", 2) & "BILL DATE" & vbCrLf
        DbLtrHead = DbLtrHead & Replicate("-", 80) & vbCrLf

        Return DbLtrHead
    End Function

    ''' <summary>
    ''' Returns only a rule line: "-" for intermediate pages and "=" for the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim DbLtrFoot As String = ""

        If IsLastPage = False Then
            DbLtrFoot = DbLtrFoot & Replicate("-", 80) & vbCrLf
        Else
            DbLtrFoot = DbLtrFoot & Replicate("=", 80) & vbCrLf
        End If

        Return DbLtrFoot
    End Function

End Class
