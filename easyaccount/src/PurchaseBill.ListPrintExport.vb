' Produces the outputs of the purchase bill list and manages a supplier's pending purchase orders
' and delivery challans. PrintLedgerBook builds an 80-column text report from DataGridView3. It
' takes 47 rows per page and asks DayBookHeader and DayBookFooter for each page's heading and
' closing lines. ExportExcel writes the same grid to a new Excel workbook, and the toolbar
' handlers save or hide the text preview. ComboBoxEdit10 picks whether LoadPartyPos or
' LoadPartyDCs fills its checked list and clears the other. SetPOSelectedState and
' SetDCSelectedState later mark the checked entries inside one transaction.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports easyaccount.GeneralSetting
Imports easyaccount.CurBalance
Imports easyaccount.RepSetting
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class PurchaseBill

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The report covers every grid row but the last. vtot and vtot2 are never reset between pages,
    ''' so each footer shows running totals up to that page.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim cntr, N As Integer
        Dim LBlines As String
        Dim vtot As Decimal = 0
        Dim vtot2 As Decimal = 0
        Dim pgcnt As Integer = 0
        LBlines = ""
        N = 47
        ' The page count rounds up. For example, 95 grid rows give 94 report rows, and 94 Mod 47 =
        ' 0, so there are 2 pages. With 100 grid rows there are 99 report rows, so 99 \ 47 + 1 = 3
        ' pages.
        If ((DataGridView3.RowCount - 1) Mod N) = 0 Then
            pgcnt = CInt((DataGridView3.RowCount - 1) / N)
        Else
            pgcnt = (DataGridView3.RowCount - 1) \ N + 1
        End If
        cntr = 0
        ' cntr is shared across pages and is not reset here, so each page continues from the row
        ' where the previous page stopped.
        For K As Integer = 1 To pgcnt
            LBlines = LBlines & DayBookHeader(K)
            With DataGridView3
                For J As Integer = 0 To N - 1
                    ' Blank cells pass only the width. The widths used, 11, 10, 29, 15 and 15, add
                    ' up to 80, which matches the 80-character rules in DayBookHeader.
                    If Trim(.Item(0, cntr).Value) <> "" Then
                        LBlines = LBlines & FT(1, Trim(.Item(0, cntr).Value), 11)
                    Else
                        LBlines = LBlines & FT(11)
                    End If
                    If Trim(.Item(1, cntr).Value) <> "" Then
                        LBlines = LBlines & FT(2, Trim(.Item(1, cntr).Value), 10)
                    Else
                        LBlines = LBlines & FT(10)
                    End If
                    If Trim(.Item(2, cntr).Value) <> "" Then
                        LBlines = LBlines & FT(1, Trim(.Item(2, cntr).Value), 29)
                    Else
                        LBlines = LBlines & FT(29)
                    End If
                    ' Only non-blank amounts are added to the totals. CDec needs numeric text in
                    ' these two columns.
                    If (Trim(.Item(3, cntr).Value) <> "") Then
                        LBlines = LBlines & FT(3, Format(.Item(3, cntr).Value, CSGenDecNos), 15)
                        vtot = vtot + CDec(.Item(3, cntr).Value)
                    Else
                        LBlines = LBlines & FT(15)
                    End If
                    If (Trim(.Item(4, cntr).Value) <> "") Then
                        LBlines = LBlines & FT(3, Format(.Item(4, cntr).Value, CSGenDecNos), 15)
                        vtot2 = vtot2 + CDec(.Item(4, cntr).Value)
                    Else
                        LBlines = LBlines & FT(15)
                    End If
                    LBlines = LBlines & vbCrLf
                    ' Stops after the second-last grid row, so the final page can end before 47
                    ' lines and the last grid row is left out.
                    If cntr = .RowCount - 2 Then Exit For
                    cntr = cntr + 1
                Next
            End With
            If K = pgcnt Then
                LBlines = LBlines & DayBookFooter(True, vtot, vtot2)
            Else
                LBlines = LBlines & DayBookFooter(False, vtot, vtot2)
            End If
        Next
        TextBox1.Text = LBlines
        ' The first call only reveals the preview panel. A call made while the panel is visible
        ' overwrites LBText.txt in the temp folder and sends it to the Windows print command
        ' through a hidden cmd process.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
        Else
            Dim sw As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
            sw.WriteLine(TextBox1.Text)
            sw.Close()
            Dim foo As New Process
            foo.StartInfo.FileName = "cmd.exe"
            foo.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            foo.StartInfo.UseShellExecute = False
            foo.StartInfo.ErrorDialog = False
            foo.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            foo.Start()
        End If
    End Sub

    ''' <summary>
    ''' Builds the page heading: company name, address, a title line with the page number, and
    ''' column captions between dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim strHead, RepHead As String
        Dim tstr1, tstr2 As String
        strHead = ""
        ' The company name is wrapped in control characters that are sent as-is with the text.
        RepHead = ChrW(14) & UCase(MyCompanyName) & ChrW(18)
        strHead = strHead & vbCrLf
        strHead = strHead & FT(2, RepHead, 80) & vbCrLf
        strHead = strHead & FT(2, GetCompanyAddress(), 80) & vbCrLf
        strHead = strHead & vbCrLf

        tstr2 = "PURCHASE BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        tstr1 = "Page No : " & PgNumber
        ' The page number is pushed to column 80 by padding 80 minus the two text lengths. A
        ' 55-character title plus "Page No : 3" (11 characters) gets 14 spaces. The escape
        ' sequences around the line are not counted.
        strHead = strHead & ChrW(27) & "E" & tstr2 & Replicate(" ", 80 - (tstr2.Length + tstr1.Length)) & tstr1 & ChrW(27) & "F" & vbCrLf
        strHead = strHead & Replicate("-", 80) & vbCrLf
        ' The caption spacing adds up to 79 characters, and the captions sit over the date, bill
        ' number, details and two amount columns.
        strHead = strHead & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        strHead = strHead & Replicate("-", 80) & vbCrLf
        DayBookHeader = strHead
    End Function

    ''' <summary>
    ''' DrTot and CrTot arrive as the running totals. Pages other than the last label them "Carried
    ''' down..." between dashed rules, and the last page labels them "Total..." between double
    ''' rules.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim tstr1 As String
        tstr1 = ""
        If IsLastPage = False Then
            tstr1 = tstr1 & Replicate("-", 80) & vbCrLf
            ' 31 spaces plus the 15-character label end at the same column as the 38 spaces plus
            ' "Total..." on the last page. The amounts then occupy the same widths in both
            ' footers.
            tstr1 = tstr1 & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            tstr1 = tstr1 & Replicate("-", 80) & vbCrLf
        Else
            tstr1 = tstr1 & Replicate("=", 80) & vbCrLf
            tstr1 = tstr1 & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            tstr1 = tstr1 & Replicate("=", 80) & vbCrLf
        End If
        DayBookFooter = tstr1
    End Function

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The export is allowed only when HaveRight grants "RExcel" for this form. Otherwise the
        ' user gets a message and nothing is created.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Layout: company name on row 1, report title on row 3, column captions on row 5, and grid
    ''' rows from row 6. The last grid column is left out throughout, so merges span ColumnCount - 1
    ''' columns.
    ''' </summary>
    Private Sub ExportExcel()
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim ExLRange As Excel.Range
        Dim ExSheet As Excel.Worksheet
        Dim ExBook As Excel.Workbook
        Dim ExApp As Excel.Application
        ' Excel is started through CreateObject and shown at once, so the user sees the sheet
        ' being filled.
        ExApp = CreateObject("Excel.Application")
        ExApp.Visible = True
        ExBook = ExApp.Workbooks.Add
        '----------------------------------------------------------------------
        ExSheet = ExBook.ActiveSheet
        Dim RwCnt As Integer = 1
        Dim trange As Excel.Range = ExSheet.Range("A" & RwCnt, "A" & RwCnt).Resize(, DataGridView3.ColumnCount - 1)
        trange.Font.Bold = True
        trange.Font.Size = 16
        trange.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        trange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        trange.Merge()
        trange.Value = MyCompanyName
        trange = Nothing


        '''''''''''''''' REPORT TITLE 
        RwCnt = RwCnt + 2
        Dim Rtrange As Excel.Range = ExSheet.Range("A" & RwCnt, "A" & RwCnt).Resize(, DataGridView3.ColumnCount - 1)
        Rtrange.Font.Bold = True
        Rtrange.Font.Size = 12
        Rtrange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        Rtrange.Merge()
        Rtrange.Value = "PURCHASE BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        Rtrange = Nothing

        ''''''''''''''''''''''''''''''

        RwCnt = RwCnt + 2
        ' Bold and a fill colour are applied to the caption row before the captions are written.
        Dim Htrange As Excel.Range = ExSheet.Range("A" & RwCnt, "A" & RwCnt).Resize(, DataGridView3.ColumnCount - 1)
        Htrange.Font.Bold = True
        Htrange.Interior.ColorIndex = 36
        Htrange = Nothing

        For x = 0 To DataGridView3.ColumnCount - 2
            ExSheet.Cells(RwCnt, x + 1).value = DataGridView3.Columns(x).HeaderText
        Next
        RwCnt = RwCnt + 1
        With DataGridView3

            ' Unlike the text report, this loop exports every grid row, including the last.
            For x = 0 To .RowCount - 1
                For y = 0 To .ColumnCount - 2
                    ExSheet.Cells(x + RwCnt, y + 1).value = Trim(.Item(y, x).Value)

                Next

            Next

        End With

        ' After the loop x equals RowCount, so this range starts at the header row, spans RowCount
        ' + 1 rows and always covers columns A to E. With 10 grid rows it is A5:E15.
        ExLRange = ExSheet.Range("A" & RwCnt - 1, "E" & RwCnt - 1).Resize(x + 1)
        ExLRange.Borders.Weight = 2 'xlThin
        ' Only columns D and E get the two-decimal format, over the RowCount data rows from RwCnt
        ' onward.
        ExLRange = ExSheet.Range("D" & RwCnt, "E" & RwCnt + x - 1)
        ExLRange.NumberFormat = "0.00"

        ExLRange = ExSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)

        ' AutoFit runs on whole columns across the exported width, so the data rows are sized as
        ' well.
        ExLRange.EntireColumn.AutoFit()

        ' Set the user control property so Excel recognizes it as being handled by the user
        ' instead of automatically.
        ExApp.UserControl = True

        ' The workbook stays open and minimized. Setting the variables to Nothing only drops this
        ' code's references.
        ExApp.WindowState = Excel.XlWindowState.xlMinimized
        ExLRange = Nothing
        ExSheet = Nothing
        ExBook = Nothing
        ExApp = Nothing
    End Sub


    ''' <summary>
    ''' Saves the current preview text as a .txt file. The default name is the form name followed by
    ''' today's date as ddMMyyyy. If the dialog is cancelled, nothing is written.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim swElevLog As StreamWriter = Nothing
        Dim ElevFName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    ElevFName = .FileName
                    swElevLog = New StreamWriter(.FileName)
                    swElevLog.Write(TextBox1.Text)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            ' The writer is closed here whether the write succeeded or raised an error shown in
            ' the catch.
            If Not swElevLog Is Nothing Then
                swElevLog.Close()
            End If
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Hides GroupControl7 and returns focus to DateEdit1.
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Hides the preview panel, so the next print request shows the preview again instead of
        ' printing.
        GroupControl6.Visible = False
        DataGridView3.Focus()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown

        ' Return or Tab is marked handled, which stops the grid's own handling. The bill whose id
        ' is in billidcol on the current row is then loaded through DataReload with 1.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            DataReload(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Lists the current SupplierID's purchase orders that are not finished, ordered by order
    ''' number. Each item keeps the number and the id so SetPOSelectedState can read them back as
    ''' Name and ItemData.
    ''' </summary>
    Private Sub LoadPartyPos()
        CheckedComboBoxEdit1.Properties.Items.Clear()
        Dim connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connetionString)
            connection.Open()
            Dim cm As New SqlCommand("SELECT PurOrderNo, PurOrdID FROM purOrderMain WHERE isorderfinished='False' and supplierid=@supplierid ORDER BY PurOrderNo", connection)
            cm.Parameters.AddWithValue("@supplierid", SupplierID)
            ' CloseConnection ties the connection's closing to the reader. The Using block also
            ' disposes the connection when the loop ends.
            Dim r As SqlDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
            With r
                If .HasRows Then
                    Do While .Read
                        CheckedComboBoxEdit1.Properties.Items.Add(New LedList(!purorderno, !purordid))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' ReleasePurPOs runs first. Then each checked order is flagged as selected, and all the
    ''' updates are committed together at the end.
    ''' </summary>
    Private Sub SetPOSelectedState()
        On Error GoTo Err
        Dim connetionString As String
        Dim PoName As String = ""
        Dim PoID As Integer = 0
        Dim lititem1 As LedList
        connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim cnn1 As New SqlConnection(connetionString)
        cnn1.Open()
        Dim cmd3 As New SqlCommand
        cmd3.Connection = cnn1
        Dim cmdtrans As SqlTransaction
        cmdtrans = cnn1.BeginTransaction
        cmd3.Transaction = cmdtrans
        ReleasePurPOs()
        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            For i As Integer = 0 To CheckedComboBoxEdit1.Properties.Items.Count - 1
                If CheckedComboBoxEdit1.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                    lititem1 = CheckedComboBoxEdit1.Properties.Items.Item(i).Value
                    PoID = lititem1.ItemData : PoName = lititem1.Name
                    ' The update also requires compid to equal MyCompanyID and the order to still
                    ' be unfinished. An order finished since the list was loaded is therefore left
                    ' unchanged.
                    cmd3.CommandText = "Update PurOrderMain SET Isselected = 'True' WHERE IsOrderFinished='False' and supplierid=@supplierid and compid=@compid and purordid=@purordid and purorderno=@purorderno"
                    ' The same command is reused for every checked item, so its parameters are
                    ' cleared before each one is added.
                    cmd3.Parameters.Clear()
                    cmd3.Parameters.AddWithValue("@supplierid", SupplierID)
                    cmd3.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd3.Parameters.AddWithValue("@purordid", PoID)
                    cmd3.Parameters.AddWithValue("@purorderno", PoName)
                    cmd3.ExecuteNonQuery()
                End If
            Next

        End If
        ' When nothing is checked, the commit still runs, and only the effect of ReleasePurPOs
        ' remains.
        cmdtrans.Commit()
        cmdtrans = Nothing : cmd3 = Nothing : cnn1.Close() : cnn1.Dispose()
        Exit Sub
