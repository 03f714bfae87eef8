' Runs the sub-bill form's data entry for contractor bills, either typed in by hand or built from
' the contractor's inward delivery challans (DCs). When "DC Bill" is chosen, the contractor's
' unbilled DCs are loaded into a checked list, the checked ones are flagged as selected in
' SubinDCMain, and LoadDataGrid then fills the item grid from those flagged DCs with item master
' data, quantity and price. Enter or Tab moves focus through a fixed chain of editors, and
' ProcessDialogKey suppresses the default Tab handling so those KeyDown handlers decide where
' focus goes. Company, year and contractor filters come from shared values such as MyCompanyID,
' CurAcYear and ContractorID.
Imports EasyAccount.CompSetModule
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Trim makes a value of only spaces count as blank, and cancelling keeps focus in the box
    ''' until something is entered.
    ''' </summary>
    Private Sub TextEdit26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit26.Validating
        If Trim(TextEdit26.Text) = "" Then
            e.Cancel = True
            TextEdit26.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Gives the next Job Work entry number for this company and year: the highest stored
    ''' entryrefno plus one, so a highest of 41 gives 42, and 1 when there is none yet. If the query
    ''' throws, the error is shown and 0 is returned, since LastNoFound is never assigned.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Dim LastNoFound As Integer
        Try
            Dim conString As String
            conString = ConfigurationManager.AppSettings("MyConnectionString")

            Using myConn As New SqlConnection(conString)
                myConn.Open()

                'get last entryrefno from transaction table
                Dim sql As String
                ' Sorting descending with TOP 1 picks the current highest number, so no separate
                ' MAX query is needed.
                sql = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Job Work' and compid=@compid and year=@year order by entryrefno DESC"
                Dim cmdCount As New SqlCommand(sql, myConn)
                cmdCount.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                cmdCount.Parameters.AddWithValue("@year", CurAcYear)
                Using MyReader As SqlDataReader = cmdCount.ExecuteReader
                    If MyReader.HasRows Then
                        MyReader.Read()
                        LastNoFound = MyReader("entryrefno") + 1
                    Else
                        LastNoFound = 1
                    End If
                End Using
                myConn.Close()
            End Using

        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return LastNoFound
    End Function

    ''' <summary>
    ''' Fills the contractor list with each contractor name found in subbillmain for this year and
    ''' company, grouped so every name appears once.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Dim conString As String
        Dim cmd As SqlCommand
        Dim myconn As SqlConnection = Nothing
        Dim SqlString As String
        Dim RecReader As SqlDataReader = Nothing
        Try
            conString = ConfigurationManager.AppSettings("MyConnectionString")
            myconn = New SqlConnection(conString)
            myconn.Open()
            SqlString = "SELECT contractorname FROM subbillmain WHERE year=@year and compid=@compid group by contractorname"

            cmd = New SqlCommand(SqlString, myconn)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            RecReader = cmd.ExecuteReader
            If RecReader.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                ' The sub-bill number list depends on the contractor, so it is emptied here and
                ' refilled by ComboBoxEdit3_Click. When the query returns no rows, both lists are
                ' left as they were.
                ComboBoxEdit3.Properties.Items.Clear()
                While RecReader.Read
                    ComboBoxEdit2.Properties.Items.Add(RecReader("contractorname"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If RecReader IsNot Nothing Then RecReader.Close()
            If myconn IsNot Nothing Then myconn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the sub-bill reference numbers of the chosen contractor for this year and company.
    ''' Without a contractor it does nothing.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub
        Dim conString As String
        Dim cmd As SqlCommand
        Dim myconn As SqlConnection = Nothing
        Dim SqlString As String
        Dim RecReader As SqlDataReader = Nothing
        Try
            conString = ConfigurationManager.AppSettings("MyConnectionString")
            myconn = New SqlConnection(conString)
            myconn.Open()
            SqlString = "SELECT subbillrefno FROM subbillmain WHERE contractorname=@contractorname and year=@year and compid=@compid group by subbillrefno"

            cmd = New SqlCommand(SqlString, myconn)
            cmd.Parameters.AddWithValue("@contractorname", ComboBoxEdit2.Text)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            RecReader = cmd.ExecuteReader
            ' Unlike the contractor list, this list is cleared even when no rows come back, so an
            ' old contractor's numbers do not remain.
            ComboBoxEdit3.Properties.Items.Clear()
            If RecReader.HasRows = True Then
                While RecReader.Read
                    ComboBoxEdit3.Properties.Items.Add(RecReader("subbillrefno"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If RecReader IsNot Nothing Then RecReader.Close()
            If myconn IsNot Nothing Then myconn.Dispose()
        End Try
    End Sub


    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' Each change of the chosen sub-bill number reloads the form through DataReload, using the
    ''' position in the list as the key.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        DataReload(ComboBoxEdit3.SelectedIndex)
    End Sub
    ''' <summary>
    ''' On Enter or Tab, moves into the item grid. In DC Bill mode the grid is loaded from the
    ''' selected DCs only while SubBillID is 0, and focus goes to column 3 of the first row. If the
    ''' grid is empty, the user is sent back to the DC list. In manual mode a first blank row is
    ''' created when the grid is empty, and focus goes to column 1.
    ''' </summary>
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Then
                If SubBillID = 0 Then LoadDataGrid()

                If DataGridView1.Rows.Count > 0 Then
                    Me.DataGridView1.CurrentCell = DataGridView1(3, 0)
                Else
                    MsgBox("DC NUMBER Not Selected..!! Please Select Anyone DC atleast..!!", MsgBoxStyle.Critical, "SELECTION NOT FOUND..!!")
                    CheckedComboBoxEdit2.Focus()
                    Exit Sub
                End If
            Else
                With DataGridView1
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        ' The new row starts with item id 0, serial number 1, a blank godown name
                        ' and godown id 0.
                        .Item("olditemidcol", 0).Value = 0
                        DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                        .Item("godnamecol", 0).Value = ""
                        .Item("godidcol", 0).Value = 0
                    End If
                End With
                DataGridView1.CurrentCell = DataGridView1(1, 0)
            End If
        End If

    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Shows the panel that holds SimpleButton1. SimpleButton2_Click hides it again.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides both labels together on each tick, so they blink at the timer's interval.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl16.Visible = False Then
            LabelControl16.Visible = True
            LabelControl17.Visible = True
        Else
            LabelControl16.Visible = False
            LabelControl17.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before it reaches the base class, so the form never moves focus
    ''' on Tab by itself. The KeyDown handlers in this form move focus on Tab instead.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim Response As MsgBoxResult
            Response = CType(DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
            If Response = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        ComboBoxEdit10.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    ''' <summary>
    ''' Both branches send focus to the DC list. Only in DC Bill mode with SubBillID 0 is the list
    ''' first reloaded from the database.
    ''' </summary>
    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Then
                If SubBillID = 0 Then LoadPartyDCs()
                CheckedComboBoxEdit2.Focus()
            Else
                CheckedComboBoxEdit2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the DC list from scratch with the current contractor's unbilled DCs, ordered by DC
    ''' reference number. Each item keeps DCRefNo as its name and SubDCID as its ItemData, and
    ''' SetDCSelectedState relies on both.
    ''' </summary>
    Private Sub LoadPartyDCs()
        CheckedComboBoxEdit2.Properties.Items.Clear()

        Dim conString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(conString)
            conn.Open()

            Dim Cmd As New SqlCommand("SELECT DCRefNo, SubDCID FROM SubinDCMain WHERE isbilled='False' and contractorid=@contractorid ORDER BY DCRefNo", conn)
            Cmd.Parameters.AddWithValue("@contractorid", ContractorID)
            ' CloseConnection ties the connection to the reader, and the Using block disposes the
            ' connection when it ends.
            Dim MyReader As SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader

                If .HasRows = True Then
                    While .Read
                        CheckedComboBoxEdit2.Properties.Items.Add(New LedList(MyReader("dcrefno"), MyReader("subdcid")))
                    End While
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The popup opens only when there are DCs to pick.
    ''' </summary>
    Private Sub CheckedComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit2.GotFocus
        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            CheckedComboBoxEdit2.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' In DC Bill mode, Enter or Tab gathers the SubDCIDs of the checked DCs into the control's Tag
    ''' as a comma-joined string, flags them in the database, and then moves to TextEdit13. Other
    ''' keys leave at once, so focus stays put.
    ''' </summary>
    Private Sub CheckedComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Then

                Dim values As String() = New String() {}
                Dim i As Integer

                For i = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                    If CheckedComboBoxEdit2.Properties.Items(i).CheckState = CheckState.Checked Then
                        Dim pc As LedList = CType(CheckedComboBoxEdit2.Properties.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                        ReDim Preserve values(i)
                        values(i) = pc.ItemData
                    End If
                Next i

                CheckedComboBoxEdit2.Tag = Join(values, ",")
                SetDCSelectedState()
            End If
        Else
            Exit Sub
        End If
        TextEdit13.Focus()
    End Sub

    ''' <summary>
    ''' Before flagging, ReleaseSubInwardDC is called. Each checked, unbilled DC of this contractor
    ''' and company then gets Isselected = 'True'. The match uses both SubDCID and DCRefNo, and all
    ''' updates share one transaction. LoadDataGrid reads only DCs flagged this way.
    ''' </summary>
    Private Sub SetDCSelectedState()
        On Error GoTo XP
        Dim Cmd As SqlCommand
        Dim Cnone As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
        Cnone.Open()
        Cmd = New SqlCommand
        Cmd.Connection = Cnone
        Dim Trxct As SqlTransaction = Cnone.BeginTransaction
        Cmd.Transaction = Trxct
        ReleaseSubInwardDC()
        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            Dim i As Integer
            Dim c As LedList
            For i = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                If CheckedComboBoxEdit2.Properties.Items(i).CheckState = CheckState.Checked Then

                    c = CType(CheckedComboBoxEdit2.Properties.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                    Cmd.CommandText = "Update subinDcMain SET Isselected = 'True' WHERE Isbilled='False' and contractorid=@contractorid and compid=@compid and subdcid=@subdcid and dcrefno=@dcrefno"
                    ' The same command object is reused for every DC, so its parameters are
                    ' cleared before each one is added.
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@contractorid", ContractorID)
                    Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    Cmd.Parameters.AddWithValue("@subdcid", c.ItemData)
                    Cmd.Parameters.AddWithValue("@dcrefno", c.Name)
                    Cmd.ExecuteNonQuery()

                End If
            Next
        End If
        Trxct.Commit()
        Trxct = Nothing
        Cmd = Nothing
        Cnone.Close()
        Cnone.Dispose()
        Exit Sub
' Any runtime error after On Error jumps here. The updates not yet committed are rolled back, the
' connection is disposed and the error is shown.
XP:
        If Trxct IsNot Nothing Then Trxct.Rollback()
        If Cnone IsNot Nothing Then Cnone.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus along TextEdit8, TextEdit9, TextEdit7, ComboBoxEdit7 and TextEdit1,
    ''' and from there to the panel's button.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub

    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    Private Sub ComboBoxEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit8.Validating
        If ComboBoxEdit8.Text = "" Then
            e.Cancel = True
            ComboBoxEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed with the current text to TCase, and the character it returns
    ''' replaces the one typed. TextEdit9 and TextEdit1 do the same.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Finds the first active ledger, by ledger name, in the 'Cash on Hand' subgroup for this
    ''' company. Its id and name are stored in CashLedgerID and CashLedgerName, and the return value
    ''' is 0 whenever it returns. If no such ledger exists, both fields keep their previous values.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim conString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myconn As New SqlConnection(conString)
            myconn.Open()


            Dim Sqlstring As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlCommand(Sqlstring, myconn)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim myReader As SqlDataReader = cmd.ExecuteReader()

            If myReader.HasRows = True Then
                myReader.Read()
                With myReader
                    CashLedgerID = .Item("ledgerid")
                    CashLedgerName = .Item("ledgername")
                End With
            End If

        End Using
        Return 0
    End Function

    ''' <summary>
    ''' Starting a new bill from the menu does the same as clicking ToolStripButton1.
    ''' </summary>
    Private Sub NewBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBillToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Adds the contractor's DCs for this year and company that have isdcused 'False', ordered by
    ''' DC number. The DC number is the item name and SubDCID is its ItemData. The items are
    ''' appended without clearing the list first.
    ''' </summary>
    Private Function LoadDCs()
        Dim conString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(conString)
            conn.Open()
            Dim cmdstring As String = "SELECT SubDCID, DCNo FROM SubinDCMain WHERE isdcused='False' and contractorid=@contractorid and year=@year and compid=@compid order by dcno"
            Dim Cmd As New SqlCommand(cmdstring, conn)
            Cmd.Parameters.AddWithValue("@contractorid", ContractorID)
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim MyReader As SqlDataReader = Cmd.ExecuteReader()
            With MyReader
                If .HasRows = True Then
                    While .Read
                        CheckedComboBoxEdit2.Properties.Items.Add(New LedList(MyReader("dcno"), MyReader("subdcid")))
                    End While
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Rebuilds the item grid with one row for each distinct item and description across the
    ''' contractor's selected, unbilled DCs for this year and company. Each row is completed from
    ''' Itemmaster, and its quantity comes from GetQty. The return value is always Nothing.
    ''' </summary>
    Private Function LoadDataGrid()
        Dim rowcount As Integer = 0

        Dim conString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using myConnection As New SqlConnection(conString)
            myConnection.Open()

            Dim cmdstring As String


            cmdstring = "SELECT subindcsub.itemid, subindcsub.description FROM subinDCSub INNER JOIN subinDcMain ON subindcsub.subdcid = subindcmain.subdcid WHERE subindcmain.isselected='True' and subindcmain.isbilled='False' and subindcsub.contractorid=@contractorid and subindcsub.year=@year and subindcsub.compid=@compid GROUP BY subindcsub.Itemid, subindcsub.description"

            Dim MyCommand As New SqlCommand(cmdstring, myConnection)
            MyCommand.Parameters.AddWithValue("@contractorid", ContractorID)
            MyCommand.Parameters.AddWithValue("@year", CurAcYear)
            MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader

            With MyReader
                ' The grid is cleared before reading, so with no selected DCs it is left empty.
                DataGridView1.Rows.Clear()
                If .HasRows = True Then

                    Dim cmdstring2 As String
                    While .Read

                        With DataGridView1

                            ' rowcount points at the row just added. It only advances when the
                            ' item is found in Itemmaster, so a removed row's index is used by the
                            ' next item.
                            .Rows.Add()

                            .Item("itemidcol", rowcount).Value = MyReader("itemid")

                            Dim MyCommand2 As SqlCommand
                            Dim MyReader2 As SqlDataReader

                            cmdstring2 = "SELECT * FROM Itemmaster WHERE itemid=@itemid and  CompID =@compid"
                            MyCommand2 = New SqlCommand(cmdstring2, myConnection)
                            MyCommand2.Parameters.AddWithValue("@itemid", MyReader("itemid"))
                            MyCommand2.Parameters.AddWithValue("@compid", MyCompanyID)
                            MyReader2 = MyCommand2.ExecuteReader

                            If MyReader2.HasRows = True Then
                                MyReader2.Read()

                                .Item("slnocol", rowcount).Value = rowcount + 1
                                .Item("itemnamecol", rowcount).Value = MyReader2("itemname")
                                .Item("itemcodecol", rowcount).Value = MyReader2("itemcode")
                                .Item("priceunitcol", rowcount).Value = MyReader2("Salesper")
                                .Item("mainunitcol", rowcount).Value = MyReader2("mainunit")
                                .Item("innerunitcol", rowcount).Value = MyReader2("innerunit")
                                .Item("unitnoscol", rowcount).Value = MyReader2("unitnos")
                                .Item("decplacecol", rowcount).Value = MyReader2("decimal")
                                .Item("unittypecol", rowcount).Value = MyReader2("unittype")
                                .Item("purpercol", rowcount).Value = MyReader2("purper")

                                ' When purchase tax is off, every row gets VAT 0.00 and duty type
                                ' "Exempt", whatever Itemmaster holds.
                                If UsePurchaseTax = True Then
                                    .Item("vatpercol", rowcount).Value = MyReader2("vatper")
                                    .Item("dutytypecol", rowcount).Value = MyReader2("dutytype")
                                Else
                                    .Item("vatpercol", rowcount).Value = "0.00"
                                    .Item("dutytypecol", rowcount).Value = "Exempt"
                                End If

                                ' Items with unit type "Multiple" take their quantity in the main
                                ' unit. Other items use their single unit.
                                If MyReader2("unittype") = "Multiple" Then
                                    .Item("qtyunitcol", rowcount).Value = MyReader2("mainunit")
                                Else
                                    .Item("qtyunitcol", rowcount).Value = MyReader2("unit")
                                End If

                                ' The quantity is rounded to the item's own number of decimal
                                ' places. For example, 2.5 with decimal 3 shows as 2.500.
                                .Item("qtycol", rowcount).Value = FormatNumber(GetQty(MyReader2("ItemID")), MyReader2("decimal"))

                                Dim cmdstring3 As String
                                Dim MyCommand3 As SqlCommand
                                Dim MyReader3 As SqlDataReader

                                ' This reads as (PriceGrp = "") = False, so the price group lookup
                                ' runs only when a price group is set. A group with no price for
                                ' this item falls back to Itemmaster's Salesrate.
                                If PriceGrp = "" = False Then
                                    cmdstring3 = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    MyCommand3 = New SqlCommand(cmdstring3, myConnection)
                                    MyCommand3.Parameters.AddWithValue("@groupname", PriceGrp)
                                    MyCommand3.Parameters.AddWithValue("@itemid", .Item("itemidcol", rowcount).Value)
                                    MyCommand3.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", rowcount).Value))
                                    MyCommand3.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", rowcount).Value))
                                    MyCommand3.Parameters.AddWithValue("@compid", MyCompanyID)
                                    MyReader3 = MyCommand3.ExecuteReader

                                    If MyReader3.HasRows = True Then
                                        MyReader3.Read()
                                        ' Prices are formatted with CSGenDecNos, whether they come
                                        ' from the group or from Salesrate.
                                        .Item("pricecol", rowcount).Value = Format(MyReader3("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", rowcount).Value = Format(MyReader2("Salesrate"), CSGenDecNos)
                                    End If

                                Else
                                    .Item("pricecol", rowcount).Value = Format(MyReader2("Salesrate"), CSGenDecNos)
                                End If

                                .Item("descriptioncol", rowcount).Value = MyReader("description")
                                ' olditemidcol holds the same item id as itemidcol when the row is
                                ' loaded.
                                .Item("olditemidcol", rowcount).Value = MyReader("itemid")

                                rowcount = rowcount + 1

                            Else
                                ' An item missing from Itemmaster for this company gets no row.
                                ' The row added for it is removed, and rowcount stays the same.
                                .Rows.RemoveAt(rowcount)
                            End If

                        End With

                    End While


                End If
            End With


        End Using

        Return Nothing

    End Function


End Class
