' Lists the current company's active suppliers for the current accounting year in a grid, showing
' each supplier's balance, total purchases, contact details and TIN/CST text, and offers refresh,
' Excel export and a printed address report. LoadCustList runs one supplier query and, for each
' row, calls the balance and purchase helpers and AddContact, which opens its own connection.
' AddContact returns the contact text but hands the TIN/CST text back through the TINCST field, so
' LoadCustList reads that field right after the call and clears it before the next row. Export and
' print first check the user's rights, and every close path disposes the form and flushes memory.
Imports System.Configuration
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Public Class SupplierList
    ''' <summary>
    ''' Carries the TIN/CST text from AddContact to the row being filled; it is reset to empty after
    ''' each row so a supplier with neither number does not show the previous supplier's.
    ''' </summary>
    Dim TINCST As String = ""

    ''' <summary>
    ''' Clears and refills the grid and always returns Nothing; it runs on load and on refresh. The
    ''' counter i always matches the row just added, because the grid starts empty and Rows.Add
    ''' appends at the end.
    ''' </summary>
    Private Function LoadCustList()
        DataGridView1.Rows.Clear()
        Dim i As Integer = 0
        Dim ConnectionString As String
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Using connection As New SqlConnection(ConnectionString)
            connection.Open()

            Dim query As String
            ' The inner joins keep only ledgers that have a Supplier party record, sit in the
            ' Sundry Creditors subgroup and have a LedgerMastYear row for the current year, so a
            ' supplier with no year row is left out.
            query = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN " & _
                    "Partymast ON LedgerMast.LedgerID = PartyMast.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = " & _
                    "GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID " & _
                    "WHERE PartyMast.Type='Supplier' and (GrpMast.SubGroup IN ('" & _
                    "Sundry Creditors')) AND (LedgerMastYear.Year = @Year) AND (LedgerMast.Active ='True') " & _
                    "AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"
            Dim command = New SqlCommand(query, connection)
            ' An empty string is sent instead of Nothing when no current year is set.
            command.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            command.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader = command.ExecuteReader

            If reader.HasRows Then
                With DataGridView1
                    While reader.Read
                        .Rows.Add()
                        .Item("SupplierNameCol", i).Value = reader("ledgername")
                        .Item("LedgerIDCol", i).Value = reader("ledgerid")
                        ' Each pass over the returned pairs overwrites the same cell, so only the
                        ' last pair is shown: the key formatted with CSGenDecNos, then a space,
                        ' then the value.
                        Dim Balances = CurBalance.CurLedBalance(reader("ledgerid"), CSToDate, CurAcYear)
                        For Each kvp In Balances
                            .Item("CurBalanceCol", i).Value = Format(kvp.Key, CSGenDecNos) & " " &
                                                           kvp.Value
                        Next
                        .Item("TotPurCol", i).Value = Format(TotalPurchaseOfSupplier(reader("ledgerid")), CSGenDecNos)
                        ' AddContact must run before the next line, because it is what fills
                        ' TINCST for this supplier.
                        .Item("ContactCol", i).Value = AddContact(reader("ledgerid"), reader("ledgername"))
                        .Item("TINCSTCol", i).Value = TINCST
                        i += 1
                        TINCST = ""
                    End While
                End With
            End If
            ' Clearing the current cell leaves no row highlighted after a load.
            DataGridView1.CurrentCell = Nothing
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads only the first partymast row that matches ledger id, name and company, and builds
    ''' multi-line text in which each non-empty part is added after a space and a carriage return.
    ''' With no matching row it returns an empty string and leaves TINCST unchanged. If the street
    ''' is empty, the text begins with that space and return.
    ''' </summary>
    Private Function AddContact(ByVal LedID As Integer, ByVal LedName As String) As String
        Dim ConnectionString As String
        Dim Cont As String = ""
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        Using connection As New SqlConnection(ConnectionString)
            connection.Open()
            Dim query As String
            query = "SELECT street, area, place, pincode, phone, mobile, fax, email, tin, cst FROM partymast" & _
                    " WHERE ledgerid=@LedID and name=@LedName and compid=@CompID"
            Dim command = New SqlCommand(query, connection)
            command.Parameters.AddWithValue("@LedID", LedID)
            command.Parameters.AddWithValue("@LedName", If(LedName, ""))
            command.Parameters.AddWithValue("@CompID", MyCompanyID)
            Using reader = command.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    If reader("Street") <> "" Then Cont = reader("Street")
                    If reader("area") <> "" Then Cont = Cont & " " & vbCr & reader("Area")
                    ' Place and pincode share one line, joined by " - ".
                    If reader("place") <> "" Then Cont = Cont & " " & vbCr & _
                                                         reader("place") & " - " & _
                                                         reader("pincode")
                    If reader("phone") <> "" Then Cont = Cont & " " & vbCr & _
                                                         "Phone : " & _
                                                         reader("phone")
                    If reader("mobile") <> "" Then Cont = Cont & " " & vbCr & _
                                                         "Mobile : " & _
                                                         reader("mobile")
                    If reader("fax") <> "" Then Cont = Cont & " " & vbCr & _
                                                         "Fax : " & _
                                                         reader("fax")
                    If reader("email") <> "" Then Cont = Cont & " " & vbCr & _
                                                         "Email : " & _
                                                         reader("email")
                    ' TIN replaces whatever TINCST held, and CST is appended after it, so a CST
                    ' without a TIN gives text that starts with a space and a return.
                    If reader("tin") <> "" Then TINCST = "TIN : " & _
                                                         reader("tin")
                    If reader("cst") <> "" Then TINCST = TINCST & " " & vbCr & _
                                                         "CST : " & _
                                                         reader("cst")
                End If
            End Using
        End Using
        Return Cont
    End Function

    ''' <summary>
    ''' This button, the Exit menu item, closing the form and Escape all dispose the form and then
    ''' call FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub SupplierList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub SupplierList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = FText("Supplier List")
        LoadCustList()
    End Sub

    ''' <summary>
    ''' The tooltip repeats the whole cell value, so multi-line contact text can be read without
    ''' widening the column; the header row (index -1) is skipped.
    ''' </summary>
    Private Sub DataGridView1_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        If e.RowIndex >= 0 Then
            DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before the base call, so it never moves focus. Escape disposes
    ''' the form and still passes the key on to the base method.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens a visible Excel workbook and writes the company name in row 1, a title in row 3,
    ''' headers in row 5 and data from row 6. The last grid column is never exported.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim row As Integer = 0
        Dim col As Integer = 0

        Dim xla As Excel.Application
        xla = CType(CreateObject("Excel.Application"), Excel.Application)
        xla.Visible = True
        Dim xlw As Excel.Workbook
        xlw = xla.Workbooks.Add
        Dim xls As Excel.Worksheet
        xls = CType(xlw.ActiveSheet, Excel.Worksheet)


        Dim RowIndx As Integer = 1
        ' With 7 grid columns, the title merges A to E (ColumnCount - 2 cells), while six columns,
        ' A to F, are exported.
        With xls.Range("A" & RowIndx, "A" & RowIndx).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        RowIndx += 2
        With xls.Range("A" & RowIndx, "A" & RowIndx).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "SUPPLIER CONTACT & CUR.YEAR BALANCE LIST..."
        End With

        RowIndx += 2
        ' The shading width of ColumnCount - 1 cells matches the header cells written below it.
        With xls.Range("A" & RowIndx, "A" & RowIndx).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        For col = 0 To DGV.ColumnCount - 2
            xls.Cells(RowIndx, col + 1).value = DGV.Columns(col).HeaderText
        Next
        RowIndx += 1
        With DGV
            For row = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 2
                    ' Trim turns each cell value into text before it goes into the sheet.
                    xls.Cells(row + RowIndx, col + 1).value = Trim(.Item(col, row).Value)
                Next
            Next
        End With
        ' The letters A to E and D to E assume the current column order. After the loop, row
        ' equals RowCount, so with 10 suppliers the border covers 11 rows starting at the header.
        With xls.Range("A" & RowIndx - 1, "E" & RowIndx - 1).Resize(row + 1)
            .Borders.Weight = 2
        End With
        ' Spans row + 2 rows from the header, so with 10 suppliers it covers 12 rows, one more
        ' than the border.
        With xls.Range("D" & RowIndx - 1, "E" & RowIndx - 1).Resize(row + 2)
            .NumberFormat = "0.00"
        End With
        With xls.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            .EntireColumn.AutoFit()
        End With

        ' Handing control to the user keeps Excel open after the three references below are
        ' dropped; the code never calls Quit.
        xla.UserControl = True
        xla.WindowState = Excel.XlWindowState.xlNormal

        xla = Nothing
        xlw = Nothing
        xls = Nothing
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        LoadCustList()
    End Sub

    ''' <summary>
    ''' The Refresh menu item simply clicks the refresh button.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' The Print List menu item starts the Excel export (ToolStripButton1), not the report print.
    ''' </summary>
    Private Sub PrintListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Requires the RPrint right, then loads the address report from the Reports folder under the
    ''' startup path. Saved data is turned off, so the report reads from the database.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt.FileName = System.Windows.Forms.Application.StartupPath & "\Reports\ReportPartyAdd.rpt"
        rpt.ReportOptions.EnableSaveDataWithReport = False
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' Set Database and Table Logon Info
        For Each myTable In rpt.Database.Tables
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo.ServerName = GetServerName()
            myTableLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()
            ' Only the exact server name ".\SQLEXPRESS" uses Windows integrated security with
            ' blank credentials; any other name, including other spellings of a local instance,
            ' uses the stored SQL login.
            If myTableLogonInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                myTableLogonInfo.ConnectionInfo.Password = ""
                myTableLogonInfo.ConnectionInfo.UserID = ""
                myTableLogonInfo.ConnectionInfo.IntegratedSecurity = True
            Else
                myTableLogonInfo.ConnectionInfo.Password = SQLPassword
                myTableLogonInfo.ConnectionInfo.UserID = SQLUserName
                myTableLogonInfo.ConnectionInfo.IntegratedSecurity = False
            End If
            myTable.ApplyLogOnInfo(myTableLogonInfo)
        Next
        ' RptForm is shown without blocking, so this form stays usable while the report is open.
        With RptForm
            .Text = "SUPPLIER ADDRESS PRINT"
            ' This formula filters on the supplier type, the current company and active suppliers,
            ' without the year condition used for the grid.
            .CrystalReportViewer1.SelectionFormula = " {PartyMast.Type}='Supplier' AND {PartyMast.CompID}=" & MyCompanyID & " AND {PartyMast.Active}=True"
            .CrystalReportViewer1.ReportSource = rpt
            .Show()
        End With

    End Sub
End Class
