' Adds reporting, export and line-entry helpers to the cash bill form. It builds text footers for
' day book pages, copies DataGridView3 into a new Excel workbook, writes a grid as tab-separated
' text, and saves TextBox1 to a file. It fills the voucher-name and price-list dropdowns from SQL
' Server, filtered by voucher type or MyCompanyID. For DataGridView1 it removes rows, renumbers
' them, and runs the description picker, which fills DGVPurBillDetailDesc for the current row's
' item. That picker is active only while UseSalesDescFrPurchase is True, and its text drives the
' description and quantity cells of the current row.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

#Region "Sub for Creating Day Book Footer"
    ''' <summary>
    ''' Returns three text lines for the bottom of a day book page: a rule line, a label with the
    ''' debit and credit totals, and another rule line. Pages before the last are labelled "Carried
    ''' down..." between dashed rules, and the last page is labelled "Total..." between rules of
    ''' equals signs. The padding counts of 31 and 38 let the 15-character and 8-character labels
    ''' both end at character 46, so the amount fields follow at the same place on either kind of
    ''' page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If IsLastPage = False Then
            DayBookFooter += CurBalance.Replicate("-", 80) + vbCrLf
            DayBookFooter += CurBalance.Replicate(" ", 31) _
                        + "Carried down..." _
                        + FT(3, Format(DrTot, CSGenDecNos), 18) _
                        + FT(3, Format(CrTot, CSGenDecNos), 15) + vbCrLf
            DayBookFooter += CurBalance.Replicate("-", 80) + vbCrLf
        Else
            DayBookFooter += CurBalance.Replicate("=", 80) + vbCrLf
            DayBookFooter += CurBalance.Replicate(" ", 38) _
                        + "Total..." _
                        + FT(3, Format(DrTot, CSGenDecNos), 18) _
                        + FT(3, Format(CrTot, CSGenDecNos), 15) + vbCrLf
            DayBookFooter += CurBalance.Replicate("=", 80) + vbCrLf
        End If
    End Function
#End Region
#Region "Sub for Exporting to Excel from Daybook Grid"
    ''' <summary>
    ''' Opens a visible Excel instance and fills a new workbook's active sheet. Row 1 holds the
    ''' company name, row 3 holds the date-range banner, row 5 holds the column headings, and grid
    ''' rows start at row 6. Only the first ColumnCount - 1 grid columns are exported, so the last
    ''' grid column never reaches the sheet.
    ''' </summary>
    Private Sub ExportExcel()
        Dim irow As Integer = 0
        Dim icol As Integer = 0
        Dim oRng As Excel.Range
        Dim oExcel As Excel.Application = CType(CreateObject("Excel.Application"), _
            Microsoft.Office.Interop.Excel.Application)
        oExcel.Visible = True
        Dim oBooks As Excel.Workbook = oExcel.Workbooks.Add()
        Dim oSheet As Excel.Worksheet = CType(oBooks.ActiveSheet, _
            Microsoft.Office.Interop.Excel.Worksheet)
        Dim ExlRow As Integer = 1
        'Insert the CompanyName
        With oSheet.Range("A" & ExlRow, "A" & ExlRow).Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        'Add banner info, and bold it.
        ExlRow += 2
        With oSheet.Range("A" & ExlRow, "A" & ExlRow).Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "Cash Bill Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        End With
        'Creating the Column Headings in Excel
        ExlRow += 2
        With oSheet.Range("A" & ExlRow, "A" & ExlRow).Resize(Type.Missing, DataGridView3.ColumnCount - 1)
            .Font.Bold = True
            .Interior.ColorIndex = 36
        End With
        ' The loop reuses irow as a column counter here, writing each heading text into the row
        ' that was just highlighted.
        For irow = 0 To (DataGridView3.ColumnCount - 2)
            oSheet.Cells.Item(ExlRow, irow + 1).value = DataGridView3.Columns(irow).HeaderText
        Next
        ExlRow += 1
        'Looping thorugh datagridview to add data to cells
        With DataGridView3
            ' When this loop ends, irow equals RowCount, and the border and number-format ranges
            ' below depend on that value.
            For irow = 0 To (.RowCount - 1)
                For icol = 0 To (.ColumnCount - 2)
                    ' Each cell value is trimmed before it is written, so padded grid text reaches
                    ' Excel without surrounding spaces.
                    oSheet.Cells.Item(irow + ExlRow, icol + 1).value = Trim(.Item(icol, irow).Value)
                Next
            Next
        End With
        'Adding a border Around
        oRng = CType(oSheet.Range("A" & CType(ExlRow - 1, String), "E" & CType(ExlRow - 1, String)). _
            Resize(irow + 1), Excel.Range)
        oRng.Borders.Weight = Excel.XlBorderWeight.xlThin
        ' The amount columns D and E of the exported rows take two decimals.
        oRng = CType(oSheet.Range("D" & ExlRow, "E" & ExlRow + irow - 1), Excel.Range)
        oRng.NumberFormat = "0.00"
        'Fit the columns to the data
        oRng = CType(oSheet.Range("A1", "A1").Resize(Type.Missing, DataGridView3.ColumnCount - 1), Excel.Range)
        oRng.EntireColumn.AutoFit()

        'set the user control property so that Excel won't automatically exit.
        oExcel.UserControl = True
        ' The window is minimized after being made visible, and the local references are cleared
        ' so the workbook stays open under the user's control.
        oExcel.WindowState = Excel.XlWindowState.xlMinimized
        oRng = Nothing
        oSheet = Nothing
        oBooks = Nothing
        oExcel = Nothing
    End Sub
#End Region
#Region "External Routine for Exporting DatagridView to Excel(Not Used Now)"
    ''' <summary>
    ''' Builds a quarterly sales block in columns E onward of the given sheet. It then charts that
    ''' block and places the chart on the sheet at row 10, column B.
    ''' </summary>
    Private Sub DisplayQuarterlySales(ByVal oWS As Excel.Worksheet)
        ' Create and display the data for quarterly sales in column E
        Dim iQNum As Integer = 4 ' Number of quarters to start off with
        Dim iBtn As Integer
        Dim sMsg As String
        Dim oRng As Excel.Range
        Dim oSeries As Excel.Series
        Dim oChart As Excel.Chart

        'Start off with a msg box asking the user
        'how many quarters to enter data in.
        'Only a value from 2 to 4 is valid.
        Do
            ' Str puts a leading space before a positive number, which separates it from "for";
            ' the first prompt reads "Enter sales data for 4 quarter(s)?".
            sMsg = "Enter sales data for" _
            & Str(iQNum) & " quarter(s)?"
            ' Yes keeps the current count, and each No lowers it by one. The loop stops on Yes or
            ' as soon as the count drops below 2.
            iBtn = MsgBox(sMsg, MsgBoxStyle.Question _
            + MsgBoxStyle.YesNo _
            + MsgBoxStyle.MsgBoxSetForeground, _
            "Quarterly Sales")
            If iBtn = MsgBoxResult.Yes Then Exit Do
            iQNum += -1
        Loop Until iQNum < 2

        'Enter the quarterly sales heading into row1.
        'NOTE: The cell data is stored as a formula for the text.
        'This makes the value take on the properties of the
        'neighboring cells.
        oRng = oWS.Range("E1", "E1").Resize(, iQNum)
        ' The same formula fills every heading cell, and COLUMN()-4 gives the quarter number: in
        ' E, COLUMN() is 5, giving Q1, and in F it gives Q2. CHAR(10) puts "Sales" on a second
        ' line, which shows because WrapText is set.
        oRng.Formula = _
        "=""Q"" & COLUMN()-4 & CHAR(10) & ""Sales"""
        oRng.Orientation = 38
        oRng.WrapText = True
        oRng.Interior.ColorIndex = 36

        'Enter some random data for the next 5 rows
        oRng = oWS.Range("E2", "E6").Resize(, iQNum)
        ' RAND() gives 0 to under 1, so each of the five rows per quarter holds a value from 0 up
        ' to 100, shown with a dollar sign.
        oRng.Formula = "=RAND()*100"
        oRng.NumberFormat = "$0.00"

        'Give the data some outside and inside borders
        oRng = oWS.Range("E1", "E6").Resize(, iQNum)
        oRng.Borders.Weight = _
        Excel.XlBorderWeight.xlThin

        'Sum the data and display a bottom border
        'to account for the totals
        oRng = oWS.Range("E8", "E8").Resize(, iQNum)
        ' The relative reference shifts across the resized range, so F8 gets SUM(F2:F6), and so on
        ' for each quarter column.
        oRng.Formula = "=SUM(E2:E6)"
        With oRng.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlDouble
            .Weight = Excel.XlBorderWeight.xlThick
        End With

        'Create a chart based on the output in
        'row E ---Quarterly Sales data
        oRng = oWS.Range("E2:E6").Resize(, iQNum)
        ' The chart is first created as a chart sheet of the workbook, then moved onto the
        ' worksheet as an embedded object by Location.
        oChart = oWS.Parent.Charts.Add
        With oChart
            .ChartWizard(Source:=oRng, _
            Gallery:=Excel.XlChartType.xl3DColumn, _
            PlotBy:=Excel.XlRowCol.xlColumns)
            'Set the category names (Years - A2:A6)
            oSeries = CType(.SeriesCollection(1), _
            Excel.Series)
            oSeries.XValues = oWS.Range("A2", "A6")

            'Set each series name Q1, Q2,...
            For iBtn = 1 To iQNum
                ' Str adds a leading space, so the first series is named "Q 1".
                .SeriesCollection(iBtn).Name _
                = "=""Q" & Str(iBtn) & """"
            Next
            .Location(Where:=Excel.XlChartLocation.xlLocationAsObject, _
                Name:=oWS.Name)
        End With

        'Resize and reposition the Chart
        With oWS.Shapes.Item("Chart 1")
            .Top = oWS.Rows(10).Top
            .Left = oWS.Columns(2).Left
        End With

        'Cleanup
        oChart = Nothing
        oRng = Nothing
    End Sub
    ''' <summary>
    ''' Writes the grid to a plain tab-separated text file rather than a real workbook. Each line
    ''' ends with a trailing tab. Headings come from the upper-cased column Name, not HeaderText.
    ''' </summary>
    Public Shared Sub ExportDataGridViewToExcel(ByVal dgv As DataGridView, ByVal excel_file As String)
        Dim xls_writer As New System.IO.StreamWriter(excel_file)
        Dim Columns As Integer
        Columns = dgv.Columns.Count
        'Write headers
        For c As Integer = 0 To Columns - 1
            xls_writer.Write(dgv.Columns(c).Name.ToString.ToUpper + vbTab)
        Next
        'Incriment line
        xls_writer.WriteLine()
        ' Write rows (and incriment to new lines)
        For r As Integer = 0 To dgv.Rows.Count - 1 - 1
            For c As Integer = 0 To Columns - 1
                'Write row value
                If dgv.Rows(r).Cells(c).Value IsNot Nothing Then
                    xls_writer.Write(dgv.Rows(r).Cells(c).Value & vbTab)
                Else
                    xls_writer.Write(vbTab)
                End If
            Next
            'Incriment to new line
            xls_writer.WriteLine()
        Next
        'Close writer
        xls_writer.Close()
    End Sub
#End Region
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The export runs only when HaveRight grants "RExcel" for this form.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub
#Region "Code block to Close Sales Bill Voucher Type Selector Groupcontrol called in ButtonClick Event of Sales Bill Ribbon"
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl4.Visible = False
    End Sub
#End Region
#Region "Code block to enable User to Save Daybook Data as Text File called in ButtonClick Event of Daybook Ribbon"
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim SW As System.IO.StreamWriter = Nothing
        Dim SavePath As String = ""
        ' The default file name is the form name plus today's date as ddMMyyyy. Cancelling the
        ' dialog writes nothing, and any error is shown in a message box.
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    SavePath = .FileName
                    SW = New System.IO.StreamWriter(.FileName)
                    SW.Write(Me.TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The Finally block closes the writer whether the write succeeded or failed.
            If Not SW Is Nothing Then SW.Close()
        End Try
    End Sub
#End Region
#Region "Sub to find the Voucher type selected by the User and declare the Voucher Name Dropdown as Disabled/Enabled according to the Results"
    ' The Sub is called in ButtonClick Event of the Sales Bill Ribbon
    Private Sub FindVouchers(ByVal VType As String)
        ' Rebuilds the voucher-name list from scratch, so names from a previous voucher type do
        ' not remain in the list.
        ComboBoxEdit11.Properties.Items.Clear()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using ThisConnection As New SqlConnection(MyConnectionString)
            ThisConnection.Open()
            Dim ThisCommand As SqlCommand
            Dim ThisReader As SqlDataReader
            Dim mySQLSelect As String
            ' GROUP BY returns each voucher name once, even when it appears in several rows for
            ' the type.
            mySQLSelect = "SELECT VoucherName FROM VTypeStru WHERE VoucherType = @VType" & _
                 " GROUP BY VoucherName"
            ThisCommand = New SqlCommand(mySQLSelect, ThisConnection)
            ' A Nothing voucher type is sent as an empty string, because AddWithValue cannot send
            ' Nothing as a parameter value.
            ThisCommand.Parameters.AddWithValue("@VType", If(VType, String.Empty))
            ' CloseConnection ties the connection's lifetime to the reader, while the Using block
            ' disposes the connection on exit.
            ThisReader = ThisCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With ThisReader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit11.Properties.Items.Add(.Item("Vouchername"))
                    End While
                    ' The dropdown can be changed only when there is a real choice. With exactly
                    ' one name it is disabled and that name is preselected. With no rows the list
                    ' stays empty and the Enabled state is left as it was.
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                    Else
                        ComboBoxEdit11.Enabled = False
                        ComboBoxEdit11.SelectedIndex = 0
                    End If
                End If
            End With
        End Using
    End Sub
#End Region
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Opens the item master dialog only when the current user has the "RView" right for it.
        If HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Opens the ledger master dialog under the same "RView" check.
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub
#Region "Removing rows from DataGridView1 by code block called on click of ToolstripMenuItem5"
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Any runtime error, such as having no current row, jumps to the handler, which shows the
        ' error number and description.
        On Error GoTo L0
        With DataGridView1
            ' The RowCount > 1 test means the grid always keeps at least one row.
            If .RowCount > 1 AndAlso .CurrentRow.Index >= 0 Then
                .Rows.RemoveAt(.CurrentRow.Index)
                ' Totals are recalculated before the serial numbers are renumbered, so both
                ' reflect the removal.
                TotalCalc()
                ArrangeGridSlNo()    ' Re-Arrange Grid Slno
            End If
        End With
        Exit Sub
L0:     MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region
#Region "Arranging serial Number in sequence for DatagridView1 called from ButtonClick Event of ToolstripMenuItem5"
    ''' <summary>
    ''' Writes consecutive serial numbers, starting at 1, into slnocol. After row 2 of 4 is removed,
    ''' the three remaining rows read 1, 2 and 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim ik As Integer
        With DataGridView1
            For ik = 0 To .RowCount - 1
                .Item("slnocol", ik).Value = ik + 1
            Next
        End With
    End Sub
