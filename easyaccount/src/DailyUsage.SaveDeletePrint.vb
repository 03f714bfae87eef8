' Saves, deletes, prints and exports the daily item usage entered in DataGridView1 for the date in
' DateEdit1. Saving and deleting each open two connections, each with its own transaction. The
' first comes from the MyConnectionString app setting and holds the dailyusage table; the second
' comes from GeneralSetting.StockConStr and holds the itemtrans stock ledger, which is touched
' only when GeneralSetting.IsSingleStkSystem is True. Both operations first remove every row for
' the date, company and accounting year. Printing builds an 80-column text report into TextBox1
' inside GroupControl2, which other buttons send to the printer or save to a file; ExportExcel
' writes the grid to a new workbook instead. Save, delete, print and Excel export each first check
' a right through GeneralSetting.HaveRight.
Imports System.data.sqlClient
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.OFFice.Interop

Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the day's usage by replacing it: all rows for this date, company and year are deleted,
    ''' then every grid row is inserted again, so saving the same day twice leaves one copy. Any
    ''' runtime error jumps to ErrHand, which rolls back both transactions, so a bad cell value met
    ''' in the row loop leaves neither database changed.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo ErrHand
        Dim Constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCon As New sqlClient.SqlConnection(Constr)
        Dim MyTrans As sqlClient.SqlTransaction
        Dim MyCmd As New sqlClient.SqlCommand
        Dim MyCon1 As SqlClient.SqlConnection
        Dim MyTrans1 As sqlClient.SqlTransaction
        Dim MyCmd1 As SqlClient.SqlCommand
        MyCon.Open()
        MyCmd.Connection = MyCon
        MyTrans = MyCon.BeginTransaction
        MyCmd.Transaction = MyTrans
        ' The second connection is opened even when IsSingleStkSystem is False; its transaction
        ' then commits with no work done.
        MyCon1 = New SqlClient.SqlConnection(GeneralSetting.StockConStr)
        MyCon1.Open()
        MyCmd1 = New SqlClient.SqlCommand
        MyCmd1.Connection = MyCon1
        MyTrans1 = MyCon1.BeginTransaction
        MyCmd1.Transaction = MyTrans1
        ' The rights check comes after both transactions have begun, so the refusal path has to
        ' roll back and close both before leaving.
        If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
            MyTrans1.Rollback()
            MyTrans.Rollback()
            MyCon1.Close()
            MyCon.Close()
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        MyCmd.CommandText = "DELETE FROM dailyusage WHERE date=@date and compid=@compid and year=@year"
        MyCmd.Parameters.Clear()
        ' The date goes in as an MM/dd/yyyy string, formatted the same way as in the inserts
        ' below, so this delete matches exactly the rows an earlier save wrote for the day.
        MyCmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
        MyCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
        MyCmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
        MyCmd.ExecuteNonQuery()
        If GeneralSetting.IsSingleStkSystem = True Then
            ' Stock rows for daily usage are picked out by transtype 'Daily Usage' and transid
            ' '0', plus company name, id, year and date; the insert below writes those same
            ' values, so this delete finds them.
            MyCmd1.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='Daily Usage' and transid='0' and transdate=@transdate"
            MyCmd1.Parameters.Clear()
            MyCmd1.Parameters.AddWithValue("@compname", GeneralSetting.MyCompanyName)
            MyCmd1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            MyCmd1.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            MyCmd1.Parameters.AddWithValue("@transdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            MyCmd1.ExecuteNonQuery()
        End If
        Dim i As Integer
        With DataGridView1
            For i = 0 To .RowCount - 1
                ' Each grid row becomes one dailyusage row; labour and proqty are written as the
                ' literal '0', and slno numbers the rows from 1.
                MyCmd.CommandText = "INSERT INTO [dbo].[dailyusage] ([slno], [date], [itemname], [itemcode], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decplace], [compid], [year], [labour], [proqty], [price], [priceunit], [costcentre], [costcentreid], [godname], [godid]) " & _
                "VALUES(@slno, @date, @itemname, @itemcode, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, @compid, @year, '0', '0', @price, @priceunit, @costcentre, @costcentreid, @godname, @godid);"
                ' One command object is reused for every statement, so its parameters are cleared
                ' before the next set is added.
                MyCmd.Parameters.Clear()
                MyCmd.Parameters.AddWithValue("@slno", i + 1)
                MyCmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                ' Concatenating with "" turns an empty cell (Nothing) into an empty string.
                MyCmd.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", i).Value)
                MyCmd.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", i).Value)
                ' CDec raises an error on an empty or non-numeric quantity, which sends control to
                ' ErrHand and undoes the whole save.
                MyCmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                MyCmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                MyCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                MyCmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                MyCmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                MyCmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                MyCmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                MyCmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                MyCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                MyCmd.Parameters.AddWithValue("@year", CurAcYear)
                MyCmd.Parameters.AddWithValue("@price", CDec(.Item("pricecol", i).Value))
                MyCmd.Parameters.AddWithValue("@priceunit", CStr(.Item("priceunitcol", i).Value) & "")
                MyCmd.Parameters.AddWithValue("@costcentre", CStr(.Item("costcentrecol", i).Value) & "")
                ' costcentreid goes through CInt, so this column must also hold a whole number for
                ' the row to save.
                MyCmd.Parameters.AddWithValue("@costcentreid", CInt(.Item("costcentreidcol", i).Value))
                MyCmd.Parameters.AddWithValue("@godname", "" & .Item("godnamecol", i).Value)
                MyCmd.Parameters.AddWithValue("@godid", .Item("godidcol", i).Value)
                MyCmd.ExecuteNonQuery()

                If GeneralSetting.IsSingleStkSystem = True Then
                    ' Each stock row is written as an outgoing movement (isinput 'False') with
                    ' free, price and amount fixed at '0'; its slno is the zero-based loop index
                    ' i.
                    MyCmd1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) " & _
                    "VALUES (@year, @compid, '0', @transdate, 'Daily Usage', 'False', @slno, @itemname, @itemcode, @qty, @qtyunit, '0', '0', @priceunit, '0', @mainunit, @innerunit, @unittype, @decimal, @unitnos, @compname, '', '', '0');"
                    MyCmd1.Parameters.Clear()
                    MyCmd1.Parameters.AddWithValue("@year", CurAcYear)
                    MyCmd1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    MyCmd1.Parameters.AddWithValue("@transdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                    MyCmd1.Parameters.AddWithValue("@slno", i)
                    MyCmd1.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@priceunit", Trim(.Item("qtyunitcol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    MyCmd1.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                    MyCmd1.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    MyCmd1.Parameters.AddWithValue("@compname", GeneralSetting.MyCompanyName)
                    MyCmd1.ExecuteNonQuery()
                End If
            Next
        End With
        ' Both transactions commit only after every row has been inserted, the stock one first.
        MyTrans1.Commit()
        MyTrans.Commit()
        MsgBox("Saved Successfully..!!")
        ' MyTrans is set to Nothing after committing so that ErrHand, if a later step fails, does
        ' not try to roll back a finished transaction.
        MyTrans = Nothing
        MyCmd = Nothing
        MyCon.Close()
        MyCon.Dispose()
        MyCon1.Close()
        ' Raises ToolStripButton1's Click event as if the user had pressed it, once the save has
        ' finished.
        ToolStripButton1.PerformClick()
        Exit Sub
' On Error GoTo lands here on a failure anywhere above; each object is tested because the error
' may come before it was created or opened.
ErrHand:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        ' After a commit or rollback SqlTransaction.Connection returns Nothing, so this test skips
        ' a stock transaction that has already finished.
        If Not MyTrans1 Is Nothing AndAlso Not MyTrans1.Connection Is Nothing Then MyTrans1.Rollback()
        If Not MyCon Is Nothing Then MyCon.Close()
        If Not MyCon1 Is Nothing Then MyCon1.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Deletes the day's entry with the same two deletes the save uses, keyed on date, company and
    ''' year. Here the rights check and the Yes/No confirmation come before any connection opens, so
    ''' refusing or answering No does no database work.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        On Error GoTo ErrHand
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim Ans As MsgBoxResult
        Ans = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Ans = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim Constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyCon As New sqlClient.SqlConnection(Constr)
        Dim MyTrans As sqlClient.SqlTransaction
        Dim MyCmd As New sqlClient.SqlCommand
        Dim MyCon1 As SqlClient.SqlConnection
        Dim MyTrans1 As sqlClient.SqlTransaction
        Dim MyCmd1 As SqlClient.SqlCommand
        MyCon.Open()
        MyCmd.Connection = MyCon
        MyTrans = MyCon.BeginTransaction
        MyCmd.Transaction = MyTrans
        MyCon1 = New SqlClient.SqlConnection(GeneralSetting.StockConStr)
        MyCon1.Open()
        MyCmd1 = New SqlClient.SqlCommand
        MyCmd1.Connection = MyCon1
        MyTrans1 = MyCon1.BeginTransaction
        MyCmd1.Transaction = MyTrans1
        ' The deletes run only when modkey is 2; with any other value both transactions still
        ' begin and commit with nothing done, and no success message appears.
        If modkey = 2 Then
            MyCmd.CommandText = "DELETE FROM dailyusage WHERE date=@date and compid=@compid and year=@year"
            MyCmd.Parameters.Clear()
            MyCmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            MyCmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            MyCmd.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            MyCmd.ExecuteNonQuery()
            If GeneralSetting.IsSingleStkSystem = True Then
                MyCmd1.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='Daily Usage' and transid='0' and transdate=@transdate"
                MyCmd1.Parameters.Clear()
                MyCmd1.Parameters.AddWithValue("@compname", GeneralSetting.MyCompanyName)
                MyCmd1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                MyCmd1.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                MyCmd1.Parameters.AddWithValue("@transdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                MyCmd1.ExecuteNonQuery()
            End If
        End If
        MyTrans1.Commit()
        MyTrans.Commit()
        If modkey = 2 Then MsgBox("DELETED Successfully..!!")
        MyTrans = Nothing
        MyCmd = Nothing
        MyCon.Close()
        MyCon.Dispose()
        MyCon1.Close()
        ToolStripButton1.PerformClick()
        Exit Sub
ErrHand:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        If Not MyTrans1 Is Nothing AndAlso Not MyTrans1.Connection Is Nothing Then MyTrans1.Rollback()
        If Not MyCon Is Nothing Then MyCon.Close()
        If Not MyCon1 Is Nothing Then MyCon1.Close()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#Region "Day Book Print"
    ''' <summary>
    ''' Shows the preview panel at the form's top-left corner and fills TextBox1 with the report
    ''' text.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        GroupControl2.Visible = True
        GroupControl2.Location = New Point(0, 0)
        PrintLedgerBook()
    End Sub
    ''' <summary>
    ''' Builds the report as one string, page by page: a header from DayBookHeader, up to 47 grid
    ''' rows, then a footer from DayBookFooter. On Error Resume Next makes a failing statement, such
    ''' as a cell read, be skipped so the report carries on.
    ''' </summary>
    Private Sub PrintLedgerBook()
        On Error Resume Next
        Dim j, LineCnt, PageNo, i As Integer
        Dim TotDrAmt, TotCrAmt As Decimal
        Dim TotalPages As Integer = 0
        Dim PrnStr As String = ""
        TotDrAmt = 0
        TotCrAmt = 0
        LineCnt = 47
        ' RowCount - 1 leaves out the last grid row. Whole pages are counted, and
        ' a part page adds one. Example: 95 rows give 94, a multiple of 47, so there are 2
        ' pages.
        If (DataGridView1.RowCount - 1) Mod LineCnt = 0 Then
            TotalPages = (DataGridView1.RowCount - 1) / LineCnt
        Else
            TotalPages = (DataGridView1.RowCount - 1) \ LineCnt + 1
        End If
        j = 0
        For PageNo = 1 To TotalPages
            PrnStr += DayBookHeader(PageNo)
            With DataGridView1
                ' This runs LineCnt = 47 times per page. j carries over between pages, and the
                ' loop leaves early at the last grid row.
                For i = 0 To LineCnt - 1
                    ' Five fields are written from grid columns 0 to 4 in widths 6, 20, 37, 7 and
                    ' 10, matching the title line built in DayBookHeader; an empty cell takes the
                    ' one-argument FT call with the same width instead.
                    If Trim(.Item(0, j).Value) <> "" Then
                        PrnStr += GeneralSetting.FT(1, Trim(.Item(0, j).Value), 6)
                    Else
                        PrnStr += GeneralSetting.FT(6)
                    End If
                    If Trim(.Item(1, j).Value) <> "" Then
                        PrnStr += GeneralSetting.FT(1, Trim(.Item(1, j).Value), 20)
                    Else
                        PrnStr += GeneralSetting.FT(20)
                    End If
                    If Trim(.Item(2, j).Value) <> "" Then
                        PrnStr += GeneralSetting.FT(1, Trim(.Item(2, j).Value), 37)
                    Else
                        PrnStr += GeneralSetting.FT(37)
                    End If
                    If Trim(.Item(3, j).Value) <> "" Then
                        PrnStr += GeneralSetting.FT(3, Trim(.Item(3, j).Value), 7)
                    Else
                        PrnStr += GeneralSetting.FT(7)
                    End If
                    If Trim(.Item(4, j).Value) <> "" Then
                        ' Only this field is preceded by an extra space.
                        PrnStr += " " & GeneralSetting.FT(1, Trim(.Item(4, j).Value), 10)
                    Else
                        PrnStr += GeneralSetting.FT(10)
                    End If
                    PrnStr += vbCrLf
                    ' The row index stops at the last grid row, so the final page can end with
                    ' fewer than 47 lines.
                    If j = .RowCount - 1 Then Exit For
                    j = j + 1
                Next
            End With
            ' Only the last page passes True to DayBookFooter.
            If PageNo = TotalPages Then
                PrnStr += DayBookFooter(True, TotDrAmt, TotCrAmt)
            Else
                PrnStr += DayBookFooter(False, TotDrAmt, TotCrAmt)
            End If
        Next
        TextBox1.Text = PrnStr
    End Sub
    ''' <summary>
    ''' Builds one page header: company name and address, a line with the usage date on the left and
    ''' the page number on the right, then the column titles between two 80-dash rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim PrnHdr As String = ""
        Dim t1, t2 As String
        Dim Gap As Integer
        t1 = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        PrnHdr += vbCrLf
        PrnHdr += GeneralSetting.FT(2, t1, 80) & vbCrLf
        PrnHdr += GeneralSetting.FT(2, CurBalance.GetCompanyAddress, 80) & vbCrLf
        PrnHdr += vbCrLf
        Dim t3 As String = Format(DateEdit1.DateTime, CSDateFormat) & " USAGE DETAILS..."
        t2 = "Page No : " & PgNumber
        ' Gap pads the date text and page number out to 80 characters. Example: if the formatted
        ' date is 10 characters, t3 is 27 long, "Page No : 3" is 11, and Gap is 80 - 38 = 42. The
        ' Chr(27) sequences placed around them are not counted.
        Gap = 80 - (t3.Length + t2.Length)
        PrnHdr += Chr(27) & "E" & t3 & CurBalance.Replicate(" ", Gap) & t2 & Chr(27) & "F" & vbCrLf
        PrnHdr += CurBalance.Replicate("-", 80) & vbCrLf
        ' Each title plus its spaces gives 5+1 = 6, 9+11 = 20 and 9+28 = 37 characters, the same
        ' widths the rows use for their first three fields.
        PrnHdr += "SL.NO" & CurBalance.Replicate(" ", 1) & "ITEM CODE" & CurBalance.Replicate(" ", 11) & _
                  "ITEM NAME" & CurBalance.Replicate(" ", 28) & "USAGE.QTY/UNIT" & vbCrLf
        PrnHdr += CurBalance.Replicate("-", 80) & vbCrLf
        Return PrnHdr
    End Function
    ''' <summary>
    ''' Returns a rule of 80 '=' characters for the last page and 80 '-' characters for any other.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PrnBot As String = ""
        If IsLastPage = False Then
            PrnBot += CurBalance.Replicate("-", 80) & vbCrLf
        Else
            PrnBot += CurBalance.Replicate("=", 80) & vbCrLf
        End If
        Return PrnBot
    End Function
