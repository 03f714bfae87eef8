' Saves, deletes and lists warranty claims for this form. SimpleButton1 writes a header row to
' claimmain, one ClaimSub row per DataGridView1 row and one claimbills row per DGVBills row, all
' inside one SqlTransaction. The modkey field picks the path: 1 inserts a new claim and 2 replaces
' the loaded claim identified by ClaimID. ToolStripButton2 deletes the loaded claim's rows from
' all three tables in one transaction. Both handlers share Label3 as the claim reference,
' CustomerID, GeneralSetting.MyCompanyID and CurAcYear, and finish by clicking ToolStripButton1.
' ComboBoxEdit2 lists the customer names already used in claimmain.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error in this method jumps to A1, including SQL failures and failed CDec,
        ' CInt or CDate conversions of grid cells. A1 rolls back the transaction and disposes the
        ' connection.
        On Error GoTo A1
        Dim MyConnection4update As SqlConnection
        Dim Constr4Update As String
        Constr4Update = CType(ConfigurationManager.AppSettings("MyConnectionString"), String)
        MyConnection4update = New SqlConnection(Constr4Update)
        MyConnection4update.Open()
        Dim mycommand4update As New SqlCommand
        mycommand4update.Connection = MyConnection4update
        Dim mytrans As SqlTransaction
        ' Every statement below runs on this one transaction. The header, lines and bills are
        ' committed together at Commit or undone together at A1.
        mytrans = MyConnection4update.BeginTransaction()
        mycommand4update.Transaction = mytrans
        If modkey = 1 Then
            ' In new mode Label3 gets its reference from NextOrderNo before anything is saved. The
            ' same text becomes ClaimRefNo on the header, line and bill rows, and it goes into the
            ' SQL unquoted, so it must be numeric.
            Label3.Text = NextOrderNo()
        End If
        Dim ClaimMainID As Integer
        Dim i, R As Integer
        If modkey = 1 Then
            'new save
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                ' The transaction is open but nothing has run on it yet, so rolling back here and
                ' leaving writes nothing.
                mytrans.Rollback()
                MyConnection4update.Dispose()
                Exit Sub
            End If
            ' OUTPUT INSERTED.ClaimID makes the insert return the new claim id as a one-value
            ' result for ExecuteScalar. Text fields go through parameters, while the date (month
            ' first), CustomerID, company and year are built into the string.
            mycommand4update.CommandText = "INSERT INTO [dbo].[claimmain] ([ClaimRefNo], [date], [Customername], [CustomerID], " & _
            "[transport], [vehicleno], [receipt], [freight], [packingdetails], [remarks], [compid], [year]) OUTPUT INSERTED.ClaimID VALUES(" & _
            Label3.Text & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', " & _
            "@customername, " & _
            Me.CustomerID & ", @transport, " & _
            "@vehicleno,  " & _
            "@receipt, " & _
            "@freight, " & _
            "@packingdetails, " & _
            "@remarks, " & _
            GeneralSetting.MyCompanyID & ", '" & _
            CurAcYear & "');"
            ' The same command object is reused for every statement, so old parameters are cleared
            ' before each new set is added.
            mycommand4update.Parameters.Clear()
            mycommand4update.Parameters.AddWithValue("@customername", Trim(Me.TextEdit2.Text))
            mycommand4update.Parameters.AddWithValue("@transport", Trim(Me.TextEdit8.Text))
            mycommand4update.Parameters.AddWithValue("@vehicleno", Trim(Me.TextEdit9.Text))
            mycommand4update.Parameters.AddWithValue("@receipt", Trim(Me.TextEdit7.Text))
            ' If(...,"") gives "" only when Text is Nothing. Unlike the other header fields,
            ' freight is not trimmed.
            mycommand4update.Parameters.AddWithValue("@freight", If(Me.ComboBoxEdit7.Text, ""))
            mycommand4update.Parameters.AddWithValue("@packingdetails", Trim(Me.TextEdit1.Text))
            mycommand4update.Parameters.AddWithValue("@remarks", Trim(Me.TextEdit10.Text))
            ' ExecuteScalar returns an Object that converts to Integer here. This id links every
            ' ClaimSub and claimbills row written next.
            ClaimMainID = mycommand4update.ExecuteScalar()

            ' Every row counted by RowCount is inserted, and slno is R + 1, so the first row gets
            ' 1. A row whose numeric cells cannot convert sends control to A1, undoing the header
            ' and all earlier rows.
            For R = 0 To Me.DataGridView1.RowCount - 1 Step 1
                With Me.DataGridView1
                    ' issupreceive is written as the quoted text of a converted Boolean, True or
                    ' False. isreturn and isdelivery go as parameters instead.
                    mycommand4update.CommandText = "INSERT INTO [dbo].[ClaimSub] ([ClaimID], [ClaimRefNo], [CustomerID], [itemcode], [itemname], " & _
                "[qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [slno], [compid], [year], [description], [godid], [godname], [isreturn], [returnid], [isdelivery], [deliveryid], [issupreceive], [supreceiveid]) VALUES(" & _
                        ClaimMainID & ", " & _
                        Val(Label3.Text) & ", " & _
                        Me.CustomerID & ", " & _
                        "@itemcode, " & _
                        "@itemname, " & _
                        CDec(.Item("qtycol", R).Value) & ", " & _
                        "@qtyunit, " & _
                        "@itemid, " & _
                    "@mainunit, " & _
                    "@innerunit, " & _
                    "@unittype, " & _
                    "@decplace, " & _
                    "@unitnos, " & _
                    "@salesper, " & _
                    (R + 1) & ", " & _
                    GeneralSetting.MyCompanyID & ", '" & _
                    CurAcYear & "', " & _
                    "@description, " & _
                    CInt(.Item("godidcol", R).Value) & ", " & _
                    "@godname, " & _
                       "@isreturn, " & _
                       CInt(.Item("returnidcol", R).Value) & ", " & _
                        "@isdelivery, " & _
                    CInt(.Item("deliveryidcol", R).Value) & ", '" & _
                    CBool(.Item("issupreceivecol", R).Value) & "', " & _
                    CInt(.Item("supreceiveidcol", R).Value) & ");"
                    mycommand4update.Parameters.Clear()
                    mycommand4update.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", R).Value))
                    mycommand4update.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", R).Value))
                    mycommand4update.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", R).Value))
                    mycommand4update.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", R).Value))
                    mycommand4update.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", R).Value))
                    mycommand4update.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", R).Value))
                    mycommand4update.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", R).Value))
                    ' A cell holding Nothing is stored as "" instead of NULL.
                    mycommand4update.Parameters.AddWithValue("@description", If(CStr(.Item("descriptioncol", R).Value), ""))
                    mycommand4update.Parameters.AddWithValue("@godname", If(CStr(.Item("godnamecol", R).Value), ""))
                    ' These cell values are passed as they are, so each parameter's SQL type
                    ' follows the runtime type of the cell value.
                    mycommand4update.Parameters.AddWithValue("@itemid", .Item("itemidcol", R).Value)
                    mycommand4update.Parameters.AddWithValue("@decplace", .Item("decplacecol", R).Value)
                    mycommand4update.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", R).Value)
                    mycommand4update.Parameters.AddWithValue("@isreturn", .Item("isreturncol", R).Value)
                    mycommand4update.Parameters.AddWithValue("@isdelivery", .Item("isdeliverycol", R).Value)
                    mycommand4update.ExecuteNonQuery()
                End With
            Next
            'save bills sub
            With Me.DGVBills
                ' This check only guards the loop. With zero rows the For from 0 to -1 would not
                ' run anyway.
                If Me.DGVBills.RowCount > 0 Then
                    For R = 0 To Me.DGVBills.RowCount - 1 Step 1
                        ' The bill date goes through CDate and is reformatted month first. The
                        ' amount and bill id are converted with CDec and CInt and concatenated.
                        mycommand4update.CommandText = "INSERT INTO [dbo].[claimbills] ([ClaimID], [ClaimRefNo], [billno], [billdate], [billamt], [billid], [compid], [year])VALUES (" & _
                        CStr(ClaimMainID) & ", " & _
                           Label3.Text & ", " & _
                         "@billno, '" & _
                             Format(CDate(.Item("billdatecol1", R).Value), "MM/dd/yyyy") & "', " & _
                        CDec(.Item("billamtcol1", R).Value) & ", " & _
                          CInt(.Item("billidcol1", R).Value) & ", " & _
                       GeneralSetting.MyCompanyID & ", '" & _
                        CurAcYear & "');"
                        mycommand4update.Parameters.Clear()
                        mycommand4update.Parameters.AddWithValue("@billno", Trim(.Item("billnocol1", R).Value))
                        mycommand4update.ExecuteNonQuery()
                    Next
                End If
            End With
            ' This runs before Commit, so an error raised inside it also rolls back the claim.
            CurBalance.LastDate(Format(Me.DateEdit1.DateTime, CSDateFormat))
        ElseIf modkey = 2 Then
            'modify
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                mytrans.Rollback()
                MyConnection4update.Dispose()
                Exit Sub
            End If
            ' Modify replaces the child rows instead of updating them. The existing lines and
            ' bills are deleted and re-inserted from the grids, so the grids must hold the
            ' complete set.
            mycommand4update.CommandText = "DELETE from claimsub WHERE ClaimID=" & Me.ClaimID & " and ClaimRefNo=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mycommand4update.ExecuteNonQuery()
            ' Unlike the other deletes, this one matches on ClaimID, reference and company but not
            ' on year.
            mycommand4update.CommandText = "DELETE from claimbills WHERE ClaimID=" & Me.ClaimID & " and ClaimRefNo=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID
            mycommand4update.ExecuteNonQuery()
            ' The header keeps its ClaimID and ClaimRefNo. Only the date, customer and text fields
            ' change, with the same parameters as the insert path.
            mycommand4update.CommandText = "UPDATE claimmain SET date='" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', " & _
            "Customername=@customername, " & _
            "CustomerID=" & Me.CustomerID & ", " & _
            "transport=@transport, " & _
            "vehicleno=@vehicleno, " & _
            "receipt=@receipt, " & _
            "freight=@freight, " & _
            "packingdetails=@packingdetails, " & _
            "remarks=@remarks WHERE ClaimID=" & Me.ClaimID & " and ClaimRefNo=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mycommand4update.Parameters.Clear()
            mycommand4update.Parameters.AddWithValue("@customername", Trim(Me.TextEdit2.Text))
            mycommand4update.Parameters.AddWithValue("@transport", Trim(Me.TextEdit8.Text))
            mycommand4update.Parameters.AddWithValue("@vehicleno", Trim(Me.TextEdit9.Text))
            mycommand4update.Parameters.AddWithValue("@receipt", Trim(Me.TextEdit7.Text))
            mycommand4update.Parameters.AddWithValue("@freight", If(Me.ComboBoxEdit7.Text, ""))
            mycommand4update.Parameters.AddWithValue("@packingdetails", Trim(Me.TextEdit1.Text))
            mycommand4update.Parameters.AddWithValue("@remarks", Trim(Me.TextEdit10.Text))
            mycommand4update.ExecuteNonQuery()

            ' Lines are re-inserted under the existing Me.ClaimID rather than a new id, and serial
            ' numbers restart at 1 from the grid order.
            For i = 0 To Me.DataGridView1.RowCount - 1 Step 1
                With Me.DataGridView1
                    mycommand4update.CommandText = "INSERT INTO [dbo].[ClaimSub] ([ClaimID], [ClaimRefNo], [CustomerID], [itemcode], [itemname], " & _
                "[qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [slno], [compid], [year], [description], [godid], [godname], [isreturn], [returnid], [isdelivery], [deliveryid], [issupreceive], [supreceiveid]) VALUES(" & _
                        Me.ClaimID & ", " & _
                        Val(Label3.Text) & ", " & _
                        Me.CustomerID & ", " & _
                        "@itemcode, " & _
                        "@itemname, " & _
                        CDec(.Item("qtycol", i).Value) & ", " & _
                        "@qtyunit, " & _
                        "@itemid, " & _
                    "@mainunit, " & _
                    "@innerunit, " & _
                    "@unittype, " & _
                    "@decplace, " & _
                    "@unitnos, " & _
                    "@salesper, " & _
                    (i + 1) & ", " & _
                    GeneralSetting.MyCompanyID & ", '" & _
                    CurAcYear & "', " & _
                    "@description, " & _
                    CInt(.Item("godidcol", i).Value) & ", " & _
                    "@godname, " & _
                       "@isreturn, " & _
                       CInt(.Item("returnidcol", i).Value) & ", " & _
                        "@isdelivery, " & _
                    CInt(.Item("deliveryidcol", i).Value) & ", '" & _
                    CBool(.Item("issupreceivecol", i).Value) & "', " & _
                    CInt(.Item("supreceiveidcol", i).Value) & ");"
                    mycommand4update.Parameters.Clear()
                    mycommand4update.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", i).Value))
                    mycommand4update.Parameters.AddWithValue("@description", If(CStr(.Item("descriptioncol", i).Value), ""))
                    mycommand4update.Parameters.AddWithValue("@godname", If(CStr(.Item("godnamecol", i).Value), ""))
                    mycommand4update.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    mycommand4update.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    mycommand4update.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    mycommand4update.Parameters.AddWithValue("@isreturn", .Item("isreturncol", i).Value)
                    mycommand4update.Parameters.AddWithValue("@isdelivery", .Item("isdeliverycol", i).Value)
                    mycommand4update.ExecuteNonQuery()

                End With
            Next
            'save bills sub
            With Me.DGVBills
                If Me.DGVBills.RowCount > 0 Then
                ' j is a separate counter, so the line loop's i is not reused here.
                Dim j As Integer
                For j = 0 To Me.DGVBills.RowCount - 1 Step 1
                        mycommand4update.CommandText = "INSERT INTO [dbo].[claimbills] ([ClaimID], [ClaimRefNo], [billno], [billdate], [billamt], [billid], [compid], [year])VALUES (" & _
                        Me.ClaimID & ", " & _
                           Label3.Text & ", " & _
                         "@billno, '" & _
                             Format(CDate(.Item("billdatecol1", j).Value), "MM/dd/yyyy") & "', " & _
                        CDec(.Item("billamtcol1", j).Value) & ", " & _
                          CInt(.Item("billidcol1", j).Value) & ", " & _
                       GeneralSetting.MyCompanyID & ", '" & _
                        CurAcYear & "');"
                        mycommand4update.Parameters.Clear()
                        mycommand4update.Parameters.AddWithValue("@billno", Trim(.Item("billnocol1", j).Value))
                        mycommand4update.ExecuteNonQuery()
                    Next
                End If
            End With
            CurBalance.LastDate(Format(Me.DateEdit1.DateTime, CSDateFormat))
        End If

        ' Commit is reached only when every statement above succeeded. For a modkey other than 1
        ' or 2 it commits an empty transaction.
        mytrans.Commit()
        ' Other modkey values get no message but still refresh through ToolStripButton1.
        If modkey = 1 OrElse modkey = 2 Then MsgBox("Saved Successfully..!!")
        ' mytrans is cleared after Commit, so an error in the closing steps does not try to roll
        ' back a committed transaction at A1.
        mytrans = Nothing
        mycommand4update = Nothing
        MyConnection4update.Close()
        MyConnection4update.Dispose()
        ' This raises ToolStripButton1's Click handlers after the connection is closed.
        ToolStripButton1.PerformClick()
        Exit Sub
