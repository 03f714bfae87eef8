' Lists the sales delivery challans (DCs) in a panel, prints or exports that list, and lets the
' user pick a customer's open sales orders for a DC. Opening the panel runs LoadGroupData, which
' fills DataGridView3 from SalesDCMain left-joined to SalesBillMain for the current company, year
' and the DateEdit5 to DateEdit6 range. Pressing Enter on a row reloads that DC into the form
' through DataReload. PrintLedgerBook, ExportExcel and the text save all work from DataGridView3
' or from TextBox1, which PrintLedgerBook fills, so the list must be loaded first. In "PO DC"
' mode, LoadPartyPos fills CheckedComboBoxEdit1 with the unfinished orders for CustomerID, and
' confirming the choice marks those orders Isselected in one transaction.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the drop-down on entry only when it has orders to show, so an empty list does not pop
    ''' up.
    ''' </summary>
    Private Sub CheckedComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit1.GotFocus
        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            CheckedComboBoxEdit1.ShowPopup()
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab confirms the order choice. In "PO DC" mode it stores the checked order ids in
    ''' Tag and writes the selection to the database. Focus then moves on in every mode.
    ''' </summary>
    Private Sub CheckedComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim strChecked As String
            If ComboBoxEdit6.Text = "PO DC" Then
                ' values starts as an empty array. Each checked item grows it to the item's own
                ' index, so unchecked positions below a checked one stay Nothing. For example,
                ' with four items where 1 and 3 are checked, Join gives ",id1,,id3".
                Dim values(-1) As String
                Dim leditem As LedList
                For i As Integer = 0 To CheckedComboBoxEdit1.Properties.Items.Count - 1
                    If CheckedComboBoxEdit1.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                        leditem = CType(CheckedComboBoxEdit1.Properties.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                        ReDim Preserve values(i)
                        values(i) = leditem.ItemData
                    End If
                Next
                strChecked = Join(values, ",")
                ' Tag carries the comma-joined order ids for other code in the form to read.
                CheckedComboBoxEdit1.Tag = strChecked
                SetPOSelectedState()
            End If

            TextEdit8.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub
    ''' <summary>
    ''' Enter or Tab recomputes the current row's amount from its unit, quantity, price,
    ''' unit-conversion, discount and decimal-place cells. The ComboBoxEdit5 text and DisType are
    ''' passed as well. It then moves the cursor to the discount cell.
    ''' </summary>
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(CStr(.Item("qtyunitcol", .CurrentRow.Index).Value), _
                                                                    ComboBoxEdit5.Text, CDec(.Item("qtycol", .CurrentRow.Index).Value), _
                                                                    CDec(.Item("pricecol", .CurrentRow.Index).Value), CStr(.Item("mainunitcol", .CurrentRow.Index).Value), _
                                                                    CStr(.Item("innerunitcol", .CurrentRow.Index).Value), CInt(.Item("unitnoscol", .CurrentRow.Index).Value), _
                                                                    CStr(.Item("unittypecol", .CurrentRow.Index).Value), CDec(.Item("discol", .CurrentRow.Index).Value), 0, _
                                                                    CByte(.Item("decplacecol", .CurrentRow.Index).Value), DisType)
                ' Formats the recomputed amount with the two-decimal grid mask so it shows like
                ' the other amounts.
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit24.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the DC list panel. Showing it sizes the panel over the form from the top-left corner
    ''' and reloads the list. Hiding it returns focus to the first date field.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(795, 495)
            GroupControl7.Location = New Point(0, 0)
            Call LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView3 from scratch. Rows.Clear comes first so the row counter I, which
    ''' starts at 0 and rises once per Rows.Add, always matches the index of the row just added.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim I As Integer
        Dim usebank As Decimal = 0.0
        Dim netamount As Decimal = 0.0
        I = 0
        ' A LEFT OUTER JOIN keeps DCs that have no sales bill yet. Their bill number and date come
        ' back as DBNull and are shown as empty strings below.
        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionstring)
            connection.Open()
            Dim Reader As SqlDataReader
            Dim command As New SqlCommand("SELECT SalesDCMain.DCNo, SalesDCMain.DCDate, SalesDCMain.CustomerName, SalesDCMain.IsDCUsed, SalesBillMain.SalesBillRefno, SalesBillMain.SalesDate, SalesDCMain.Salesdcid FROM SalesDCMain LEFT OUTER JOIN " & _
            "SalesBillMain ON SalesDCMain.SalesBillID = SalesBillMain.SalesBillID WHERE SalesDCMain.compid=@compid and SalesDCMain.year=@year and SalesDCMain.dcdate>=@fromdate" & _
            " and SalesDCMain.dcdate<=@todate order by SalesDCMain.dcdate DESC", connection)
            ' The dates are sent as MM/dd/yyyy strings, and both ends are inclusive. For example,
            ' 01/04 to 30/04 includes DCs dated on either day. A null current year is sent as an
            ' empty string.
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            command.Parameters.AddWithValue("@fromdate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            command.Parameters.AddWithValue("@todate", Format(DateEdit6.DateTime, "MM/dd/yyyy"))
            ' CloseConnection closes the connection when the reader is closed. The Using block
            ' disposes it in any case.
            Reader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With Reader
                If .HasRows Then
                    While Reader.Read()
                        DataGridView3.Rows.Add()
                        With DataGridView3
                            .Item("dcdatecol", I).Value = Format(Reader("dcdate"), CSDateFormat)
                            .Item("dcnocol", I).Value = Reader("dcno")
                            .Item("supnamecol", I).Value = Reader("customername")
                            .Item("isdcusedcol", I).Value = Reader("isdcused")
                            If Not IsDBNull(Reader("salesbillrefno")) Then
                                .Item("purbillnocol", I).Value = Reader("salesbillrefno")
                            Else
                                .Item("purbillnocol", I).Value = ""
                            End If
                            If Not IsDBNull(Reader("salesdate")) Then
                                .Item("purbilldatecol", I).Value = Format(Reader("salesdate"), CSDateFormat)
                            Else
                                .Item("purbilldatecol", I).Value = ""
                            End If
                            ' The hidden id column holds salesdcid. DataGridView3_KeyDown reads it
                            ' to reload the chosen DC.
                            .Item("purdcidcol", I).Value = Reader("salesdcid")
                        End With
                        I = I + 1
                    End While
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    Private Sub PrintLedgerBook()
        ' On Error Resume Next lets report building and printing carry on past any statement that
        ' throws. A failing cell or process start leaves the rest of the text in place; a failed
        ' file write stops the print.
        On Error Resume Next
        ' PgSize 47 is the number of grid rows printed per page. DrTot and CrTot are passed into
        ' each footer.
        Dim I As Integer, TP As Integer, PF As String, J As Integer, PgSize As Integer, DrTot As Decimal = 0.0, CrTot As Decimal = 0.0
        TP = 0 : PF = "" : PgSize = 47
        ' TP is the page count from RowCount rows at PgSize per page, rounded up. For example
        ' 94 grid rows give 94 Mod 47 = 0, so TP = 2. With 95 rows TP = 3. The next line
        ' forces at least one page, so an empty grid still prints a header and footer.
        If DataGridView3.RowCount Mod PgSize = 0 Then
            TP = (DataGridView3.RowCount \ PgSize)
        Else
            TP = (DataGridView3.RowCount \ PgSize) + 1
        End If
        J = 0 : If TP = 0 Then TP = 1
        For I = 1 To TP
            PF = PF & DayBookHeader(I)
            With DataGridView3
                ' K runs from 0 to PgSize - 1. J carries across pages and is not reset, so
                ' each page continues from the row where the last one stopped. The Exit For on the
                ' final row ends the last page early.
                For K = 0 To PgSize - 1
                    ' Each cell is trimmed. An empty one is replaced by FT with only a width, so
                    ' the columns stay aligned. The widths 11, 8, 30, 8, 10 and 12 are set per
                    ' column.
                    If Trim(.Item(0, J).Value) <> "" Then PF = PF & FT(1, Trim(.Item(0, J).Value), 11) Else PF = PF & FT(11)
                    If Trim(.Item(1, J).Value) <> "" Then PF = PF & FT(1, Trim(.Item(1, J).Value), 8) Else PF = PF & FT(8)
                    If Trim(.Item(2, J).Value) <> "" Then PF = PF & FT(1, Trim(.Item(2, J).Value), 30) Else PF = PF & FT(30)
                    If Trim(.Item(3, J).Value) <> "" Then PF = PF & FT(1, Trim(.Item(3, J).Value), 8) Else PF = PF & FT(8)
                    If Trim(.Item(4, J).Value) <> "" Then PF = PF & FT(1, Trim(.Item(4, J).Value), 10) Else PF = PF & FT(10)
                    If Trim(.Item(5, J).Value) <> "" Then PF = PF & FT(1, Trim(.Item(5, J).Value), 12) Else PF = PF & FT(12)
                    PF = PF & vbCrLf
                    If J = .RowCount - 1 Then Exit For Else J = J + 1
                Next
            End With
            ' Only the last page gets the closing footer variant. Every other page gets the
            ' page-break variant.
            If I = TP Then PF = PF & DayBookFooter(True, DrTot, CrTot) Else PF = PF & DayBookFooter(False, DrTot, CrTot)
        Next
        TextBox1.Text = PF
        ' The first call only builds the text and shows it in the preview panel. A call while the
        ' preview is already visible writes the same text to a temp file and sends it to the
        ' printer.
        If GroupControl4.Visible = False Then
            GroupControl4.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            ' Err is cleared just before the write, so the check below reports only a failure in
            ' creating or writing the file, not an earlier ignored error.
            Err.Clear()
            Dim writer As New StreamWriter(PrintFile)
            writer.WriteLine((TextBox1.Text))
            writer.Close()
            If Err.Number <> 0 Then
                MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim newprocess As New Process()
            newprocess.StartInfo.FileName = "cmd.exe"
            ' The text file goes through the command shell's print command in a hidden window.
            ' UseShellExecute must be False for cmd.exe to start directly with these arguments.
            newprocess.StartInfo.Arguments = "/c print """ & PrintFile & """"
            newprocess.StartInfo.UseShellExecute = False
            newprocess.StartInfo.ErrorDialog = False
            newprocess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            newprocess.Start()
        End If
    End Sub
    ''' <summary>
    ''' Builds one page header for the 80-column text report: company name, address, the period
    ''' heading with the page number right-aligned, and the column captions between two rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim PF As String = "", FormName As String, C As String
        FormName = (Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18))
        PF = PF & vbCrLf
        PF = PF & FT(2, FormName, 80) & vbCrLf
        PF = PF & FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        PF = PF & vbCrLf
        Dim Heading As String = "SALES DC Details From " & Format(DateEdit5.DateTime, CSDateFormat) & " To " & Format(DateEdit6.DateTime, CSDateFormat) & "..."
        C = "Page No : " & PgNumber
        ' The padding fills the line to 80 characters. For example, a 50-character heading and
        ' "Page No : 3" (11 characters) leave 80 - 61 = 19 spaces between them.
        PF = PF & Chr(27) & "E" & Heading & CurBalance.Replicate(" ", 80 - (Heading.Length + C.Length)) & C & Chr(27) & "F" & vbCrLf
        PF = PF & CurBalance.Replicate("-", 80) & vbCrLf
        ' The first three captions plus their spaces take 11, 8 and 30 characters, matching the
        ' widths used for the first three data columns.
        PF = PF & "DC.DATE" & CurBalance.Replicate(" ", 4) & "DC NO" & CurBalance.Replicate(" ", 3) & "SUPPLIER NAME" & CurBalance.Replicate(" ", 17) & "IS BILLED" & CurBalance.Replicate(" ", 2) & "BILL NO" & CurBalance.Replicate(" ", 2) & "BILL DATE" & vbCrLf
        PF = PF & CurBalance.Replicate("-", 80) & vbCrLf
        Return PF
    End Function
    ''' <summary>
    ''' Returns a dashed rule after a page that continues, and a double rule after the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PF As String = ""
        If IsLastPage = False Then
            PF = PF & CurBalance.Replicate("-", 80) & vbCrLf
        Else
            PF = PF & CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return PF
    End Function
    ''' <summary>
    ''' Copies DataGridView3 into a new visible Excel workbook: merged title and period rows, a
    ''' highlighted header row, then one sheet row per grid row. The last grid column is left out
    ''' throughout.
    ''' </summary>
    Private Sub ExportExcel()
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim Row As Integer, ExlR As Microsoft.Office.Interop.Excel.Range

        Dim app As New Excel.Application
        app.Visible = True
        Dim wb As Excel.Workbook = app.Workbooks.Add
        Dim ws As Excel.Worksheet = wb.ActiveSheet
        Row = 1

        '************ PRINTING TITLE
        With ws.Range("A" & CStr(Row), "A" & CStr(Row)).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4108
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        Row = Row + 2
        With ws.Range("A" & CStr(Row), "A" & CStr(Row)).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = -4108
            .Merge()
            .Value = "SALES DC Details From " & Format(DateEdit5.DateTime, CompSetModule.CSDateFormat) & " To " & Format(DateEdit6.DateTime, CompSetModule.CSDateFormat) & "..."
        End With
        Row = Row + 2
        With ws.Range("A" & CStr(Row), "A" & CStr(Row)).Resize(, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        ' The loop stops at ColumnCount - 2, so the last grid column, the hidden DC id, is not
        ' exported. The same bound is used for the data rows.
        For I = 0 To DataGridView3.ColumnCount - 2
            ws.Cells(Row, I + 1).value = DataGridView3.Columns(I).HeaderText
        Next
        Row = Row + 1
        With DataGridView3
            For I = 0 To .RowCount - 1
                For J = 0 To .ColumnCount - 2
                    ws.Cells(I + Row, J + 1).value = Trim(.Item(J, I).Value)
                Next
            Next
        End With
        ExlR = ws.Range("A" & CStr(Row - 1), "F" & CStr(Row - 1)).Resize(I + 1)
        ExlR.Borders.Weight = 2
        ExlR = ws.Range("E2", "D2")
        ExlR.NumberFormat = "0.00"
        ExlR = ws.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        ExlR.EntireColumn.AutoFit()
        ' UserControl is set to True and the local references are dropped, so Excel stays open
        ' under the user's control after this method returns.
        app.UserControl = True
        app.WindowState = -4140
        ExlR = Nothing
        ws = Nothing
        wb = Nothing
        app = Nothing

    End Sub
    ''' <summary>
    ''' Saves the report text in TextBox1 to a .txt file the user picks. The default name is the
    ''' form name plus today's date as ddMMyyyy.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim writer As System.IO.StreamWriter = Nothing
        Dim spath As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    spath = .FileName
                    writer = New System.IO.StreamWriter(.FileName)
                    writer.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally closes the writer even when the write throws. It stays Nothing if the dialog
            ' was cancelled.
            If Not writer Is Nothing Then writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the list and hides the print preview, so an old preview is not printed against new
    ''' rows.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Call LoadGroupData()
        GroupControl4.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Call LoadGroupData()
    End Sub

    ''' <summary>
    ''' The print command needs the form's "RPrint" right before building anything.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not GeneralSetting.HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Call PrintLedgerBook()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The Excel export needs the form's "RExcel" right.
        If Not GeneralSetting.HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Call ExportExcel()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub
    ''' <summary>
    ''' Enter or Tab opens the selected DC. Handled is set so the grid does not run its own Enter or
    ''' Tab move, which would change CurrentRow before its id is read.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            Call DataReload(CInt(DataGridView3.Item("purdcidcol", DataGridView3.CurrentRow.Index).Value), 1)
            GroupControl7.Visible = False
        End If
    End Sub
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Call LoadCustomerNames()
    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Call LoadCustomerNames()
    End Sub
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' SelectedIndex is -1 while the list is cleared or nothing is chosen. Leaving early avoids
        ' indexing Items with -1.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim leditem As LedList = CType(ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex), LedList)
        DataReload(leditem.ItemData, 1)
    End Sub

    ''' <summary>
    ''' Fills the order picker with the unfinished sales orders of CustomerID, sorted by order
    ''' number. Each item keeps the order number and its id. Items.Clear runs first so switching
    ''' customers or modes never keeps old orders.
    ''' </summary>
    Private Sub LoadPartyPos()
        CheckedComboBoxEdit1.Properties.Items.Clear()

        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionstring)
            connection.Open()
            Dim Reader As SqlDataReader
            Dim command As New SqlCommand("SELECT SalesOrderNo, SalesOrdID FROM SalesOrderMain WHERE isorderfinished='False' and customerid=@customerid" & _
            " ORDER BY SalesOrderNo", connection)
            command.Parameters.AddWithValue("@customerid", CustomerID)
            Reader = command.ExecuteReader(CommandBehavior.CloseConnection)
            With Reader
                If .HasRows Then
                    While Reader.Read()
                        CheckedComboBoxEdit1.Properties.Items.Add(New LedList(CStr(Reader("SalesOrderNo")), CInt(Reader("SalesOrdID"))))
                    End While
                End If
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Writes the current order choice to SalesOrderMain. Each checked order that is still
    ''' unfinished for this customer and company gets Isselected = 'True'. All the updates share one
    ''' transaction, so they commit together or not at all.
    ''' </summary>
    Private Sub SetPOSelectedState()
        On Error GoTo ErrHandler
        Dim POid As Integer = 0
        Dim PONo As String = ""
        Dim leditem As LedList

        Dim connectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim connection As New SqlConnection(connectionstring)
        Dim command As SqlCommand
        Dim transaction As SqlTransaction

        connection.Open()
        command = New SqlCommand()
        command.Connection = connection
        transaction = connection.BeginTransaction()
        command.Transaction = transaction

        ' ReleaseSalesPOs runs before any order is marked. The marks below are therefore applied
        ' after that call, not combined with whatever state it leaves.
        GeneralSetting.ReleaseSalesPOs()

        For i As Integer = 0 To CheckedComboBoxEdit1.Properties.Items.Count - 1
            If CheckedComboBoxEdit1.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                leditem = CType(CheckedComboBoxEdit1.Properties.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                POid = leditem.ItemData
                PONo = leditem.Name
                ' The id, the number, the customer, the company and the unfinished flag must all
                ' match, so an order that was finished or reassigned is left unmarked.
                command.CommandText = "Update SalesOrderMain SET Isselected = 'True' WHERE IsOrderFinished='False' and customerid=@customerid and compid=@compid and salesordid=@salesordid and salesorderno=@salesorderno"
                ' One command object is reused for every checked order. Its parameters are cleared
                ' each time so they are not added twice.
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@customerid", CustomerID)
                command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                command.Parameters.AddWithValue("@salesordid", POid)
                command.Parameters.AddWithValue("@salesorderno", If(PONo, ""))
                command.ExecuteNonQuery()
            End If
        Next

        transaction.Commit()
        transaction = Nothing
        command = Nothing
        connection.Close()
        connection.Dispose()
        Exit Sub
' Any failure rolls back every update made so far in this call, releases the connection and
' reports the error number and text.
ErrHandler:
        If transaction IsNot Nothing Then transaction.Rollback()
        If connection IsNot Nothing Then connection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
    End Sub
    ''' <summary>
    ''' "PO DC" mode replaces the plain text field with the order picker and reloads the customer's
    ''' open orders. Any other mode shows the text field instead.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        If ComboBoxEdit6.Text = "PO DC" Then
            CheckedComboBoxEdit1.Visible = True
            Call LoadPartyPos()
            TextEdit1.Visible = False
        Else
            TextEdit1.Visible = True
            CheckedComboBoxEdit1.Visible = False
        End If
    End Sub
End Class
