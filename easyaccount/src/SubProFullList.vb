' Lets the user pick a party, then lists that party's open sub orders in a grid, each row filled
' out with its outward delivery, inward receipt, bill and payment details. LoadSettings sets the
' caption and fills the combo box with LedList entries. Choosing an entry stores the party id in
' ContractorID. LoadData, run only from SimpleButton1, uses ContractorID and MyCompanyID to filter
' the main query and every nested query on one open connection. Refresh rebuilds all controls and
' reruns LoadSettings, and each exit path disposes the form and then calls FlushMemory.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Public Class SubProFullList
    Private ContractorID As Integer = 0
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is turned into Keys.None before reaching the base handler, so it never moves focus
        ' between controls; keys other than Tab and Escape pass through unchanged.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim msg As Microsoft.VisualBasic.MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", _
                                                                                MessageBoxButtons.YesNo, _
                                                                                MessageBoxIcon.Question)
            ' Only a Yes answer disposes the form; the Escape key still goes on to the base
            ' handler afterwards.
            If msg = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        'Handle other keys in the default way...
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Shared setup used both on Load and after a refresh rebuild; the caption text goes through
    ''' FText before being shown.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Sub Order Issue-Receive List")
        LoadPartyNames()
    End Sub

    Private Sub SubProFullList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the window frame disposes the form the same way the Escape, toolbar and menu
        ' exits do.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub SubProFullList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub LoadPartyNames()
        ' Clearing first keeps repeated calls (each refresh) from adding duplicate parties.
        ComboBoxEdit1.Properties.Items.Clear()
        Dim Connstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(Connstr)
            conn.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT name,partyid FROM partymast ORDER BY name", conn)
            ' CloseConnection ties the connection's life to the reader, and the Using block closes
            ' the connection in any case; an empty partymast leaves the combo empty.
            Dim rdr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rdr
                If .HasRows Then
                    While .Read()
                        ' Each item shows the party name and carries partyid, which
                        ' SelectedIndexChanged later reads back through ItemData.
                        ComboBoxEdit1.Properties.Items.Add(New LedList(CStr(!name), CInt(!partyid)))
                    End While
                End If
            End With
        End Using
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opening the list on focus lets the user pick a party without clicking the drop-down
        ' arrow.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and then ContractorID keeps its previous
        ' value.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim ID As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        ContractorID = ID.ItemData
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Refresh: all child controls are disposed by always taking index 0 until none remain, because
    ''' disposing a control removes it from its parent's Controls collection. InitializeComponent
    ''' then recreates the designer controls, so the grid comes back empty and LoadSettings refills
    ''' the combo.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The menu entry reuses the toolbar button's handler so both paths run the same rebuild.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ' The menu entry reuses the toolbar button's handler, including its rights check.
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub LoadData()
        ' recpos is the index of the grid row just added; since the grid starts empty, it moves up
        ' by one per order read.
        DataGridView1.Rows.Clear()
        Dim recpos As Integer = 0
        Dim Connstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(Connstr)
            conn.Open()
            ' Only unfinished orders for this company and party are listed, oldest first.
            Dim cmd As SqlCommand = New SqlCommand("SELECT suborderno, orderdate, itemname, qty, qtyunit, SubOrderID, unittype, decimal " & _
                                                   " FROM SubOrderMain WHERE compid=@compid" & _
                                                   " and contractorid=@contractorid" & _
                                                   " and iscompleted='False' ORDER BY orderdate", conn)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@contractorid", ContractorID)
            Dim rdr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If rdr.HasRows Then
                While rdr.Read()
                    With Me.DataGridView1
                        .Rows.Add()
                        .Item("ordernocol", recpos).Value = rdr!suborderno
                        .Item("orddatecol", recpos).Value = Format(rdr!orderdate, CSDateFormat)
                        .Item("itemnamecol", recpos).Value = rdr!itemname
                        ' For "Multiple" unit types the row's decimal column is used as the Format
                        ' pattern; otherwise the pattern "0" shows a whole number, so 12.4
                        ' displays as 12.
                        If rdr!unittype = "Multiple" Then
                            .Item("qtycol", recpos).Value = Format(rdr!qty, CStr(rdr!decimal))
                        Else
                            .Item("qtycol", recpos).Value = Format(rdr!qty, CStr(0))
                        End If
                        .Item("qtyunitcol", recpos).Value = rdr!qtyunit
                        ' Check whether information exist in OutDC or not
                        Dim cmd1 As SqlCommand = New SqlCommand("SELECT SubOutDCMain.ReceiptNo, " & _
                        "SubOutDCMain.DCRefDate, suboutdcsub.itemname, " & _
                        "SubOutDcSub.Qty, SubOutDcSub.Qtyunit, SubOutDcSub.unittype, SubOutDcSub.decimal " & _
                        "FROM SubOutDCMain INNER JOIN SubOutDCOrders ON SubOutDCMain.SubDCID = SubOutDCOrders.SubDCID " & _
                        "INNER JOIN suboutdcsub ON suboutdcmain.subdcid=suboutdcsub.subdcid " & _
                        "WHERE (SubOutDCMain.CompID = @compid) AND (SubOutDCMain.ContractorID =@contractorid" & _
                        ") AND (SubOutDCOrders.OrderID = @orderid)", conn)
                        cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmd1.Parameters.AddWithValue("@contractorid", ContractorID)
                        cmd1.Parameters.AddWithValue("@orderid", rdr!subOrderID)
                        ' Only the first outward delivery row linked to the order is shown; with
                        ' none, the issue columns stay empty. The nested readers run while rdr is
                        ' still open on the same connection.
                        Dim rdr1 As SqlDataReader = cmd1.ExecuteReader()
                        If rdr1.HasRows Then
                            rdr1.Read()
                            Me.DataGridView1.Item("lrnocol", recpos).Value = rdr1!receiptno
                            Me.DataGridView1.Item("OutdateCol", recpos).Value = Format(rdr1!dcrefdate, CSDateFormat)
                            Me.DataGridView1.Item("issitemcol", recpos).Value = rdr1!itemname
                            If rdr1!unittype = "Multiple" Then
                                Me.DataGridView1.Item("issqtycol", recpos).Value = Format(rdr1!qty, CStr(rdr1!decimal))
                            Else
                                Me.DataGridView1.Item("issqtycol", recpos).Value = Format(rdr1!qty, CStr(0))
                            End If
                            Me.DataGridView1.Item("issunitcol", recpos).Value = rdr1!qtyunit
                        End If
                        ' rdr1 is closed before cmd2 runs, so only one nested reader is open at a
                        ' time besides rdr.
                        rdr1.Close()
                        ' Check whether info stored in InDC table or not
                        Dim cmd2 As SqlCommand = New SqlCommand("SELECT Qty, QtyUnit, DamageQty, " & _
                                    "DamageUnit, unittype, decimal, subindcsub.subdcid " & _
                                    "FROM SubInDCSub WHERE compid=@compid" & _
                                    " and orderid=@orderid" & _
                                    " and contractorid=@contractorid", conn)
                        cmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                        cmd2.Parameters.AddWithValue("@orderid", rdr!suborderid)
                        cmd2.Parameters.AddWithValue("@contractorid", ContractorID)
                        ' The receipt row supplies the accepted and damaged quantities plus
                        ' subdcid, the key used to find the bill.
                        Dim rdr2 As SqlDataReader = cmd2.ExecuteReader()
                        If rdr2.HasRows Then
                            rdr2.Read()
                            If rdr2!unittype = "Multiple" Then
                                Me.DataGridView1.Item("okqtycol", recpos).Value = Format(rdr2!qty, CStr(rdr2!decimal))
                            Else
                                Me.DataGridView1.Item("okqtycol", recpos).Value = Format(rdr2!qty, CStr(0))
                            End If
                            Me.DataGridView1.Item("okunitcol", recpos).Value = rdr2!qtyunit
                            If rdr2!unittype = "Multiple" Then
                                Me.DataGridView1.Item("damageqtycol", recpos).Value = Format(rdr2!damageqty, CStr(rdr2!decimal))
                            Else
                                Me.DataGridView1.Item("damageqtycol", recpos).Value = Format(rdr2!damageqty, CStr(0))
                            End If
                            Me.DataGridView1.Item("damageunitcol", recpos).Value = rdr2!damageunit
                            ' Short quantity is issued minus accepted minus damaged, read back
                            ' from the grid cells already filled; for example 100 issued, 90
                            ' accepted and 4 damaged gives 6. An empty issued cell converts to 0
                            ' through CDec, giving 0 − 90 − 4 = −94 in that example.
                            If rdr2!unittype = "Multiple" Then
                                ' FormatNumber takes the decimal column as its digit count here,
                                ' while the else branch uses 0 digits.
                                Me.DataGridView1.Item("shortqtycol", recpos).Value = FormatNumber( _
                                CDec(Me.DataGridView1.Item("issqtycol", recpos).Value) _
                                 - CDec(Me.DataGridView1.Item("okqtycol", recpos).Value) _
                                 - CDec(Me.DataGridView1.Item("damageqtycol", recpos).Value), CInt(rdr2!decimal))
                            Else
                                Me.DataGridView1.Item("shortqtycol", recpos).Value = FormatNumber( _
                                CDec(Me.DataGridView1.Item("issqtycol", recpos).Value) _
                                 - CDec(Me.DataGridView1.Item("okqtycol", recpos).Value) _
                                 - CDec(Me.DataGridView1.Item("damageqtycol", recpos).Value), 0)
                            End If
                            If rdr2!unittype = "Multiple" Then
                                ' Net quantity is the accepted quantity shown again through
                                ' FormatNumber with the same digit rule.
                                Me.DataGridView1.Item("netqtycol", recpos).Value = FormatNumber(CDec(Me.DataGridView1.Item("okqtycol", recpos).Value), CInt(rdr2!decimal))
                            Else
                                Me.DataGridView1.Item("netqtycol", recpos).Value = FormatNumber(CDec(Me.DataGridView1.Item("okqtycol", recpos).Value), 0)
                            End If
                            ' The bill is reached through SubInDCMain.BillID for the receipt's
                            ' subdcid, so rates, amounts and payment appear only for orders with a
                            ' receipt row.
                            Dim cmd4 As SqlCommand = New SqlCommand("SELECT SubBillDetail.Price, SubBillDetail.Amount, SubBillMain.subbillid, subbillmain.ispaid, subbillmain.paymentid " & _
                                                                    "FROM" & _
                                              " SubBillMain " & _
                                              "INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID " & _
                                              "INNER JOIN SubInDCMain ON SubBillMain.SubBillID = SubInDCMain.BillID " & _
                                              "WHERE (SubBillMain.CompID =@compid) AND (SubBillMain.ContractorID =@contractorid" & _
                                              ") AND SubInDCMain.SubDCID = @subdcid", conn)
                            cmd4.Parameters.AddWithValue("@compid", MyCompanyID)
                            cmd4.Parameters.AddWithValue("@contractorid", ContractorID)
                            cmd4.Parameters.AddWithValue("@subdcid", rdr2!subdcid)
                            Dim rdr4 As SqlDataReader = cmd4.ExecuteReader()
                            If rdr4.HasRows Then
                                rdr4.Read()
                                ' Rate and amount use the general decimal pattern CSGenDecNos
                                ' rather than the unit's decimal setting.
                                Me.DataGridView1.Item("ratecol", recpos).Value = Format(rdr4!price, CSGenDecNos)
                                Me.DataGridView1.Item("amountcol", recpos).Value = Format(rdr4!amount, CSGenDecNos)
                                ' The paid checkbox reflects ispaid of the first matching bill
                                ' row.
                                Me.DataGridView1.Item("paidcol", recpos).Value = CBool(rdr4!ispaid)
                                Dim cmd5 As SqlCommand = New SqlCommand("SELECT Date, ChqDDNo, Amount " & _
                                                "FROM SubPayment WHERE (CompID = @compid) " & _
                                                "AND (ContractorID =@contractorid) AND PaymentID =@paymentid", conn)
                                cmd5.Parameters.AddWithValue("@compid", MyCompanyID)
                                cmd5.Parameters.AddWithValue("@contractorid", ContractorID)
                                ' The payment is matched on the bill's paymentid; only its date is
                                ' shown, and with no matching payment the date cell stays empty.
                                cmd5.Parameters.AddWithValue("@paymentid", rdr4.Item("paymentid"))
                                Dim rdr5 As SqlDataReader = cmd5.ExecuteReader()
                                If rdr5.HasRows Then
                                    rdr5.Read()
                                    Me.DataGridView1.Item("paiddatecol", recpos).Value = Format(rdr5!date, CSDateFormat)
                                End If
                                rdr5.Close()
                            End If
                            ' Readers are closed innermost first (rdr5, rdr4, then rdr2) before
                            ' the next order row is read.
                            rdr4.Close()
                        End If
                        rdr2.Close()
                    End With
                    ' recpos moves to the next row after every order, whether or not any delivery,
                    ' receipt or bill details were found.
                    recpos += 1
                End While
            End If
        End Using
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The grid loads only on this button, so changing the party does not reload it by itself.
        LoadData()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Export is gated by HaveRight for this form's name and the "RExcel" right; without it a
        ' message is shown and the handler stops.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

    End Sub

End Class