#End Region
#Region "GotFocus Event of ComboboxEdit18 to enable the Item Description datagridview to display Distinct Item Descriptions for Selected Item and User"
    Private Sub ComboBoxEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.GotFocus
        ' When UseSalesDescFrPurchase is True, focusing the box shows the description list for the
        ' current row's item in this company. An empty box lists all descriptions for the item,
        ' and typed text narrows them with a like-search.
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            If Trim(ComboBoxEdit18.Text) = "" Then
                Try
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, ComboBoxEdit18.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub
#End Region
#Region "Code block to Select Description from Distinct Item Description Datagridview"
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        ' Up or Down moves focus into the description list only when it has rows; otherwise focus
        ' stays in the box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If UseSalesDescFrPurchase = True Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    DGVPurBillDetailDesc.Focus()
                Else
                    ComboBoxEdit18.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase = True AndAlso DGVPurBillDetailDesc.RowCount > 0 Then
                With DGVPurBillDetailDesc
                    ' The highlighted description is copied to both the box and the current row's
                    ' descriptioncol before the duplicate check runs.
                    ComboBoxEdit18.Text = .Item("purdesccol", .CurrentRow.Index).Value
                    Me.DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
                    ' The duplicate check runs for every row, the first row included.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        Dim i As Integer
                        For i = 0 To DataGridView1.RowCount - 1
                            ' Item(1, i).RowIndex is i, so this skips the current row and compares
                            ' column index 20 of every other row with the current row's value.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                If DataGridView1.Item(20, i).Value = DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(ComboBoxEdit18, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                    System.Windows.Forms.MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a match, column 20 and the box are cleared and the
                                    ' handler exits early, leaving the list visible for another
                                    ' choice.
                                    DataGridView1.Item(20, DataGridView1.CurrentRow.Index).Value = ""
                                    ComboBoxEdit18.Text = ""
                                    ComboBoxEdit18.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' The quantity is copied only when the picked entry's quantity is above zero;
                    ' a quantity of 0 leaves qtycol as it was.
                    If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                    End If
                End With
            End If
            ' This part runs on every Enter or Tab, even when the picker is off: whatever is typed
            ' becomes the description, and the cursor moves to the quantity cell.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
#End Region
#Region "Changing Letter Case to Title case"
    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' Each typed character is passed to CurBalance.TCase together with the current text, and
        ' the result replaces the typed character.
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub
#End Region

#Region "GotFocus Event of ComboboxEdit19 to show the Price List Dropdown"
    Private Sub ComboBoxEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit19.GotFocus
        ' Opening the popup on focus shows the price lists straight away.
        ComboBoxEdit19.ShowPopup()
    End Sub
#End Region
#Region "Keydown Event of Comboboxedit19 to select Price List and set the related field in datagridview1"
    Private Sub ComboBoxEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit19.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' If the grid is empty, it gets a first row with a serial number and zero placeholders
            ' for olditemidcol and godidcol. This gives the cell move below a row to land on.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add()
                DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                DataGridView1.Item("olditemidcol", 0).Value = 0
                DataGridView1.Item("godidcol", 0).Value = 0
                DataGridView1.Item("godnamecol", 0).Value = ""
            End If
            ' DataLoad is cleared before focus moves to column 1 of the first row.
            DataLoad = False
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub
#End Region
#Region "Sub to Load Price Lists available for selection by User and show the same in ComboboxEdit19"
    Private Sub LoadPriceLists()
        ComboBoxEdit19.Properties.Items.Clear()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using ThisConnection As New SqlConnection(MyConnectionString)
            ThisConnection.Open()
            Dim ThisReader As SqlDataReader
            ' GROUP BY gives each price list number once, and DESC puts the highest first; lists
            ' 1, 2 and 3 appear as 3, 2, 1.
            Dim ThisCommand As New SqlCommand("SELECT pricelistno FROM pricelist WHERE compid=@compid GROUP BY pricelistno ORDER BY pricelistno DESC", ThisConnection)
            ThisCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            ThisReader = ThisCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With ThisReader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit19.Properties.Items.Add(.Item("pricelistno"))
                    End While
                End If
            End With
            ' The box text is set to 0 after loading, whatever numbers were found.
            ComboBoxEdit19.Text = 0
        End Using
    End Sub
#End Region
#Region "PurBillAllDetail.ComboBoxEdit18_textchaged"
    Private Sub ComboBoxEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.TextChanged
        ' Repeats the focus logic each time the text changes, so the description list is refilled
        ' as the user types.
        If UseSalesDescFrPurchase = True Then
            DGVPurBillDetailDesc.Visible = True
            If Trim(ComboBoxEdit18.Text) = "" Then
                Try
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, ComboBoxEdit18.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub
#End Region

End Class
