' Saves, rewrites and deletes one claim that is stored across three tables: a header row in
' claimsubmitmain, one claimsubmitsub row per DataGridView1 row, and one claimsubmitbills row per
' DGVBills row. The form-level modkey chooses the path. A value of 1 inserts a new header under a
' freshly drawn reference number and links the child rows to the ClaimID it returns. A value of 2
' reuses the existing ClaimID: it deletes the child rows, updates the header and inserts the
' children again. Each save or delete press runs its statements through one command bound to one
' SqlTransaction, so any error rolls back the whole claim. After a commit, both handlers click
' ToolStripButton1.
Imports easyaccount
Imports DevExpress
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Configuration

Namespace Global.easyaccount
Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Inserts (modkey 1) or replaces (modkey 2) the claim shown on the form. Any other modkey
    ''' value commits an empty transaction and shows no message.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to err_release, which rolls back every statement already run in
        ' the transaction. This includes CDec/CInt failing on an empty or non-numeric grid cell.
        On Error GoTo err_release
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConnection1 As New SqlConnection(connectionString)
        Dim cmd As SqlCommand
        Dim i, j, k, l, m As Integer

        sqlConnection1.Open()
        cmd = New SqlCommand
        cmd.Connection = sqlConnection1

        Dim sqltran As SqlTransaction
        ' The transaction is opened before the rights checks, so each rights-failure exit below
        ' has to roll it back itself.
        sqltran = sqlConnection1.BeginTransaction
        cmd.Transaction = sqltran

        If modkey = 1 Then 'New
            ' The reference number is drawn into Label3 before the rights check, so Label3 changes
            ' even when the save is then refused.
            Label3.Text = NextOrderNo()
        End If

        If modkey = 1 Then  'for new

            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqltran.Rollback()
                sqlConnection1.Dispose()
                Exit Sub
            End If

            cmd.Parameters.Clear()
            ' OUTPUT INSERTED.ClaimID makes the INSERT return the generated key as a one-row
            ' result, so ExecuteScalar can read it. SupplierID, MyCompanyID and CurAcYear are
            ' joined into the SQL text, and the year is wrapped in quotes.
            cmd.CommandText = "INSERT INTO [dbo].[claimsubmitmain] ([ClaimRefNo], [date], [SupplierName], [SupplierID], [transport], [vehicleno], [receipt], [freight], [packingdetails], [remarks], [compid], [year]) OUTPUT INSERTED.ClaimID VALUES(" _
            & "@claimrefno, @date, @suppliername, " _
            & SupplierID & ", @transport, @vehicleno, @receipt, @freight, @packingdetails, @remarks, " _
            & MyCompanyID & ", '" _
            & CurAcYear & "');"
            cmd.Parameters.AddWithValue("@claimrefno", Label3.Text)
            ' The date is sent as a MM/dd/yyyy string rather than as a DateTime, so the server
            ' converts the text itself.
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@transport", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receipt", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit10.Text))

            ' The returned ClaimID is implicitly converted to Integer and becomes the foreign key
            ' of every item and bill row inserted below.
            m = cmd.ExecuteScalar


            ' One INSERT is made per grid row, reusing the same command. Its parameters are
            ' cleared first so that names from the previous row are not added twice.
            For i = 0 To (DataGridView1.RowCount - 1)
                With DataGridView1

                    cmd.Parameters.Clear()
                    ' ClaimRefNo for item rows is Val(Label3.Text), which is numeric: "15" gives
                    ' 15, while a text such as "A15" gives 0. The header and bill rows store the
                    ' Label3 text itself. slno is i + 1, so the first grid row is numbered 1.
                    cmd.CommandText = "INSERT INTO [dbo].[ClaimsubmitSub] ([ClaimID], [ClaimRefNo], [SupplierID], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [slno], [compid], [year], [description], [godid], [godname], [isreturn], [returnid], [isdelivery], [deliveryid]) VALUES(" & m & ", " _
        & Val(Label3.Text) & ", " _
        & SupplierID & ", @itemcode, @itemname, " _
        & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " _
        & "@itemid, @mainunit, @innerunit, @unittype, " _
        & "@decplace, " _
        & "@unitnos, @purper, " _
        & i + 1 & ", " _
        & MyCompanyID & ", '" _
        & CurAcYear & "', @description, " _
        & CInt(.Item("godidcol", i).Value) & ", @godname, @isreturn, " _
        & CInt(.Item("returnidcol", i).Value) & ", @isdelivery, " _
        & CInt(.Item("deliveryidcol", i).Value) & ");"
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    ' The purper column is filled from the Salespercol grid column.
                    cmd.Parameters.AddWithValue("@purper", Trim(.Item("Salespercol", i).Value))
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    ' Concatenating with an empty string turns the cell value into a string, so a
                    ' Nothing cell is sent as "".
                    cmd.Parameters.AddWithValue("@isreturn", .Item("isreturncol", i).Value & "")
                    cmd.Parameters.AddWithValue("@isdelivery", .Item("isdeliverycol", i).Value & "")
                    cmd.ExecuteNonQuery()

                End With
            Next

            'saving DGVBills
            With DGVBills
                If DGVBills.RowCount > 0 Then
                    For k = 0 To DGVBills.RowCount - 1
                        cmd.Parameters.Clear()
                        ' The bill date is written into the SQL text as a quoted MM/dd/yyyy
                        ' literal. CDec and CInt convert the amount and id cells, so a blank
                        ' amount or id cell raises an error and rolls back the save.
                        cmd.CommandText = "INSERT INTO [dbo].[claimsubmitbills] ([ClaimID], [ClaimRefNo], [billno], [billdate], [billamt], [billid], [compid], [year])VALUES (" & m & ", @claimrefno, @billno, '" & Format(CDate(.Item("billdatecol1", k).Value), "MM/dd/yyyy") & "', " & CDec(.Item("billamtcol1", k).Value) & ", " & CInt(.Item("billidcol1", k).Value) & ", " & MyCompanyID & ", '" & CurAcYear & "');"
                        cmd.Parameters.AddWithValue("@claimrefno", Label3.Text)
                        cmd.Parameters.AddWithValue("@billno", Trim(.Item("billnocol1", k).Value))
                        cmd.ExecuteNonQuery()
                    Next
                End If
            End With

            'update CurBal
            Call LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        ElseIf modkey = 2 Then  'for update
            ' Updating needs the RModify right, which is separate from the RSave right needed for
            ' a new claim.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqltran.Rollback()
                sqlConnection1.Dispose()
                Exit Sub
            End If

            cmd.Parameters.Clear()
            ' Parameters are not cleared between the two DELETEs, so this one @claimrefno serves
            ' both of them.
            cmd.Parameters.AddWithValue("@claimrefno", Label3.Text)
            ' The old item rows are removed first, then inserted again from the grid, so rows
            ' deleted in the grid disappear and the remaining rows are numbered again from 1.
            cmd.CommandText = "DELETE from claimsubmitsub WHERE ClaimID=" & ClaimID & " and ClaimRefNo=@claimrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()

            ' Unlike the item delete, this delete of bill rows does not filter on year.
            cmd.CommandText = "DELETE from claimsubmitbills WHERE ClaimID=" & ClaimID & " and ClaimRefNo=@claimrefno and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            cmd.Parameters.Clear()
            ' The header is updated in place, which keeps its ClaimID. The re-inserted child rows
            ' therefore use the form's ClaimID rather than a new key.
            cmd.CommandText = "UPDATE claimsubmitmain SET date=@date, suppliername=@suppliername, SupplierID=" & SupplierID & ", transport=@transport, vehicleno=@vehicleno, receipt=@receipt, freight=@freight, packingdetails=@packingdetails, remarks=@remarks WHERE ClaimID=" & ClaimID & " and ClaimRefNo=@claimrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.Parameters.AddWithValue("@claimrefno", Label3.Text)
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@transport", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receipt", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit10.Text))
            cmd.ExecuteNonQuery()

            For i = 0 To (DataGridView1.RowCount - 1)
                With DataGridView1

                    cmd.Parameters.Clear()
                    ' This matches the insert for a new claim, except that the stored ClaimID is
                    ' used instead of the value returned by the header insert.
                    cmd.CommandText = "INSERT INTO [dbo].[ClaimSubmitsub] ([ClaimID], [ClaimRefNo], [SupplierID], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [slno], [compid], [year], [description], [godid], [godname], [isreturn], [returnid], [isdelivery], [deliveryid]) VALUES(" & ClaimID & ", " _
        & Val(Label3.Text) & ", " _
        & SupplierID & ", @itemcode, @itemname, " _
        & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " _
        & "@itemid, @mainunit, @innerunit, @unittype, " _
        & "@decplace, " _
        & "@unitnos, @purper, " _
        & i + 1 & ", " _
        & MyCompanyID & ", '" _
        & CurAcYear & "', @description, " _
        & CInt(.Item("godidcol", i).Value) & ", @godname, @isreturn, " _
        & CInt(.Item("returnidcol", i).Value) & ", @isdelivery, " _
        & CInt(.Item("deliveryidcol", i).Value) & ");"
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    cmd.Parameters.AddWithValue("@purper", Trim(.Item("Salespercol", i).Value))
                    cmd.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    cmd.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    cmd.Parameters.AddWithValue("@isreturn", .Item("isreturncol", i).Value & "")
                    cmd.Parameters.AddWithValue("@isdelivery", .Item("isdeliverycol", i).Value & "")
                    cmd.ExecuteNonQuery()
                End With
            Next

            'saving DGVBills
            With DGVBills
                If DGVBills.RowCount > 0 Then
                    For l = 0 To DGVBills.RowCount - 1
                        cmd.Parameters.Clear()
                        ' The bill rows are inserted again with the same literal date and numeric
                        ' formatting as for a new claim.
                        cmd.CommandText = "INSERT INTO [dbo].[claimsubmitbills] ([ClaimID], [ClaimRefNo], [billno], [billdate], [billamt], [billid], [compid], [year])VALUES (" & ClaimID & ", @claimrefno, @billno, '" & Format(CDate(.Item("billdatecol1", l).Value), "MM/dd/yyyy") & "', " & CDec(.Item("billamtcol1", l).Value) & ", " & CInt(.Item("billidcol1", l).Value) & ", " & MyCompanyID & ", '" & CurAcYear & "');"
                        cmd.Parameters.AddWithValue("@claimrefno", Label3.Text)
                        cmd.Parameters.AddWithValue("@billno", Trim(.Item("billnocol1", l).Value))
                        cmd.ExecuteNonQuery()
                    Next
                End If
            End With

            'update CurBal
            Call LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        End If

        ' The commit comes only after the header, every item row and every bill row have been
        ' written, so a partial claim is never committed.
        sqltran.Commit()
        If modkey = 1 OrElse modkey = 2 Then MsgBox("Saved Successfully..!!")
        sqltran = Nothing
        cmd = Nothing
        sqlConnection1.Close()
        sqlConnection1.Dispose()

        ' Clicking ToolStripButton1 runs only after the connection has been disposed, so any
        ' database work it starts uses its own connection.
        ToolStripButton1.PerformClick()
        Exit Sub
err_release:
        ' sqltran is still Nothing if the failure came before BeginTransaction, for example when
        ' Open fails, so it is checked before rolling back.
        If sqltran IsNot Nothing Then sqltran.Rollback()
        If sqlConnection1 IsNot Nothing Then sqlConnection1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Deletes the claim shown on the form and its child rows, after a rights check and a Yes/No
    ''' confirmation.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo err_release
        Dim connectionString As String
        Dim sqlConnection1 As SqlConnection
        Dim cmd As SqlCommand
        Dim K As MsgBoxResult

        ' The rights check and the confirmation come before any connection is opened, so these
        ' early exits have nothing to roll back or dispose.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        K = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If K = MsgBoxResult.No Then Exit Sub


        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        sqlConnection1 = New SqlConnection(connectionString)
        sqlConnection1.Open()
        cmd = New SqlCommand()
        cmd.Connection = sqlConnection1

        Dim sqltran As SqlTransaction
        sqltran = sqlConnection1.BeginTransaction
        cmd.Transaction = sqltran

        ' Rows are deleted only when modkey is 2. For any other modkey an empty transaction is
        ' committed and no message is shown.
        If modkey = 2 Then  'for Cancel
            ' This one parameter is added once and serves all three DELETE statements, because the
            ' parameters are never cleared here.
            cmd.Parameters.AddWithValue("@claimrefno", Label3.Text)
            cmd.CommandText = "DELETE from claimsubmitsub WHERE ClaimID=" & ClaimID & " and ClaimRefNo=@claimrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from claimsubmitbills WHERE ClaimID=" & ClaimID & " and ClaimRefNo=@claimrefno and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            ' The header is removed last, after the item and bill rows that carry its ClaimID.
            cmd.CommandText = "DELETE claimsubmitmain WHERE ClaimID=" & ClaimID & " and ClaimRefNo=@claimrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()

        End If


        sqltran.Commit()
        If modkey = 2 Then MsgBox("Deleted Successfully..!!")
        sqltran = Nothing
        cmd = Nothing
        sqlConnection1.Close()
        sqlConnection1.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub

