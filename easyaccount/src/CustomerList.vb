' Lists the current company's active customers in the Sundry Debtors subgroup for the current
' accounting year, one grid row each, with current balance, total sales, a contact block and
' TIN/CST text. LoadCustList runs on load and on refresh and calls AddContact once per row.
' AddContact returns the address text and also sets the class field TINCST, which LoadCustList
' copies into the row and then clears. The grid can be exported to Excel, or a customer address
' report opened in a Crystal Reports viewer, and each is gated by a HaveRight check. Closing, the
' exit commands and Escape all dispose the form and call FlushMemory.
Imports System.Collections.Generic
Imports System.Configuration
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class CustomerList
    ''' <summary>
    ''' Shared between AddContact, which fills it, and LoadCustList, which copies it into the
    ''' current row and then resets it to empty.
    ''' </summary>
    Dim TINCST As String = ""
    ''' <summary>
    ''' Always returns Nothing, and callers ignore the result. Because the grid is cleared first,
    ''' the counter i stays equal to the index of the row just added.
    ''' </summary>
    Private Function LoadCustList()
        DataGridView1.Rows.Clear()
        Dim i As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(MyConnectionString)
            Dim strSql As String
            cn.Open()
            ' The inner join on LedgerMastYear drops any ledger that has no row for the current
            ' year. A ledger with several matching PartyMast rows appears once per match.
            strSql = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
                        "FROM LedgerMast INNER JOIN " & _
                                            "Partymast ON LedgerMast.LedgerID = PartyMast.LedgerID INNER JOIN " & _
                            "GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN " & _
                            "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                    "WHERE PartyMast.Type='Customer' and " & _
                    "(GrpMast.SubGroup IN ('Sundry Debtors')) AND (LedgerMast.Active ='True') AND " & _
                    "(LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) " & _
                    "ORDER BY LedgerMast.LedgerName"

            Dim sqlcmd As New SqlCommand(strSql, cn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' A parameter whose value is Nothing is treated as not supplied, so If passes an empty
            ' string in its place.
            sqlcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr As SqlDataReader = sqlcmd.ExecuteReader()
            If dr.HasRows Then
                While dr.Read
                    With DataGridView1
                        .Rows.Add()
                        .Item("customernamecol", i).Value = dr("ledgername")
                        .Item("ledgeridcol", i).Value = dr("ledgerid")

                        ' Every pair returned is written to the same cell, so only the last one
                        ' stays visible. For example, if two pairs are returned, the second one is
                        ' what the user sees.
                        Dim CurBal = CurBalance.CurLedBalance(dr("ledgerid"), CSToDate, CurAcYear)
                        For Each d As KeyValuePair(Of Decimal, String) In CurBal
                            .Item("curbalancecol", i).Value = Format(d.Key, CSGenDecNos) & " " & d.Value
                        Next

                        .Item("totsalescol", i).Value = Format(TotalSalesOfcustomer(dr("ledgerid")), CSGenDecNos)
                        ' AddContact must run before the TIN/CST cell below is filled, because it
                        ' is what sets TINCST for this customer.
                        .Item("contactcol", i).Value = AddContact(dr("ledgerid"), dr("ledgername"))
                        .Item("tincstcol", i).Value = TINCST
                        i += 1
                    End With
                    ' Without this reset, a customer with no TIN and no CST would show the
                    ' previous customer's values, since AddContact only assigns TINCST when those
                    ' fields are non-empty.
                    TINCST = ""
                End While
            End If
            ' Clearing the current cell leaves no cell selected after a load or refresh.
            DataGridView1.CurrentCell = Nothing
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a multi-line contact string from the PartyMast row that matches the ledger id, name
    ''' and company. Street comes first with no prefix. Each later non-empty field is appended after
    ''' a space and a carriage return, and pincode is shown only when place is present. For example,
    ''' street "S" and phone "P" give "S", vbCr, "Phone : P". If no row matches, the result is empty
    ''' and TINCST is left untouched.
    ''' </summary>
    Private Function AddContact(ByVal LedID As Integer, ByVal LedName As String) As String
        AddContact = ""
        Dim Connection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(Connection)
            cn.Open()
            Dim strsql As String = "SELECT street, area, place, pincode, phone, mobile, fax, email, tin, cst " & _
                                "FROM partymast WHERE ledgerid=@LedID and name=@Name and compid=@CompID"
            Dim cmd As New SqlCommand(strsql, cn)
            cmd.Parameters.AddWithValue("@LedID", LedID)
            cmd.Parameters.AddWithValue("@Name", If(LedName, ""))
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            Try
                If dr.HasRows Then
                    dr.Read()
                    If dr("street") <> "" Then
                        AddContact = dr("street")
                    End If
                    If dr("area") <> "" Then
                        AddContact = AddContact & " " & vbCr & dr("Area")
                    End If
                    If dr("place") <> "" Then
                        AddContact = AddContact & " " & vbCr & dr("place") & " - " & dr("pincode")
                    End If
                    If dr("phone") <> "" Then
                        AddContact = AddContact & " " & vbCr & "Phone : " & dr("phone")
                    End If
                    If dr("mobile") <> "" Then
                        AddContact = AddContact & " " & vbCr & "Mobile : " & dr("mobile")
                    End If
                    If dr("fax") <> "" Then
                        AddContact = AddContact & " " & vbCr & "Fax : " & dr("fax")
                    End If
                    If dr("email") <> "" Then
                        AddContact = AddContact & " " & vbCr & "Email : " & dr("email")
                    End If
                    ' The TIN and CST values go into TINCST rather than the returned text, so they
                    ' land in their own grid column.
                    If dr("tin") <> "" Then
                        TINCST = "TIN : " & dr("tin")
                    End If
                    If dr("cst") <> "" Then
                        TINCST = TINCST & " " & vbCr & "CST : " & dr("cst")
                    End If
                End If
            Finally
                ' The reader is disposed here, and the connection is closed when the Using block
                ' ends.
                If dr IsNot Nothing Then dr.Dispose()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Both exit commands and closing the form follow the same path: dispose the form, then call
    ''' FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub CustomerList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub CustomerList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Customer Outstanding List")
        LoadCustList()
    End Sub
    ''' <summary>
    ''' Header cells have a row index of -1 and are skipped. For data cells, the tooltip shows the
    ''' full value, which helps with multi-line contact text in a narrow column.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        If e.RowIndex < 0 Then Return
        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
    End Sub
    ''' <summary>
    ''' Turning Tab into Keys.None before calling the base method stops Tab from moving focus.
    ''' Escape closes the form the same way the exit commands do.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub
    ''' <summary>
    ''' Sheet layout: row 1 holds the company name, row 3 the title, row 5 the highlighted headers,
    ''' and data starts at row 6. Both loops stop at ColumnCount - 2, so the last grid column is
    ''' never exported.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim myapp As New Microsoft.Office.Interop.Excel.Application
        myapp.Visible() = True
        Dim mybook As Microsoft.Office.Interop.Excel.Workbook = myapp.Workbooks.Add
        Dim mysheet As Microsoft.Office.Interop.Excel.Worksheet = mybook.ActiveSheet
        Dim r As Integer = 1
        'Company Name Print----->
        With mysheet.Range("A" & r, "A" & r).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        r = r + 2
        'Outstanding List of ------->
        With mysheet.Range("A" & r, "A" & r).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "CUSTOMER CONTACT & CUR.YEAR BALANCE LIST..."
        End With
        r = r + 2
        With mysheet.Range("A" & r, "A" & r).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        For i = 0 To DGV.ColumnCount - 2
            mysheet.Cells(r, i + 1).value = DGV.Columns(i).HeaderText
        Next
        r = r + 1
        With DGV
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 2
                    ' Rows are written at offset r, so grid row 0 lands directly under the header
                    ' row.
                    mysheet.Cells(i + r, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next

        End With 'OTHER DATA...
        ' After the loop, i equals RowCount. With 10 rows, r is 6 and the bordered range covers
        ' rows 5 to 15.
        With mysheet.Range("A" & r - 1, "E" & r - 1).Resize(i + 1)
            .Borders.Weight = 2
        End With
        ' This range starts at the header row and is one row taller than the bordered range. With
        ' 10 rows it covers rows 5 to 16.
        With mysheet.Range("D" & r - 1, "E" & r - 1).Resize(i + 2)
            .NumberFormat = "0.00"
        End With
        With mysheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            .EntireColumn.AutoFit()
        End With
        ' Handing control to the user keeps Excel open after this method returns. The window is
        ' then minimized, leaving the form in front.
        myapp.UserControl = True
        myapp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Refresh simply rebuilds the whole grid from the database.
        LoadCustList()
    End Sub

    Private Sub PrintListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
        ' This simulates a click on the Excel export button, so the print menu item gets the same
        ' RExcel rights check and export.
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens ReportPartyAdd.rpt from the Reports folder beside the executable. Before the report is
    ''' shown, every table's connection is pointed at the configured server and database.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim rpt As New ReportDocument()
        rpt.FileName = Application.StartupPath & "\Reports\ReportPartyAdd.rpt"
        Dim logoninfo As TableLogOnInfo
        ' Turning off saved data makes the report query the database instead of showing data
        ' stored in the report file.
        rpt.ReportOptions.EnableSaveDataWithReport = False
        For Each tbl As Table In rpt.Database.Tables
            logoninfo = tbl.LogOnInfo
            logoninfo.ConnectionInfo.ServerName = GetServerName()
            logoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
            ' The local SQLEXPRESS instance uses Windows integrated security, while any other
            ' server uses the stored SQL user name and password.
            If logoninfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                logoninfo.ConnectionInfo.Password = ""
                logoninfo.ConnectionInfo.UserID = ""
                logoninfo.ConnectionInfo.IntegratedSecurity = True
            Else
                logoninfo.ConnectionInfo.Password = SQLPassword
                logoninfo.ConnectionInfo.UserID = SQLUserName
                logoninfo.ConnectionInfo.IntegratedSecurity = False
            End If
            tbl.ApplyLogOnInfo(logoninfo)
        Next
        With RptForm
            .Text = "CUSTOMER ADDRESS PRINT"
            ' The report filters on party type, the current company and active customers, not on
            ' year.
            .CrystalReportViewer1.SelectionFormula = " {PartyMast.Type}='Customer' AND {PartyMast.CompID}=" & MyCompanyID & " AND {PartyMast.Active}=True"
            ' The report source is set after the selection formula and log-on details, then the
            ' shared RptForm is shown without blocking this form.
            .CrystalReportViewer1.ReportSource = rpt
            .Show()
        End With
    End Sub
End Class
