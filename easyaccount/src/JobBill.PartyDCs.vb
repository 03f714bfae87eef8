' Drives the customer and delivery-challan part of the job bill form, along with its Enter/Tab
' focus chain and the exit key. Choosing "DC Bill" in ComboBoxEdit10 fills CheckedComboBoxEdit2
' with the customer's unbilled challans. Confirming the checks stores their IDs in the list's Tag
' and flags those challans as selected in joboutDcMain. Leaving TextEdit13 on a new bill then
' loads the grid from the items of the flagged challans. Each database method opens its own
' connection from the MyConnectionString app setting, and most filter by
' GeneralSetting.MyCompanyID. Tab is swallowed in ProcessDialogKey, so the KeyDown handlers decide
' where focus goes.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the bill-reference list with the customer's existing job bill numbers for the current
    ''' year and company. GROUP BY makes each JobBillRefNo appear once. Nothing is queried until
    ''' ComboBoxEdit2 holds a customer name.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        If ComboBoxEdit2.Text = "" Then Exit Sub

        Dim a As String
        Dim myReader As SqlDataReader = Nothing
        Dim mycommand As SqlCommand
        Dim myConnection As SqlConnection = Nothing

        Try
            a = ConfigurationManager.AppSettings("MyConnectionString")
            myConnection = New SqlConnection(a)
            myConnection.Open()
            mycommand = New SqlCommand("SELECT JobBillRefNo FROM JobBillMain WHERE CustomerName=@CustomerName and year=@year and compid=@compid group by JobBillRefNo", myConnection)
            mycommand.Parameters.AddWithValue("@CustomerName", ComboBoxEdit2.Text)
            ' A Nothing CurAcYear is sent as an empty string, which then matches only rows whose
            ' year is empty.
            mycommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            mycommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            myReader = mycommand.ExecuteReader
            ' The list is cleared before reading. When the customer has no bills, it stays
            ' empty.
            ComboBoxEdit3.Properties.Items.Clear()
            If myReader.HasRows = True Then
                Do While myReader.Read
                    ComboBoxEdit3.Properties.Items.Add(myReader("JobBillRefNo"))
                Loop
            End If

        Catch ex As Exception
            ' Inside a Catch the VB Err object carries the caught exception, so its description
            ' and number are what the user sees.
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' The reader is closed before the connection is disposed. Both are checked for Nothing
            ' because the failure may come before either was created.
            If myReader IsNot Nothing Then myReader.Close()
            If myConnection IsNot Nothing Then myConnection.Dispose()
        End Try
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        Me.ComboBoxEdit3.ShowPopup()
    End Sub

    ''' <summary>
    ''' Passes the position of the chosen reference to DataReload. That position follows the order
    ''' in which the Click handler added the references.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        DataReload(Me.ComboBoxEdit3.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Leaving the field just before the grid. In "DC Bill" mode a new bill (JobBillID 0) first
    ''' loads rows from the selected challans, while an existing bill keeps its grid. The cursor
    ''' then goes to column 3 of the first row; with no rows, the user is sent back to the challan
    ''' list instead.
    ''' </summary>
    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Then
                If JobBillID = 0 Then LoadDataGrid()
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Item(3, 0)
                Else
                    MsgBox("DC NUMBER Not Selected..!! Please Select Anyone DC atleast..!!", MsgBoxStyle.Critical, "SELECTION NOT FOUND..!!")
                    CheckedComboBoxEdit2.Focus()
                    Exit Sub
                End If
            Else
                ' For other bill types the grid is filled in by hand. An empty grid gets one
                ' starter row, numbered from CurrentRow.Index + 1, with zero old-item and godown
                ' IDs and an empty godown name, and focus lands on column 1.
                With DataGridView1
                    If DataGridView1.RowCount = 0 Then
                        DataGridView1.Rows.Add()
                        DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
                        .Item("olditemidcol", 0).Value = 0
                        .Item("godidcol", 0).Value = 0
                        .Item("godnamecol", 0).Value = ""
                    End If
                End With
                DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last field of the footer entry: Enter or Tab opens GroupControl5 and moves to SimpleButton1.
    ''' SimpleButton2 hides the group again and returns to DateEdit1.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips both labels together, making them blink. LabelControl17 simply follows
    ''' LabelControl16's state.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If LabelControl16.Visible = False Then
            LabelControl16.Visible = True
            LabelControl17.Visible = True
        Else
            LabelControl16.Visible = False
            LabelControl17.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so the base never acts on Tab and the
    ''' KeyDown handlers below set the field order. Escape asks for confirmation; on Yes the form is
    ''' disposed and FlushMemory is called, otherwise nothing changes. The base method is still
    ''' called in every case.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim w As MsgBoxResult
            w = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If w = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        Me.ComboBoxEdit10.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        Me.ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        Me.ComboBoxEdit7.ShowPopup()
    End Sub

    ''' <summary>
    ''' Choosing the bill type. For "DC Bill" on a new bill the challan list is refilled from the
    ''' database, while an existing bill keeps its list. Either way focus moves to
    ''' CheckedComboBoxEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit10.Text = "DC Bill" Then
                If JobBillID = 0 Then LoadPartyDCs()
                CheckedComboBoxEdit2.Focus()
            Else
                CheckedComboBoxEdit2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists every unbilled challan of the current CustomerID, ordered by reference number. Unlike
    ''' LoadDCs, it applies no year or company filter. Each entry is a LedList built from the
    ''' reference number and jobDCID, which SetDCSelectedState later reads back as Name and
    ''' ItemData.
    ''' </summary>
    Private Sub LoadPartyDCs()
        CheckedComboBoxEdit2.Properties.Items.Clear()

        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon As New SqlConnection(ConString)
            myCon.Open()
            Dim myReader As SqlDataReader
            Dim myCom As New SqlCommand("SELECT DCRefNo, jobDCID FROM joboutDCMain WHERE isbilled='False' and CustomerID=@CustomerID ORDER BY DCRefNo", myCon)
            myCom.Parameters.AddWithValue("@CustomerID", CustomerID)
            ' CloseConnection ties the connection's life to the reader; the Using block closes it
            ' anyway when it ends.
            myReader = myCom.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then
                    Do While .Read
                        CheckedComboBoxEdit2.Properties.Items.Add(New LedList(.Item("dcrefno"), .Item("jobdcid")))
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The popup opens only when there is something to pick, so an empty list does not drop down.
    ''' </summary>
    Private Sub CheckedComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit2.GotFocus
        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            Me.CheckedComboBoxEdit2.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' Confirming the challan choice. In "DC Bill" mode the checked jobDCIDs are joined with commas
    ''' into the control's Tag; for example, the first two items checked with IDs 12 and 15 give
    ''' "12,15". The selection is then written to the database before focus moves on to TextEdit13.
    ''' </summary>
    Private Sub CheckedComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim objlist As LedList
            If ComboBoxEdit10.Text = "DC Bill" Then
                Dim i As Integer
                Dim newjoincast(-1) As String
                For i = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                    If CheckedComboBoxEdit2.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                        objlist = CheckedComboBoxEdit2.Properties.Items.Item(i).Value
                        ReDim Preserve newjoincast(i)
                        newjoincast(i) = objlist.ItemData
                    End If
                Next
                CheckedComboBoxEdit2.Tag = Join(newjoincast, ",")
                SetDCSelectedState()
            End If
            TextEdit13.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Records which challans are chosen. Inside one transaction, and after
    ''' GeneralSetting.ReleaseJobOutDC runs, each checked challan that is still unbilled and matches
    ''' customer, company, ID and reference number gets Isselected = 'True'. LoadDataGrid reads only
    ''' rows carrying this flag, so the grid reflects the checks confirmed here.
    ''' </summary>
    Private Sub SetDCSelectedState()
        ' Any error jumps to err1, which rolls back the transaction's work and reports the error
        ' number and text.
        On Error GoTo err1

        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim myConnection As New SqlConnection(ConString)
        myConnection.Open()
        Dim mycommand As New SqlCommand
        mycommand.Connection = myConnection
        Dim mytrans As SqlTransaction
        ' All updates share this transaction, so they are committed together once the loop
        ' finishes.
        mytrans = myConnection.BeginTransaction
        mycommand.Transaction = mytrans

        Call GeneralSetting.ReleaseJobOutDC()
        ' An Integer index covers every item of the list.
        Dim i As Integer
        Dim objlist As LedList
        If CheckedComboBoxEdit2.Properties.Items.Count > 0 Then
            For i = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                If CheckedComboBoxEdit2.Properties.Items.Item(i).CheckState = CheckState.Checked Then
                    objlist = CheckedComboBoxEdit2.Properties.Items.Item(i).Value
                    mycommand.CommandText = "Update joboutDcMain SET Isselected = 'True' WHERE Isbilled='False' and CustomerID=@CustomerID and compid=@compid and jobdcid=@jobdcid and dcrefno=@dcrefno"
                    ' The same command object is reused for every checked item, so its parameters
                    ' must be cleared each time before being added again.
                    mycommand.Parameters.Clear()
                    mycommand.Parameters.AddWithValue("@CustomerID", CustomerID)
                    mycommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    mycommand.Parameters.AddWithValue("@jobdcid", objlist.ItemData)
                    mycommand.Parameters.AddWithValue("@dcrefno", objlist.Name)
                    mycommand.ExecuteNonQuery()
                End If
            Next
        End If

        mytrans.Commit()
        mytrans = Nothing
        mycommand = Nothing

        myConnection.Close()
        myConnection.Dispose()
        Exit Sub
