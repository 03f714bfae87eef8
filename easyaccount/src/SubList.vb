' Shows contractor parties under the Sundry Creditors group for the current company and year in a
' grid, and can export that grid to a new Excel workbook. LoadCustList runs one query for the
' party list, then per row calls CurBalance.CurLedBalance, TotalPurchaseOfSupplier and AddContact.
' AddContact returns the address text and also leaves TIN/CST text in the TINCST field, which
' LoadCustList reads and then clears, so that call must come first. Load and both refresh commands
' rebuild the grid, and the Excel export requires the "RExcel" right.
Imports Microsoft.Office.Interop

Public Class SubList

    ''' <summary>
    ''' Per-row scratch text filled by AddContact and copied into the tincstcol cell by
    ''' LoadCustList, which resets it to empty after each row.
    ''' </summary>
    Dim TINCST As String = ""

    Private Function LoadCustList()

        ' Clearing first keeps a refresh from adding duplicate rows, and lets recno match the
        ' index of each row added below.
        Me.DataGridView1.Rows.Clear()
        Dim recno As Integer = 0
        Dim strconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using objCon As New SqlClient.SqlConnection(strconnection)
            objCon.Open()
            ' The join with LedgerMastYear keeps only ledgers that have a row for CurAcYear, and
            ' only active ones of this company are listed, sorted by name.
            Dim strCommand As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN Partymast ON LedgerMast.LedgerID = PartyMast.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE PartyMast.Type='Contractor' AND (LedgerMastYear.Year = @Year) and (GrpMast.SubGroup IN ('Sundry Creditors')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"
            Dim sqlComm As New SqlClient.SqlCommand(strCommand, objCon)
            sqlComm.Parameters.AddWithValue("@Year", CurAcYear)
            sqlComm.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim sqlReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader()
            If sqlReader.HasRows Then
                Do While sqlReader.Read
                    With Me.DataGridView1
                        .Rows.Add()
                        .Item("contractornamecol", recno).Value = sqlReader("ledgername")
                        .Item("ledgeridcol", recno).Value = sqlReader("ledgerid")

                        ' If the dictionary holds several entries, each overwrites the cell, so
                        ' the last one written stays; if it is empty, the balance cell stays
                        ' blank.
                        Dim OB As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(sqlReader("ledgerid"), CSToDate, CurAcYear)

                        For Each item As KeyValuePair(Of Decimal, String) In OB
                            .Item("curbalancecol", recno).Value = Format(item.Key, CSGenDecNos) & " " & item.Value
                        Next
                        .Item("totsubcol", recno).Value = Format(TotalPurchaseOfSupplier(sqlReader("ledgerid")), CSGenDecNos)
                        ' AddContact must run before tincstcol is filled, because it is what sets
                        ' TINCST for this party.
                        .Item("contactcol", recno).Value = AddContact(sqlReader("ledgerid"), sqlReader("ledgername"))
                        .Item("tincstcol", recno).Value = TINCST
                        recno = recno + 1
                    End With
                    ' Without this reset, a party with no TIN or CST would show the previous
                    ' party's values.
                    TINCST = ""
                Loop
            End If
            ' Leaves the grid with no current cell after loading.
            Me.DataGridView1.CurrentCell = Nothing
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds a multi-line contact text from the first matching party row; it returns an empty
    ''' string when no row matches, and as a side effect sets TINCST.
    ''' </summary>
    Private Function AddContact(ByVal LedID As Integer, ByVal LedName As String) As String
        Dim addr As String = ""
        Dim strconnection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using objCon As New SqlClient.SqlConnection(strconnection)
            objCon.Open()

            Dim strCommand As String = "SELECT partymast.street, partymast.area, partymast.place, partymast.pincode, partymast.phone, partymast.mobile, partymast.fax, partymast.email, partymast.tin, partymast.cst FROM partymast INNER JOIN ledgermastyear ON partymast.ledgerid=ledgermastyear.ledgerid WHERE partymast.ledgerid=@LedID and partymast.name=@LedName and partymast.compid=@CompID and ledgermastyear.year=@Year"

            Dim sqlComm As New SqlClient.SqlCommand(strCommand, objCon)
            sqlComm.Parameters.AddWithValue("@LedID", LedID)
            ' A Nothing name is sent as an empty string, which then only matches parties whose
            ' name is empty.
            sqlComm.Parameters.AddWithValue("@LedName", If(LedName, ""))
            sqlComm.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlComm.Parameters.AddWithValue("@Year", CurAcYear)
            Using sqlReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                If sqlReader.HasRows Then
                    sqlReader.Read()
                    If sqlReader("street") <> "" Then addr = sqlReader("street")
                    If sqlReader("area") <> "" Then addr = addr + " " & vbCr & sqlReader("Area")
                    ' Place and pincode share one line, e.g. place "Town" with pincode "600001"
                    ' gives "Town - 600001".
                    If sqlReader("place") <> "" Then addr = addr + " " & vbCr & sqlReader("place") & " - " & sqlReader("pincode")
                    If sqlReader("phone") <> "" Then addr = addr + " " & vbCr & "Phone : " & sqlReader("phone")
                    If sqlReader("mobile") <> "" Then addr = addr + " " & vbCr & "Mobile : " & sqlReader("mobile")
                    If sqlReader("fax") <> "" Then addr = addr + " " & vbCr & "Fax : " & sqlReader("fax")
                    If sqlReader("email") <> "" Then addr = addr + " " & vbCr & "Email : " & sqlReader("email")
                    If sqlReader("tin") <> "" Then
                        TINCST = "TIN : " & sqlReader("tin")
                    End If
                    ' With TIN empty and CST "X", TINCST becomes " " & vbCr & "CST : X", because
                    ' LoadCustList has already reset it to empty.
                    If sqlReader("cst") <> "" Then TINCST = TINCST + " " & vbCr & "CST : " & sqlReader("cst")
                End If
            End Using
        End Using
        Return addr
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Every close path disposes the form and then calls FlushMemory.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub SubList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub SubList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Job Work Party Outstanding List")
        LoadCustList()
    End Sub

    Private Sub DataGridView1_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        If e.RowIndex >= 0 Then
            ' RowIndex is -1 for the header row, so only data cells get a tooltip, which shows the
            ' full multi-line contact text.
            DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value

        End If
    End Sub
    'To Close Form on Esc Key Pressed
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Tab is turned into Keys.None before the base call, so it does not move focus.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The same check also guards the Print List menu item, since it only clicks this button.
        If Not HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Writes the company name in row 1, a title in row 3, headers in row 5 and data from row 6;
    ''' columns 0 to ColumnCount - 2 are exported, so the last grid column is left out.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim xi As Integer = 0
        Dim xj As Integer = 0
        Dim oXL As Excel.Application
        Dim oWB As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim RowNo As Integer
        Dim oRng As Excel.Range

        ' Starts a new Excel instance through late binding and shows it while the sheet is filled.
        oXL = CreateObject("Excel.Application")
        oXL.Visible = True

        'Get a new workbook.
        oWB = oXL.Workbooks.Add
        oSheet = oWB.ActiveSheet

        'Add table headers going cell by cell.
        RowNo = 1           '1st Header Line for Company Name
        ' With 6 grid columns this merges A1:D1, one column fewer than the 5 exported.
        With oSheet.Range("A" & RowNo, "A" & RowNo).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With

        RowNo = RowNo + 2
        With oSheet.Range("A" & RowNo, "A" & RowNo).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "SUB ORDER PARTIES CONTACT & CUR.YEAR BALANCE LIST..."
        End With

        RowNo = RowNo + 2

        ' The highlight covers one cell per exported column, A5:E5 when the grid has 6 columns.
        With oSheet.Range("A" & RowNo, "A" & RowNo).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With

        For xi = 0 To DGV.ColumnCount - 2
            oSheet.Cells(RowNo, xi + 1).value = DGV.Columns(xi).HeaderText
        Next
        RowNo = RowNo + 1
        With DGV
            For xi = 0 To .RowCount - 1
                For xj = 0 To .ColumnCount - 2
                    ' Grid row xi goes to sheet row 6 + xi; Trim turns each value into text.
                    oSheet.Cells(xi + RowNo, xj + 1).value = Trim(.Item(xj, xi).Value)
                Next
            Next
        End With

        ' The For loop leaves xi at DGV.RowCount, so with 10 rows this range is 11 rows tall,
        ' starting at the header row.
        oRng = oSheet.Range("A" & RowNo - 1, "E" & RowNo - 1).Resize(xi + 1, )
        oRng.Borders.Weight = 2
        ' Columns D and E get two-decimal formatting from the header row down.
        oRng = oSheet.Range("D" & RowNo - 1, "E" & RowNo - 1).Resize(xi + 2, )
        oRng.NumberFormat = "0.00"

        oRng = oSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        ' Autofits one column per exported grid column, starting at column A.
        oRng.EntireColumn.AutoFit()

        'Allow user control of excel.
        oXL.UserControl = True
        oXL.WindowState = Excel.XlWindowState.xlMinimized
        oRng = Nothing
        oSheet = Nothing
        oWB = Nothing
        oXL = Nothing
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Reloads the grid, the same as ToolStripMenuItem2.
        LoadCustList()
    End Sub

    Private Sub PrintListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
        ' Printing is done by the Excel export, with the same rights check.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        LoadCustList()
    End Sub
End Class
