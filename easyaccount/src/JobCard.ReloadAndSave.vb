' Loads one job card into the form and writes the form back to the database. DataReload reads a
' single JobCardMain row, filtered by company and accounting year, into the controls and into
' class-level fields such as LedgerID, CustomerID, the unit fields, RawItemID and
' IsJobCardComplete. It then fills DGVRaw from the matching JobCardSub rows in slno order.
' SimpleButton1_Click saves those same fields and grid rows back inside one transaction. When
' JobCardID is zero it inserts a new header and its lines; when JobCardID is above zero it
' replaces the lines and updates the header of the loaded card, so DataReload must run before an
' existing card is modified.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports Microsoft.Office.Interop
Partial Public Class JobCard
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only CallFrom 0 (match on JobCardNo) and CallFrom 1 (match on JobCardID) build a query. The
    ''' function always returns Nothing, so its only results are the filled controls, the grid and
    ''' the class-level fields.
    ''' </summary>
    Private Function DataReload(ByVal SubOrdNo As Integer, ByVal CallFrom As Byte)
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' The Using block disposes the connection at the end, whether the load finishes or throws.
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim MyReader As SqlDataReader
            Dim LoadCmd As SqlCommand
            Dim LoadQry As String = ""
            If CallFrom = 0 Then
                LoadQry = "SELECT * FROM JobCardMain WHERE JobCardNo=@SubOrdNo and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 1 Then
                LoadQry = "SELECT * FROM JobCardMain WHERE JobCardID=@SubOrdNo and CompID =@CompID and year=@Year"
            End If

            LoadCmd = New SqlCommand(LoadQry, MyConnection)
            LoadCmd.Parameters.AddWithValue("@SubOrdNo", SubOrdNo)
            LoadCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' The accounting year is passed as a string, the same way the save code passes it.
            LoadCmd.Parameters.AddWithValue("@Year", CurAcYear & "")
            MyReader = LoadCmd.ExecuteReader()
            ' When no header matches, the form and the grid are left as they were, and only the
            ' focus moves.
            If MyReader.HasRows = True Then
                MyReader.Read()
                With MyReader
                    ' Label3 keeps the job card number on screen, and the save reads Label3.Text
                    ' as JobCardNo for every inserted row.
                    Label3.Text = .Item("JobCardNo")
                    JobCardNumber = .Item("JobCardNo")
                    JobCardID = .Item("JobCardID")
                    ' The stored date is formatted as text with CSDateFormat and then converted
                    ' back to a date on assignment, so that format must parse as a date.
                    DateEdit1.DateTime = Format(.Item("orderdate"), CSDateFormat)
                    TextEdit2.Text = .Item("Customername") ' customername
                    ' The customer name is locked once a card is loaded, and the UPDATE in the
                    ' save never writes the customer or address columns.
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    ' These IDs are kept in fields, not controls, because the save writes them
                    ' into new headers and into every JobCardSub row.
                    LedgerID = .Item("ledgerid")
                    CustomerID = .Item("CustomerID")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit21.Text = .Item("delivery")
                    TextEdit17.Text = .Item("payterms")
                    TextEdit16.Text = .Item("destination")
                    TextEdit15.Text = .Item("remarks")
                    TextEdit11.Text = .Item("preparedby")
                    ComboBoxEdit5.Text = .Item("Process")
                    TextEdit18.Text = .Item("itemcode")
                    TextEdit19.Text = .Item("itemname")
                    ' The quantity shows the stored decimal places. For example, with decimal 3 a
                    ' quantity of 2.5 shows as 2.500.
                    If .Item("unittype") = "Single" Then
                        TextEdit20.Text = FormatNumber(.Item("qty"), .Item("decimal"))
                    Else
                        TextEdit20.Text = FormatNumber(.Item("qty"), .Item("decimal"))
                    End If

                    ComboBoxEdit4.Text = .Item("qtyunit")

                    ' The item's unit data lives only in these fields. The UPDATE writes them back
                    ' as they stand, so they must describe the header item.
                    IMainUnit = .Item("mainunit")
                    IInnerUnit = .Item("innerunit")
                    IUnitNos = .Item("unitnos")
                    IUnitType = .Item("unittype")
                    IDecPlace = .Item("decimal")
                    RawItemID = .Item("itemid")
                    ' This flag decides in SimpleButton1_Click whether an existing card may be
                    ' changed.
                    IsJobCardComplete = .Item("iscomplete")
                    TextEdit1.Text = .Item("partyrefno")


                End With
                ' DataLoad is True only while the grid below is filled, and it is set back to
                ' False once filling is done.
                DataLoad = True
                Dim Counter As Integer
                ' The grid is cleared so rows from a previously shown card don't remain. Counter
                ' follows the index of the row just added.
                DGVRaw.Rows.Clear()
                Counter = 0
                ' ******************* SUB INVENTORY VALUES DB -> GRID *********************
                Dim LoadSubQry As String
                ' The lines are looked up by the JobCardID read from the header, so this works the
                ' same for both CallFrom modes.
                LoadSubQry = "SELECT * FROM JobCardSub WHERE JobCardID=@JobCardID and CompID =@CompID and year=@Year order by slno"
                Dim LoadSubCmd As SqlCommand
                Dim MySubReader As SqlDataReader
                LoadSubCmd = New SqlCommand(LoadSubQry, MyConnection)
                LoadSubCmd.Parameters.AddWithValue("@JobCardID", JobCardID)
                LoadSubCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                LoadSubCmd.Parameters.AddWithValue("@Year", CurAcYear & "")
                ' CloseConnection ties the connection's close to this reader. The Using block
                ' disposes the connection anyway.
                MySubReader = LoadSubCmd.ExecuteReader(CommandBehavior.CloseConnection)
                If MySubReader.HasRows = True Then
                    Do While MySubReader.Read
                        With DGVRaw
                            .Rows.Add()
                            ' The serial number is the row count just after Add. For example, the
                            ' third row read gets 3 when the grid holds only data rows.
                            .Item("slnocol2", Counter).Value = .RowCount    ' DGVRaw.RowCount
                            .Item("itemcodecol2", Counter).Value = MySubReader.Item("itemcode")
                            .Item("itemnamecol2", Counter).Value = MySubReader.Item("itemname")
                            ' A quantity in the main unit shows the item's decimal places, and any
                            ' other unit is rounded to a whole number. For example, 12.75 with
                            ' decimal 2 shows 12.75 in the main unit and 13 otherwise.
                            If MySubReader.Item("qtyunit") = MySubReader.Item("mainunit") Then
                                .Item("qtycol2", Counter).Value = FormatNumber(MySubReader.Item("qty"), MySubReader.Item("decimal"))

                            Else

                                .Item("qtycol2", Counter).Value = FormatNumber(MySubReader.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol2", Counter).Value = MySubReader.Item("qtyunit")
                            .Item("itemidcol2", Counter).Value = MySubReader.Item("itemid")

                            .Item("mainunitcol2", Counter).Value = MySubReader.Item("mainunit")
                            .Item("innerunitcol2", Counter).Value = MySubReader.Item("innerunit")
                            .Item("unittypecol2", Counter).Value = MySubReader.Item("unittype")
                            .Item("decplacecol2", Counter).Value = MySubReader.Item("decimal")
                            .Item("unitnoscol2", Counter).Value = MySubReader.Item("unitnos")

                            ' A second copy of the item id as loaded, kept apart from itemidcol2.
                            .Item("olditemidcol", Counter).Value = MySubReader.Item("itemid")
                            .Item("lotcol2", Counter).Value = MySubReader.Item("lot")
                        End With
                        Counter = Counter + 1
                    Loop
                    ' Clearing the current cell leaves no row selected after the fill.
                    DGVRaw.CurrentCell = Nothing

                End If

                DataLoad = False
                ' The DGVItemMaster grid is hidden only after a header was found.
                DGVItemMaster.Visible = False
            End If
        End Using
        ' Focus moves to the date on every call, even when nothing was loaded.
        DateEdit1.Focus()
        Return Nothing
    End Function

    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Enter or Tab in the prepared-by box shows GroupControl5 and puts focus on SimpleButton1,
        ' whose click runs the save below.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it and the box's current
        ' text.
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub


    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error, including a failed Open or a failed numeric conversion, jumps to L0,
        ' where an open transaction is rolled back.
        On Error GoTo L0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlConnection(MyConnectionString)
        MyConnection.Open()
        Dim MySubCommand As SqlCommand
        MySubCommand = New SqlCommand
        MySubCommand.Connection = MyConnection
        ' Every statement below runs on this one transaction, so the delete, the update and all
        ' the inserts commit together or not at all.
        Dim MyTrans As SqlTransaction = MyConnection.BeginTransaction()
        MySubCommand.Transaction = MyTrans
        ' A new card takes its number from NextOrderNo and shows it in Label3, where the header
        ' and line inserts read it. This happens before the rights check.
        If JobCardID = 0 Then
            JobCardNumber = NextOrderNo()
            Label3.Text = JobCardNumber
        End If
        ' A JobCardID above zero means a card was loaded by DataReload, so this branch modifies
        ' that card.
        If JobCardID > 0 Then

            ' This exit bypasses L0, so it rolls back and disposes the connection itself.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans.Rollback()
                MyConnection.Dispose()
                Exit Sub
            End If
            '******************************************* CHECK IF JOB CARD COMPLETED

            If IsJobCardComplete = False Then
                ' All existing lines are deleted first and then rebuilt from the grid. Rows
                ' removed in the grid disappear, and slno is renumbered from 1.
                MySubCommand.CommandText = "DELETE FROM JobCardSub WHERE JobCardID=@JobCardID and compid=@compid and year =@year"
                MySubCommand.Parameters.Clear()
                MySubCommand.Parameters.AddWithValue("@JobCardID", JobCardID)
                MySubCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                MySubCommand.Parameters.AddWithValue("@year", CurAcYear & "")
                MySubCommand.ExecuteNonQuery()

                ' The WHERE uses both JobCardID and JobCardNo from the loaded card. Customer name,
                ' address, ledger and customer ID are not in the SET list, so they keep their
                ' saved values.
                MySubCommand.CommandText = "UPDATE JobCardMain SET partyrefno=@partyrefno, itemcode=@itemcode, itemname=@itemname, Qty=@qty, qtyunit=@qtyunit, itemid=@itemid, mainunit=@mainunit, innerunit=@innerunit, unittype=@unittype, unitnos=@unitnos, decimal=@decimal, process=@process, orderdate=@orderdate, delivery=@delivery, payterms=@payterms, remarks=@remarks, destination=@destination, packingdetails=@packingdetails, preparedby=@preparedby WHERE JobCardID=@JobCardID and JobCardNo=@JobCardNo and compid=@compid and year=@year"
                MySubCommand.Parameters.Clear()
                MySubCommand.Parameters.AddWithValue("@partyrefno", Trim(TextEdit1.Text))
                MySubCommand.Parameters.AddWithValue("@itemcode", Trim(TextEdit18.Text))
                MySubCommand.Parameters.AddWithValue("@itemname", Trim(TextEdit19.Text))
                ' CDec throws on empty or non-numeric text. The jump to L0 then rolls back the
                ' DELETE that already ran.
                MySubCommand.Parameters.AddWithValue("@qty", CDec(TextEdit20.Text))
                MySubCommand.Parameters.AddWithValue("@qtyunit", ComboBoxEdit4.Text & "")
                MySubCommand.Parameters.AddWithValue("@itemid", RawItemID)
                MySubCommand.Parameters.AddWithValue("@mainunit", IMainUnit & "")
                MySubCommand.Parameters.AddWithValue("@innerunit", IInnerUnit & "")
                MySubCommand.Parameters.AddWithValue("@unittype", IUnitType & "")
                MySubCommand.Parameters.AddWithValue("@unitnos", IUnitNos)
                MySubCommand.Parameters.AddWithValue("@decimal", IDecPlace)
                MySubCommand.Parameters.AddWithValue("@process", ComboBoxEdit5.Text & "")
                ' The date is sent as MM/dd/yyyy text and converted by SQL Server, not passed as a
                ' date value.
                MySubCommand.Parameters.AddWithValue("@orderdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                MySubCommand.Parameters.AddWithValue("@delivery", Trim(TextEdit21.Text))
                MySubCommand.Parameters.AddWithValue("@payterms", Trim(TextEdit17.Text))
                MySubCommand.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
                MySubCommand.Parameters.AddWithValue("@destination", Trim(TextEdit16.Text))
                MySubCommand.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
                MySubCommand.Parameters.AddWithValue("@preparedby", Trim(TextEdit11.Text))
                MySubCommand.Parameters.AddWithValue("@JobCardID", JobCardID)
                MySubCommand.Parameters.AddWithValue("@JobCardNo", JobCardNumber)
                MySubCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                MySubCommand.Parameters.AddWithValue("@year", CurAcYear & "")
                MySubCommand.ExecuteNonQuery()

                Dim GridCounter As Integer
                With DGVRaw
                    ' Each grid row becomes one JobCardSub row. slno is the row index plus one,
                    ' not the number shown in slnocol2.
                    For GridCounter = 0 To .RowCount - 1
                        MySubCommand.CommandText = "INSERT INTO [dbo].[JobCardSub] ([JobCardID], [JobCardNo], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal],  [compid], [year], [lot], [iscomplete])" & _
                        "VALUES (@JobCardID, @JobCardNo, @CustomerID, @ledgerid, @slno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @compid, @year, @lot, 'False');"
                        MySubCommand.Parameters.Clear()
                        MySubCommand.Parameters.AddWithValue("@JobCardID", JobCardID)
                        ' JobCardNo comes from the label, which DataReload set to the loaded
                        ' number.
                        MySubCommand.Parameters.AddWithValue("@JobCardNo", Label3.Text)
                        MySubCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
                        MySubCommand.Parameters.AddWithValue("@ledgerid", LedgerID)
                        MySubCommand.Parameters.AddWithValue("@slno", GridCounter + 1)
                        MySubCommand.Parameters.AddWithValue("@itemcode", .Item("itemcodecol2", GridCounter).Value & "")
                        MySubCommand.Parameters.AddWithValue("@itemname", .Item("itemnamecol2", GridCounter).Value & "")
                        ' Grid cells are converted here. An empty or non-numeric cell raises an
                        ' error, and everything is rolled back at L0.
                        MySubCommand.Parameters.AddWithValue("@qty", CDec(.Item("qtycol2", GridCounter).Value))
                        MySubCommand.Parameters.AddWithValue("@qtyunit", .Item("qtyunitcol2", GridCounter).Value & "")
                        MySubCommand.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol2", GridCounter).Value))
                        MySubCommand.Parameters.AddWithValue("@mainunit", .Item("mainunitcol2", GridCounter).Value & "")
                        MySubCommand.Parameters.AddWithValue("@innerunit", .Item("innerunitcol2", GridCounter).Value & "")
                        MySubCommand.Parameters.AddWithValue("@unittype", .Item("unittypecol2", GridCounter).Value & "")
                        MySubCommand.Parameters.AddWithValue("@unitnos", CDec(.Item("unitnoscol2", GridCounter).Value))
                        MySubCommand.Parameters.AddWithValue("@decimal", CDec(.Item("decplacecol2", GridCounter).Value))
                        MySubCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        MySubCommand.Parameters.AddWithValue("@year", CurAcYear & "")
                        MySubCommand.Parameters.AddWithValue("@lot", .Item("lotcol2", GridCounter).Value & "")
                        MySubCommand.ExecuteNonQuery()
                    Next
                End With
            Else
                ' A completed card changes nothing. Control still falls through to Commit on an
                ' empty transaction, and the success message at the end is skipped because it
                ' checks IsJobCardComplete.
                MsgBox("THIS JOB CARD WORK COMPLETED..! NOT ABLE TO MODIFY/DELETE..!!", MsgBoxStyle.Information, "WRONG..!!")
            End If
        Else
            '--------------------CODE FOR SAVE----------------


            If HaveRight(Me.Name, "RSave") = False Then
                ' This exit bypasses L0, so it rolls back and disposes the connection itself.
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans.Rollback()
                MyConnection.Dispose()
                Exit Sub
            End If

            ' OUTPUT Inserted.JobCardID returns the new row's ID through ExecuteScalar. IsSelected
            ' and iscomplete start as 'False', and jobcardnostr receives the same text as
            ' JobCardNo.
            MySubCommand.CommandText = "INSERT INTO [dbo].[JobCardMain] ([JobCardNo], [OrderDate], [CustomerName], [Street], [Area], [Place], [Pincode], [LedgerID], [CustomerID], [Delivery], [Payterms], [Remarks], [Destination], [PackingDetails], [Preparedby], [CompID], [Year], [IsSelected], [process], [itemcode], [itemname], [qty], [qtyunit], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [itemid], [jobcardnostr], [iscomplete], [partyrefno])OUTPUT Inserted.JobCardID " & _
                "VALUES (@JobCardNo, @OrderDate, @CustomerName, @Street, @Area, @Place, @Pincode, @LedgerID, @CustomerID, @Delivery, @Payterms, @Remarks, @Destination, @PackingDetails, @Preparedby, @CompID, @Year, 'False', @process, @itemcode, @itemname, @qty, @qtyunit, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @itemid, @jobcardnostr, 'False', @partyrefno);"
            MySubCommand.Parameters.Clear()
            MySubCommand.Parameters.AddWithValue("@JobCardNo", Label3.Text)
            ' The date is sent as MM/dd/yyyy text, the same as in the UPDATE.
            MySubCommand.Parameters.AddWithValue("@OrderDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            MySubCommand.Parameters.AddWithValue("@CustomerName", Trim(TextEdit2.Text))
            MySubCommand.Parameters.AddWithValue("@Street", Trim(TextEdit3.Text))
            MySubCommand.Parameters.AddWithValue("@Area", Trim(TextEdit4.Text))
            MySubCommand.Parameters.AddWithValue("@Place", Trim(TextEdit5.Text))
            MySubCommand.Parameters.AddWithValue("@Pincode", Trim(TextEdit6.Text))
            MySubCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
            MySubCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
            MySubCommand.Parameters.AddWithValue("@Delivery", Trim(TextEdit21.Text))
            MySubCommand.Parameters.AddWithValue("@Payterms", Trim(TextEdit17.Text))
            MySubCommand.Parameters.AddWithValue("@Remarks", Trim(TextEdit15.Text))
            MySubCommand.Parameters.AddWithValue("@Destination", Trim(TextEdit16.Text))
            MySubCommand.Parameters.AddWithValue("@PackingDetails", Trim(TextEdit25.Text))
            MySubCommand.Parameters.AddWithValue("@Preparedby", Trim(TextEdit11.Text))
            MySubCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            MySubCommand.Parameters.AddWithValue("@Year", CurAcYear & "")
            MySubCommand.Parameters.AddWithValue("@process", ComboBoxEdit5.Text & "")
            MySubCommand.Parameters.AddWithValue("@itemcode", Trim(TextEdit18.Text))
            MySubCommand.Parameters.AddWithValue("@itemname", Trim(TextEdit19.Text))
            ' The header quantity is converted from the text box, and bad text sends control to L0
            ' before anything is committed.
            MySubCommand.Parameters.AddWithValue("@qty", CDec(TextEdit20.Text))
            MySubCommand.Parameters.AddWithValue("@qtyunit", ComboBoxEdit4.Text & "")
            MySubCommand.Parameters.AddWithValue("@mainunit", IMainUnit & "")
            MySubCommand.Parameters.AddWithValue("@innerunit", IInnerUnit & "")
            MySubCommand.Parameters.AddWithValue("@unittype", IUnitType & "")
            MySubCommand.Parameters.AddWithValue("@unitnos", IUnitNos)
            MySubCommand.Parameters.AddWithValue("@decimal", IDecPlace)
            MySubCommand.Parameters.AddWithValue("@itemid", RawItemID)
            MySubCommand.Parameters.AddWithValue("@jobcardnostr", Label3.Text)
            MySubCommand.Parameters.AddWithValue("@partyrefno", Trim(TextEdit1.Text))
            ' The ID returned by OUTPUT links each new line to its header. The JobCardID field
            ' stays zero, which is what makes the "New" message below appear.
            Dim SubOrdNo As Integer = MySubCommand.ExecuteScalar
            Dim GridCounter As Integer
            With DGVRaw
                For GridCounter = 0 To .RowCount - 1
                    ' The same line insert as the modify branch, but JobCardID comes from SubOrdNo
                    ' instead of the loaded card.
                    MySubCommand.CommandText = "INSERT INTO [dbo].[JobCardSub] ([JobCardID], [JobCardNo], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year], [lot], [iscomplete])" & _
                        "VALUES (@JobCardID, @JobCardNo, @CustomerID, @ledgerid, @slno, @itemcode, @itemname, @qty, @qtyunit, @itemid, @mainunit, @innerunit, @unittype, @unitnos, @decimal, @compid, @year, @lot, 'False');"
                    MySubCommand.Parameters.Clear()
                    MySubCommand.Parameters.AddWithValue("@JobCardID", SubOrdNo)
                    MySubCommand.Parameters.AddWithValue("@JobCardNo", Label3.Text)
                    MySubCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
                    MySubCommand.Parameters.AddWithValue("@ledgerid", LedgerID)
                    ' slno is renumbered from 1 in grid order, whatever the grid's own serial
                    ' column shows.
                    MySubCommand.Parameters.AddWithValue("@slno", GridCounter + 1)
                    MySubCommand.Parameters.AddWithValue("@itemcode", .Item("itemcodecol2", GridCounter).Value & "")
                    MySubCommand.Parameters.AddWithValue("@itemname", .Item("itemnamecol2", GridCounter).Value & "")
                    MySubCommand.Parameters.AddWithValue("@qty", CDec(.Item("qtycol2", GridCounter).Value))
                    MySubCommand.Parameters.AddWithValue("@qtyunit", .Item("qtyunitcol2", GridCounter).Value & "")
                    MySubCommand.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol2", GridCounter).Value))
                    MySubCommand.Parameters.AddWithValue("@mainunit", .Item("mainunitcol2", GridCounter).Value & "")
                    MySubCommand.Parameters.AddWithValue("@innerunit", .Item("innerunitcol2", GridCounter).Value & "")
                    MySubCommand.Parameters.AddWithValue("@unittype", .Item("unittypecol2", GridCounter).Value & "")
                    MySubCommand.Parameters.AddWithValue("@unitnos", CDec(.Item("unitnoscol2", GridCounter).Value))
                    MySubCommand.Parameters.AddWithValue("@decimal", CDec(.Item("decplacecol2", GridCounter).Value))
                    MySubCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    MySubCommand.Parameters.AddWithValue("@year", CurAcYear & "")
                    MySubCommand.Parameters.AddWithValue("@lot", .Item("lotcol2", GridCounter).Value & "")
                    MySubCommand.ExecuteNonQuery()
                Next
            End With
        End If

        ' The commit is reached on every path that gets past the rights checks without an error,
        ' including the no-op path for a completed card.
        MyTrans.Commit()
        ' The modify message shows only when the card was loaded and not complete, which matches
        ' the branch that actually wrote rows.
        If JobCardID > 0 AndAlso IsJobCardComplete = False Then MsgBox("Existing JOB WORK ORDER SAVED Successfully..!!", MsgBoxStyle.Information, "MODIFIED..!!")
        ' A new card is recognised by JobCardID still being zero or less, because the insert path
        ' never assigns the field.
        If JobCardID <= 0 Then MsgBox("New JOB WORK ORDER SAVED Successfully..!!", MsgBoxStyle.Information, "SAVED..!!")
        MyTrans = Nothing
        MySubCommand = Nothing
        MyConnection.Close()
        MyConnection.Dispose()
        ' ToolStripButton1's click runs only after a successful commit and after the connection is
        ' closed.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' MyTrans is Nothing when the error happened before BeginTransaction, for example when
        ' Open fails, so there is nothing to roll back then.
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        ' The error's number and text are shown, and the sub ends without a success message.
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

End Class