err_release:
        ' If opening the connection failed, sqltran was never assigned, so the rollback is skipped
        ' and only the connection is disposed.
        If sqltran IsNot Nothing Then sqltran.Rollback()
        If sqlConnection1 IsNot Nothing Then sqlConnection1.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closing the form disposes it directly and then calls FlushMemory.
        Me.Dispose()
        FlushMemory()

    End Sub

    ''' <summary>
    ''' Refills the supplier drop-down each time it is clicked, from the supplier names on saved
    ''' claim headers for the current company and accounting year.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim connectionString As String
            Dim sqlConnection1 As SqlConnection
            Dim cmd As SqlCommand
            Dim reader As SqlDataReader

            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            sqlConnection1 = New SqlConnection(connectionString)
            sqlConnection1.Open()

            ' GROUP BY suppliername returns each name once, so names shared by several claims are
            ' not listed twice.
            cmd = New SqlCommand("SELECT suppliername FROM claimsubmitmain WHERE year='" & CurAcYear & "' and compid=" & MyCompanyID & " group by suppliername", sqlConnection1)
            reader = cmd.ExecuteReader

            ' Both lists are cleared only when the query returns rows, so an empty result leaves
            ' the previous items in place. ComboBoxEdit3 is cleared but not refilled here.
            If reader.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ComboBoxEdit3.Properties.Items.Clear()
                Do While reader.Read()
                    ComboBoxEdit2.Properties.Items.Add(reader.Item("suppliername"))
                Loop
            End If

            ' The reader is closed before the connection it reads from.
            reader.Close()
            sqlConnection1.Close()
            Exit Sub
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

End Class
End Namespace
