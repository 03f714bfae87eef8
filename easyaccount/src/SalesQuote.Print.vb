' Event handlers for a sales quote form. Two combo boxes cascade: customer names first, then that
' customer's bill reference numbers for the current year and company, and the chosen reference
' reloads the form. Key handlers move focus between editors, and a scheme discount entry
' recalculates the current grid row and the totals. Printing either previews a Crystal report for
' SalesBillID or builds a fixed-width text print image in the shared PStr field. ComboBoxEdit20's
' bill type decides both the bill number prefix and the focus path after TextEdit11.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click re-reads the distinct customer names (GROUP BY) for CurAcYear and MyCompanyID.
    ''' Both combos are cleared only when rows come back, so an empty result leaves the old items in
    ''' place. Clearing ComboBoxEdit3 as well stops bill references from a previously chosen
    ''' customer staying listed.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(connectionString)
            conn.Open()
            Dim cmr As SqlCommand
            cmr = New SqlCommand("SELECT customername FROM SalesProMain WHERE year=@year and compid=@compid group by customername", conn)
            cmr.Parameters.AddWithValue("@year", CurAcYear)
            cmr.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader
            dr = cmr.ExecuteReader

            If dr.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()

                Do While (dr.Read())
                    ComboBoxEdit2.Properties.Items.Add(dr("customername"))

                Loop
            End If
            End Using
        Catch ex As Exception
            ' Reports the failure through the Err object's description and number, not through ex.
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        End Try
    End Sub

    ''' <summary>
    ''' Needs a customer chosen in ComboBoxEdit2 first. It then lists that customer's distinct
    ''' Salesbillrefno values for the same year and company.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(connectionString)
            conn.Open()
            Dim cmr As SqlCommand
            cmr = New SqlCommand("SELECT Salesbillrefno FROM SalesProMain WHERE customername=@customername and year=@year and compid=@compid group by Salesbillrefno", conn)
            cmr.Parameters.AddWithValue("@customername", ComboBoxEdit2.Text)
            cmr.Parameters.AddWithValue("@year", CurAcYear)
            cmr.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader
            dr = cmr.ExecuteReader

            If dr.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()

                Do While (dr.Read())
                    ComboBoxEdit3.Properties.Items.Add(dr("Salesbillrefno"))

                Loop
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        End Try
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' DataReload receives the position of the chosen entry in the list, not its text, together
        ' with 0 and ComboBoxEdit11's text.
        DataReload(ComboBoxEdit3.SelectedIndex, 0, ComboBoxEdit11.Text)
    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Either Enter or Tab advances. For a "Rental Bill" the rental panel is shown and focus
        ' goes to DateEdit2; any other bill type hides the panel and skips to TextEdit27.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit20.Text = "Rental Bill" Then
                PanelControl1.Visible = True
                DateEdit2.Focus()
            Else
                PanelControl1.Visible = False
                TextEdit27.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit6.Focus()
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit28.Focus()
        End If
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val turns blank or non-numeric text into 0, so only a negative figure is
                ' refused. A refusal sets the status label, enables Timer1, shows a message naming
                ' the current row's item, and sends focus back to TextEdit23.
                If Val(TextEdit14.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SCHEME DISCOUNT %..!!", MsgBoxStyle.Information, "SCHEME DISCOUNT %..?!")
                    TextEdit23.Focus()

                Else
                    With DataGridView1
                        TextEdit14.Properties.Mask.EditMask = TextMask(2)
                        ' The current row's amount is rebuilt from its quantity, price and unit
                        ' columns, the two discount editors, the row's decimal places and DisType.
                        ' The amount is written to the grid before FindTaxLedger and TotalCalc
                        ' run, so anything they read from the grid already holds the new value.
                        .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, TextEdit14.Text, CType(.Item("decplacecol", .CurrentRow.Index).Value, Byte), DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                        FindTaxLedger()
                        TotalCalc()
                        ' On the last row, the grid's current cell is cleared. DataGridView2 gets
                        ' a first row if it is empty, and the cursor moves to its addlesscol cell.
                        ' On any other row, the cursor goes to the next row's quantity cell.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            DataGridView1.CurrentCell = Nothing
                            If DataGridView2.RowCount = 0 Then
                                DataGridView2.Rows.Add()
                            End If
                            DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                            DGVItemMaster.Visible = False
                        Else
                            .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                        End If
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With


                End If




            End If

        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The menu item reuses the print button's handler, so the same print-rights check applies.
        ToolStripButton5.PerformClick()
    End Sub

    ''' <summary>
    ''' Each tick flips both labels together, so LabelControl25 always follows LabelControl24's
    ''' state and the pair blinks in step.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl24.Visible = False Then
            LabelControl24.Visible = True
            LabelControl25.Visible = True
        Else
            LabelControl24.Visible = False
            LabelControl25.Visible = False
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False

    End Sub

    ''' <summary>
    ''' Printing needs the "RPrint" right for this form's name. Without it, the handler stops before
    ''' any report work.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Clears the same two text boxes that GenerateSalesBill resets and fills.
        TextBox1.Text = ""
        TextBox2.Text = ""

        Dim crtableLogoninfo As TableLogOnInfo
        Dim crTable As Table
        Dim myReportDocument As New ReportDocument

        myReportDocument.FileName = Application.StartupPath & "\Reports\proforma.rpt"
        ' With saved data off, the report reads its data from the server when it is shown, using
        ' the logon applied below.
        myReportDocument.ReportOptions.EnableSaveDataWithReport = False

        For Each crTable In myReportDocument.Database.Tables
            crtableLogoninfo = crTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
            crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
            ' Only the exact string ".\SQLEXPRESS" selects Windows integrated security. Every
            ' other server name logs on with the stored SQL user name and password.
            If crtableLogoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                crtableLogoninfo.ConnectionInfo.Password = ""
                crtableLogoninfo.ConnectionInfo.UserID = ""
                crtableLogoninfo.ConnectionInfo.IntegratedSecurity = True
            Else
                crtableLogoninfo.ConnectionInfo.Password = SQLPassword
                crtableLogoninfo.ConnectionInfo.UserID = SQLUserName
                crtableLogoninfo.ConnectionInfo.IntegratedSecurity = False
            End If

            crTable.ApplyLogOnInfo(crtableLogoninfo)
        Next

        ' The same bill id is passed under two parameter names, SalesBillID and SalesBillID1.
        myReportDocument.SetParameterValue("SalesBillID", SalesBillID)
        myReportDocument.SetParameterValue("SalesBillID1", SalesBillID)
        ' The printed number is the bill-type prefix followed by TextEdit26's text. For example,
        ' prefix "SB" and text "12" give "SB12".
        myReportDocument.SetParameterValue("salesno", GetSalesBillPrefix() & TextEdit26.Text)
        myReportDocument.SetParameterValue("LedBankID", BankID)

        ' RptForm is shown modelessly, with the loaded document as its report source.
        With RptForm
            .Text = "PROFORMA INVOICE NO : " + TextEdit26.Text + " PRINT"
            .CrystalReportViewer1.ReportSource = myReportDocument
            .Show()
        End With


    End Sub

    ''' <summary>
    ''' Picks a prefix column of the company row by the text of ComboBoxEdit20. For example,
    ''' "Service Bill" returns serviceprefix. An unrecognised bill type or a missing company row
    ''' returns "".
    ''' </summary>
    Private Function GetSalesBillPrefix() As String
        Dim ServicePrefix As String = ""
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connectionString)
            conn.Open()
            Dim cmr As SqlCommand
            cmr = New SqlCommand("SELECT materialprefix, serviceprefix, rentalprefix FROM compmast WHERE compid=@compid", conn)
            cmr.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader
            dr = cmr.ExecuteReader(CommandBehavior.CloseConnection)

            With dr
                If dr.HasRows Then
                    dr.Read()
                    If ComboBoxEdit20.Text = "Material Bill" Then
                        ServicePrefix = dr("materialprefix")
                    ElseIf ComboBoxEdit20.Text = "Service Bill" Then
                        ServicePrefix = dr("serviceprefix")
                    ElseIf ComboBoxEdit20.Text = "Rental Bill" Then
                        ServicePrefix = dr("rentalprefix")
                    End If

                End If
            End With
        End Using
        Return ServicePrefix
    End Function


    ''' <summary>
    ''' Builds a fixed-width text image of the given bill in PStr and puts it in TextBox2. The image
    ''' has a header block, one line per detail row, blank padding, additional ledger lines, then
    ''' totals and the amount in words. Chr(27) sequences and Chr(14)/Chr(18) are embedded as
    ''' printer control codes; the ESC "E" before the customer name and the ESC "F" on the last line
    ''' bracket the body.
    ''' </summary>
    Private Sub GenerateSalesBill(ByVal ExSalesBillID As Integer)
        TextBox1.Text = ""
        TextBox2.Text = ""
        Dim counter As Integer = 0
        PStr = ""
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connectionString)
            conn.Open()
            Dim exstr As String = ""
            exstr = "SELECT * FROM SalesProMain WHERE SalesBillID=@SalesBillID"
            Dim cmr As New SqlCommand(exstr, conn)
            cmr.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            Dim dr As SqlDataReader
            dr = cmr.ExecuteReader(CommandBehavior.CloseConnection)

            ' If the main row is missing, nothing is appended and TextBox2 ends up empty.
            If dr.HasRows Then
                With dr
                    dr.Read()

                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf

                    PStr += Replicate(" ", 5) & Chr(27) & "E" & GetPrintName(dr("customerid")) & vbCrLf
                    ' The street is padded to 68 characters after a 5-space indent, so the
                    ' reference number starts at a fixed column. For example, a 20-character
                    ' street gets 48 spaces, and the number begins after 73 characters.
                    PStr += Replicate(" ", 5) & dr("street") & Replicate(" ", 68 - dr("street").ToString.Length) & Chr(14) & Format(dr("salesbillrefno"), "0") & Chr(18) & vbCrLf
                    PStr += Replicate(" ", 5) & dr("area") & vbCrLf
                    PStr += Replicate(" ", 5) & dr("place") & Replicate(" ", 68 - dr("place").ToString.Length) & Format(dr("salesdate"), CSDateFormat) & vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += Replicate(" ", 14) & dr("manpo") & Replicate(" ", 24 - dr("manpo").ToString.Length) & dr("PODate") & Replicate(" ", 34 - dr("PODate").ToString.Length) & dr("agent") & vbCrLf
                    PStr += vbCrLf
                    PStr += Replicate(" ", 14) & dr("transportname") & vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    ' Line counter for the page layout. Header lines are not counted one by one;
                    ' it starts at 20, and every later line adds one.
                    counter = 20
                    Dim i As Integer = 0
                    ' fill regular bill details
                    Dim cmr1 As New SqlCommand("SELECT * FROM SalesProDetail WHERE salesbillid=@salesbillid ORDER BY slno", conn)
                    cmr1.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
                    Dim dr1 As SqlDataReader
                    ' dr is still open on conn at this point. Running a second reader on the same
                    ' connection therefore depends on the connection string allowing multiple
                    ' active result sets.
                    dr1 = cmr1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows Then
                            Dim kk As Integer = 1
                            While (dr1.Read())
                                ' Serial number left-aligned in 4 characters, description padded
                                ' to 48, then qty, price and amount each right-aligned in 12
                                ' characters by their raw text length. For example, qty 5 gets 11
                                ' spaces before "5".
                                PStr += Replicate(" ", 1) & Format(kk, "0") & Replicate(" ", 4 - kk.ToString.Length) & dr1("description") & Replicate(" ", 48 - dr1("description").ToString.Length) & Replicate(" ", 12 - dr1("qty").ToString.Length) & Format(dr1("qty"), "0") & Replicate(" ", 12 - dr1("price").ToString.Length) & Format(dr1("price"), CSGenDecNos) & Replicate(" ", 12 - dr1("amount").ToString.Length) & Format(dr1("amount"), CSGenDecNos) & vbCrLf
                                ' Running total of quantities, printed in the footer.
                                i += dr1("qty")
                                kk += 1
                                counter += 1
                            End While
                        End If
                    End With
                    PStr += vbCrLf
                    counter += 1
                    PStr += vbCrLf
                    counter += 1

                    For n As Integer = counter To 44 - GetSalesSubBillLine()
                        PStr += vbCrLf
                        counter += 1
                    Next

                    'fill Sales bill additional ledger

                    Dim cmr2 As New SqlCommand("SELECT * FROM SalesProSub WHERE salesbillid=@salesbillid ORDER BY slno", conn)
                    cmr2.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
                    Dim dr2 As SqlDataReader
                    dr2 = cmr2.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr2
                        If dr2.HasRows Then
                            While (dr2.Read())
                                ' Ledger name after a 7-space indent, padded to 66 characters,
                                ' then the amount right-aligned in 12 characters.
                                PStr += Replicate(" ", 7) & dr2("ledgername") & Replicate(" ", 66 - dr2("ledgername").ToString.Length) & Replicate(" ", 12 - dr2("amount").ToString.Length) & Format(dr2("amount"), CSGenDecNos) & vbCrLf
                                counter += 1
                            End While
                        End If
                    End With
                    PStr += vbCrLf
                    counter += 1
                    ' Remarks come from the main row, which is still readable on dr.
                    PStr += Replicate(" ", 7) & dr("remarks") & vbCrLf
                    counter += 1
                    PStr += vbCrLf
                    counter += 1


                    ' Footer: the summed quantity right-aligned in 12 characters after 49 spaces,
                    ' then 11 spaces and the bill amount right-aligned in 12 characters.
                    PStr += Replicate(" ", 49) & Replicate(" ", 12 - i.ToString.Length) & Format(i, "0") & Replicate(" ", 11) & Replicate(" ", 12 - dr("billamount").ToString.Length) & Format(dr("billamount"), CSGenDecNos) & vbCrLf
                    PStr += vbCrLf

                    ' Bill amount spelled out by AmtInWord and printed in upper case.
                    PStr += Replicate(" ", 6) & UCase(AmtInWord(dr("billamount"), True)) & vbCrLf
                    PStr += vbCrLf
                    PStr += vbCrLf
                    PStr += Replicate(" ", 12) & dr("receiptno") & vbCrLf
                    PStr += vbCrLf
                    PStr += Replicate(" ", 42) & dr("packingdetails") & Chr(27) & "F" & vbCrLf


                End With
            End If

        End Using

        ' PStr keeps the same text after this method, as a form-level field.
        TextBox2.Text = PStr

    End Sub

    ''' <summary>
    ''' Returns the SalesProSub row count for the form's SalesBillID, or 0 when no row is read.
    ''' </summary>
    Private Function GetSalesSubBillLine() As Integer
        Dim SSBL As Integer
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connectionString)
            conn.Open()
            Dim cmr As SqlCommand
            cmr = New SqlCommand("SELECT count(*)as RCount FROM SalesProSub WHERE salesbillid=@salesbillid", conn)
            cmr.Parameters.AddWithValue("@salesbillid", SalesBillID)
            Dim dr As SqlDataReader
            dr = cmr.ExecuteReader(CommandBehavior.CloseConnection)

            With dr
                If dr.HasRows Then
                    dr.Read()
                    SSBL = dr("rcount")
                End If
            End With
        End Using
        GetSalesSubBillLine = SSBL
    End Function

    ''' <summary>
    ''' Looks up the party's print name by id. It returns "" when no party row exists.
    ''' </summary>
    Private Function GetPrintName(ByVal ExCustomerID As Integer) As String
        Dim PrintName As String = ""
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connectionString)
            conn.Open()
            Dim cmr As SqlCommand
            cmr = New SqlCommand("SELECT printname FROM partymast WHERE partyid=@partyid", conn)
            cmr.Parameters.AddWithValue("@partyid", ExCustomerID)
            Dim dr As SqlDataReader
            dr = cmr.ExecuteReader(CommandBehavior.CloseConnection)

            With dr
                If dr.HasRows Then
                    dr.Read()
                    PrintName = dr("printname")

                End If
            End With
        End Using
        Return PrintName
    End Function

    ''' <summary>
    ''' Each time the combo gets focus, the sales rep names are reloaded and the list is opened.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        LoadSalesRepNames()
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles ComboBoxEdit1.SelectedIndexChanged
        Dim Led As LedList
        ' A negative index means nothing is selected, so no cast is attempted.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList objects, and their ItemData becomes SalesExID.
        Led = CType(ComboBoxEdit1.Properties.Items.Item(ComboBoxEdit1.SelectedIndex), LedList)
        SalesExID = Led.ItemData
    End Sub

End Class
