' Saves the form's JobInDC record to two SQL Server databases in one button click. When JobInDCID
' is 0, a new number is taken and a header row is inserted, with its generated id read back
' through OUTPUT. One JobInDCSub row is then written for each grid row, and when IsSingleStkSystem
' is True a matching 'SubIn DC' itemtrans row is written in the stock database. When JobInDCID is
' not 0, the header is updated and the lines and stock rows are deleted and rewritten from the
' grid. Each database has its own connection and transaction, and both are rolled back on a
' refused right or a runtime error.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class JobInDC
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to ErrHand, which rolls back both transactions and
        ' shows the error number and text. This includes a failed CDec, CBool or CInt on a grid
        ' cell or on Label3.
        On Error GoTo ErrHand
        ' The main database comes from the MyConnectionString app setting, while itemtrans writes
        ' use StockConStr, so the two connections can point at different databases.
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(conStr)
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim tran As SqlTransaction
        ' The transaction begins before any command runs. Every command sent through cmd must
        ' carry tran, because SqlClient refuses to run a command without its transaction on a
        ' connection that has a pending one.
        tran = con.BeginTransaction
        cmd.Transaction = tran
        ' The stock connection and its transaction are opened even when IsSingleStkSystem is
        ' False. They are still committed or rolled back and disposed on every exit path.
        Dim stockcon As New SqlConnection(StockConStr)
        stockcon.Open()
        Dim stockcmd As New SqlCommand
        stockcmd.Connection = stockcon
        Dim stocktran As SqlTransaction
        stocktran = stockcon.BeginTransaction
        stockcmd.Transaction = stocktran
        ' A JobInDCID of 0 marks an unsaved record. Its number comes from NextDCNo and is shown in
        ' Label3, and Label3.Text then supplies dcrefno for the header, the lines and the stock
        ' rows.
        If Me.JobInDCID = 0 Then
            Me.JobInDCNumber = NextDCNo()
            Me.Label3.Text = Me.JobInDCNumber
        End If
        If Me.JobInDCID = 0 Then
            ' Rights are checked after the number is drawn: RSave for a new record here and
            ' RModify for an existing one below. On refusal nothing has been written, so both
            ' rollbacks are empty, but JobInDCNumber and Label3 keep the drawn number.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                stocktran.Rollback()
                con.Dispose()
                stockcon.Dispose()
                Exit Sub
            End If
            'Save
            Dim VarJobInDCID As Integer
            ' OUTPUT INSERTED.JobInDCID makes the INSERT return the new identity as a one-value
            ' result, which ExecuteScalar reads. New headers always get isselected set to 'False'.
            cmd.CommandText = "INSERT INTO [dbo].[JobInDCMain] ([dcrefno], [dcrefdate], [ledgerid], [CustomerID], [Customername], [street], [area], [place], [pincode], [dcno], [dcdate], [transportname], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [dcby], [compid], [year], [isselected]) OUTPUT INSERTED.JobInDCID VALUES(@dcrefno, @dcrefdate, @ledgerid, @CustomerID, @Customername, @street, @area, @place, @pincode, @dcno, @dcdate, @transportname, @vehicleno, @receiptno, @freight, @packingdetails, @remarks, @dcby, @compid, @year, 'False');"
            ' cmd is reused for each statement, so its parameters are cleared first. AddWithValue
            ' infers each type from the .NET value, so the dates below go in as MM/dd/yyyy strings
            ' for the server to convert.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@dcrefno", Me.Label3.Text)
            cmd.Parameters.AddWithValue("@dcrefdate", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ledgerid", Me.LedgerID)
            cmd.Parameters.AddWithValue("@CustomerID", Me.CustomerID)
            cmd.Parameters.AddWithValue("@Customername", Trim(Me.TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(Me.TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(Me.TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(Me.TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(Me.TextEdit6.Text))
            cmd.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
            cmd.Parameters.AddWithValue("@dcdate", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@transportname", Trim(Me.TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(Me.TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receiptno", Trim(Me.TextEdit24.Text))
            cmd.Parameters.AddWithValue("@freight", Me.ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(Me.TextEdit25.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(Me.TextEdit10.Text))
            cmd.Parameters.AddWithValue("@dcby", Trim(Me.TextEdit11.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' ExecuteScalar returns an Object that is converted implicitly to Integer. This id is
            ' the only link between the header, each JobInDCSub row and each itemtrans row written
            ' below.
            VarJobInDCID = cmd.ExecuteScalar
            ' The loop writes one JobInDCSub row per grid row. With an empty grid, RowCount - 1 is
            ' -1, the loop runs zero times, and only the header is saved.
            For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                With Me.DataGridView1
                    cmd.CommandText = "INSERT INTO [dbo].[JobInDCSub] ([JobInDCID], [dcrefno], [CustomerID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [isdescselected], [description], [godid], [godname]) VALUES(@JobInDCID, @dcrefno, @CustomerID, @ledgerid, @dcno, @slno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @compid, @year, @isdescselected, @description, @godid, @godname);"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@JobInDCID", VarJobInDCID)
                    cmd.Parameters.AddWithValue("@dcrefno", Me.Label3.Text)
                    cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
                    cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                    cmd.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
                    ' Line numbers are 1-based, so grid row 0 is saved as slno 1 and grid row 4 as
                    ' slno 5.
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    ' CDec, CBool and CInt on cell values throw when a cell holds text that cannot
                    ' convert, such as "abc" in the quantity column. Control then goes to ErrHand,
                    ' and every row already written in either transaction is rolled back.
                    cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.Parameters.AddWithValue("@isdescselected", CBool(.Item("isdescselectedcol", i).Value))
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    cmd.Parameters.AddWithValue("@godid", CInt(.Item("godidcol", i).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    cmd.ExecuteNonQuery()
                End With
            Next
            ' Stock rows are written only when IsSingleStkSystem is True. Otherwise stocktran
            ' commits with no work done.
            If IsSingleStkSystem = True Then
                For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        ' Each grid row becomes an input ('True') of type 'SubIn DC' with free,
                        ' price and amount fixed at '0'. The same type string is what the update
                        ' branch's DELETE matches on, so the two must stay identical.
                        stockcmd.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES (@year, @compid, @transid, @transdate, 'SubIn DC', 'True', @slno, @itemname, @itemcode, @qty, @qtyunit, '0', '0', @priceunit, '0',  @mainunit, @innerunit, @unittype, @decimal, @unitnos, @compname, @billno, @partyname, @billrefno);"
                        stockcmd.Parameters.Clear()
                        stockcmd.Parameters.AddWithValue("@year", CurAcYear)
                        stockcmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        stockcmd.Parameters.AddWithValue("@transid", VarJobInDCID)
                        stockcmd.Parameters.AddWithValue("@transdate", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
                        ' Here slno is the raw index i, so the first grid row gets 0, unlike the
                        ' 1-based slno in JobInDCSub. The DELETE in the update branch does not
                        ' filter on slno.
                        stockcmd.Parameters.AddWithValue("@slno", i)
                        stockcmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                        stockcmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                        stockcmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                        stockcmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        ' priceunit is filled from the same qtyunitcol cell as qtyunit.
                        stockcmd.Parameters.AddWithValue("@priceunit", Trim(.Item("qtyunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                        stockcmd.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                        stockcmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                        stockcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                        stockcmd.Parameters.AddWithValue("@billno", Me.Label3.Text)
                        stockcmd.Parameters.AddWithValue("@partyname", Trim(Me.TextEdit2.Text))
                        ' CInt requires Label3 to hold a whole number as text. For example, "125"
                        ' becomes 125, while text with letters raises an error and rolls back both
                        ' transactions.
                        stockcmd.Parameters.AddWithValue("@billrefno", CInt(Me.Label3.Text))
                        stockcmd.ExecuteNonQuery()
                    End With
                Next
            End If
        Else
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                stocktran.Rollback()
                con.Dispose()
                stockcon.Dispose()
                Exit Sub
            End If
            'Update
            cmd.CommandText = "UPDATE JobInDCMain SET dcrefdate=@dcrefdate, dcdate=@dcdate, transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, remarks=@remarks, dcby=@dcby WHERE JobInDCID=@JobInDCID and dcrefno=@dcrefno and compid=@compid and year=@year"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@dcrefdate", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@dcdate", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@transportname", Trim(Me.TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(Me.TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receiptno", Trim(Me.TextEdit24.Text))
            cmd.Parameters.AddWithValue("@freight", Me.ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(Me.TextEdit25.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(Me.TextEdit10.Text))
            cmd.Parameters.AddWithValue("@dcby", Trim(Me.TextEdit11.Text))
            cmd.Parameters.AddWithValue("@JobInDCID", Me.JobInDCID)
            cmd.Parameters.AddWithValue("@dcrefno", Me.Label3.Text)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.ExecuteNonQuery()
            ' Lines are replaced by delete-then-insert rather than being edited row by row. The
            ' DELETE also matches dcno from TextEdit7 as it currently reads, so only rows stored
            ' under that dcno are removed.
            cmd.CommandText = "DELETE from JobInDCSub WHERE JobInDCID=@JobInDCID and dcrefno=@dcrefno and dcno=@dcno and compid=@compid and year=@year"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@JobInDCID", Me.JobInDCID)
            cmd.Parameters.AddWithValue("@dcrefno", Me.Label3.Text)
            cmd.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.ExecuteNonQuery()
            If IsSingleStkSystem = True Then
                ' Old stock rows for this record are found by transid equal to JobInDCID and type
                ' 'SubIn DC', limited to this company name, company id and year. They are then
                ' rewritten from the grid below.
                stockcmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=@compid and year=@year and transtype='SubIn DC' and transid=@transid"
                stockcmd.Parameters.Clear()
                stockcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                stockcmd.Parameters.AddWithValue("@compid", MyCompanyID)
                stockcmd.Parameters.AddWithValue("@year", CurAcYear)
                stockcmd.Parameters.AddWithValue("@transid", Me.JobInDCID)
                stockcmd.ExecuteNonQuery()
            End If
            ' This inserts the same way as the new-record branch, but uses the existing
            ' Me.JobInDCID instead of an id returned by the INSERT.
            For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                With Me.DataGridView1
                    cmd.CommandText = "INSERT INTO [dbo].[JobInDCSub] ([JobInDCID], [dcrefno], [CustomerID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [isdescselected], [description], [godid], [godname]) VALUES(@JobInDCID, @dcrefno, @CustomerID, @ledgerid, @dcno, @slno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @compid, @year, @isdescselected, @description, @godid, @godname);"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@JobInDCID", Me.JobInDCID)
                    cmd.Parameters.AddWithValue("@dcrefno", Me.Label3.Text)
                    cmd.Parameters.AddWithValue("@CustomerID", Me.CustomerID)
                    cmd.Parameters.AddWithValue("@ledgerid", Me.LedgerID)
                    cmd.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
                    cmd.Parameters.AddWithValue("@slno", i + 1)
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    cmd.Parameters.AddWithValue("@year", CurAcYear)
                    cmd.Parameters.AddWithValue("@isdescselected", CBool(.Item("isdescselectedcol", i).Value))
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    cmd.Parameters.AddWithValue("@godid", CInt(.Item("godidcol", i).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    cmd.ExecuteNonQuery()
                End With
            Next
            If IsSingleStkSystem = True Then
                ' Stock rows are rebuilt with the same fields and zero-based slno as a new save,
                ' using the existing JobInDCID as transid.
                For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        stockcmd.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES (@year, @compid, @transid, @transdate, 'SubIn DC', 'True', @slno, @itemname, @itemcode, @qty, @qtyunit, '0', '0', @priceunit, '0',  @mainunit, @innerunit, @unittype, @decimal, @unitnos, @compname, @billno, @partyname, @billrefno);"
                        stockcmd.Parameters.Clear()
                        stockcmd.Parameters.AddWithValue("@year", CurAcYear)
                        stockcmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        stockcmd.Parameters.AddWithValue("@transid", Me.JobInDCID)
                        stockcmd.Parameters.AddWithValue("@transdate", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
                        stockcmd.Parameters.AddWithValue("@slno", i)
                        stockcmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                        stockcmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                        stockcmd.Parameters.AddWithValue("@qty", CDec(.Item("qtycol", i).Value))
                        stockcmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@priceunit", Trim(.Item("qtyunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                        stockcmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                        stockcmd.Parameters.AddWithValue("@decimal", .Item("decplacecol", i).Value)
                        stockcmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                        stockcmd.Parameters.AddWithValue("@compname", MyCompanyName)
                        stockcmd.Parameters.AddWithValue("@billno", Me.Label3.Text)
                        stockcmd.Parameters.AddWithValue("@partyname", Trim(Me.TextEdit2.Text))
                        stockcmd.Parameters.AddWithValue("@billrefno", CInt(Me.Label3.Text))
                        stockcmd.ExecuteNonQuery()
                    End With
                Next
            End If
        End If
        ' The main transaction commits first, then the stock one. They are separate transactions,
        ' so the first commit stands whatever happens to the second. Because tran is set to
        ' Nothing in between, a failure in stocktran.Commit reaches ErrHand with only stocktran
        ' left to roll back.
        tran.Commit()
        tran = Nothing
        stocktran.Commit()
        MsgBox("Saved Successfully..!!")
        cmd = Nothing
        con.Close()
        con.Dispose()
        stocktran = Nothing
        stockcmd = Nothing
        stockcon.Close()
        stockcon.Dispose()
        ' ToolStripButton1's Click handler runs through PerformClick only after both commits and
        ' both connections have closed, so it never runs after a failed or refused save.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
ErrHand:
        ' The IsNot Nothing checks cover errors raised before a transaction exists. For example,
        ' if con.Open fails, tran and stocktran are both still Nothing and neither rollback is
        ' attempted.
        If tran IsNot Nothing Then tran.Rollback()
        If stocktran IsNot Nothing Then stocktran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        If stockcon IsNot Nothing Then stockcon.Dispose()
        ' The handler does not rethrow. The user sees only the message built from Err.Number and
        ' Err.Description, such as "5 - ...", and ToolStripButton1 is not clicked.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
