Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

Public Class LedgersList
    ''' <summary>
    ''' Id of the group picked in ComboBoxEdit3, where 0 means none. It is set only by the combo's
    ''' selection handler and reset to 0 when the form is rebuilt; the unfiltered DataLoad does not
    ''' read it.
    ''' </summary>
    Private GroupID As Integer = 0

    Private Sub LedgersList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form disposes itself while it is closing, and then MemoryManagement.FlushMemory
        ' runs. Every exit path in this class follows the same pattern: the Escape key,
        ' ToolStripButton2 and the Exit menu item.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit3 with one LedList item per group row, each built from the display name
    ''' and the GroupID. The selection handler later reads the id back through ItemData.
    ''' </summary>
    Private Sub LoadAllGroups()
        ' Clearing the list first stops duplicates when the form is rebuilt. The clear can also
        ' leave SelectedIndex at -1, which the selection handler guards against.
        ComboBoxEdit3.Properties.Items.Clear()
        Dim Connstr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlConnection(Connstr)
            Conn.Open()
            Dim MyDtr As SqlDataReader
            ' The two halves of the UNION are split on GroupName. A row whose GroupName is null is
            ' listed under its SubGroup text, and every other row is listed under GroupName. ORDER
            ' BY sorts the combined set by the shared GroupName alias, and UNION drops rows that
            ' are identical across all four columns.
            Dim MyCmd As New SqlCommand("SELECT SubGroup AS GroupName, SubPrimary, 'True' AS IsSubGroup, GroupID FROM GrpMast WHERE (GroupName IS NULL) AND (CompID = @CompID) UNION SELECT GroupName, SubPrimary, 'False' AS IsSubGroup, GroupID FROM GrpMast AS GrpMast_1 WHERE (GroupName IS NOT NULL) AND CompID = @CompID ORDER BY GroupName", Conn)
            MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' With CloseConnection, closing the reader also closes Conn. The Using block disposes
            ' the connection either way.
            MyDtr = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If MyDtr.HasRows = True Then
                With Me.ComboBoxEdit3.Properties
                    While MyDtr.Read() = True
                        ' Reader column lookups ignore case, so "groupname" matches the GroupName
                        ' alias.
                        .Items.Add(New LedList(MyDtr.Item("groupname"), MyDtr.Item("groupid")))
                    End While
                End With
            End If
        End Using
    End Sub

    Private Sub LedgersList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FText is applied to the caption before the data loads. The groups are loaded before the
        ' grid, so the combo is ready when the list first appears.
        Me.Text = FText("All Available Ledger List View")
        LoadAllGroups()
        DataLoad()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Rebuilds DGVLedgersList with every active ledger of the current company for CurAcYear, with
    ''' no group filter. The return value is always Nothing, and the Load and Refresh callers ignore
    ''' it. LoadGroupData repeats the same row mapping, so any column change must be made in both
    ''' places.
    ''' </summary>
    Private Function DataLoad()
        ' Rows.Add always appends, so the grid is cleared first to keep R equal to the new row's
        ' index. Without the clear, refreshed rows would be written over the old ones at the wrong
        ' positions.
        DGVLedgersList.Rows.Clear()
        Dim R As Integer = 0

        Dim Connstr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlConnection(Connstr)
            Conn.Open()
            Dim Sql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, " & _
                                "GrpMast.PrimaryGrp, GrpMast.SubPrimary, GrpMast.GroupName, " & _
                                "LedgerMastYear.OpBalance, LedgerMastYear.DrCr, LedgerMast.Active, LedgerMast.LedgerID " & _
                                "FROM LedgerMast INNER JOIN " & _
                                "GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN " & _
                                "LedgerMastYear ON LedgerMast.LedgerID=LedgerMastyear.LedgerID " & _
                                "WHERE LedgerMast.Active='True' and LedgerMastYear.Year =@Year" & _
                                " AND LedgerMast.CompID =@CompID" & _
                                " ORDER BY LedgerMast.LedgerName"
            Dim Cmd As New SqlCommand(Sql, Conn)
            Cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim MyDtr As SqlDataReader = Cmd.ExecuteReader
            If MyDtr.HasRows Then
                While MyDtr.Read
                    With DGVLedgersList
                        .Rows.Add()
                        .Item("primarygroupcol", R).Value = MyDtr.Item("primarygrp")
                        .Item("subprimarycol", R).Value = MyDtr.Item("subprimary")
                        .Item("subgroupcol", R).Value = MyDtr.Item("subgroup")
                        ' A null GroupName is shown as a single space rather than DBNull. Later
                        ' Trim calls in PrintLedgerBook then treat the cell as empty.
                        If Not IsDBNull(MyDtr.Item("groupname")) Then
                            .Item("groupnamecol", R).Value = MyDtr.Item("groupname")
                        Else
                            .Item("groupnamecol", R).Value = " "
                        End If
                        .Item("ledgernamecol", R).Value = MyDtr.Item("ledgername")
                        ' The opening balance is formatted with the CSGenDecNos pattern and
                        ' followed by the Dr/Cr marker. For example, 1500 with "Dr" becomes the
                        ' formatted number, a space, then "Dr".
                        .Item("opbalancecol", R).Value = Format(MyDtr.Item("opbalance"), CSGenDecNos) & " " & MyDtr.Item("drcr")
                        Dim CloseBal As Dictionary(Of Decimal, String)
                        Dim Itm As KeyValuePair(Of Decimal, String)
                        ' The closing balance is computed separately for each ledger, up to
                        ' CSToDate.
                        CloseBal = CurLedBalance(MyDtr.Item("ledgerid"), CSToDate, CurAcYear)
                        ' Each pair in the returned dictionary overwrites the same cell, so only
                        ' the last enumerated amount and marker remain. An empty dictionary leaves
                        ' the cell blank.
                        For Each Itm In CloseBal
                            .Item("closingbalancecol", R).Value = Format(Itm.Key, CSGenDecNos) & " " & Itm.Value
                        Next
                        .Item("activecol", R).Value = MyDtr.Item("active")
                        .Item("ledgeridcol", R).Value = MyDtr.Item("ledgerid")
                        R = R + 1
                    End With
                End While
            End If
            ' Clearing CurrentCell removes the default highlight on the first row after loading.
            DGVLedgersList.CurrentCell = Nothing
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Tab is changed to Keys.None before it reaches the base class, so it never moves focus
    ''' between controls. Escape disposes the form, in the same way as the close buttons.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Refresh always reloads the unfiltered list. A group chosen in ComboBoxEdit3 is not
        ' reapplied.
        DataLoad()
    End Sub

    ''' <summary>
    ''' Resets the form to its designer state. The existing components and controls are disposed,
    ''' and InitializeComponent then recreates them. Reassigning the WithEvents fields reconnects
    ''' every Handles clause to the new controls. After that, the group filter is cleared and both
    ''' the combo and the grid are reloaded.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Controls(0) is disposed repeatedly because disposing a control removes it from the
        ' collection. Indexing forward with a counter would skip controls.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        GroupID = 0
        LoadAllGroups()
        Me.Text = FText("All Available Ledger List")
        DataLoad()
    End Sub

    Private Sub LedgersListDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVLedgersList.KeyDown
        ' Marking Enter and Tab as handled stops the grid from moving its current cell on those
        ' keys.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Not HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        Else
            ' The preview panel is shown only when HaveRight returns true for the RPrint right on
            ' this form's name.
            GroupControl2.Visible = True
            PrintLedgerBook()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Not HaveRight(Me.Name, "RExcel") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        Else
            ExportExcel()
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid into a new Excel workbook. The company name goes on row 1 and the title on
    ''' row 3, both merged across ColumnCount - 1 columns. Column headers are on row 5 and the data
    ''' starts on row 6. The grid's last column is left out of the sheet throughout.
    ''' </summary>
    Private Sub ExportExcel()
        Dim iRow As Integer = 0
        Dim Col As Integer = 0
        Dim irg As Excel.Range
        ' Excel is made visible at once, so the user sees the sheet being filled.
        Dim oExcel As Excel.Application = CreateObject("Excel.Application")
        oExcel.Visible = True
        Dim oBook As Excel.Workbook = oExcel.Workbooks.Add
        Dim oSheet As Excel.Worksheet = oBook.ActiveSheet
        Dim rCnt As Integer = 1

        With oSheet
            ' ''Company Name Header
            Dim CurRng As Excel.Range = .Range("A" & rCnt, "A" & rCnt).Resize(, DGVLedgersList.ColumnCount - 1)
            CurRng.Font.Bold = True
            CurRng.Font.Size = 16
            CurRng.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            CurRng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            CurRng.Merge()
            CurRng.Value = MyCompanyName
            CurRng = Nothing

            ' Skipping two rows leaves a blank row between the company name and the title.
            rCnt = rCnt + 2

            Dim rng As Excel.Range = .Range("A" & rCnt, "A" & rCnt).Resize(, DGVLedgersList.ColumnCount - 1)
            rng.Font.Bold = True
            rng.Font.Size = 12
            rng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            rng.Merge()
            rng.Value = "ALL AVAILABLE LEDGER LIST..."
            rng = Nothing

            rCnt = rCnt + 2

            '' Header 
            Dim CompHRng As Excel.Range = .Range("A" & rCnt, "A" & rCnt).Resize(, DGVLedgersList.ColumnCount - 1)
            CompHRng.Font.Bold = True
            CompHRng.Interior.ColorIndex = 36
            CompHRng = Nothing
            ' The loop runs to ColumnCount - 2 so that the header matches the merged width. For
            ' example, 9 grid columns give headers in sheet columns 1 to 8, which is A to H.
            For oCol = 0 To DGVLedgersList.ColumnCount - 2
                .Cells(rCnt, oCol + 1).value = DGVLedgersList.Columns(oCol).HeaderText
            Next

            rCnt = rCnt + 1

            ''Data
            With DGVLedgersList  ' DataGridView Name
                For iRow = 0 To .RowCount - 1
                    For Col = 0 To .ColumnCount - 2
                        ' Trim turns each cell into a string. Row iRow of the grid goes to sheet
                        ' row iRow + rCnt, so grid row 0 lands on row 6.
                        oSheet.Cells(iRow + rCnt, Col + 1).Value = Trim(DGVLedgersList(Col, iRow).Value)
                    Next
                Next
            End With

            ' Border around the Header Row
            irg = .Range("A" & rCnt - 1, "H" & rCnt - 1).Resize(iRow + 1)
            irg.Borders.Weight = Excel.XlBorderWeight.xlThin

            ' Cells Formatting 
            irg = .Range("F" & rCnt - 1, "G" & rCnt - 1).Resize(iRow + 1)
            irg.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

            ' *** Columns Autofit - This Should be the last of All the Formatin Code 
            irg = .Range("A1", "A1").Resize(, DGVLedgersList.ColumnCount - 1)
            irg.EntireColumn.AutoFit()
            ' Showing the Excel Window with 'True' Value
            oExcel.UserControl = True
            oExcel.WindowState = Excel.XlWindowState.xlMaximized
            irg = Nothing
        End With
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing
    End Sub
    ''' <summary>
    ''' Builds a plain-text report of 47 lines per page into TextBox1. Each page has the
    ''' DayBookHeader block, up to 47 rows taken from grid columns 4 to 7, and a footer. On Error
    ''' Resume Next skips any failing statement and carries on with the next one.
    ''' </summary>
    Private Sub PrintLedgerBook()
        On Error Resume Next
        Dim PRlen As Integer
        Dim Emp As String
        Dim DrTot, CrTot As Decimal
        DrTot = 0
        CrTot = 0
        Dim NumPg As Integer = 0
        Dim rw As Integer
        Emp = ""
        PRlen = 47
        ' This is ceiling division. With 100 rows, 100 Mod 47 is 6, so NumPg is 100 \ 47 + 1 = 3.
        ' With 94 rows the remainder is 0, so NumPg is 2.
        If (DGVLedgersList.RowCount Mod PRlen = 0) Then
            NumPg = DGVLedgersList.RowCount \ PRlen
        Else
            NumPg = DGVLedgersList.RowCount \ PRlen + 1
        End If
        Dim T As Integer
        ' rw carries over from page to page. With 100 rows, page 1 prints rows 0 to 46, page 2
        ' prints rows 47 to 93, and page 3 prints rows 94 to 99.
        rw = 0
        For T = 1 To NumPg
            Emp = Emp & DayBookHeader(T)
            With Me.DGVLedgersList
                Dim J As Int32
                For J = 0 To PRlen - 1
                    ' Each column passes FT either the trimmed text with a width, or only the
                    ' width when the cell is blank. The widths are 30, 20, 20 and 6.
                    If Trim(.Item(4, rw).Value) <> "" Then
                        Emp = Emp & FT(1, Trim(.Item(4, rw).Value), 30)
                    Else
                        Emp = Emp & FT(30)
                    End If
                    If Trim(.Item(5, rw).Value) <> "" Then
                        Emp = Emp & FT(3, Trim(.Item(5, rw).Value), 20)
                    Else
                        Emp = Emp & FT(20)
                    End If
                    If Trim(.Item(6, rw).Value) <> "" Then
                        Emp = Emp & FT(3, Trim(.Item(6, rw).Value), 20)
                    Else
                        Emp = Emp & FT(20)
                    End If

                    If Trim(.Item(7, rw).Value) <> "" Then
                        Emp = Emp & FT(2, Trim(.Item(7, rw).Value), 6)
                    Else
                        Emp = Emp & FT(6)
                    End If
                    Emp = Emp & vbCrLf

                    ' After the grid's final row the page loop stops early, so the last page can
                    ' hold fewer than 47 lines and rw never passes the last index.
                    If rw = .RowCount - 1 Then
                        Exit For
                    End If
                    rw = rw + 1
                Next J
            End With
            ' Only the final page gets the footer call with True, which draws its rule with "="
            ' instead of "-".
            If T = NumPg Then
                Emp = Emp & DayBookFooter(True, DrTot, CrTot)
            Else
                Emp = Emp & DayBookFooter(False, DrTot, CrTot)
            End If
        Next T
        TextBox1.Text = Emp

    End Sub

    ''' <summary>
    ''' Returns the page heading: the company name and address, a title line with the page number,
    ''' and the column captions between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim BuffLine As String = ""
        ' The upper-cased company name is wrapped in Chr(14) and Chr(18) control characters before
        ' it is handed to FT.
        Dim Compname As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        BuffLine = BuffLine & vbCrLf
        BuffLine = BuffLine & FT(2, Compname, 80) & vbCrLf
        BuffLine = BuffLine & FT(2, GetCompanyAddress, 80) & vbCrLf
        BuffLine = BuffLine & vbCrLf
        Dim VchName As String
        Dim PageStr As String
        VchName = "ALL AVAILABLE LEDGER LIST..."
        PageStr = "Page No : " & PgNumber
        ' The gap is 80 minus both text lengths, so the page number ends at column 80. The title
        ' is 28 characters and "Page No : 1" is 11, so 41 spaces go between them. The Chr(27)
        ' sequences add no printed width.
        BuffLine = BuffLine & Chr(27) & "E" & VchName & Replicate(" ", 80 - (VchName.Length + PageStr.Length)) & PageStr & Chr(27) & "F" & vbCrLf
        BuffLine = BuffLine & Replicate("-", 80) & vbCrLf
        ' The captions start at offsets 0, 38, 57 and 71 within the line.
        BuffLine = BuffLine & "LEDGER NAME" & Replicate(" ", 27) & "OPEN.BALANCE" & Replicate(" ", 7) & "CLOSE.BALANCE" & Replicate(" ", 1) & "ACTIVE" & vbCrLf

        BuffLine = BuffLine & Replicate("-", 80) & vbCrLf
        Return BuffLine
    End Function

    ''' <summary>
    ''' Only IsLastPage affects the output. The totals are accepted but do not appear in the
    ''' returned line.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim BuffLine As String = ""
        If IsLastPage = False Then
            BuffLine = BuffLine & Replicate("-", 80) & vbCrLf
        Else
            BuffLine = BuffLine & Replicate("=", 80) & vbCrLf
        End If
        Return BuffLine
    End Function

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' This only hides the preview panel. TextBox1 keeps its text until the next print build.
        GroupControl2.Visible = False
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim MyF As StreamWriter = Nothing
        Dim fname As String = ""
        Try
            With Me.SaveFileDialog1
                ' The suggested file name is the form's Name followed by the day, month and
                ' four-digit year digits.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                ' If the dialog is cancelled, MyF stays Nothing and Finally has nothing to close.
                If (.ShowDialog() = DialogResult.OK) Then
                    fname = .FileName
                    MyF = New StreamWriter(.FileName)
                    MyF.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally closes the writer even after a write error, which flushes the buffered text
            ' to the file.
            If Not MyF Is Nothing Then
                MyF.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim myProcess As New Process
        ' The preview text is saved to DBText.txt in the temp folder, replacing any earlier copy,
        ' before the hidden cmd window runs the Windows print command on that path.
        System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt"), TextBox1.Text)
        myProcess.StartInfo.FileName = "cmd.exe"
        ' The path is wrapped in quotes so that a temp folder containing spaces is passed as one
        ' argument.
        myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt") & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        ' Start returns without waiting, so a print failure is not reported back to the form.
        myProcess.Start()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' SelectedIndex is -1 when the list has just been cleared or nothing is chosen, and
        ' looking up that index would throw.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim myitem As LedList = ComboBoxEdit3.Properties.Items.Item(ComboBoxEdit3.SelectedIndex)
        GroupID = myitem.ItemData
        LoadGroupData(GroupID)
    End Sub

    ''' <summary>
    ''' Loads the grid in the same way as DataLoad, but limited to the ledgers of ExGroupID. It
    ''' clears the grid first for the same row-index reason.
    ''' </summary>
    Private Sub LoadGroupData(ByVal ExGroupID As Integer)
        DGVLedgersList.Rows.Clear()
        Dim R As Integer = 0
        Dim Connstr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlConnection(Connstr)
            Conn.Open()
            Dim Sql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, " & _
                                "GrpMast.PrimaryGrp, GrpMast.SubPrimary, GrpMast.GroupName, " & _
                                "LedgerMastYear.OpBalance, LedgerMastYear.DrCr, LedgerMast.Active, LedgerMast.LedgerID " & _
                                "FROM LedgerMast INNER JOIN " & _
                                "GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN " & _
                                "LedgerMastYear ON LedgerMast.LedgerID=LedgerMastyear.LedgerID " & _
                                "WHERE GrpMast.GroupID =@GroupID" & _
                                " and LedgerMast.Active='True' and LedgerMastYear.Year =@Year" & _
                                " AND LedgerMast.CompID =@CompID" & _
                                " ORDER BY LedgerMast.LedgerName"
            Dim Cmd As New SqlCommand(Sql, Conn)
            Cmd.Parameters.AddWithValue("@GroupID", ExGroupID)
            Cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim MyDtr As SqlDataReader = Cmd.ExecuteReader
            If MyDtr.HasRows Then
                While MyDtr.Read
                    With DGVLedgersList
                        .Rows.Add()
                        .Item("primarygroupcol", R).Value = MyDtr.Item("primarygrp")
                        .Item("subprimarycol", R).Value = MyDtr.Item("subprimary")
                        .Item("subgroupcol", R).Value = MyDtr.Item("subgroup")
                        If Not IsDBNull(MyDtr.Item("groupname")) Then
                            .Item("groupnamecol", R).Value = MyDtr.Item("groupname")
                        Else
                            .Item("groupnamecol", R).Value = " "
                        End If
                        .Item("ledgernamecol", R).Value = MyDtr.Item("ledgername")
                        .Item("opbalancecol", R).Value = Format(MyDtr.Item("opbalance"), CSGenDecNos) & " " & MyDtr.Item("drcr")
                        Dim CloseBal As Dictionary(Of Decimal, String)
                        Dim Itm As KeyValuePair(Of Decimal, String)
                        ' As in DataLoad, only the last pair from the closing-balance dictionary
                        ' is kept in the cell.
                        CloseBal = CurLedBalance(MyDtr.Item("ledgerid"), CSToDate, CurAcYear)
                        For Each Itm In CloseBal
                            .Item("closingbalancecol", R).Value = Format(Itm.Key, CSGenDecNos) & " " & Itm.Value
                        Next
                        .Item("activecol", R).Value = MyDtr.Item("active")
                        .Item("ledgeridcol", R).Value = MyDtr.Item("ledgerid")
                        R = R + 1
                    End With
                End While
            End If
            DGVLedgersList.CurrentCell = Nothing
        End Using
    End Sub
End Class
