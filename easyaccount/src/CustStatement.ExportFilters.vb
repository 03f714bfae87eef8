' Adds printing, saving and export actions to the customer statement form, and refills its
' customer list from the database as filters change. DosHeader and TableDosHeader build plain-text
' report headings from the company name and, for DosHeader, the address and the date picked in
' DateEdit1. Customer filters by agent, line or place each clear CheckedListBoxControl1 and refill
' it with ledger IDs and names from a parameterised query scoped to MyCompanyID. The pending-bills
' grid DGVPendBills is shown or hidden by RadioGroup4 and exported to a new Excel workbook. Print
' and Excel export run only after HaveRight grants the matching right for this form.
Imports System.Data.sqlclient
Imports System.Configuration
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop


Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds a seven-line heading: a blank line, the company name, the address, a blank line, a
    ''' rule, a blank line and the date line. Each text line is passed to FT with 2 and 80 before
    ''' its newline is added.
    ''' </summary>
    Private Function DosHeader() As String
        Dim MySource As String = ""
        Dim Bd As String

        Dim CompanyName As String
        ' The upper-cased company name is wrapped in the control characters Chr(14) and Chr(18),
        ' so they stay with the name when it goes through FT.
        CompanyName = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)

        MySource = MySource & vbNewLine
        Bd = FT(2, CompanyName, 80) & vbNewLine
        MySource = MySource & Bd
        Bd = FT(2, CurBalance.GetCompanyAddress, 80) & vbNewLine
        MySource = MySource & Bd
        MySource = MySource & vbNewLine
        ' The rule is indented by 10 spaces and followed by 60 '=' signs, so the line is 70
        ' characters wide before its newline.
        Bd = CurBalance.Replicate(" ", 10) & CurBalance.Replicate("=", 60) & vbNewLine
        MySource = MySource & Bd & vbNewLine
        ' The 50-space indent pushes "DATE :" to the right-hand side. The date comes from
        ' DateEdit1 in the company's CSDateFormat, not from today's date.
        Bd = CurBalance.Replicate(" ", 50) & "DATE :" & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & vbNewLine
        MySource = MySource & Bd & vbNewLine
        Return MySource
    End Function


    ''' <summary>
    ''' Shorter heading than DosHeader: a blank line and the company name line only, with no
    ''' address, rule or date.
    ''' </summary>
    Private Function TableDosHeader() As String
        Dim Bd As String
        Dim MySource As String = ""
        Dim CompanyName As String
        CompanyName = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        MySource = MySource & vbNewLine
        Bd = FT(2, CompanyName, 80) & vbNewLine
        MySource = MySource & Bd
        Return MySource
    End Function


    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        ' Moves the user on to the next box once the text reaches exactly 70 characters and the
        ' caret sits at the end. Editing text earlier in a full box does not jump focus. The focus
        ' chain is TextEdit1 to TextEdit7.
        If Len(TextEdit1.Text) = 70 AndAlso TextEdit1.SelectionStart = 70 Then
            TextEdit2.Focus()
            TextEdit2.SelectionStart = 0
        End If
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' The right is checked under this form's Name, so renaming the form changes which
        ' permission entry is consulted.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        Else

            ' Prints the fixed file LBText.txt in the temp folder through the shell print command, not the text
            ' shown in TextBox2. The window is hidden, no error is shown and the call does not
            ' wait.
            Dim oCmd As New Process 'Declare New Process  
            oCmd.StartInfo.FileName = "cmd.exe"
            ' "/c" makes cmd run the print command and then exit. The path is quoted so a temp
            ' folder with spaces stays one argument.
            oCmd.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
            oCmd.StartInfo.UseShellExecute = False
            oCmd.StartInfo.ErrorDialog = False 'ignore any error
            oCmd.StartInfo.WindowStyle = ProcessWindowStyle.Hidden 'so we don't see anything 
            oCmd.Start() 'Start

        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim writeStream As StreamWriter = Nothing
        Dim WriteFileName As String = ""
        Try
            With SaveFileDialog1
                ' Suggests the form name followed by today's date in ddMMyyyy form. The filter
                ' offers .txt files.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    WriteFileName = .FileName
                    ' Writes the TextBox2 text exactly as shown. Cancelling the dialog leaves
                    ' writeStream as Nothing, so Finally has nothing to close.
                    writeStream = New StreamWriter(.FileName)
                    writeStream.Write(TextBox2.Text)
                End If
            End With
        Catch ex As Exception
            ' Any failure while creating or writing the file is shown as a message box. Finally
            ' still closes a stream that was opened.
            MessageBox.Show(ex.Message)
        Finally
            If writeStream IsNot Nothing Then
                writeStream.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl3.Visible = False
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        ' Same auto-advance as TextEdit1, but at 75 characters. It moves focus to TextEdit3 with
        ' the caret at the start.
        If Len(TextEdit2.Text) = 75 AndAlso TextEdit2.SelectionStart = 75 Then
            TextEdit3.Focus()
            TextEdit3.SelectionStart = 0
        End If
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        If Len(TextEdit3.Text) = 75 AndAlso TextEdit3.SelectionStart = 75 Then
            TextEdit4.Focus()
            TextEdit4.SelectionStart = 0
        End If
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        If Len(TextEdit4.Text) = 75 AndAlso TextEdit4.SelectionStart = 75 Then
            TextEdit5.Focus()
            TextEdit5.SelectionStart = 0
        End If
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged
        If Len(TextEdit5.Text) = 75 AndAlso TextEdit5.SelectionStart = 75 Then
            TextEdit6.Focus()
            TextEdit6.SelectionStart = 0
        End If
    End Sub

    Private Sub TextEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.EditValueChanged
        If Len(TextEdit6.Text) = 75 AndAlso TextEdit6.SelectionStart = 75 Then
            TextEdit7.Focus()
            TextEdit7.SelectionStart = 0
        End If
    End Sub


    ''' <summary>
    ''' Index 0 hides and empties the pending-bills grid and its export button. Index 1 shows them
    ''' and sizes the grid to GroupControl2's width. Any other index changes nothing.
    ''' </summary>
    Private Sub RadioGroup4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup4.SelectedIndexChanged
        If RadioGroup4.SelectedIndex = 0 Then
            DGVPendBills.Visible = False
            DGVPendBills.Rows.Clear()
            ToolStripButton3.Visible = False
        ElseIf RadioGroup4.SelectedIndex = 1 Then
            DGVPendBills.Visible = True
            DGVPendBills.Width = GroupControl2.Width
            ToolStripButton3.Visible = True
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        Else
            ExportExcel()
        End If
    End Sub

    ''' <summary>
    ''' Opens a visible new Excel instance and workbook, then fills the active sheet from the top.
    ''' Row 1 holds the company name and row 3 the title. Row 5 holds the column headings, and grid
    ''' rows follow from row 6. The last two grid columns are never exported. For example, with 8
    ''' grid columns, indexes 0 to 5 are written, so 6 sheet columns are used.
    ''' </summary>
    Private Sub ExportExcel()
        Dim RowIndex As Integer = 0
        Dim ColumnIndex As Integer = 0

        Dim DateCell As Date


        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim Rng As Microsoft.Office.Interop.Excel.Range

        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlApp.Visible = True


        xlWorkBook = xlApp.Workbooks.Add()
        xlWorkSheet = CType(xlWorkBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)


        Dim Ro As Integer = 1

        With xlWorkSheet
            'CompanyNameHeading  
            Rng = .Range("A" & Ro, "A" & Ro).Resize(, DGVPendBills.ColumnCount - 2)
            Rng.Font.Bold = True
            Rng.Font.Size = 16
            Rng.HorizontalAlignment = -4108
            Rng.VerticalAlignment = -4108
            Rng.Merge()
            Rng.Value = MyCompanyName
            Rng = Nothing

            Ro = Ro + 2
            Rng = .Range("A" & Ro, "A" & Ro).Resize(, DGVPendBills.ColumnCount - 2)
            Rng.Font.Bold = True
            Rng.Font.Size = 12
            Rng.VerticalAlignment = -4108
            Rng.Merge()
            Rng.Value = "PENDING BILLWISE CUSTOMER BALANCE DETAILS..."
            Rng = Nothing

            Ro = Ro + 2

            'HEADING
            Rng = .Range("A" & Ro, "A" & Ro).Resize(, DGVPendBills.ColumnCount - 2)
            Rng.Font.Bold = True
            Rng.Interior.ColorIndex = 36
            Rng = Nothing

            ' Grid column index c goes to sheet column c + 1. The loop stops at ColumnCount - 3 to
            ' drop the last two grid columns.
            For ColumnIndex = 0 To DGVPendBills.ColumnCount - 3
                .Cells(Ro, ColumnIndex + 1).value = DGVPendBills.Columns(ColumnIndex).HeaderText
            Next
            Ro = Ro + 1
            'HEADING

            With DGVPendBills
                For RowIndex = 0 To .RowCount - 1
                    For ColumnIndex = 0 To .ColumnCount - 3
                        ' Grid column 1 is treated as a date. A non-blank value is parsed with
                        ' CDate and written back as text in dd/MMM/yyyy form. A blank value is
                        ' written trimmed, as an empty string.
                        If ColumnIndex = 1 Then
                            If Trim(.Item(ColumnIndex, RowIndex).Value) <> "" Then
                                DateCell = CDate(Format(CDate(.Item(ColumnIndex, RowIndex).Value), "dd/MMM/yyyy"))
                                xlWorkSheet.Cells(RowIndex + Ro, ColumnIndex + 1) = Format(DateCell, "dd/MMM/yyyy")
                            Else
                                xlWorkSheet.Cells(RowIndex + Ro, ColumnIndex + 1) = Trim(.Item(ColumnIndex, RowIndex).Value).ToString
                            End If
                        Else
                            xlWorkSheet.Cells(RowIndex + Ro, ColumnIndex + 1) = Trim(.Item(ColumnIndex, RowIndex).Value)
                        End If
                    Next
                Next
            End With

            ' After the loop RowIndex equals RowCount, so RowIndex + 1 rows cover the heading row
            ' plus every data row. For example, 3 grid rows give a 4-row bordered block. The
            ' border runs over fixed columns A to I.
            Rng = .Range("A" & Ro - 1, "I" & Ro - 1).Resize(RowIndex + 1, )
            Rng.Borders.Weight = 2

            ' Columns D to F over the same rows are right-aligned and given the company's
            ' CSGenDecNos number format.
            Rng = .Range("D" & Ro - 1, "F" & Ro - 1).Resize(RowIndex + 1, )
            Rng.HorizontalAlignment = -4152
            Rng.NumberFormat = CSGenDecNos

            Rng = .Range("A1", "A1").Resize(, DGVPendBills.ColumnCount - 1)
            Rng.EntireColumn.AutoFit()
        End With

        ' UserControl leaves Excel open for the user after this method returns. The .NET
        ' references are then dropped without closing the workbook.
        xlApp.UserControl = True
        xlApp.WindowState = -4140
        Rng = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' A negative index means nothing is selected, so the method returns before clearing the
        ' customer list.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim oitem As LedList = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        AgentID = oitem.ItemData

        CheckedListBoxControl1.Items.Clear()

        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(constring)
            MyConnection.Open()
            ' Lists each customer who has at least one sales bill with the chosen agent in the
            ' current company. GROUP BY removes duplicates when a customer has several bills, and
            ' names come back in alphabetical order.
            Dim Sql As String = "SELECT LedgerMast.LedgerName, LedgerMast.LedgerID, SalesBillMain.AgentID FROM SalesBillMain INNER JOIN LedgerMast ON SalesBillMain.LedgerID = LedgerMast.LedgerID WHERE SalesBillMain.AgentID = @AgentID AND (SalesBillMain.CompID = @CompID) GROUP BY LedgerMast.LedgerName, LedgerMast.LedgerID, SalesBillMain.AgentID ORDER BY LedgerMast.LedgerName"

            Dim cmd As New SqlClient.SqlCommand(Sql, MyConnection)
            cmd.Parameters.AddWithValue("@AgentID", AgentID)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)

            Dim objsdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

            If objsdr.HasRows Then
                With objsdr
                    Do While .Read
                        ' Each item stores the ledger ID as its value and shows the ledger name.
                        CheckedListBoxControl1.Items.Add(.Item("ledgerid"), .Item("ledgername"))
                    Loop
                End With
            End If

        End Using
    End Sub


    ''' <summary>
    ''' Fills the customer list with Sundry Debtors ledgers for the current accounting year whose
    ''' party line equals the text in ComboBoxEdit1. The list is cleared first, so no matching rows
    ''' leaves it empty.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        CheckedListBoxControl1.Items.Clear()
        Dim SqlString As String
        Dim mysqlreader As SqlClient.SqlDataReader

        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(constring)
            MyConnection.Open()
            SqlString = "SELECT LedgerMast.LedgerName, LedgerMastYear.LedgerID " & _
                        "FROM LedgerMast INNER JOIN " & _
                        "GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN " & _
                        "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN " & _
                        "partymast ON PartyMast.LedgerID=LEdgerMastYEar.LedgerID " & _
                        "WHERE partymast.line=@Line and (GrpMast.SubGroup = 'Sundry Debtors') AND (LedgerMastYear.Year =@Year) " & _
                        "AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"

            Dim cmd As New SqlClient.SqlCommand(SqlString, MyConnection)
            cmd.Parameters.AddWithValue("@Line", Me.ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection closes the connection when the reader is closed. The Using block
            ' also disposes the connection when the method leaves it.
            mysqlreader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With mysqlreader
                If .HasRows Then
                    Do While .Read
                        CheckedListBoxControl1.Items.Add(.Item("ledgerid"), .Item("ledgername"))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Works like the line filter, but matches partymast.place against the text in ComboBoxEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        CheckedListBoxControl1.Items.Clear()
        Dim SqlString As String
        Dim mysqlreader As SqlClient.SqlDataReader
        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(constring)
            MyConnection.Open()
            SqlString = "SELECT LedgerMast.LedgerName, LedgerMastYear.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN partymast ON PartyMast.LedgerID=LEdgerMastYEar.LedgerID WHERE partymast.place=@Place and (GrpMast.SubGroup = 'Sundry Debtors') AND (LedgerMastYear.Year =@Year) AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlClient.SqlCommand(SqlString, MyConnection)
            cmd.Parameters.AddWithValue("@Place", Me.ComboBoxEdit2.Text)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            mysqlreader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With mysqlreader
                If .HasRows Then
                    Do While .Read
                        CheckedListBoxControl1.Items.Add(.Item("ledgerid"), .Item("ledgername"))
                    Loop
                End If
            End With
        End Using
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' Any change of RadioGroup1 reloads the customer list through LoadCustomers.
        LoadCustomers()
    End Sub
End Class
