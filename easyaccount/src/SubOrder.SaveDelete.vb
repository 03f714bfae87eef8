' Saves, deletes and navigates a job work order, stored as one header row in subordermain plus one
' subordersub row per line of the DGVRaw grid. Save and delete follow the same pattern. Each opens
' a connection from the MyConnectionString app setting and runs every statement through one
' command inside one transaction. On success it commits and then clicks ToolStripButton1; on any
' error it jumps to L0, which rolls back. SubOrdID chooses between a new and an existing order,
' and IsOrdComplete blocks changes to a finished one. The remaining handlers chain keyboard focus
' between fields, toggle the GroupControl7 panel, check rights before printing and exporting, and
' write TextBox1 to a file.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' When SubOrdID is zero, this inserts a new header, reads back its generated id and inserts
    ''' the grid lines under that id. Otherwise it checks rights and completion, replaces the
    ''' existing detail rows and updates the header. Either way, every write belongs to one
    ''' transaction, so the order is saved whole or not at all.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to L0, which rolls everything back. That includes CDec failing
        ' on non-numeric TextEdit20 text or on a grid cell.
        On Error GoTo L0
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection = New SqlConnection(constr)
        con.Open()
        Dim cmd As SqlCommand = New SqlCommand
        cmd.Connection = con
        ' The same cmd object runs every statement below, so it must be bound to this transaction
        ' before its first Execute call.
        Dim tran As SqlTransaction = con.BeginTransaction
        cmd.Transaction = tran
        ' A new order takes its number here, before the rights check. Label3 then shows it and
        ' supplies the suborderno for every insert below.
        If SubOrdID = 0 Then
            SubOrdNumber = NextOrderNo()
            Label3.Text = SubOrdNumber
        End If
        Dim i, j, LastId As Integer
        If SubOrdID > 0 Then
            ' Rights are looked up by this form's name. On refusal, nothing has been executed yet,
            ' so the rollback leaves the database as it was.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                con.Dispose()
                Exit Sub
            End If
            ' A completed order is read-only. The else branch disposes the connection without
            ' committing, so nothing is written.
            If IsOrdComplete = False Then
                ' MODIFY
                cmd.CommandText = "DELETE FROM subordersub WHERE suborderid=" & SubOrdID & " and compid=" & MyCompanyID & " and year ='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
                ' The header is located by id, number, company and year. The contractor name and
                ' address columns are not in the SET list, so they keep the values from creation.
                ' Numbers are concatenated into the SQL text, while strings go in as parameters.
                cmd.CommandText = "UPDATE subordermain SET inputdcno=@inputdcno, inputdcid=" & ReInputDCID & ", itemcode=@itemcode, itemname=@itemname, Qty=" & CDec(TextEdit20.Text) & ", qtyunit=@qtyunit, itemid=" & FinishItemID & ", mainunit=@mainunit, innerunit=@innerunit, unittype=@unittype, unitnos=" & IUnitNos & ", decimal=" & IDecPlace & ", process=@process, orderdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', delivery=@delivery, payterms=@payterms, remarks=@remarks, destination=@destination, packingdetails=@packingdetails, preparedby=@preparedby WHERE suborderid=" & SubOrdID & " and suborderno=" & SubOrdNumber & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                ' The command object is reused, so its parameter list is reset before each
                ' statement binds its own names.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@inputdcno", Trim(TextEdit1.Text))
                cmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit18.Text))
                cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit19.Text))
                ' Prefixing with "" turns a Nothing value into an empty string before it is passed
                ' to AddWithValue.
                cmd.Parameters.AddWithValue("@qtyunit", "" & ComboBoxEdit4.Text)
                cmd.Parameters.AddWithValue("@mainunit", "" & IMainUnit)
                cmd.Parameters.AddWithValue("@innerunit", "" & IInnerUnit)
                cmd.Parameters.AddWithValue("@unittype", "" & IUnitType)
                cmd.Parameters.AddWithValue("@process", "" & ComboBoxEdit5.Text)
                cmd.Parameters.AddWithValue("@delivery", Trim(TextEdit21.Text))
                cmd.Parameters.AddWithValue("@payterms", Trim(TextEdit17.Text))
                cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
                cmd.Parameters.AddWithValue("@destination", Trim(TextEdit16.Text))
                cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
                cmd.Parameters.AddWithValue("@preparedby", Trim(TextEdit11.Text))
                cmd.ExecuteNonQuery()
                With DGVRaw
                    ' Each grid row becomes one detail row with slno i + 1. For example, three
                    ' rows give slno 1, 2 and 3, all under the same SubOrdID. An empty grid leaves
                    ' the header with no detail rows.
                    For i = 0 To .RowCount - 1
                        cmd.CommandText = "INSERT INTO [dbo].[subordersub] ([suborderid], [suborderno], [contractorid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal],  [compid], [year])" & _
                                     "VALUES (" & SubOrdID & ", " & Label3.Text & ", " & ContractorID & ", " & LedgerID & ", " & i + 1 & ", @itemcode, @itemname, " & CDec(.Item("qtycol2", i).Value) & ", @qtyunit, " & CInt(.Item("itemidcol2", i).Value) & ", @mainunit, @innerunit, @unittype, " & CDec(.Item("unitnoscol2", i).Value) & ", " & CDec(.Item("decplacecol2", i).Value) & ", " & MyCompanyID & ", '" & CurAcYear & "');"
                        ' The list is cleared on every pass so each row binds only its own cell
                        ' values.
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol2", i).Value)
                        cmd.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol2", i).Value)
                        cmd.Parameters.AddWithValue("@qtyunit", "" & .Item("qtyunitcol2", i).Value)
                        cmd.Parameters.AddWithValue("@mainunit", "" & .Item("mainunitcol2", i).Value)
                        cmd.Parameters.AddWithValue("@innerunit", "" & .Item("innerunitcol2", i).Value)
                        cmd.Parameters.AddWithValue("@unittype", "" & .Item("unittypecol2", i).Value)
                        cmd.ExecuteNonQuery()
                    Next
                End With
            Else
                ' This exit leaves the transaction uncommitted; disposing the connection ends it.
                msg("JOB WORK ORDER ALREADY COMPLETED..! NOT ABLE TO MODIFY/DELETE..!!", "WRONG DATA..!!")
                con.Dispose()
                Exit Sub
            End If

        Else
            ' New orders need RSave, whereas changes to an existing order need RModify.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                con.Dispose()
                Exit Sub
            End If
            ' OUTPUT Inserted.SubOrderID makes the insert return the generated id as a single
            ' value, which ExecuteScalar reads. A new order starts with IsSelected and IsCompleted
            ' set to 'False'.
            cmd.CommandText = "INSERT INTO [dbo].[subordermain] ([SubOrderNo], [OrderDate], [ContractorName], [Street], [Area], [Place], [Pincode], [LedgerID], [ContractorID], [Delivery], [Payterms], [Remarks], [Destination], [PackingDetails], [Preparedby], [CompID], [Year], [IsSelected], [IsCompleted], [process], [itemcode], [itemname], [qty], [qtyunit], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [itemid], [inputdcno], [inputdcid])OUTPUT Inserted.SubOrderID VALUES (" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @contractorname, @street, @area, @place, @pincode, " & LedgerID & ", " & ContractorID & ", @delivery, @payterms, @remarks, @destination, @packingdetails, @preparedby, " & MyCompanyID & ", '" & CurAcYear & "', 'False', 'False', @process, @itemcode, @itemname, " & CDec(TextEdit20.Text) & ", @qtyunit, @mainunit, @innerunit, @unittype, " & IUnitNos & ", " & IDecPlace & ", " & FinishItemID & ", @inputdcno, " & ReInputDCID & ");"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@contractorname", Trim(TextEdit2.Text))
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@delivery", Trim(TextEdit21.Text))
            cmd.Parameters.AddWithValue("@payterms", Trim(TextEdit17.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit15.Text))
            cmd.Parameters.AddWithValue("@destination", Trim(TextEdit16.Text))
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit25.Text))
            cmd.Parameters.AddWithValue("@preparedby", Trim(TextEdit11.Text))
            cmd.Parameters.AddWithValue("@process", "" & ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit18.Text))
            cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit19.Text))
            cmd.Parameters.AddWithValue("@qtyunit", "" & ComboBoxEdit4.Text)
            cmd.Parameters.AddWithValue("@mainunit", "" & IMainUnit)
            cmd.Parameters.AddWithValue("@innerunit", "" & IInnerUnit)
            cmd.Parameters.AddWithValue("@unittype", "" & IUnitType)
            cmd.Parameters.AddWithValue("@inputdcno", Trim(TextEdit1.Text))
            ' LastId links the detail rows to this header. For example, if 57 comes back, every
            ' grid row below is inserted with suborderid 57.
            LastId = cmd.ExecuteScalar()
            With DGVRaw
                ' This is the same row mapping as in the modify branch, but keyed by LastId
                ' instead of SubOrdID.
                For j = 0 To .RowCount - 1
                    cmd.CommandText = "INSERT INTO [dbo].[subordersub] ([suborderid], [suborderno], [contractorid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [itemid], [mainunit], [innerunit], [unittype], [unitnos], [decimal], [compid], [year])" & _
                                     "VALUES (" & LastId & ", " & Label3.Text & ", " & ContractorID & ", " & LedgerID & ", " & j + 1 & ", @itemcode, @itemname, " & CDec(.Item("qtycol2", j).Value) & ", @qtyunit, " & CInt(.Item("itemidcol2", j).Value) & ", @mainunit, @innerunit, @unittype, " & CDec(.Item("unitnoscol2", j).Value) & ", " & CDec(.Item("decplacecol2", j).Value) & ", " & MyCompanyID & ", '" & CurAcYear & "');"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol2", j).Value)
                    cmd.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol2", j).Value)
                    cmd.Parameters.AddWithValue("@qtyunit", "" & .Item("qtyunitcol2", j).Value)
                    cmd.Parameters.AddWithValue("@mainunit", "" & .Item("mainunitcol2", j).Value)
                    cmd.Parameters.AddWithValue("@innerunit", "" & .Item("innerunitcol2", j).Value)
                    cmd.Parameters.AddWithValue("@unittype", "" & .Item("unittypecol2", j).Value)
                    cmd.ExecuteNonQuery()
                Next
            End With
        End If
        ' Commit is reached only after the header and every detail row have succeeded.
        tran.Commit()
        ' SubOrdID still holds its value from before the save, so a new order, with 0, gets the
        ' "SAVED" message even though a row now exists for it.
        If SubOrdID > 0 Then msg("Existing JOB WORK ORDER SAVED Successfully..!!", "MODIFIED..!!") Else msg("New JOB WORK ORDER SAVED Successfully..!!", "SAVED..!!")
        tran = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        ' After a successful save, this runs the ToolStripButton1 action, the same one
        ' NewOrderMenuItem triggers.
        ToolStripButton1.PerformClick()
        Exit Sub
' Reached only through On Error. tran is still Nothing if the failure came before
' BeginTransaction, such as when the connection fails to open, so the rollback is guarded.
L0:
        If tran IsNot Nothing Then tran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Both the rights check and the confirmation happen before any connection is opened, so
    ''' declining either one touches no database.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo L0
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim db As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If db = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As SqlConnection = New SqlConnection(constr)
        con.Open()
        Dim cmd As SqlCommand = New SqlCommand
        cmd.Connection = con
        Dim tran As SqlTransaction = con.BeginTransaction
        cmd.Transaction = tran
        ' With SubOrdID at 0, nothing is deleted. The empty transaction still commits, no message
        ' is shown, and ToolStripButton1 is still clicked.
        If SubOrdID > 0 Then
            If IsOrdComplete = False Then
                ' Detail rows are removed before their header, in the same transaction, so both go
                ' or neither does. Both statements match on Label3 as well as the id, company and
                ' year.
                cmd.CommandText = "DELETE from SubOrderSub WHERE SubOrderID=" & SubOrdID & " and suborderno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "DELETE from SubOrderMain WHERE SubOrderID=" & SubOrdID & " and suborderno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
            Else
                msg("JOB WORK ORDER ALREADY COMPLETED..! NOT ABLE TO MODIFY/DELETE..!!", "WRONG DATA..!!")
                con.Dispose()
                Exit Sub
            End If
        End If
        tran.Commit()
        If SubOrdID > 0 Then MsgBox("Deleted Successfully..!!")
        tran = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        ' The delete ends with the same follow-up click as a successful save.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        If tran IsNot Nothing Then tran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Closing disposes the form first and then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    ''' <summary>
    ''' The menu items below forward to toolbar buttons, so each action has only one handler to
    ''' maintain.
    ''' </summary>
    Private Sub NewOrderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewOrderMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub ViewOrderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewOrderMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub

    Private Sub DeleteDCMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDCMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub FindOrderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindOrderMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub
    ''' <summary>
    ''' Enter and Tab step through the fields in the order TextEdit21, 17, 15, 16, 25, then 11. Tab
    ''' reaches these handlers because ProcessDialogKey suppresses its default focus move.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' TCase receives the typed character and the field's current text, and its result replaces the
    ''' character that is entered.
    ''' </summary>
    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit25.Text)
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl5.Visible = False
        TextEdit2.Focus()
    End Sub
    ''' <summary>
    ''' Tab is rewritten to Keys.None before the base call, so the form does not move focus on its
    ''' own and the KeyDown handlers pick the next field. Escape asks for confirmation, and only Yes
    ''' disposes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim bt As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If bt = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub TextEdit21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit17.Focus()
        End If
    End Sub

    Private Sub TextEdit17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub

    Private Sub TextEdit15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit16.Focus()
        End If
    End Sub

    Private Sub TextEdit16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit16.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit25.Focus()
        End If
    End Sub

    Private Sub TextEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit21.Text)
    End Sub

    Private Sub TextEdit15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit15.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit15.Text)
    End Sub

    Private Sub TextEdit16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit16.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit16.Text)
    End Sub
    Private Sub TextEdit17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit17.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit17.Text)
    End Sub
    ''' <summary>
    ''' This toggles the GroupControl7 panel. Opening it sizes it to 704 by 548 at the top-left
    ''' corner and reloads it through LoadGroupData. A second click hides it and returns focus to
    ''' DateEdit1, the same as ToolStripButton8.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(704, 548)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
            Return
        End If
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Reloads the group data and then hides GroupControl4.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl4.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub
    ''' <summary>
    ''' Printing and Excel export are each gated by their own right, RPrint and RExcel, under this
    ''' form's name.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub
    ''' <summary>
    ''' Writes TextBox1's text to a file the user chooses. The default name is the form name
    ''' followed by today's date as ddMMyyyy. The Exit Sub inside Try still runs Finally, which
    ''' closes the writer. If the dialog is cancelled, sw stays Nothing and no file is written.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim FilePath As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FilePath = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
                Exit Sub
            End With
        Catch en As System.Exception
            MessageBox.Show(en.Message)
        Finally
            If Not (sw Is Nothing) Then sw.Close()
        End Try
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
End Class