Err:

        ' Any error jumps here. The open transaction is rolled back, the connection is disposed,
        ' and the error number and description are shown.
        If cmdtrans IsNot Nothing Then cmdtrans.Rollback()
        If cnn1 IsNot Nothing Then cnn1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Lists the current SupplierID's delivery challans not yet used, ordered by reference number,
    ''' as number-and-id pairs for SetDCSelectedState.
    ''' </summary>
    Private Sub LoadPartyDCs()
        CheckedComboBoxEdit2.Properties.Items.Clear()
        Dim connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connetionString)
            connection.Open()
            Dim cm As New SqlCommand("SELECT DCRefNo, PurDCID FROM purDCMain WHERE isdcused='False' and supplierid=@supplierid ORDER BY DCRefNo", connection)
            cm.Parameters.AddWithValue("@supplierid", SupplierID)
            Dim r As SqlDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
            With r
                If .HasRows Then
                    Do While .Read
                        CheckedComboBoxEdit2.Properties.Items.Add(New LedList(!dcrefno, !purdcid))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Works like SetPOSelectedState for challans: ReleasePurDC runs first, then each checked
    ''' challan is flagged inside one transaction.
    ''' </summary>
    Private Sub SetDCSelectedState()
        On Error GoTo Err
        Dim connetionString As String
        Dim DcName As String = ""
        Dim DcID As Integer = 0
        Dim lititem1 As LedList
        connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim cnn1 As New SqlConnection(connetionString)
        cnn1.Open()
        Dim cmd3 As New SqlCommand
        cmd3.Connection = cnn1
        Dim cmdtrans As SqlTransaction
        cmdtrans = cnn1.BeginTransaction
        cmd3.Transaction = cmdtrans
        ReleasePurDC()
        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            For i As Integer = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                If CheckedComboBoxEdit2.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                    lititem1 = CheckedComboBoxEdit2.Properties.Items.Item(i).Value
                    DcID = lititem1.ItemData : DcName = lititem1.Name
                    ' A challan is flagged only if it is still unused and belongs to this supplier
                    ' and MyCompanyID.
                    cmd3.CommandText = "Update PurDcMain SET Isselected = 'True' WHERE IsDCUsed='False' and supplierid=@supplierid and compid=@compid and purdcid=@purdcid and dcrefno=@dcrefno"
                    cmd3.Parameters.Clear()
                    cmd3.Parameters.AddWithValue("@supplierid", SupplierID)
                    cmd3.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd3.Parameters.AddWithValue("@purdcid", DcID)
                    cmd3.Parameters.AddWithValue("@dcrefno", DcName)
                    cmd3.ExecuteNonQuery()
                End If
            Next

        End If
        cmdtrans.Commit()
        cmdtrans = Nothing : cmd3 = Nothing : cnn1.Close() : cnn1.Dispose()
        Exit Sub
Err:

        ' On error the challan updates are rolled back and the message is shown, so none of them
        ' stay applied.
        If cmdtrans IsNot Nothing Then cmdtrans.Rollback()
        If cnn1 IsNot Nothing Then cnn1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ComboBoxEdit10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.SelectedIndexChanged
        ' Only the exact texts "DC Bill" and "PO Bill" react. Each one loads its own list and
        ' empties the other list, and any other text leaves both lists as they are.
        If ComboBoxEdit10.Text = "DC Bill" Then
            LoadPartyDCs()
            CheckedComboBoxEdit1.Properties.Items.Clear()
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            LoadPartyPos()
            CheckedComboBoxEdit2.Properties.Items.Clear()
        End If
    End Sub


End Class
