' Lists a customer's unpaid credit bills in DataGridView1 and lets the user tick or amend them for
' a receipt. LoadingBills builds the rows from an optional opening-balance row and a union of
' service, rental, sales and direct ledger debits. For each row, small helper queries on sales
' returns and CustReceiptSub work out how much is already settled, and the remaining balances are
' summed into Label2. CurAcYear, LedgerID, CustomerID and MyCompanyID feed every bill query
' through AddBillParameters. Floating editors TextEdit9 and CheckEdit1 are laid over grid columns
' 6 and 7 and written back when the cell is left, while DataLoad keeps them hidden during loading.
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Drawing.Printing
Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub AddBillParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
        cmd.Parameters.AddWithValue("@ledgerid", LedgerID)
        cmd.Parameters.AddWithValue("@customerid", CustomerID)
        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
    End Sub

    Private Sub LoadingBills()
        DataGridView1.Rows.Clear()
        Dim I As Integer = 0
        Dim BillBalAmt As Decimal = 0
        Dim MainStr As String
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using vcn As New SqlConnection(constrstring)
            vcn.Open()
            Dim adp As SqlDataAdapter
            Dim cmd As SqlCommand
            Dim drd As SqlDataReader
            With DataGridView1
                'Get Opening Balance
                Dim cmdother As SqlCommand
                Dim drdother As SqlDataReader
                ' The opening-balance row is offered only in single-year mode; with
                ' CSShowPreYearEntries set, neither this row nor the year filter below applies.
                If Not CSShowPreYearEntries = True Then
                    ' Only a debit opening balance above zero that is not yet flagged as paid
                    ' counts as a receivable; any other ledger state adds no row.
                    cmdother = New SqlCommand("SELECT opbalance, drcr FROM ledgermastyear WHERE ispaymentrecd='False' and opbalance>0 and drcr='Dr' and ledgerid=@ledgerid and year=@year and compid=@compid", vcn)
                    AddBillParameters(cmdother)
                    drdother = cmdother.ExecuteReader(CommandBehavior.CloseConnection)
                    If drdother.HasRows Then
                        drdother.Read()
                        .Rows.Add()
                        ' Ref no "0" and, below, bill id 0 with vtype "Opening" mark this row;
                        ' GetReceivedOpeningPartAmt finds its receipts by that same pair of zeros.
                        .Item("salesbillrefnocol", I).Value = "0"
                        .Item("accountyearcol", I).Value = "Op.Balance"
                        .Item("billamountcol", I).Value = Format(drdother.Item("opbalance"), CSGenDecNos)
                        'Get Already Entered Opening Bill's Partial Amount
                        .Item("partamtcol", I).Value = Format(GetReceivedOpeningPartAmt(), CSGenDecNos)
                        ' The balance is taken from the formatted cell text, so it uses the
                        ' rounded figures shown; for example an opening balance of 5000 with 1200
                        ' already received gives 3800.
                        .Item("balamtcol", I).Value = Format(CDec(.Item("billamountcol", I).Value) - CDec(.Item("partamtcol", I).Value), CSGenDecNos)
                        BillBalAmt += CDec(.Item("balamtcol", I).Value)
                        .Item("ispaymentrecdcol", I).Value = False
                        .Item("salesbillidcol", I).Value = 0
                        .Item("salesmanidcol", I).Value = 0
                        .Item("isdirectcol", I).Value = "False"
                        .Item("vtypecol", I).Value = "Opening"
                        I += 1
                    End If
                End If

                MainStr = ""
                'Get Sales Bills from Database
                If Not CSShowPreYearEntries = True Then
                    ' Each branch of the union is aliased to the same column shape, and VType
                    ' records the source table. Customer bills are matched by customerid, while
                    ' TransData debits entered directly are matched by ledgerid. UNION also drops
                    ' rows that are identical in every column, and ORDER BY salesdate sorts the
                    ' combined list.
                    MainStr = "SELECT CONVERT(varchar(10), servicebillrefno, 103) as salesbillrefno, year, date as salesdate, billamount, salesmanname, ispaymentrecd, servicebillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Service' as VType FROM sercontractmain WHERE creditcash='Credit Bill' and year=@year and ispaymentrecd='False' and customerid=@customerid and compid=@compid UNION SELECT CONVERT(varchar(10), rentalbillrefno, 103) as salesbillrefno, year, rentaldate as salesdate, billamount, salesmanname, ispaymentrecd, rentalbillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Rental' as VType FROM rentalmain WHERE creditcash='Credit Bill' and year=@year and ispaymentrecd='False' and customerid=@customerid and compid=@compid UNION SELECT CONVERT(varchar(10), salesbillrefno, 103) as salesbillrefno, year, salesdate, billamount, salesmanname, ispaymentrecd, salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Sales' as VType FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and year=@year and ispaymentrecd='False' and customerid=@customerid and compid=@compid UNION SELECT refno as salesbillrefno, year, date as salesdate, debit as billamount, '' as salesmanname, isselected as ispaymentrecd, transid as salesbillid, 0 as salesmanempid, partamt, entrydirectly, 'Accounts' as VType FROM TransData WHERE year=@year and drcr='Dr' and entrydirectly='True' and isselected='False' and ledgerid=@ledgerid and compid=@compid ORDER BY salesdate"
                Else
                    ' The same union without any year condition, so unpaid bills from every
                    ' accounting year are listed together.
                    MainStr = "SELECT CONVERT(varchar(10), servicebillrefno, 103) as salesbillrefno, year, date as salesdate, billamount, salesmanname, ispaymentrecd, servicebillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Service' as VType FROM sercontractmain WHERE creditcash='Credit Bill' and ispaymentrecd='False' and customerid=@customerid and compid=@compid UNION SELECT CONVERT(varchar(10), rentalbillrefno, 103) as salesbillrefno, year, rentaldate as salesdate, billamount, salesmanname, ispaymentrecd, rentalbillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Rental' as VType FROM rentalmain WHERE creditcash='Credit Bill' and ispaymentrecd='False' and customerid=@customerid and compid=@compid UNION SELECT CONVERT(varchar(10), salesbillrefno, 103) as salesbillrefno, year, salesdate, billamount, salesmanname, ispaymentrecd, salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Sales' as VType FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and ispaymentrecd='False' and customerid=@customerid and compid=@compid UNION SELECT refno as salesbillrefno, year, date as salesdate, debit as billamount, '' as salesmanname, isselected as ispaymentrecd, transid as salesbillid, 0 as salesmanempid, partamt, entrydirectly, 'Accounts' as VType FROM TransData WHERE drcr='Dr' and entrydirectly='True' and isselected='False' and ledgerid=@ledgerid and compid=@compid ORDER BY salesdate"
                End If
                cmd = New SqlCommand(MainStr, vcn)
                AddBillParameters(cmd)
                drd = cmd.ExecuteReader
                If drd.HasRows Then
                    ' Each row runs one or two extra queries, each on its own connection, to get
                    ' returns and earlier receipts for that bill.
                    Do While drd.Read
                        .Rows.Add()
                        .Item("salesbillrefnocol", I).Value = drd.Item("salesbillrefno")
                        .Item("accountyearcol", I).Value = drd.Item("year")
                        .Item("salesdatecol", I).Value = Format(drd.Item("salesdate"), CSDateFormat)
                        .Item("billamountcol", I).Value = Format(drd.Item("billamount"), CSGenDecNos)
                        'Get Already Entered Sales Return Amount
                        .Item("partamtcol", I).Value = Format(If(CStr(drd.Item("vtype")) = "Sales", GetSalesReturnAmount(drd.Item("salesbillid")), 0D) + GetReceivedPartAmt(drd.Item("salesbillid"), CStr(drd.Item("vtype"))), CSGenDecNos)
                        .Item("balamtcol", I).Value = Format(CDec(.Item("billamountcol", I).Value) - CDec(.Item("partamtcol", I).Value), CSGenDecNos)
                        BillBalAmt += CDec(.Item("balamtcol", I).Value)
                        .Item("salesmannamecol", I).Value = drd.Item("salesmanname")
                        ' ispaymentrecd and entrydirectly come straight from the row, so the
                        ' TransData rows carry their own entrydirectly value and the bill tables
                        ' carry the literal 'False'.
                        .Item("ispaymentrecdcol", I).Value = drd.Item("ispaymentrecd")
                        .Item("salesbillidcol", I).Value = drd.Item("salesbillid")
                        .Item("salesmanidcol", I).Value = drd.Item("salesmanempid")
                        .Item("isdirectcol", I).Value = drd.Item("entrydirectly")
                        .Item("vtypecol", I).Value = drd.Item("vtype")
                        I += 1
                    Loop
                End If
                ' Clearing the current cell after loading leaves no cell selected, so no column
                ' editor is placed over a cell until the user picks one.
                DataGridView1.CurrentCell = Nothing
                ' Label2's text comes from GetLabelAlign, given the label's left edge, its width
                ' and the summed outstanding balance.
                Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, BillBalAmt, True)
            End With
        End Using
    End Sub
    ''' <summary>
    ''' SUM always returns one row, which is NULL when the bill has no returns, so the IsDBNull
    ''' branch turns that case into 0.
    ''' </summary>
    Private Function GetSalesReturnAmount(ByVal ExSalesBillID As Integer) As Decimal
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim RAmt As Decimal
        Using vcn As New SqlConnection(constrstring)
            vcn.Open()
            Dim cmd As New SqlCommand("SELECT sum(returnamount) as RAmt FROM salesreturnbills where salesbillid=@salesbillid", vcn)
            cmd.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
            Dim drd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With drd
                If .HasRows Then
                    drd.Read()
                    If Not IsDBNull(drd.Item("ramt")) Then
                        RAmt = drd.Item("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function
    ''' <summary>
    ''' The bill id is always paired with vtype because ids from the service, rental, sales and
    ''' TransData tables are separate series, and the same number can belong to bills of different
    ''' types.
    ''' </summary>
    Private Function GetReceivedPartAmt(ByVal ExSalesBillID As Integer, ByVal ExVType As String) As Decimal
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim RAmt As Decimal
        Using vcn As New SqlConnection(constrstring)
            vcn.Open()
            ' Adds up receipts for this bill id and bill type across all receipts. The result is 0
            ' when there are none.
            Dim cmd As New SqlCommand("SELECT sum(recdamt) as RAmt FROM CustReceiptSub WHERE salesbillid=@salesbillid and vtype=@vtype", vcn)
            cmd.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
            cmd.Parameters.AddWithValue("@vtype", ExVType)
            Dim drd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With drd
                If .HasRows Then
                    drd.Read()
                    If Not IsDBNull(drd.Item("ramt")) Then
                        RAmt = drd.Item("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function
    Private Function GetReceivedOpeningPartAmt() As Decimal
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim RAmt As Decimal
        Using vcn As New SqlConnection(constrstring)
            vcn.Open()
            ' The sum covers every receipt in the year for this ledger, so the opening row's part
            ' amount includes all earlier receipts.
            Dim cmd As New SqlCommand("SELECT sum(CustReceiptSub.recdamt) as RAmt FROM CustReceiptSub INNER JOIN custreceipt ON custreceipt.receiptid=CustReceiptSub.Receiptid WHERE custreceipt.year=@year and custreceipt.custledgerid=@ledgerid and CustReceiptSub.salesbillid=0 and CustReceiptSub.SalesBillrefno=0 and CustReceiptSub.compid=@compid", vcn)
            AddBillParameters(cmd)
            Dim drd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With drd
                If .HasRows Then
                    drd.Read()
                    If Not IsDBNull(drd.Item("ramt")) Then
                        RAmt = drd.Item("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function
    ''' <summary>
    ''' Like GetReceivedOpeningPartAmt, but narrowed to a single receipt and to lines tagged
    ''' 'Opening', giving that receipt's own share of the opening balance.
    ''' </summary>
    Private Function GetReceivedCurrentOpeningPartAmt(ByVal ExReceiptID As Integer) As Decimal
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim RAmt As Decimal
        Using vcn As New SqlConnection(constrstring)
            vcn.Open()
            Dim cmd As New SqlCommand("SELECT sum(CustReceiptSub.recdamt) as RAmt FROM CustReceiptSub INNER JOIN custreceipt ON custreceipt.receiptid=CustReceiptSub.Receiptid WHERE custreceipt.year=@year and custreceiptsub.vtype='Opening' and custreceiptsub.receiptid=@receiptid and custreceipt.year=@year and custreceipt.custledgerid=@ledgerid and CustReceiptSub.salesbillid=0 and CustReceiptSub.SalesBillrefno=0 and CustReceiptSub.compid=@compid", vcn)
            AddBillParameters(cmd)
            cmd.Parameters.AddWithValue("@receiptid", ExReceiptID)
            Dim drd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With drd
                If .HasRows Then
                    drd.Read()
                    If Not IsDBNull(drd.Item("ramt")) Then
                        RAmt = drd.Item("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function
    ''' <summary>
    ''' Differs from GetReceivedPartAmt only by the receiptid filter, so the difference between the
    ''' two results is the amount received for that bill through other receipts.
    ''' </summary>
    Private Function GetReceivedCurrentPartAmt(ByVal ExSalesBillID As Integer, ByVal ExReceiptID As Integer, ByVal ExVType As String) As Decimal
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim RAmt As Decimal
        Using vcn As New SqlConnection(constrstring)
            vcn.Open()
            ' Amount received against one bill of this type within one receipt only.
            Dim cmd As New SqlCommand("SELECT sum(recdamt) as RAmt FROM CustReceiptSub WHERE receiptid=@receiptid and salesbillid=@salesbillid and vtype=@vtype", vcn)
            cmd.Parameters.AddWithValue("@receiptid", ExReceiptID)
            cmd.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
            cmd.Parameters.AddWithValue("@vtype", ExVType)
            Dim drd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With drd
                If .HasRows Then
                    drd.Read()
                    If Not IsDBNull(drd.Item("ramt")) Then
                        RAmt = drd.Item("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function
    ''' <summary>
    ''' The stored part amount is returns plus receipts, and the return amount is also stored alone;
    ''' for example a return of 500 with 3000 received writes partamt 3500 and billreturnamt 500.
    ''' </summary>
    Private Sub UpdateSalesBill(ByVal ExSalesBillID As Integer, ByVal ReturnAmt As Decimal, ByVal RecdAmt As Decimal)
        ' Any runtime error from here jumps to SaveErr, which rolls back only if the transaction
        ' was begun and then reports the error number and text.
        On Error GoTo SaveErr
        Dim ConstrString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim vcn As New System.Data.SqlClient.SqlConnection(ConstrString)
        vcn.Open()
        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.Connection = vcn
        Dim adp As SqlClient.SqlDataAdapter
        Dim trns As SqlClient.SqlTransaction
        trns = vcn.BeginTransaction
        cmd.Transaction = trns

        cmd.CommandText = "UPDATE salesbillmain SET partamt=@partamt, billreturnamt=@billreturnamt WHERE salesbillid=@salesbillid"
        cmd.Parameters.AddWithValue("@partamt", ReturnAmt + RecdAmt)
        cmd.Parameters.AddWithValue("@billreturnamt", ReturnAmt)
        cmd.Parameters.AddWithValue("@salesbillid", ExSalesBillID)
        cmd.ExecuteNonQuery()
        trns.Commit()
        ' Setting trns to Nothing after commit means a later jump to SaveErr skips the rollback of
        ' a transaction that is already committed.
        trns = Nothing
        cmd = Nothing
        vcn.Close()
        vcn.Dispose()
        Exit Sub
SaveErr:
        If trns IsNot Nothing Then trns.Rollback()
        If vcn IsNot Nothing Then vcn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Only cells in columns 6 and 7 of real rows get an editor; header clicks (row -1) and all
    ''' other columns are ignored, and nothing happens while DataLoad is set.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex < 0 Or (e.ColumnIndex < 6 Or e.ColumnIndex > 7) Then
                Exit Sub
            End If
            If e.ColumnIndex = 6 Then
                TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left and
                ' Top moves the editor into the grid's parent coordinates. This lines it up with
                ' the cell when the editor shares that parent. The size is copied from the current
                ' cell, which by this point is the clicked one.
                TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit9.Visible = True
                TextEdit9.Focus()
            End If
            If e.ColumnIndex = 7 Then
                ' The check editor starts from the cell's stored value, so the cell must hold a
                ' value that converts to Boolean.
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Entering column 6 or 7 places the same overlay as a click does, so the editor also appears
    ''' when the current cell moves by keyboard or code. A click then repeats the placement on the
    ''' same cell.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then
            Exit Sub
        End If
        With DataGridView1
            ' Unlike CellClick, only valid rows outside columns 6 and 7 exit early here; a
            ' negative row index falls through, but neither column branch below matches it.
            If e.RowIndex >= 0 And (e.ColumnIndex < 6 Or e.ColumnIndex > 7) Then
                Exit Sub
            End If
            If e.ColumnIndex = 6 Then
                TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit9.Visible = True
                TextEdit9.Focus()
            End If
            If e.ColumnIndex = 7 Then
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs even while DataLoad is set. An editor's value is copied back only while that editor is
    ''' visible, so leaving a cell it never covered cannot overwrite the cell with stale text or a
    ''' stale check state.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 6 Then
                If TextEdit9.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit9.Text
                TextEdit9.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If CheckEdit1.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                CheckEdit1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab on the mode combo moves focus to CheckEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab first stores the tick in the current row, then chooses where focus goes next
    ''' from the row position, Label5 and the mode in ComboBoxEdit2.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        Dim I As Integer = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                ' Before the last row: if Label5's numeric value is zero or less (Val gives 0 for
                ' non-numeric text), input moves to the first row of DataGridView2 and the totals
                ' are recalculated. Otherwise the tick cell of the next row becomes current.
                If .CurrentRow.Index < .RowCount - 1 Then
                    If Val(Label5.Text) <= 0 Then
                        ' DataGridView2 gets a row when empty so that its Less column has a cell
                        ' to focus.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                        .CurrentCell = Nothing
                        GetTotSelAmount()
                        CalcBalRecdAmt()
                    Else
                        .CurrentCell = .Item("ispaymentrecdcol", .CurrentRow.Index + 1)
                    End If
                ElseIf ComboBoxEdit2.Text = "By Total" Then
                    If DataGridView2.RowCount = 0 Then
                        DataGridView2.Rows.Add()
                    End If
                    DataGridView2.CurrentCell = DataGridView2.Item("LessCol", 0)
                    .CurrentCell = Nothing
                    GetTotSelAmount()
                ElseIf ComboBoxEdit2.Text = "Billwise" Then
                    ' In Billwise mode, a ticked last row hides the editor and totals the
                    ' selection, then falls through to the hand-off to DataGridView2 below.
                    If CheckEdit1.Checked = True Then
                        .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                        .CurrentCell = Nothing
                        CheckEdit1.Visible = False
                        GetTotSelAmount()
                    Else
                        For I = 0 To DataGridView1.RowCount - 1
                            If CBool(.Item("ispaymentrecdcol", I).Value) Or CDec(.Item("curamountcol", I).Value) > 0 Then
                                Exit For
                            End If
                            If I = DataGridView1.RowCount - 1 Then
                                ' The warning is shown both in the status strip and in a message
                                ' box, Timer1 is enabled at the same moment, and focus stays in
                                ' the grid.
                                ToolStripStatusLabel1.Text = "NO SINGLE SALES BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE SALES BILL..!!"
                                Timer1.Enabled = True
                                MsgBox("NO SINGLE SALES BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE SALES BILL..!!", MsgBoxStyle.Information, "NO SELECTION..!?")
                                Exit Sub
                            End If
                        Next
                    End If
                    ' Reached after a ticked last row or after the scan finds a selection; both
                    ' paths then compute totals and the balance of the received amount.
                    If DataGridView2.RowCount = 0 Then
                        DataGridView2.Rows.Add()
                    End If
                    DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                    .CurrentCell = Nothing
                    GetTotSelAmount()
                    CalcBalRecdAmt()

                End If
            End With
        End If
    End Sub

End Class
