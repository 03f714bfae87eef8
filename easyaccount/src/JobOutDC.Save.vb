' Saves a job-out delivery challan (a header plus one line per grid row) to the main database and,
' when IsSingleStkSystem is True, also writes matching stock movement rows to a separate stock
' database. Two connections are opened, each with its own transaction, and all writes run on them
' in order: header, lines, stock rows. A new challan (JobDCID = 0) is inserted and its generated
' id drives every later row; an existing one has its header updated and its lines and stock rows
' deleted and rebuilt from the grid. Both transactions are committed only after every write
' succeeds; any runtime error jumps to one handler that rolls back whatever is still open.
Imports System.Data.SqlClient
Partial Public Class JobOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on, including failed conversions of grid cells, jumps to
        ' AddError1, so a single bad row stops the whole save before any commit.
        On Error GoTo AddError1

        ' Main database for the challan header and lines, read from the MyConnectionString app
        ' setting. Its transaction must begin before the first command, because every command
        ' below is bound to it.
        Dim mycon As New SqlClient.SqlConnection(System.Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
        mycon.Open()
        Dim mycom As SqlClient.SqlCommand
        mycom = New SqlClient.SqlCommand
        mycom.Connection = mycon
        Dim mytran As SqlClient.SqlTransaction
        mytran = mycon.BeginTransaction
        mycom.Transaction = mytran

        ' Second connection, to the stock database at GeneralSetting.StockConStr. It is opened and
        ' its transaction begun even when IsSingleStkSystem is False; in that case it commits with
        ' no commands run.
        Dim mycon1 As New SqlClient.SqlConnection(GeneralSetting.StockConStr)
        mycon1.Open()
        Dim mycom1 As SqlClient.SqlCommand
        mycom1 = New SqlClient.SqlCommand
        mycom1.Connection = mycon1
        Dim mytran1 As SqlClient.SqlTransaction
        mytran1 = mycon1.BeginTransaction
        mycom1.Transaction = mytran1


        ' A new challan gets its number from NextDCNo before any SQL is built, because Label3.Text
        ' is pasted into the statements below as the unquoted numeric dcrefno and, through CInt,
        ' as billrefno.
        If JobDCID = 0 Then
            JobDCNumber = NextDCNo()
            Label3.Text = JobDCNumber
        End If

        If JobDCID = 0 Then
            mycom.Parameters.Clear()
            ' The OUTPUT INSERTED.JobDCID clause makes the insert return the new identity as a
            ' one-row result. Dates go in as 'MM/dd/yyyy' literals. isselected and isbilled start
            ' as 'False' and billid as '0'.
            mycom.CommandText = "INSERT INTO [dbo].[JobOutDCMain] ([dcrefno], [dcrefdate], [ledgerid], [CustomerID], [CustomerName], [street], [area], [place], [pincode], [dcno], [dcdate], [transportname], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [dcby],  [compid], [year], [isselected], [isbilled], [billid]) OUTPUT INSERTED.JobDCID VALUES(" + Label3.Text + ", '" + Format(DateEdit1.DateTime, "MM/dd/yyyy") + "', " + CStr(LedgerID) + ", " + CStr(CustomerID) + ", @CustomerName, @street, @area, @place, @pincode, @dcno, '" + Format(DateEdit2.DateTime, "MM/dd/yyyy") + "', @transportname, @vehicleno, @receiptno, @freight, @packingdetails, @remarks, @dcby, " + CStr(MyCompanyID) + ", '" + CurAcYear + "', 'False', 'False', '0');"
            mycom.Parameters.AddWithValue("@CustomerName", Trim(TextEdit2.Text))
            mycom.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            mycom.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            mycom.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            mycom.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            mycom.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
            mycom.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            mycom.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            mycom.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
            mycom.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text)
            mycom.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
            mycom.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
            mycom.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
            ' ExecuteScalar reads that output value. SaleMainid becomes JobDCID on every
            ' JobOutDCSub row and transid on every itemtrans row, linking them to this header.
            Dim SaleMainid As Integer = mycom.ExecuteScalar()

            Dim i As Integer
            ' One JobOutDCSub row per grid row. An empty grid skips the loop and leaves a header
            ' with no lines. The same mycom is reused, so its parameters are cleared on each pass.
            For i = 0 To DataGridView1.RowCount - 1
                mycom.Parameters.Clear()
                ' slno is numbered from 1: three grid rows give slno 1, 2 and 3. qty, godid and
                ' jobcardid are converted with CDec or CInt and pasted in as literals, so a blank
                ' or non-numeric cell raises an error here.
                mycom.CommandText = "INSERT INTO [dbo].[JobOutDCSub] ([JobDCID], [dcrefno], [CustomerID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [description], [godid], [godname], [jobcardid], [partyrefno], [lot]) VALUES(" & CStr(SaleMainid) & ", " & Label3.Text & ", " & CStr(CustomerID) & ", " & CStr(LedgerID) & ", @dcno, " & CStr(i + 1) & ", @itemcode, @itemname, " & CStr(CDec(DataGridView1.Item("qtycol", i).Value)) & ", @qtyunit,  @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, " & CStr(MyCompanyID) & ", '" & CurAcYear & "', @description, " & CStr(CInt(DataGridView1.Item("godidcol", i).Value)) & ", @godname, " & CStr(CInt(DataGridView1.Item("jobcardidcol", i).Value)) & ", @partyrefno, @lot);"
                mycom.Parameters.AddWithValue("@itemid", CInt(DataGridView1.Item("itemidcol", i).Value))
                mycom.Parameters.AddWithValue("@unitnos", CDec(DataGridView1.Item("unitnoscol", i).Value))
                mycom.Parameters.AddWithValue("@decplace", CInt(DataGridView1.Item("decplacecol", i).Value))
                mycom.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                mycom.Parameters.AddWithValue("@itemcode", Trim(DataGridView1.Item("itemcodecol", i).Value))
                mycom.Parameters.AddWithValue("@itemname", Trim(DataGridView1.Item("itemnamecol", i).Value))
                mycom.Parameters.AddWithValue("@qtyunit", Trim(DataGridView1.Item("qtyunitcol", i).Value))
                mycom.Parameters.AddWithValue("@mainunit", Trim(DataGridView1.Item("mainunitcol", i).Value))
                mycom.Parameters.AddWithValue("@innerunit", Trim(DataGridView1.Item("innerunitcol", i).Value))
                mycom.Parameters.AddWithValue("@unittype", Trim(DataGridView1.Item("unittypecol", i).Value))
                ' Convert.ToString turns a null or DBNull cell into an empty string, so
                ' description, godname, partyrefno and lot may be blank, unlike the cells passed
                ' through Trim, CInt or CDec.
                mycom.Parameters.AddWithValue("@description", Convert.ToString(DataGridView1.Item("descriptioncol", i).Value))
                mycom.Parameters.AddWithValue("@godname", Convert.ToString(DataGridView1.Item("godnamecol", i).Value))
                mycom.Parameters.AddWithValue("@partyrefno", Convert.ToString(DataGridView1.Item("partyrefnocol", i).Value))
                mycom.Parameters.AddWithValue("@lot", Convert.ToString(DataGridView1.Item("lotcol", i).Value))
                mycom.ExecuteNonQuery()
            Next

            ' Stock rows are written through mycom1, on the stock connection and its transaction,
            ' so they commit or roll back separately from the challan rows.
            If IsSingleStkSystem = True Then
                Dim j As Integer
                For j = 0 To DataGridView1.RowCount - 1
                    mycom1.Parameters.Clear()
                    ' Each row is an outgoing movement: transtype 'SubOut DC', isinput 'False',
                    ' with free, price and amount fixed at '0'. Here slno is the 0-based loop
                    ' index, so three grid rows give 0, 1 and 2, while billno and billrefno both
                    ' come from Label3.Text.
                    mycom1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & CStr(MyCompanyID) & ", " & CStr(SaleMainid) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'SubOut DC', 'False', " & CStr(j) & ", @itemname, @itemcode, " & CStr(CDec(DataGridView1.Item("qtycol", j).Value)) & ", @qtyunit, '0', '0', @priceunit, '0',  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, '" & Label3.Text & "', @partyname, " & CStr(CInt(Label3.Text)) & ");"
                    mycom1.Parameters.AddWithValue("@decplace", CInt(DataGridView1.Item("decplacecol", j).Value))
                    mycom1.Parameters.AddWithValue("@unitnos", CDec(DataGridView1.Item("unitnoscol", j).Value))
                    mycom1.Parameters.AddWithValue("@itemname", Trim(DataGridView1.Item("itemnamecol", j).Value))
                    mycom1.Parameters.AddWithValue("@itemcode", Trim(DataGridView1.Item("itemcodecol", j).Value))
                    mycom1.Parameters.AddWithValue("@qtyunit", Trim(DataGridView1.Item("qtyunitcol", j).Value))
                    ' priceunit is filled from the quantity unit column, the same value as
                    ' @qtyunit.
                    mycom1.Parameters.AddWithValue("@priceunit", Trim(DataGridView1.Item("qtyunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@mainunit", Trim(DataGridView1.Item("mainunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@innerunit", Trim(DataGridView1.Item("innerunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@unittype", Trim(DataGridView1.Item("unittypecol", j).Value))
                    ' A Nothing MyCompanyName is stored as an empty string. The update path
                    ' deletes by compname using the same expression, so the two match.
                    mycom1.Parameters.AddWithValue("@compname", If(MyCompanyName, ""))
                    mycom1.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                    mycom1.ExecuteNonQuery()
                Next
            End If

            ' The challan date is formatted with CSDateFormat and parsed back by CDate before it
            ' goes to LastDate, so the string that format produces must be one CDate can read.
            LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        Else
            mycom.Parameters.Clear()
            ' The header is matched on JobDCID, dcrefno (Label3.Text), compid and CurAcYear
            ' together. If the challan number or year shown on the form differ from the stored
            ' row, no row is updated and the save still goes on.
            mycom.CommandText = "UPDATE JobOutDCMain SET dcrefdate='" + Format(DateEdit1.DateTime, "MM/dd/yyyy") + "', ledgerid=" + CStr(LedgerID) + ", CustomerID=" + CStr(CustomerID) + ", CustomerName=@CustomerName, street=@street, area=@area, place=@place, pincode=@pincode, dcno=@dcno, dcdate='" + Format(DateEdit2.DateTime, "MM/dd/yyyy") + "', transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, remarks=@remarks, dcby=@dcby WHERE JobDCID=" + CStr(JobDCID) + " and dcrefno=" + Label3.Text + " and compid=" + CStr(MyCompanyID) + " and year='" + CurAcYear + "'"
            mycom.Parameters.AddWithValue("@CustomerName", Trim(TextEdit2.Text))
            mycom.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            mycom.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            mycom.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            mycom.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            mycom.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
            mycom.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            mycom.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            mycom.Parameters.AddWithValue("@receiptno", Trim(TextEdit24.Text))
            mycom.Parameters.AddWithValue("@freight", ComboBoxEdit5.Text)
            mycom.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
            mycom.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
            mycom.Parameters.AddWithValue("@dcby", Trim(TextEdit11.Text))
            mycom.ExecuteNonQuery()

            mycom.Parameters.Clear()
            ' Lines are replaced rather than edited: every existing line for this challan is
            ' deleted, then each grid row is inserted again. Rows removed from the grid therefore
            ' disappear, and slno is renumbered from 1.
            mycom.CommandText = "DELETE from JobOutDCSub WHERE JobDCID=" + CStr(JobDCID) + " and dcrefno=" + Label3.Text + " and compid=" + CStr(MyCompanyID) + " and year='" + CurAcYear + "'"
            mycom.ExecuteNonQuery()

            If IsSingleStkSystem = True Then
                mycom1.Parameters.Clear()
                ' Clears this challan's earlier stock rows, matched by company name, company id,
                ' year, the 'SubOut DC' type and transid = JobDCID, before they are rebuilt from
                ' the grid below.
                mycom1.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" + CStr(MyCompanyID) + " and year='" + CurAcYear + "' and transtype='SubOut DC' and transid=" + CStr(JobDCID)
                mycom1.Parameters.AddWithValue("@compname", If(MyCompanyName, ""))
                mycom1.ExecuteNonQuery()
            End If

            ' Same as the insert path, except the existing JobDCID is used as the header link
            ' instead of a newly generated id.
            Dim i As Integer
            For i = 0 To DataGridView1.RowCount - 1
                mycom.Parameters.Clear()
                mycom.CommandText = "INSERT INTO [dbo].[JobOutDCSub] ([JobDCID], [dcrefno], [CustomerID], [ledgerid], [dcno], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [description], [godid], [godname], [jobcardid], [partyrefno], [lot]) VALUES(" & CStr(JobDCID) & ", " & Label3.Text & ", " & CStr(CustomerID) & ", " & CStr(LedgerID) & ", @dcno, " & CStr(i + 1) & ", @itemcode, @itemname, " & CStr(CDec(DataGridView1.Item("qtycol", i).Value)) & ", @qtyunit,  @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decplace, " & CStr(MyCompanyID) & ", '" & CurAcYear & "', @description, " & CStr(CInt(DataGridView1.Item("godidcol", i).Value)) & ", @godname, " & CStr(CInt(DataGridView1.Item("jobcardidcol", i).Value)) & ", @partyrefno, @lot);"
                mycom.Parameters.AddWithValue("@itemid", CInt(DataGridView1.Item("itemidcol", i).Value))
                mycom.Parameters.AddWithValue("@unitnos", CDec(DataGridView1.Item("unitnoscol", i).Value))
                mycom.Parameters.AddWithValue("@decplace", CInt(DataGridView1.Item("decplacecol", i).Value))
                mycom.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                mycom.Parameters.AddWithValue("@itemcode", Trim(DataGridView1.Item("itemcodecol", i).Value))
                mycom.Parameters.AddWithValue("@itemname", Trim(DataGridView1.Item("itemnamecol", i).Value))
                mycom.Parameters.AddWithValue("@qtyunit", Trim(DataGridView1.Item("qtyunitcol", i).Value))
                mycom.Parameters.AddWithValue("@mainunit", Trim(DataGridView1.Item("mainunitcol", i).Value))
                mycom.Parameters.AddWithValue("@innerunit", Trim(DataGridView1.Item("innerunitcol", i).Value))
                mycom.Parameters.AddWithValue("@unittype", Trim(DataGridView1.Item("unittypecol", i).Value))
                mycom.Parameters.AddWithValue("@description", Convert.ToString(DataGridView1.Item("descriptioncol", i).Value))
                mycom.Parameters.AddWithValue("@godname", Convert.ToString(DataGridView1.Item("godnamecol", i).Value))
                mycom.Parameters.AddWithValue("@partyrefno", Convert.ToString(DataGridView1.Item("partyrefnocol", i).Value))
                mycom.Parameters.AddWithValue("@lot", Convert.ToString(DataGridView1.Item("lotcol", i).Value))
                mycom.ExecuteNonQuery()
            Next

            If IsSingleStkSystem = True Then
                Dim j As Integer
                For j = 0 To DataGridView1.RowCount - 1
                    mycom1.Parameters.Clear()
                    ' Same as the insert path, except transid is the existing JobDCID, so the
                    ' delete above and later saves find these rows again.
                    mycom1.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & CStr(MyCompanyID) & ", " & CStr(JobDCID) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'SubOut DC', 'False', " & CStr(j) & ", @itemname, @itemcode, " & CStr(CDec(DataGridView1.Item("qtycol", j).Value)) & ", @qtyunit, '0', '0', @priceunit, '0',  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, '" & Label3.Text & "', @partyname, " & CStr(CInt(Label3.Text)) & ");"
                    mycom1.Parameters.AddWithValue("@decplace", CInt(DataGridView1.Item("decplacecol", j).Value))
                    mycom1.Parameters.AddWithValue("@unitnos", CDec(DataGridView1.Item("unitnoscol", j).Value))
                    mycom1.Parameters.AddWithValue("@itemname", Trim(DataGridView1.Item("itemnamecol", j).Value))
                    mycom1.Parameters.AddWithValue("@itemcode", Trim(DataGridView1.Item("itemcodecol", j).Value))
                    mycom1.Parameters.AddWithValue("@qtyunit", Trim(DataGridView1.Item("qtyunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@priceunit", Trim(DataGridView1.Item("qtyunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@mainunit", Trim(DataGridView1.Item("mainunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@innerunit", Trim(DataGridView1.Item("innerunitcol", j).Value))
                    mycom1.Parameters.AddWithValue("@unittype", Trim(DataGridView1.Item("unittypecol", j).Value))
                    mycom1.Parameters.AddWithValue("@compname", If(MyCompanyName, ""))
                    mycom1.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                    mycom1.ExecuteNonQuery()
                Next
            End If

            LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        End If

        ' The main transaction commits first, then the stock one. Each variable is set to Nothing
        ' right after its commit, so the handler won't try to roll back a transaction that has
        ' already committed. If the second commit fails, only mytran1 is rolled back.
        mytran.Commit()
        mytran = Nothing
        mytran1.Commit()
        mytran1 = Nothing

        ' The connections are closed only on success; on error the handler disposes them instead.
        mycom = Nothing
        mycon.Close()
        mycon.Dispose()

        mycom1 = Nothing
        mycon1.Close()
        mycon1.Dispose()

        MsgBox("Saved Successfully..!!", MsgBoxStyle.OkOnly)

        ' Raises ToolStripButton1's Click handler after the message box.
        ToolStripButton1.PerformClick()

        ' Exit Sub stops the success path from running into the error handler below.
        Exit Sub
AddError1:
        ' Each object is checked for Nothing because the error may come before it was created, or,
        ' for the transactions, after it was committed and cleared.
        If mytran IsNot Nothing Then mytran.Rollback()
        If mytran1 IsNot Nothing Then mytran1.Rollback()
        If mycon IsNot Nothing Then mycon.Dispose()
        If mycon1 IsNot Nothing Then mycon1.Dispose()
        ' Err still holds the error that sent control here, so its number and description are
        ' shown; the procedure then ends without rethrowing.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
