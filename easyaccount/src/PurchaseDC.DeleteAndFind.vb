' Deletes, looks up and lists purchase delivery challans on the PurchaseDC form, and steers
' Enter/Tab focus through its fields. Delete and the DC-number lookup share form-level state
' (PurDCID, the reference number in Label3, DCUsed, SupplierID and LedgerID), so Delete targets
' whichever DC the lookup last loaded. Delete writes to two databases, the main one from app
' settings and the stock one from StockConStr, each under its own transaction. Tab is swallowed in
' ProcessDialogKey, so each control's KeyDown handler picks the next field.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.Data


Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Deletes the loaded DC after a rights check and a Yes/No prompt; answering No, or lacking the
    ''' RDelete right, leaves before any connection is opened.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error from here on jumps to eTrap, which rolls back whichever transaction is
        ' still set and disposes both connections.
        On Error GoTo eTrap
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim Result As MsgBoxResult
        Result = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Result = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim MyConStr As String
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")

        Dim Con As New System.Data.SqlClient.SqlConnection(MyConStr)
        Con.Open()
        Dim CmdMain As New SqlCommand
        Dim Cmd As System.Data.SqlClient.SqlCommand
        Dim Trans As System.Data.SqlClient.SqlTransaction
        ' The main connection's transaction covers the purdcsub and purdcmain deletes.
        Trans = Con.BeginTransaction()
        CmdMain.Connection = Con
        CmdMain.Transaction = Trans
        ' Stock entries live on a second connection from StockConStr with their own transaction,
        ' so the two commits are separate and not atomic with each other.
        Dim Con2 As New SqlConnection(StockConStr)
        Con2.Open()
        Cmd = New System.Data.SqlClient.SqlCommand
        Cmd.Connection = Con2
        Dim Trans2 As System.Data.SqlClient.SqlTransaction
        Trans2 = Con2.BeginTransaction()
        Cmd.Transaction = Trans2

        ' A DC already marked used by a purchase bill is never deleted; DCUsed was set from
        ' isdcused when the lookup loaded it.
        If DCUsed = False Then

            ' Detail rows go before the header row. The row is matched on the loaded PurDCID, the
            ' reference number shown in Label3, the typed DC number, the company and the year.
            CmdMain.CommandText = "DELETE from purdcsub WHERE purdcid=" & PurDCID & " and dcrefno=" & Me.Label3.Text & " and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
            CmdMain.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
            ' If CurAcYear is Nothing, the If operator sends an empty string instead, so the
            ' parameter always has a value.
            CmdMain.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            CmdMain.ExecuteNonQuery()

            ' CmdMain keeps the @dcno and @year parameters added above, so this second statement
            ' reuses them without re-adding.
            CmdMain.CommandText = "DELETE from purdcmain WHERE purdcid=" & PurDCID & " and dcrefno=" & Me.Label3.Text & " and dcno=@dcno and compid=" & MyCompanyID & " and year=@year"
            CmdMain.ExecuteNonQuery()
            ' Stock movement rows are removed only in single-stock mode; they are keyed by company
            ' name, company id, year, the 'Purchase DC' type and the DC id as transid.
            If IsSingleStkSystem = True Then
                Cmd.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='Purchase DC' and transid=" & PurDCID
                Cmd.Parameters.AddWithValue("@compname", If(MyCompanyName, ""))
                Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Cmd.ExecuteNonQuery()
            End If

        Else
            MsgBox("This PURCHASE DC Already Used in Purchase Bill..! Not able to MODIFY/DELETE..!!", MsgBoxStyle.Information, "DC USED..!!")
        End If
        ' Both transactions are committed on either branch; when the DC is used no statement ran,
        ' so the commit changes nothing.
        Trans.Commit()
        ' Clearing Trans right after its commit keeps eTrap from calling Rollback on an already
        ' committed transaction if Trans2.Commit fails.
        Trans = Nothing
        Trans2.Commit()
        If DCUsed = False Then MsgBox("Deleted Successfully..!!")
        CmdMain = Nothing
        Con.Close()
        Con.Dispose()
        Trans2 = Nothing
        Cmd = Nothing
        Con2.Close()
        Con2.Dispose()
        ' Fires the New button, the same action as the New Purchase DC menu item, once the delete
        ' has finished.
        ToolStripButton1.PerformClick()


        Exit Sub
eTrap:
        If Trans IsNot Nothing Then Trans.Rollback()
        If Trans2 IsNot Nothing Then Trans2.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If Con IsNot Nothing Then Con.Dispose()
        If Con2 IsNot Nothing Then Con2.Dispose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Close button: disposes the form and then calls FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub


    ''' <summary>
    ''' The menu items just forward to toolbar buttons or focus, so each command has one
    ''' implementation.
    ''' </summary>
    Private Sub NewPurchaseDCMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles NewPurchaseDCMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub ViewPurchaseDCMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ViewPurchaseDCMenuItem.Click
        ComboBoxEdit1.Focus()
    End Sub
    Private Sub DeleteDCMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles DeleteDCMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub
    Private Sub FindPurchaseDCMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles FindPurchaseDCMenuItem.Click
        ToolStripButton4.PerformClick()
    End Sub

    ''' <summary>
    ''' Looks up a DC by the typed number for the current supplier, ledger, company and year, and
    ''' loads its header and detail rows into the form.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank DC number shows the prompt in both the status bar and a message box and
            ' keeps focus here.
            If Trim(Me.TextEdit7.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type PURCHASE DELIVERY CHALLAN NO..!!"
                Timer1.Enabled = True
                MsgBox("Please Type PURCHASE DELIVERY CHALLAN NO..!!", MsgBoxStyle.Information, "DC NUMBER..?!")
                Me.TextEdit7.Focus()
                Exit Sub
            Else

                Dim MyConStr As String
                MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
                Dim sqlStr As String
                Using Con As New System.Data.SqlClient.SqlConnection(MyConStr)
                    Con.Open()
                    sqlStr = "SELECT * FROM purdcmain WHERE dcno=@dcno and supplierid=" & SupplierID & " and ledgerid=" & LedgerID & " and CompID =" & MyCompanyID & " and year=@year"
                    Dim CmdAs As SqlCommand
                    CmdAs = New SqlCommand(sqlStr, Con)
                    CmdAs.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
                    CmdAs.Parameters.AddWithValue("@year", If(CurAcYear, ""))

                    Dim DR As SqlDataReader = CmdAs.ExecuteReader
                    ' If nothing matches, the else branch only moves focus on, leaving the form's
                    ' fields as they were.
                    If DR.HasRows Then
                        With DR
                            .Read()
                            Me.Label3.Text = !dcrefno
                            ' The lookup overwrites PurDCNumber, PurDCID, LedgerID, SupplierID and
                            ' DCUsed, which Delete and other handlers read later.
                            PurDCNumber = !dcrefno
                            PurDCID = !purdcid
                            Me.DateEdit1.DateTime = Format(!dcrefdate, CSDateFormat)
                            Me.TextEdit2.Text = !suppliername
                            Me.TextEdit3.Text = !street
                            Me.TextEdit4.Text = !area
                            Me.TextEdit5.Text = !place
                            Me.TextEdit6.Text = !pincode
                            LedgerID = !ledgerid
                            SupplierID = !supplierid
                            Me.TextEdit7.Text = !dcno
                            Me.DateEdit2.DateTime = !dcdate
                            Me.TextEdit8.Text = !transportname
                            Me.TextEdit9.Text = !vehicleno
                            Me.TextEdit24.Text = !receiptno
                            Me.ComboBoxEdit5.Text = !freight
                            Me.TextEdit25.Text = !packingdetails
                            Me.TextEdit10.Text = !remarks
                            Me.TextEdit11.Text = !dcby
                            DCUsed = !isdcused
                            Me.ComboBoxEdit6.Text = !dctype
                            Me.CheckedComboBoxEdit1.Text = !ponos
                        End With

                        ' DGVLoad is True only while the grid is filled from the database and is
                        ' reset to False right after.
                        Me.DataGridView1.Rows.Clear()
                        DGVLoad = True


                        Dim sqlStr2 As String
                        ' Detail rows are matched on the header's purdcid and dcrefno just read,
                        ' and come back in slno order.
                        sqlStr2 = "SELECT * FROM purdcsub WHERE purdcid=" & PurDCID & " and dcrefno=" & Me.Label3.Text & " and dcno=@dcno and CompID =" & MyCompanyID & " and year=@year order by slno"
                        Dim CmdAs2 As SqlCommand
                        CmdAs2 = New SqlCommand(sqlStr2, Con)
                        CmdAs2.Parameters.AddWithValue("@dcno", Trim(Me.TextEdit7.Text))
                        CmdAs2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        Dim DR2 As SqlDataReader
                        DR2 = CmdAs2.ExecuteReader
                        If DR2.HasRows Then

                            ' colNo is an Integer, so it holds every row index.
                            Dim colNo As Integer
                            colNo = 0
                            With DR2
                                Do While .Read
                                    With Me.DataGridView1
                                        .Rows.Add()
                                        ' The serial number shown is the grid's row count right
                                        ' after the add, not the stored slno, though rows arrive
                                        ' in slno order.
                                        .Item("slnocol", colNo).Value = .RowCount
                                        .Item("itemcodecol", colNo).Value = DR2!itemcode
                                        .Item("itemnamecol", colNo).Value = DR2!itemname
                                        ' Quantities in the main unit keep the item's stored
                                        ' decimal places, while other units show whole numbers:
                                        ' qty 4 with decimal 3 shows "4.000" in the main unit and
                                        ' "4" otherwise.
                                        If DR2!qtyunit = DR2!mainunit Then
                                            .Item("qtycol", colNo).Value = FormatNumber(DR2!qty, DR2!decimal)
                                        Else
                                            .Item("qtycol", colNo).Value = FormatNumber(DR2!qty, 0)
                                        End If
                                        .Item("qtyunitcol", colNo).Value = DR2!qtyunit
                                        If DR2!qtyunit = DR2!mainunit Then
                                            .Item("freecol", colNo).Value = FormatNumber(DR2!free, DR2!decimal)
                                        Else
                                            .Item("freecol", colNo).Value = FormatNumber(DR2!free, 0)
                                        End If
                                        .Item("itemidcol", colNo).Value = DR2!itemid
                                        .Item("mainunitcol", colNo).Value = DR2!mainunit
                                        .Item("innerunitcol", colNo).Value = DR2!innerunit
                                        .Item("unittypecol", colNo).Value = DR2!unittype
                                        .Item("decplacecol", colNo).Value = DR2!decimal
                                        .Item("unitnoscol", colNo).Value = DR2!unitnos
                                        .Item("purpercol", colNo).Value = DR2!purper
                                        .Item("vatpercol", colNo).Value = DR2!vatper
                                        .Item("dutytypecol", colNo).Value = DR2!dutytype
                                        .Item("purordidcol", colNo).Value = DR2!purordid
                                        .Item("godnamecol", colNo).Value = DR2!godname
                                        .Item("godidcol", colNo).Value = DR2!godid
                                        .Item("pricecol", colNo).Value = FormatNumber(DR2!price, 2)
                                        .Item("priceunitcol", colNo).Value = DR2!priceunit
                                        ' A second copy of the loaded item id goes to
                                        ' olditemidcol; a first row added by hand in
                                        ' TextEdit24_KeyDown gets 0 there instead.
                                        .Item("olditemidcol", colNo).Value = DR2!itemid
                                        colNo = colNo + 1
                                    End With
                                Loop
                                ' Clearing CurrentCell leaves no cell selected once loading ends.
                                Me.DataGridView1.CurrentCell = Nothing
                            End With
                        End If
                        DGVLoad = False

                        ' On success, focus moves to the DC date and the status-bar prompt and its
                        ' timer are turned off.
                        Me.DateEdit2.Focus()
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False
                    Else
                        Me.DateEdit2.Focus()
                        Me.Timer1.Enabled = False
                        Me.ToolStripStatusLabel1.Visible = False
                    End If
                End Using
            End If
        End If
    End Sub


    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit9.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is passed through TCase with the text so far, and the returned
    ''' character is what gets entered; the other KeyPress handlers here do the same.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit8.Text)
    End Sub
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit5.Focus()
        End If
    End Sub
    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit9.Text)
    End Sub

    ''' <summary>
    ''' Enter/Tab moves into the item grid, adding a first row if it is empty, then puts the cursor
    ''' in column 1 of row 0 and blanks that row's godidcol and godnamecol.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                If Me.DataGridView1.RowCount = 0 Then
                    Me.DataGridView1.Rows.Add()
                    .Item("olditemidcol", 0).Value = 0
                    ' Column 0 holds the serial number, so the first row gets its current row
                    ' index plus one.
                    Me.DataGridView1.Item(0, 0).Value = Me.DataGridView1.CurrentRow.Index + 1
                End If
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(1, 0)
                .Item("godidcol", .CurrentRow.Index).Value = 0
                .Item("godnamecol", .CurrentRow.Index).Value = ""
            End With
        End If
    End Sub
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit24.Text)
    End Sub
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit10.Focus()
        End If
    End Sub
    Private Sub TextEdit25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit25.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit25.Text)
    End Sub

    ''' <summary>
    ''' Blocks leaving the DC number field while it is blank, so a DC number is always present
    ''' before the user moves on.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Trim(Me.TextEdit7.Text) = "" Then
            e.Cancel = True
            Me.TextEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to TextEdit2.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.GroupControl5.Visible = False
        Me.TextEdit2.Focus()
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before base handling, so the form never moves focus on Tab
    ''' itself; the KeyDown handlers do it instead.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then

            Dim Ask As MsgBoxResult
            Ask = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Ask = vbYes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' When the whole date text is selected, the selection is collapsed so the next key does
        ' not replace the entire date.
        If Me.DateEdit2.SelectionLength = Me.DateEdit2.Text.Length Then Me.DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.ComboBoxEdit6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opening the popup on focus shows the list as soon as the field is entered; ComboBoxEdit5, 2
    ''' and 3 and the checked combo do the same.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        Me.ComboBoxEdit6.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.CheckedComboBoxEdit1.Focus()
        End If
    End Sub

    Private Sub CheckedComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit1.GotFocus
        Me.CheckedComboBoxEdit1.ShowPopup()
    End Sub
    ''' <summary>
    ''' Enter/Tab moves on to TextEdit8; for the "DC for POs" type it first gathers the checked
    ''' purchase orders.
    ''' </summary>
    Private Sub CheckedComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Me.ComboBoxEdit6.Text = "DC for POs" Then
                ' The array starts empty, and each checked item grows it by one through ReDim
                ' Preserve val(val.Length): from length 0 the upper bound becomes 0, giving one
                ' slot.
                Dim val As String() = New String() {}
                Dim Ledg As LedList
                For i As Integer = 0 To Me.CheckedComboBoxEdit1.Properties.Items.Count - 1
                    If Me.CheckedComboBoxEdit1.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                        'get actual valuemember of item 
                        Ledg = CType(Me.CheckedComboBoxEdit1.Properties.Items.Item(i).Value, LedList)
                        'add to collection
                        ReDim Preserve val(val.Length)
                        ' ItemData of each checked LedList item is stored, so checking items with
                        ' ItemData 5 and 9 leaves Tag as "5,9", and checking none leaves an empty
                        ' string.
                        val(val.Length - 1) = Ledg.ItemData
                    End If
                Next
                'save as commma separated value string for later use
                Me.CheckedComboBoxEdit1.Tag = Join(val, ",")
                ' SetPOSelectedState runs only after Tag holds the new list.
                SetPOSelectedState()
            End If
            Me.TextEdit8.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        Me.ComboBoxEdit5.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.TextEdit24.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        Me.ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        Me.ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' Hides GroupControl7 and sends focus back to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.GroupControl7.Visible = False
        Me.DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Fills the DC list first, then hides GroupControl4.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        Me.GroupControl4.Visible = False
    End Sub

    ''' <summary>
    ''' Lists the company's DCs for the current year dated from DateEdit5 to DateEdit6 inclusive,
    ''' newest first, with the linked purchase bill where one exists.
    ''' </summary>
    Private Sub LoadGroupData()
        ' The grid is cleared first, so each call shows only this query's rows; BillCnter tracks
        ' the row being filled.
        Me.DataGridView3.Rows.Clear()
        Dim BillCnter As Integer
        Dim TotalBeforTax As Decimal = 0
        Dim TotalAftertax As Decimal = 0

        BillCnter = 0

        Dim MyConStr As String
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")

        Using Con As New System.Data.SqlClient.SqlConnection(MyConStr)
            Con.Open()
            Dim Cmd As SqlCommand
            Dim DR As SqlDataReader
            ' The left outer join keeps DCs with no purchase bill, whose bill number and date come
            ' back as DBNull and are shown as empty strings below.
            Cmd = New SqlCommand("SELECT PurDCMain.DCNo, PurDCMain.DCDate, PurDCMain.SupplierName, PurDCMain.IsDCUsed, PurBillMain.PurBillNo, PurBillMain.PurBillDate, purdcmain.purdcid FROM PurDCMain LEFT OUTER JOIN PurBillMain ON PurDCMain.PurBillID = PurBillMain.PurBillID WHERE purdcmain.compid=" & MyCompanyID & " and purdcmain.year=@year and PurDCMain.dcdate>=@fromdate and PurDCMain.dcdate<=@todate order by PurDCMain.dcdate DESC", Con)
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' Both bounds are passed as MM/dd/yyyy strings built from the date editors.
            Cmd.Parameters.AddWithValue("@fromdate", Format(Me.DateEdit5.DateTime, "MM/dd/yyyy"))
            Cmd.Parameters.AddWithValue("@todate", Format(Me.DateEdit6.DateTime, "MM/dd/yyyy"))
            ' CloseConnection makes closing the reader also close the connection; the Using block
            ' still disposes it at the end.
            DR = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With DR
                If DR.HasRows = True Then
                    While .Read
                        With Me.DataGridView3
                            .Rows.Add()
                            .Item("dcdatecol", BillCnter).Value = Format(DR!dcdate, CSDateFormat)
                            .Item("dcnocol", BillCnter).Value = DR!dcno
                            .Item("supnamecol", BillCnter).Value = DR!suppliername
                            .Item("isdcusedcol", BillCnter).Value = DR!isdcused
                            If Not IsDBNull(DR!purbillno) Then
                                .Item("purbillnocol", BillCnter).Value = DR!purbillno
                            Else
                                .Item("purbillnocol", BillCnter).Value = ""
                            End If
                            If Not IsDBNull(DR!purbilldate) Then
                                .Item("purbilldatecol", BillCnter).Value = Format(DR!purbilldate, CSDateFormat)
                            Else
                                .Item("purbilldatecol", BillCnter).Value = ""
                            End If
                            .Item("purdcidcol", BillCnter).Value = DR!purdcid
                            BillCnter = BillCnter + 1
                        End With
                    End While
                End If
            End With
            ' Focus moves to the list once it is filled, even when no rows matched.
            Me.DataGridView3.Focus()
        End Using
    End Sub

End Class