' mytrans or the connection can still be Nothing if the error came before they were set, for
' example when opening the connection, hence the checks.
A1:
        If mytrans IsNot Nothing Then mytrans.Rollback()
        If MyConnection4update IsNot Nothing Then MyConnection4update.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo A1
        ' The rights check and the confirmation both come before any connection is opened, so
        ' leaving early needs no cleanup.
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' A Yes/No box returns only Yes or No, so every answer except No goes ahead.
        Dim r As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If r = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim MyConnection As SqlConnection
        Dim Constr As String

        Constr = CType(ConfigurationManager.AppSettings("MyConnectionString"), String)

        MyConnection = New SqlConnection(Constr)
        MyConnection.Open()

        Dim mycommand As New SqlCommand
        mycommand.Connection = MyConnection
        Dim mytrans As SqlTransaction
        mytrans = MyConnection.BeginTransaction()
        mycommand.Transaction = mytrans
        ' Rows are deleted only in modify mode, that is, when an existing claim is loaded.
        ' Otherwise an empty transaction is committed without a message.
        If modkey = 2 Then
            ' Lines and bills are removed before the header, all on one transaction, so a failure
            ' part way restores all three tables.
            mycommand.CommandText = "DELETE from claimsub WHERE ClaimID=" & Me.ClaimID & " and ClaimRefNo=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mycommand.ExecuteNonQuery()
            mycommand.CommandText = "DELETE from claimbills WHERE ClaimID=" & Me.ClaimID & " and ClaimRefNo=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID
            mycommand.ExecuteNonQuery()
            mycommand.CommandText = "DELETE claimmain WHERE ClaimID=" & Me.ClaimID & " and ClaimRefNo=" & Label3.Text & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mycommand.ExecuteNonQuery()

        End If

        mytrans.Commit()
        If modkey = 2 Then MsgBox("Deleted Successfully..!!")
        ' Clearing mytrans after Commit keeps A1 from rolling back a committed transaction.
        mytrans = Nothing
        mycommand = Nothing
        MyConnection.Close()
        MyConnection.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
