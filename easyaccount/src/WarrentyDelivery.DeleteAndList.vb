' Handles deleting, looking up, listing and printing warranty claim deliveries on the delivery
' form. Deleting runs several SQL statements in one transaction against ClaimSub, TransData,
' LedgerMastYear and ClaimDelivery, keyed by the form's DeliveryID, the company and the accounting
' year, and then triggers the new-entry button. Two combo boxes work in sequence: the customer
' list fills first, the reference list is filtered by the chosen customer, and choosing a numeric
' reference reloads that delivery. A list panel fills DataGridView3 for a date range, and
' PrintLedgerBook turns that grid into paged text in TextBox1, which can be previewed, saved to a
' file or sent to the print command. Key handlers pass focus from field to field on Enter or Tab,
' while ProcessDialogKey suppresses Tab and asks for confirmation on Escape.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO

Partial Public Class WarrentyDelivery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the loaded delivery and its accounting entries after a rights check and a Yes/No
    ''' confirmation. All statements share one command, one connection and one transaction, so the
    ''' changes either commit together or an error jumps to Box and rolls back everything already
    ''' run.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error below, including a failed Open, lands at Box. SQLTrans and CN may
        ' still be Nothing at that point, which is why Box checks them first.
        On Error GoTo Box
        Dim myConn As String
        Dim myCmd As SqlCommand

        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim Res1 = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Res1 = MsgBoxResult.No Then Exit Sub

        myConn = ConfigurationManager.AppSettings("MyConnectionString")

        Dim CN As New SqlConnection(myConn)
        CN.Open()

        myCmd = New SqlCommand
        myCmd.Connection = CN

        Dim SQLTrans As SqlTransaction
        SQLTrans = CN.BeginTransaction
        myCmd.Transaction = SQLTrans

        ' With no loaded delivery (DeliveryID 0 or less), no statement is sent. The empty
        ' transaction is still committed and the form is still reset by the click at the end, but
        ' no success message appears.
        If DeliveryID > 0 Then
            ' The three parameters are added once to the shared command and stay attached for
            ' every later CommandText. If ExRefNo or CurAcYear is Nothing, an empty string is
            ' passed instead, so each parameter still has a value.
            myCmd.Parameters.AddWithValue("@RefNo", If(ExRefNo, ""))
            myCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myCmd.Parameters.AddWithValue("@DeliveryRefNo", Label3.Text)

            ' Releases the claim lines first. Rows marked as delivered under this DeliveryID go
            ' back to deliveryid 0 and isdelivery False, which returns them to the undelivered
            ' state.
            myCmd.CommandText = "UPDATE ClaimSub SET deliveryid='0', isdelivery='False' WHERE isdelivery='True' and deliveryid=" & DeliveryID & " and compid=" & GeneralSetting.MyCompanyID
            myCmd.ExecuteNonQuery()

            ' Ledgers are flagged IsModified before their Service entries are deleted, because the
            ' join finds them through those TransData rows. Swapping the two statements would flag
            ' nothing. Only rows with EntryDirectly False that match the saved service entry
            ' number, the company and the year are touched.
            myCmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " _
                        & "WHERE (TransData.RefNo = @RefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') and (TransData.VoucherName = 'Service') " _
                         & "AND (TransData.EntryRefno = " & ExEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID _
                        & " AND (TransData.Year =@Year)"
            myCmd.ExecuteNonQuery()
            myCmd.CommandText = "DELETE from transdata WHERE refno=@RefNo and entrydirectly='False' and entryrefno=" & ExEntryRefNumber _
                            & " and vouchername='Service' and vouchertype='Service' and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            myCmd.ExecuteNonQuery()

            ' This is the same flag-then-delete pair for the Receipt voucher, keyed by
            ' ExReceiptEntryRefNumber instead of ExEntryRefNumber.
            myCmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " _
                & "WHERE (TransData.RefNo = @RefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') and (TransData.VoucherName = 'Receipt') " _
                & "AND (TransData.EntryRefno = " & ExReceiptEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID _
                & " AND (TransData.Year =@Year)"
            myCmd.ExecuteNonQuery()
            myCmd.CommandText = "DELETE from transdata WHERE refno=@RefNo and entrydirectly='False' and entryrefno=" & ExReceiptEntryRefNumber _
                            & " and vouchername='Receipt' and vouchertype='Receipt' and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            myCmd.ExecuteNonQuery()


            ' The delivery header row is deleted last. It is matched on both its ID and the
            ' reference number shown in Label3, plus the company and year.
            myCmd.CommandText = "DELETE ClaimDelivery WHERE DeliveryID=" & DeliveryID & " and DeliveryRefNo=@DeliveryRefNo" _
             & " and compid=" & GeneralSetting.MyCompanyID & " and year=@Year"
            myCmd.ExecuteNonQuery()

        End If
        SQLTrans.Commit()
        If DeliveryID > 0 Then MsgBox("Deleted Successfully..!!")

        SQLTrans = Nothing
        myCmd = Nothing
        CN.Close()
        CN.Dispose()

        ' Runs the same action as the New Entry menu item, so the form is reset after a delete.
        ToolStripButton1.PerformClick()
        Exit Sub
' On error, any statements already run are undone, the connection is released, and the VB error
' number and text are shown. The form is not reset.
Box:
        If SQLTrans IsNot Nothing Then SQLTrans.Rollback()
        If CN IsNot Nothing Then CN.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Closing through this button disposes the form and then calls MemoryManagement.FlushMemory.
    ''' These are the same steps Escape takes after confirmation.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub


    ''' <summary>
    ''' Refills the customer list with each distinct customer name (through GROUP BY) that has a
    ''' delivery in the current year and company. The reference list is cleared at the same time so
    ''' it cannot show numbers from an earlier customer. When the query returns no rows, both lists
    ''' keep their old items.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click

        Try
            Dim myConnection As String
            Dim myCmd As SqlCommand
            Dim myReader As SqlDataReader

            myConnection = ConfigurationManager.AppSettings("MyConnectionString")
            Using CN As New SqlConnection(myConnection)
            CN.Open()

            myCmd = New SqlCommand("SELECT Customername FROM ClaimDelivery WHERE year=@Year and compid=" & GeneralSetting.MyCompanyID & " group by Customername", CN)
            myCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myReader = myCmd.ExecuteReader()

            If myReader.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While myReader.Read
                    ComboBoxEdit2.Properties.Items.Add(myReader("Customername"))
                Loop
            End If
            myReader.Close()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the reference list with the distinct DeliveryRefNo values of the customer typed or
    ''' chosen in ComboBoxEdit2. An empty customer text skips the query and leaves the list as it
    ''' is. As with the customer list, no rows means no change.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub

        Try
            Dim myConnection As String
            Dim myCmd As SqlCommand
            Dim myReader As SqlDataReader

            myConnection = ConfigurationManager.AppSettings("MyConnectionString")
            Using CN As New SqlConnection(myConnection)
            CN.Open()

            myCmd = New SqlCommand("SELECT DeliveryRefNo FROM ClaimDelivery WHERE Customername=@CustomerName" _
                & " and year=@Year and compid=" & GeneralSetting.MyCompanyID & " group by DeliveryRefNo", CN)
            myCmd.Parameters.AddWithValue("@CustomerName", ComboBoxEdit2.Text)
            myCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myReader = myCmd.ExecuteReader()

            If myReader.HasRows = True Then
                ComboBoxEdit3.Properties.Items.Clear()
                Do While myReader.Read
                    ComboBoxEdit3.Properties.Items.Add(myReader("DeliveryRefNo"))
                Loop
            End If
            myReader.Close()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit3.Text, SelRefno) Then DataReload(SelRefno, 0)
        ' Focus moves to the date field even when the text was not a number and nothing was
        ' loaded.
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter and Tab move focus through a fixed order: TextEdit8, TextEdit9, TextEdit7,
    ''' ComboBoxEdit7, TextEdit1, then TextEdit10. Changing one target changes where the rest of the
    ''' chain leads.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit10.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to the date field.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before the base class sees it, so the form's own Tab navigation
    ''' does not run and the KeyDown handlers decide where focus goes. Escape asks for confirmation.
    ''' On Yes the form is disposed and memory is flushed, and the key is still passed to the base
    ''' handler afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Ans As Integer
            Ans = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' XtraMessageBox returns a DialogResult, and its Yes has the same underlying value (6)
            ' as MsgBoxResult.Yes, so this comparison matches a Yes answer.
            If Ans = MsgBoxResult.Yes Then
                Me.Dispose()

                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)

    End Function

    ''' <summary>
    ''' The combo boxes open their drop-down as soon as they get focus, whether by a click or
    ''' through the Enter/Tab chain.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for it, given the text
        ' already in the box. The same call is used for TextEdit8, TextEdit9, TextEdit7 and
        ' TextEdit1.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit7.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens or closes the list panel. Opening it sizes GroupControl7 to 915 by 586 at the form's
    ''' top-left corner and reloads the grid for the current date range. Closing it returns focus to
    ''' the date field.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 586)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides the print preview panel, so the next PrintLedgerBook call shows the preview again
    ''' instead of printing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView3 from scratch for deliveries dated between DateEdit4 and DateEdit5
    ''' inclusive, newest first. Because the query joins ClaimSub, a delivery with three claim lines
    ''' produces three grid rows that repeat its date, reference and customer.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim myReader As SqlDataReader
        Dim myCmd As SqlCommand
        Dim i As Integer
        Dim myConn As String
        ' i tracks the index of the row just added. This holds only because the grid is emptied
        ' first, so the first appended row is row 0.
        i = 0

        myConn = ConfigurationManager.AppSettings("MyConnectionString")

        Using CN As New SqlConnection(myConn)
            CN.Open()

            ' The dates are written as MM/dd/yyyy literals inside the SQL text, so the comparison
            ' depends on the server reading that month-first order. CurAcYear and the company ID
            ' narrow the rows further.
            myCmd = New SqlCommand("SELECT ClaimDelivery.date, ClaimDelivery.DeliveryRefNo, ClaimDelivery.Customername, ClaimDelivery.DeliveryID, ClaimSub.itemname, ClaimSub.description FROM ClaimDelivery INNER JOIN ClaimSub ON ClaimDelivery.DeliveryID=claimsub.Deliveryid WHERE ClaimDelivery.date>='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and ClaimDelivery.date<='" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "' and ClaimDelivery.year=@Year and ClaimDelivery.compid=" & GeneralSetting.MyCompanyID & " ORDER BY ClaimDelivery.date DESC", CN)
            myCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' disposes the connection on exit in any case.
            myReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows = True Then
                    While myReader.Read
                        With DataGridView3
                            .Rows.Add()
                            ' Only the date is reformatted, using CSDateFormat; the other cells
                            ' take the raw database values.
                            .Item("datecol", i).Value = Format(myReader("date"), CSDateFormat)
                            .Item("BillNoCol", i).Value = myReader("DeliveryRefNo")
                            .Item("BillNameCol", i).Value = myReader("CustomerName")
                            .Item("materialnamecol", i).Value = myReader("itemname")
                            .Item("descriptionCol1", i).Value = myReader("description")
                            .Item("billidcol", i).Value = myReader("DeliveryID")
                            i += 1
                        End With
                    End While
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Saves the report text in TextBox1 to a .txt file the user chooses, suggesting the form name
    ''' followed by today's date as ddMMyyyy. Cancelling writes nothing. The writer is closed in
    ''' Finally whether or not the write succeeded, and any error is shown as a message.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim writer As StreamWriter = Nothing
        Dim filePath As String = ""

        Try
            With SaveFileDialog1()
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    filePath = .FileName
                    writer = New StreamWriter(.FileName())
                    writer.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not writer Is Nothing Then
                writer.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds a paged text report from columns 0 to 4 of DataGridView3 and places it in TextBox1.
    ''' Each page is a header from DayBookHeader, up to 47 grid rows, and a footer from
    ''' DayBookFooter.
    ''' </summary>
    Private Sub PrintLedgerBook()

        Dim PgLen As Integer
        Dim PageNos As Integer
        Dim PgNumber As Integer
        Dim r As Integer
        Dim LedgerBook As String
        Dim DrSubTot As Decimal = 0
        Dim CrSubTot As Decimal = 0
        Dim i As Integer


        PgNumber = 0
        LedgerBook = ""
        PgLen = 47

        ' The page count is RowCount - 1 rounded up to whole pages of 47. For RowCount 95, 94 Mod
        ' 47 = 0 gives 2 pages. For RowCount 100, 99 \ 47 = 2, plus 1, gives 3. A count of 0 is
        ' forced to 1 page below.
        If (DataGridView3.RowCount - 1) Mod PgLen = 0 Then
            PgNumber = (DataGridView3.RowCount - 1) / PgLen
        Else
            PgNumber = ((DataGridView3.RowCount - 1) \ PgLen) + 1
        End If

        ' Despite its name, PageNos is the running grid row index. It is not reset for each page,
        ' so every page continues from the row after the last one written.
        PageNos = 0
        If PgNumber = 0 Then PgNumber = 1

        For r = 1 To PgNumber
            LedgerBook = LedgerBook & DayBookHeader(r)
            With DataGridView3

                For i = 0 To PgLen - 1
                    If Trim(.Item(0, PageNos).Value) <> "" Then
                        LedgerBook = LedgerBook & GeneralSetting.FT(1, Trim(.Item(0, PageNos).Value), 11)
                    Else
                        LedgerBook = LedgerBook & GeneralSetting.FT(11)
                    End If
                    If Trim(.Item(1, PageNos).Value) <> "" Then
                        LedgerBook = LedgerBook & GeneralSetting.FT(2, Trim(.Item(1, PageNos).Value), 10)
                    Else
                        LedgerBook = LedgerBook & GeneralSetting.FT(10)
                    End If
                    If Trim(.Item(2, PageNos).Value) <> "" Then
                        LedgerBook = LedgerBook & GeneralSetting.FT(1, Trim(.Item(2, PageNos).Value), 28)
                    Else
                        LedgerBook = LedgerBook & GeneralSetting.FT(28)
                    End If
                    If Trim(.Item(3, PageNos).Value) <> "" Then
                        LedgerBook = LedgerBook & GeneralSetting.FT(3, Format(.Item(3, PageNos).Value, CSGenDecNos), 15)
                        ' Columns 3 and 4 are formatted with CSGenDecNos and added to DrSubTot and
                        ' CrSubTot. These totals run across all pages and are never reset, so each
                        ' footer shows the total up to the end of that page.
                        DrSubTot += CDec(.Item(3, PageNos).Value)
                    Else
                        LedgerBook = LedgerBook & GeneralSetting.FT(15)
                    End If
                    If Trim(.Item(4, PageNos).Value) <> "" Then
                        LedgerBook = LedgerBook & GeneralSetting.FT(3, Format(.Item(4, PageNos).Value, CSGenDecNos), 15)
                        CrSubTot += CDec(.Item(4, PageNos).Value)
                    Else
                        LedgerBook = LedgerBook & GeneralSetting.FT(15)
                    End If
                    LedgerBook = LedgerBook & vbCrLf
                    ' The inner loop stops early at the grid's last row index, RowCount - 1. For
                    ' RowCount 50 there are 2 pages: page 1 writes rows 0 to 46, and page 2 writes
                    ' rows 47 to 49 and then stops.
                    If PageNos = (.RowCount - 1) Then
                        Exit For
                    Else
                        PageNos += 1
                    End If
                Next
            End With
            ' Only the last page gets the closing total; earlier pages get the carried-down line.
            If r = PgNumber Then
                LedgerBook = LedgerBook & DayBookFooter(True, DrSubTot, CrSubTot)
            Else
                LedgerBook = LedgerBook & DayBookFooter(False, DrSubTot, CrSubTot)
            End If
        Next
        TextBox1.Text = LedgerBook

        ' The first call only shows the preview panel. A call while the panel is visible writes
        ' the text to LBText.txt in the temp folder, overwriting it, and sends that file to the print command. The
        ' process is started but not waited on.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim tw As New StreamWriter(PrintFile)


            tw.WriteLine(TextBox1.Text)
            tw.Close()

            ' The file goes to cmd.exe's print command with its path in quotes, run in a hidden
            ' window with UseShellExecute off and no error dialog.
            Dim p As Process = New Process
            p.StartInfo.FileName = "cmd.exe"
            p.StartInfo.Arguments = "/c print """ & PrintFile & """"
            p.StartInfo.UseShellExecute = False
            p.StartInfo.ErrorDialog = False
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

            p.Start()
        End If

    End Sub

    ''' <summary>
    ''' Builds the header for page PgNumber. It has a blank line, the company name and address,
    ''' another blank line, a heading with the DateEdit4 to DateEdit5 range and the page number, and
    ''' the column titles between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        DayBookHeader = ""
        Dim Heading As String
        Dim HeadLine As String
        Dim PageNumber As String

        Heading = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)

        DayBookHeader = DayBookHeader & vbCrLf
        DayBookHeader = DayBookHeader & GeneralSetting.FT(2, Heading, 80) & vbCrLf
        DayBookHeader = DayBookHeader & GeneralSetting.FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        DayBookHeader = DayBookHeader & vbCrLf
        HeadLine = "CUSTOMER CLAIM DELIVERY Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        PageNumber = "Page No : " & PgNumber
        ' Spaces fill the gap so the page number ends at column 80. With a 60-character heading
        ' and "Page No : 3" (11 characters), 80 - (60 + 11) = 9 spaces are inserted. The line sits
        ' between the Chr(27) "E" and Chr(27) "F" sequences.
        DayBookHeader = DayBookHeader & Chr(27) & "E" & HeadLine & CurBalance.Replicate(" ", 80 - (HeadLine.Length + PageNumber.Length)) & PageNumber & Chr(27) & "F" & vbCrLf
        DayBookHeader = DayBookHeader & CurBalance.Replicate("-", 80) & vbCrLf
        DayBookHeader = DayBookHeader & CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 4) & "BILL NO" & CurBalance.Replicate(" ", 12) & "DETAILS" _
            & CurBalance.Replicate(" ", 16) & "SUB TOTAL" & CurBalance.Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        DayBookHeader = DayBookHeader & CurBalance.Replicate("-", 80) & vbCrLf
    End Function

    ''' <summary>
    ''' Closes a page. Earlier pages get dashed rules around "Carried down..." and the running
    ''' totals, and the final page gets = rules around "Total...". The indents of 31 and 38 offset
    ''' the label lengths of 15 and 8, so both labels end at column 46 and the amounts start at the
    ''' same place.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""

        If IsLastPage = False Then
            DayBookFooter = DayBookFooter & CurBalance.Replicate("-", 80) & vbCrLf
            DayBookFooter = DayBookFooter & CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            DayBookFooter = DayBookFooter & CurBalance.Replicate("=", 80) & vbCrLf
            DayBookFooter = DayBookFooter & CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            DayBookFooter = DayBookFooter & CurBalance.Replicate("=", 80) & vbCrLf
        End If
    End Function
End Class
