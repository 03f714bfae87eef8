' Handles price and price-unit entry for the current row of the item grid (DataGridView1), keeps
' the duty tax rows of the adjustments grid (DataGridView2) in step, and refreshes the item total
' in Label2 and the net total in Label1. On Enter or Tab, the row amount is set from
' CurBalance.AmountCalc, then FindTaxLedger updates or inserts the matching tax row, then
' TotalCalc recomputes the totals, in that order. Cells of DataGridView2 are edited through
' floating editors (ComboBoxEdit6, TextEdit24, TextEdit25) placed over the cell on enter or click
' and written back on leave. The shared DataLoad flag is raised while a tax row is inserted, so
' grid handlers and TotalCalc do nothing during it. ComboBoxEdit1 lists the year's bill numbers
' and reloads the chosen bill through DataReload.
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress
Imports DevExpress.XtraEditors

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

#Region "DutyTax"

    ''' <summary>
    ''' Sums tax over every item row with the same duty type and rate as the current row, as amount
    ''' / 100 * rate (rows of 1000 and 500 at 5% give 50 + 25 = 75). Each DataGridView2 row with
    ''' that type and rate then gets its amount from its ledger settings. If no such row exists, a
    ''' new Add row is inserted from the first matching Duties &amp; Taxes ledger, or a message is
    ''' shown. Callers run TotalCalc afterwards.
    ''' </summary>
    Private Function FindTaxLedger()
        'Find The SubBillLedger
        Dim myLedgerName As String
        Dim myTaxPer As Decimal
        Dim i As Integer
        Dim LedNotFound As Boolean = True
        Dim TaxAmt As Decimal = 0
        i = 0
        ' Both values come from the current row, so a current row must exist.
        myLedgerName = Me.DataGridView1.Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value
        myTaxPer = Me.DataGridView1.Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value
        ' Items without a positive rate add no tax and leave the existing tax rows as they are.
        If myTaxPer <= 0 Then Exit Function
        With DataGridView1
            For i = 0 To (.RowCount - 1)
                ' Type and rate must both match, so one duty type at 5% and at 12% builds two
                ' separate totals and two tax rows.
                If .Item("dutytypecol", i).Value = myLedgerName AndAlso .Item("vatpercol", i).Value = myTaxPer Then
                    TaxAmt = TaxAmt + (.Item("amountcol", i).Value) / 100 * .Item("vatpercol", i).Value
                End If
            Next
        End With
        'Find Tax Ledger.
        With DataGridView2
            For i = 0 To (.RowCount - 1)
                ' Every matching tax row is recalculated, not just the first.
                If .Item("taxtypecol", i).Value = myLedgerName AndAlso .Item("taxpercol", i).Value = myTaxPer Then
                    Dim mySelectQuery As String
                    Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using myEntryConnection As New SqlConnection(myConnectionString)
                        myEntryConnection.Open()
                        ' Only the first row the reader returns is used.
                        mySelectQuery = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim myCommand As New SqlCommand(mySelectQuery, myEntryConnection)
                        ' A Nothing year is sent as an empty string, so the parameter is always
                        ' given a value.
                        myCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        myCommand.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol1", i).Value)
                        myCommand.Parameters.AddWithValue("@LedgerName", Convert.ToString(.Item("Detailscol", i).Value))
                        myCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim aReader As SqlDataReader = myCommand.ExecuteReader()
                        If aReader.HasRows Then
                            aReader.Read()
                            If aReader("isdutytax") = True Then
                                ' Till Previous Row bases the tax on GetPreRowAmtTotal(i) instead
                                ' of the item sum, e.g. a base of 2000 at 5% gives 100. Any other
                                ' method uses the item sum TaxAmt, formatted with CSGenDecNos.
                                If aReader("calcmethod") = "Till Previous Row" Then
                                    .Item("amountcol1", i).Value = ((GetPreRowAmtTotal(i) / 100) * DataGridView2.Item("taxpercol", i).Value)
                                Else
                                    .Item("amountcol1", i).Value = Format(TaxAmt, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Cleared whenever a matching tax row exists, even when the ledger lookup
                    ' returns nothing or the ledger is not a duty tax. In those cases no row is
                    ' inserted and the amount is left unchanged.
                    LedNotFound = False
                End If
            Next
        End With
        If LedNotFound = True Then
            ' While DataLoad is True, the events raised by inserting the row and clearing the
            ' current cell return early, and TotalCalc does nothing. It is reset before the
            ' caller's TotalCalc runs.
            DataLoad = True
            Dim mySelectQuery As String
            Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using myEntryConnection As New SqlConnection(myConnectionString)
                myEntryConnection.Open()
                ' Only active, non sales tax ledgers of the Duties & Taxes subgroup with the same
                ' duty type and rate qualify. They are ordered by name and only the first is read.
                mySelectQuery = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID AND LedgerMast.DTIsSalesTax ='False' AND LedgerMast.DutyTaxType = @DutyTaxType AND LedgerMast.DTTax = @DTTax ORDER BY LedgerMast.LedgerName"
                Dim myCommand As New SqlCommand(mySelectQuery, myEntryConnection)
                myCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                myCommand.Parameters.AddWithValue("@DutyTaxType", If(myLedgerName, ""))
                myCommand.Parameters.AddWithValue("@DTTax", myTaxPer)
                Dim aReader As SqlDataReader = myCommand.ExecuteReader()
                If aReader.HasRows Then
                    aReader.Read()
                    With DataGridView2
                        ' Inserts one row at index 0, so the new tax row comes first and the
                        ' existing rows move down by one.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = aReader("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TaxAmt, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = aReader("ledgerid")
                        .Item("taxpercol", 0).Value = myTaxPer
                        .Item("taxtypecol", 0).Value = myLedgerName
                        .CurrentCell = Nothing
                    End With
                Else
                    ' Nothing is inserted in this case, so the tax is missing from the totals
                    ' until the ledger exists and the price is entered again.
                    MsgBox("Duty Tax Ledger for " & myLedgerName & " " & Format(myTaxPer, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & myLedgerName & " " & Format(myTaxPer, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
            ' Lowered again so that the caller's TotalCalc actually recomputes.
            DataLoad = False
        End If
    End Function
#End Region

    ''' <summary>
    ''' Confirms the typed price with Enter or Tab. The row amount, its tax row and the totals are
    ''' recalculated in that order, then focus moves to the next cell the bill type calls for.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only the leading number, so "12abc" gives 12 and "abc" or empty text gives
            ' 0, which is rejected here. Focus stays in the price box.
            If Val(Me.TextEdit22.Text) <= 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                ' Timer1 is switched on with the warning and off again at the end of a successful
                ' entry.
                Me.Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                Me.TextEdit22.Focus()
                Exit Sub
            End If
            With Me.DataGridView1
                Me.TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The price comes from the text box rather than the grid's price cell. Both
                ' discount arguments are passed as 0.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, Me.TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                ' Must run before TotalCalc, because TotalCalc sums the amountcol1 values that
                ' FindTaxLedger writes into DataGridView2.
                FindTaxLedger()
                TotalCalc()
                ' Multiple-unit items go to the price-unit cell next. Single-unit items move on to
                ' another row or to DataGridView2.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    If Me.ComboBoxEdit10.Text = "Direct Bill" Then
                        ' Only a Direct Bill grows the grid here. On the last row it appends a row
                        ' whose olditemidcol starts at 0.
                        If .CurrentRow.Index = (.RowCount - 1) Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentRow now points at the next row, so moving from index 2 to index 3
                        ' sets that row's slnocol to 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    Else
                        If .CurrentRow.Index = (.RowCount - 1) Then
                            .CurrentCell = Nothing
                            ' Ensures row 0 exists before addressing it. Setting the current cell
                            ' then raises CellEnter, which opens ComboBoxEdit6 over the Add/Less
                            ' cell.
                            If DataGridView2.RowCount = 0 Then
                                DataGridView2.Rows.Add()
                            End If
                            DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                        Else
                            .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                        End If
                    End If
                End If
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the dropdown as soon as the editor gets focus, so a unit can be picked without a
    ''' click.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        Me.ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Confirms the price unit with Enter or Tab. The amount is recalculated using this unit and
    ''' the grid's price cell, then the tax row and totals follow in the same order as for the
    ''' price.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, Me.ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' A DC Bill never adds rows. From its last row, focus jumps to the first cell of
                ' DataGridView2; otherwise it falls through to the quantity of the next row.
                If Me.ComboBoxEdit10.Text = "DC Bill" Then
                    If .CurrentRow.Index = (.RowCount - 1) Then
                        .CurrentCell = Nothing
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                        Exit Sub
                    End If
                Else
                    ' Every other bill type appends a row when on the last row, then moves to the
                    ' next row's item code.
                    If .CurrentRow.Index = (.RowCount - 1) Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    ' After the move, column 0 of the new current row gets its 1-based position,
                    ' e.g. index 3 gives 4.
                    Me.DataGridView1.Item(0, .CurrentRow.Index).Value = Me.DataGridView1.CurrentRow.Index + 1
                    Exit Sub
                End If
                ' Reached only for a DC Bill that is not on its last row.
                .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while DataLoad is True. Otherwise the item total is every amountcol summed, and
    ''' the net adds Add rows, subtracts Less rows and adds TextEdit17; rows with any other Add/Less
    ''' value are ignored. For example, items of 1000, an Add of 50, a Less of 20 and TextEdit17 of
    ''' 5 give 1035.
    ''' </summary>
    Private Function TotalCalc()
        If DataLoad = False Then
            Dim i As Integer = 0
            Dim TotalAmt As Decimal = 0.0
            Dim PMAmt As Decimal = 0.0
            'Amount
            For i = 0 To (Me.DataGridView1.RowCount - 1)
                TotalAmt = TotalAmt + Me.DataGridView1.Item("amountcol", i).Value
            Next
            Me.Label2.Text = GeneralSetting.GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, TotalAmt)

            'Others
            If DataGridView2.RowCount > 0 Then
                For i = 0 To (DataGridView2.RowCount - 1)
                    If DataGridView2.Item("addlessCol", i).Value = "Add" Then
                        PMAmt = PMAmt + CDec(DataGridView2.Item("amountcol1", i).Value)
                    ElseIf DataGridView2.Item("addlesscol", i).Value = "Less" Then
                        PMAmt = PMAmt - CDec(DataGridView2.Item("amountcol1", i).Value)
                    End If
                Next
            End If
            'Net Amount
            Me.Label1.Text = GeneralSetting.GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, TotalAmt + PMAmt + CDec(Me.TextEdit17.Text))
        End If
    End Function

    ''' <summary>
    ''' Column 0 opens the Add/Less combo, column 1 TextEdit24 and column 2 TextEdit25, each placed
    ''' over the clicked cell. A header click (row index -1) is ignored.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    ' A row with a positive amount shows the current row's stored choice. A row
                    ' whose amount is zero or empty defaults to Add.
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the editor in the grid's container. Its size is taken from the
                    ' current cell.
                    Me.ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit6.Visible = True
                    Me.ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    Me.TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit24.Visible = True
                    Me.TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    Me.TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit25.Visible = True
                    Me.TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Matches CellClick, but also fires on keyboard moves and code that sets CurrentCell, such as
    ''' the jumps from the item grid and ComboBoxEdit6_KeyDown. That is why editors open without a
    ''' click.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoad Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the editor's text into the cell being left and hides the editor. An already hidden
    ''' editor never overwrites a cell. The totals are not recalculated here.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If Me.ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit6.Text
                Me.ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If Me.TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit24.Text
                Me.TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If Me.TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit25.Text
                Me.TextEdit25.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the Add/Less list as soon as the editor gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        Me.ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' With a non-blank choice, Enter or Tab moves to the same row's details cell. The resulting
    ''' CellLeave stores the choice in column 0.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(Me.ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' On each click, refills the list with the bill numbers for the current year and company,
    ''' highest first. When the query returns no rows, the old items are kept rather than cleared.
    ''' Errors are reported with their description and number.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim mySelectQuery As String
            Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using myEntryConnection As New SqlConnection(myConnectionString)
            myEntryConnection.Open()
            mySelectQuery = "SELECT subbillrefno FROM subbillmain WHERE year=@Year and compid=@CompID order by subbillrefno DESC"
            Dim myCommand As New SqlCommand(mySelectQuery, myEntryConnection)
            myCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            myCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim aReader As SqlDataReader = myCommand.ExecuteReader()
            If aReader.HasRows Then
                Me.ComboBoxEdit1.Properties.Items.Clear()
                While aReader.Read
                    Me.ComboBoxEdit1.Properties.Items.Add(aReader("subbillrefno"))
                End While
            End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the bill number list as soon as the box gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The chosen bill number, as listed in descending order on click.
        Dim SelRefno As Integer
        ' Text that is not a whole number, such as empty text, causes no reload.
        If Integer.TryParse(Me.ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno)
    End Sub
End Class