' mytrans is Nothing when the failure comes before BeginTransaction, so only a started transaction
' is rolled back.
err1:
        If mytrans IsNot Nothing Then mytrans.Rollback()
        If myConnection IsNot Nothing Then myConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Enter or Tab walks the footer fields in the order TextEdit8, TextEdit9, TextEdit7,
    ''' ComboBoxEdit7, TextEdit1.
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

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' An empty ComboBoxEdit8 cancels validation, so focus cannot leave it until it has a value.
    ''' </summary>
    Private Sub ComboBoxEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit8.Validating
        If ComboBoxEdit8.Text = "" Then
            e.Cancel = True
            ComboBoxEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The typed character is replaced by what CurBalance.TCase returns for it, given the text
    ''' already in the box. TextEdit9 and TextEdit1 do the same.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit8.Text)
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Finds the company's first active ledger, by name, under the 'Cash on Hand' subgroup, and
    ''' stores its ID and name in CashLedgerID and CashLedgerName. If no such ledger exists, those
    ''' fields keep their previous values. The function returns 0 in every case, so callers get the
    ''' ledger only through the fields.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim MyConstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycon As New SqlConnection(MyConstr)
            mycon.Open()
            Dim myReader As SqlDataReader
            Dim Sql As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @compid ORDER BY LedgerMast.LedgerName"
            Dim mycom As New SqlCommand(Sql, mycon)
            mycom.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            myReader = mycom.ExecuteReader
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
    ''' The menu item runs the toolbar button's Click handler, so both share one code path.
    ''' </summary>
    Private Sub NewBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBillToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Appends the customer's unbilled challans for the current year and company, shown and ordered
    ''' by DCNo. It does not clear the list first, and it returns Nothing.
    ''' </summary>
    Private Function LoadDCs()
        Dim a As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(a)
            myConnection.Open()
            Dim myreader As SqlDataReader
            Dim myCommand As SqlCommand
            myCommand = New SqlCommand("SELECT jobDCID, DCNo FROM joboutDCMain WHERE isbilled='False' and CustomerID=@CustomerID and year=@year and compid=@compid order by dcno", myConnection)
            myCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
            myCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            myCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            myreader = myCommand.ExecuteReader
            If myreader.HasRows Then
                Do While myreader.Read
                    CheckedComboBoxEdit2.Properties.Items.Add(New LedList(myreader("dcno"), myreader("jobdcid")))
                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the grid from the items of the challans flagged by SetDCSelectedState, giving one
    ''' row per distinct item, description and godown. Each row is completed from Itemmaster: the
    ''' quantity comes from GetQty, and the price comes from the price group when PriceGrp is set.
    ''' </summary>
    Private Function LoadDataGrid()
        Dim I As Integer = 0

        Dim a As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(a)
            myConnection.Open()

            Dim Sql As String

            Sql = "SELECT joboutdcsub.itemid, joboutdcsub.description, joboutdcsub.godid, joboutdcsub.godname FROM joboutDCSub " & _
                  "INNER JOIN joboutDcMain ON joboutdcsub.jobdcid = joboutdcmain.jobdcid " & _
                  "WHERE joboutdcmain.isselected='True' and joboutdcmain.isbilled='False' and joboutdcsub.CustomerID=@CustomerID and joboutdcsub.year=@year and joboutdcsub.compid=@compid " & _
                  "GROUP BY joboutdcsub.Itemid, joboutdcsub.description, joboutdcsub.godid, joboutdcsub.godname"

            Dim myCommand As SqlCommand
            Dim myreader As SqlDataReader
            myCommand = New SqlCommand(Sql, myConnection)
            myCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
            myCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            myCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            myreader = myCommand.ExecuteReader
            ' The grid is cleared before reading, so an empty result leaves the grid empty.
            DataGridView1.Rows.Clear()
            If myreader.HasRows = True Then
                Do While myreader.Read
                    With DataGridView1
                        .Rows.Add()
                        .Item("itemidcol", I).Value = myreader("itemid")
                        Dim Sql1 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and  CompID =@compid"
                        Dim MyCommand1 As SqlCommand = New SqlCommand(Sql1, myConnection)
                        MyCommand1.Parameters.AddWithValue("@itemid", myreader("itemid"))
                        MyCommand1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim myReader1 As SqlDataReader
                        myReader1 = MyCommand1.ExecuteReader
                        If myReader1.HasRows = True Then
                            myReader1.Read()
                            .Item("slnocol", I).Value = I + 1
                            .Item("itemnamecol", I).Value = myReader1("itemname")
                            .Item("itemcodecol", I).Value = myReader1("itemcode")
                            .Item("priceunitcol", I).Value = myReader1("Salesper")
                            .Item("mainunitcol", I).Value = myReader1("mainunit")
                            .Item("innerunitcol", I).Value = myReader1("innerunit")
                            .Item("unitnoscol", I).Value = myReader1("unitnos")
                            .Item("decplacecol", I).Value = myReader1("decimal")
                            .Item("unittypecol", I).Value = myReader1("unittype")
                            .Item("purpercol", I).Value = myReader1("purper")
                            ' Without sales tax, each row is set to 0.00 percent and duty type
                            ' Exempt, whatever the item master holds.
                            If UseSalesTax = True Then
                                .Item("vatpercol", I).Value = myReader1("vatper")
                                .Item("dutytypecol", I).Value = myReader1("dutytype")
                            Else
                                .Item("vatpercol", I).Value = "0.00"
                                .Item("dutytypecol", I).Value = "Exempt"
                            End If
                            ' Items of unit type Multiple count quantity in their main unit; all
                            ' others use their unit column.
                            If myReader1("unittype") = "Multiple" Then
                                .Item("qtyunitcol", I).Value = myReader1("mainunit")
                            Else
                                .Item("qtyunitcol", I).Value = myReader1("unit")
                            End If
                            ' The quantity is formatted to the item's own number of decimal
                            ' places, taken from the decimal column.
                            .Item("qtycol", I).Value = FormatNumber(GetQty(myReader1("ItemID")), myReader1("decimal"))
                            ' With a price group set, the group price for this exact item ID, code
                            ' and name is used. If the group has no price for the item, or no
                            ' group is set, the item's Salesrate is used instead. Both are
                            ' formatted with CSGenDecNos.
                            If PriceGrp <> "" Then
                                Dim mycommand4 As SqlCommand
                                Dim myreader4 As SqlDataReader
                                mycommand4 = New SqlCommand("SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid", myConnection)
                                mycommand4.Parameters.AddWithValue("@groupname", PriceGrp)
                                mycommand4.Parameters.AddWithValue("@itemid", .Item("itemidcol", I).Value)
                                mycommand4.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", I).Value)
                                mycommand4.Parameters.AddWithValue("@itemname", .Item("itemnamecol", I).Value)
                                mycommand4.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                myreader4 = mycommand4.ExecuteReader
                                If myreader4.HasRows = True Then
                                    myreader4.Read()
                                    .Item("pricecol", I).Value = Format(myreader4("price"), CSGenDecNos)
                                Else
                                    .Item("pricecol", I).Value = Format(myReader1("Salesrate"), CSGenDecNos)
                                End If
                            Else
                                .Item("pricecol", I).Value = Format(myReader1("Salesrate"), CSGenDecNos)
                            End If
                            .Item("descriptioncol", I).Value = myreader("description")
                            .Item("godidcol", I).Value = myreader("godid")
                            .Item("godnamecol", I).Value = myreader("godname")
                            .Item("olditemidcol", I).Value = myreader("itemid")
                            I = I + 1
                        Else
                            .Rows.RemoveAt(I)
                        End If
                    End With
                Loop
            End If
        End Using
        Return Nothing
    End Function

End Class