A1:
        ' As in the save handler, a failed delete undoes every delete made so far.
        If mytrans IsNot Nothing Then mytrans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Dispose closes the form. FlushMemory is then called on the same click.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click


        Try
            Dim MyConnection2 As System.Data.SqlClient.SqlConnection
            Dim MyCommand2 As SqlCommand
            Dim MyReader2 As SqlDataReader
            Dim Constr2 As String

            Constr2 = CType(ConfigurationManager.AppSettings("MyConnectionString"), String)

            MyConnection2 = New SqlConnection(Constr2)
            MyConnection2.Open()

            ' GROUP BY returns each customer name once, limited to the current accounting year and
            ' company.
            MyCommand2 = New SqlCommand("SELECT customername FROM claimmain WHERE year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by customername", MyConnection2)
            MyReader2 = MyCommand2.ExecuteReader
            ' Both lists are cleared only when rows come back, so an empty result keeps the
            ' earlier names. ComboBoxEdit3 is cleared here but not refilled.
            If MyReader2.HasRows Then
                Me.ComboBoxEdit2.Properties.Items.Clear()
                Me.ComboBoxEdit3.Properties.Items.Clear()
                While MyReader2.Read
                    Me.ComboBoxEdit2.Properties.Items.Add(MyReader2("customername"))
                End While
            End If
            MyReader2.Close()
            MyConnection2.Close()
        Catch ex As Exception
            ' The message puts the description before the number, the reverse of the other
            ' handlers in this file.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub
End Class