#End Region

    ''' <summary>
    ''' Sends the report text to the printer through the Windows print command run in a hidden
    ''' cmd.exe window; the handler neither waits for it nor checks its result.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim myProcess As New System.Diagnostics.Process()
        myProcess.StartInfo.FileName = "cmd.exe"
        ' The report in TextBox1 is written to DBText.txt in the temp folder, which is then printed.
        System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt"), TextBox1.Text)
        ' Quotes around the path keep a temp folder path that contains spaces as a single
        ' argument.
        myProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DBText.txt") & """"
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.ErrorDialog = False
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProcess.Start()
    End Sub
    ''' <summary>
    ''' Saves the report text to a .txt file the user picks; the suggested name is the form's name
    ''' followed by today's date as ddMMyyyy. Cancelling writes nothing, and Finally closes the
    ''' writer, flushing the text, whether or not the write failed.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim filewrt As StreamWriter = Nothing
        Dim FileName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FileName = .FileName
                    filewrt = New StreamWriter(.FileName)
                    filewrt.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not filewrt Is Nothing Then
                filewrt.Close()
            End If
        End Try
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' Hides the preview panel; TextBox1 keeps its text.
        GroupControl2.Visible = False
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GeneralSetting.HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
        Me.ExportExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' Copies the grid into a new, visible Excel workbook through late-bound automation: company
    ''' name on row 1, report title on row 3, column titles on row 5 and grid rows from row 6. The
    ''' merged headings span ColumnCount - 9 columns.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        Dim xlCellRange As Excel.Range
        xlApp = CreateObject("Excel.Application")
        xlApp.Visible = True
        xlWorkBook = xlApp.Workbooks.Add()
        xlWorkSheet = xlWorkBook.ActiveSheet()
        'Company Name
        Dim RowCnt As Integer = 1
        ' Resize widens the single cell to ColumnCount - 9 columns before merging; for a 15-column
        ' grid the title spans A to F.
        xlCellRange = xlWorkSheet.Range("A" & RowCnt, "A" & RowCnt).Resize(, DGV.ColumnCount - 9)
        xlCellRange.Font.Bold = True
        xlCellRange.Font.Size = 16
        xlCellRange.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        xlCellRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        xlCellRange.Merge()
        xlCellRange.Value = GeneralSetting.MyCompanyName
        xlCellRange = Nothing
        'Day Book Report Header
        RowCnt += 2
        xlCellRange = xlWorkSheet.Range("A" & RowCnt, "A" & RowCnt).Resize(, DGV.ColumnCount - 9)
        xlCellRange.Font.Bold = True
        xlCellRange.Font.Size = 12
        xlCellRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        xlCellRange.Merge()
        xlCellRange.Value = Format(DateEdit1.DateTime, CSDateFormat) & " ITEM USAGE DETAILS..."
        xlCellRange = Nothing
        'Day Book Header
        RowCnt += 2
        ' Running from 0 to ColumnCount - 10 writes ColumnCount - 9 title cells, starting in
        ' column A.
        For i = 0 To DGV.ColumnCount - 10
            xlWorkSheet.Cells(RowCnt, i + 1).value = DGV.Columns(i).HeaderText
            xlWorkSheet.Cells(RowCnt, i + 1).font.bold = True
            xlWorkSheet.Cells(RowCnt, i + 1).Interior.ColorIndex = 36
        Next
        'Day Book View
        RowCnt += 1
        With DGV
            For i = 0 To .RowCount - 1
                ' Grid row i lands on worksheet row i + 6, since RowCnt is 6 here; j runs up to
                ' ColumnCount - 9.
                For j = 0 To .ColumnCount - 9
                    xlWorkSheet.Cells(i + RowCnt, j + 1).value = Trim(.Item(j, i).Value)
                Next
            Next
        End With
        'Borders
        xlCellRange = xlWorkSheet.Range("A" & RowCnt - 1, "F" & RowCnt - 1).Resize(i + 1)
        ' The border range was sized from i, which equals RowCount after the row loop. It covers
        ' the header row and the data rows.
        xlCellRange.Borders.Weight = 2
        ' AutoFit is applied to whole columns, from A across ColumnCount - 1 columns.
        xlCellRange = xlWorkSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        xlCellRange.EntireColumn.AutoFit()
        ' Setting UserControl to True leaves Excel open for the user after the object references
        ' below are released; the window is then minimized.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMinimized
        xlCellRange = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub

End Class
