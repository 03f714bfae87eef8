' Builds the fixed-column text of a printed rental bill and handles part of the rental form's
' keyboard flow and lookups. GenerateSBSalesBill reads one RentalMain row, its RentalDetail and
' RentalSub rows, and the customer's print name, then places the padded text in TextBox2. The
' KeyDown handlers move focus from field to field on Enter or Tab, which works together with
' ProcessDialogKey cancelling the standard Tab focus move. The other functions are small SQL
' lookups: sales executives for a combo, a count of RentalSub rows, the cash ledger, and an item's
' open delivery-challan quantity.
Imports System.Data.SqlClient
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit

    Private Sub GenerateSBSalesBill(ByVal ExRentalBillID As Integer)
        ' The shared PStr buffer is reset on every call, so if RentalMain has no matching row
        ' TextBox2 ends up cleared rather than showing an older bill.
        TextBox1.Text = "" : TextBox2.Text = "" : PStr = ""
        Dim CnStr As String : Dim lnecnt As Integer = 0
        CnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(CnStr)
            cn.Open()
            Dim dr, dr1 As SqlDataReader : Dim cmd, cmd1 As SqlCommand
            Dim strsql As String = ""
            strsql = "SELECT * FROM RentalMain WHERE RentalBillID=@RentalBillID"
            cmd = New SqlCommand(strsql, cn)
            cmd.Parameters.AddWithValue("@RentalBillID", ExRentalBillID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                With dr : .Read()
                    PStr = PStr + vbCrLf
                    ' Chr(27) followed by "E" is the ESC/P emphasized-on sequence, and the
                    ' matching ESC F sits at the end of the amount-in-words line, so everything
                    ' printed between them is emphasized.
                    PStr &= CurBalance.Replicate(" ", 43) & Chr(27) & "E" & Format(!RentalBillRefNo, "0") & CurBalance.Replicate(" ", 8) & Format(!salesdate, CSDateFormat) & vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 44) & !dcnos & vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    ' The PO number is padded to seven columns so that the PO date always starts
                    ' in the same column, whatever the length of the number.
                    PStr = PStr & CurBalance.Replicate(" ", 44) & !ponos & CurBalance.Replicate(" ", 7 - !ponos.ToString.Length) & !podate & vbCrLf
                    PStr &= CurBalance.Replicate(" ", 6) & GetPrintName(!customerid) & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 6) & !street & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 6) & !area & vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 6) & !place & vbCrLf
                    ' The transport name is cut to 15 characters and padded back to 15, which
                    ' keeps the destination in a fixed column.
                    PStr = PStr & CurBalance.Replicate(" ", 36) & Microsoft.VisualBasic.Left(!transportname, 15) & CurBalance.Replicate(" ", 15 - Microsoft.VisualBasic.Left(!transportname, 15).ToString.Length) & _
                        CurBalance.Replicate(" ", 3) & !destination & vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr & CurBalance.Replicate(" ", 40) & !freight & vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    PStr = PStr + vbCrLf
                    ' The line counter starts at 23 for the header block. Each detail line and
                    ' each sub line adds one, and the padding loop below uses the count to push
                    ' the totals line to a fixed row. SlNo holds the running total of quantity,
                    ' not a serial number.
                    lnecnt = 23 : Dim SlNo As Decimal = 0
                    'FILL DATA GRID FORMAT
                    cmd1 = New SqlCommand("SELECT * FROM RentalDetail WHERE RentalBillID=@RentalBillID ORDER BY slno", cn)
                    cmd1.Parameters.AddWithValue("@RentalBillID", ExRentalBillID)
                    dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows = True Then
                            Dim Slp As Integer = 1
                            While dr1.Read()
                                ' Columns: serial number padded to width 3, item name cut or
                                ' padded to 25, a colon, description to 8, quantity right-aligned
                                ' in 8 with three decimals, price right-aligned in 8 in
                                ' CSGenDecNos format, the first three characters of priceunit,
                                ' then amount right-aligned in 9 with two decimals.
                                PStr &= CurBalance.Replicate(" ", 3) & Format(Slp, "0") & CurBalance.Replicate(" ", 3 - Slp.ToString.Length) & Microsoft.VisualBasic.Left(!itemname, 25) & CurBalance.Replicate(" ", 25 - Microsoft.VisualBasic.Left(!itemname, 25).ToString.Length) & ":" & Microsoft.VisualBasic.Left(!description, 8) & _
                                    CurBalance.Replicate(" ", 8 - Microsoft.VisualBasic.Left(!description, 8).ToString.Length) & CurBalance.Replicate(" ", 8 - FormatNumber(!qty, 3).ToString.Length) & FormatNumber(!qty, 3) & CurBalance.Replicate(" ", 8 - Format(!price, CSGenDecNos).ToString.Length) & _
                                    Format(!price, CSGenDecNos) & Microsoft.VisualBasic.Left(dr1!priceunit, 3) & CurBalance.Replicate(" ", 9 - FormatNumber(!amount, 2).ToString.Length) & FormatNumber(!amount, 2) & vbCrLf
                                SlNo = SlNo + dr1!qty
                                Slp = Slp + 1
                                lnecnt = lnecnt + 1
                            End While
                        End If
                    End With
                    ' One blank line separates the item rows from the ledger rows that follow, and
                    ' it is counted like any other line.
                    PStr = PStr + vbCrLf
                    lnecnt = lnecnt + 1
                    'SUB GRID X STARTING 8
                    cmd1 = New SqlCommand("SELECT * FROM RentalSub WHERE RentalBillID=@RentalBillID ORDER BY slno", cn)
                    cmd1.Parameters.AddWithValue("@RentalBillID", ExRentalBillID)
                    dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows = True Then
                            While dr1.Read()
                                ' Each RentalSub row prints a ledger name padded to 46 columns and
                                ' its amount right-aligned in 13, as added charges or deductions
                                ' under the item rows.
                                PStr = PStr + CurBalance.Replicate(" ", 8) & !ledgername & CurBalance.Replicate(" ", 46 - !ledgername.ToString.Length) & CurBalance.Replicate(" ", 13 - FormatNumber(!amount, 2).ToString.Length) & FormatNumber(!amount, 2) & vbCrLf
                                lnecnt = lnecnt + 1
                            End While
                        End If
                    End With
                    ' Pads with blank lines until the counter passes 40. Example: 5 detail rows
                    ' and 2 sub rows give 23+5+1+2 = 31, so ten blank lines are added. At 41 or
                    ' more nothing is added and the totals move down.
                    For j As Integer = lnecnt To 40
                        PStr = PStr + vbCrLf
                        lnecnt = lnecnt + 1
                    Next j
                    ' The outer With block is dr again here, so billamount comes from the
                    ' RentalMain row. The summed quantity and the bill amount form the totals
                    ' line.
                    PStr &= CurBalance.Replicate(" ", 37) & CurBalance.Replicate(" ", 8 - SlNo.ToString.Length) & FormatNumber(SlNo, 3) & CurBalance.Replicate(" ", 8) & _
                        CurBalance.Replicate(" ", 10 - FormatNumber(!billamount, 2).ToString.Length) & FormatNumber(!billamount, 2) & vbCrLf
                    PStr = PStr + vbCrLf
                    lnecnt = lnecnt + 1
                    ' The bill amount in words is uppercased and followed by ESC F, which ends the
                    ' emphasized printing.
                    PStr = PStr & CurBalance.Replicate(" ", 6) & _
                        UCase(AmtInWord(!billamount, True)) & Chr(27) & "F" & vbCrLf
                End With
            End If
            TextBox2.Text = PStr
        End Using
    End Sub

    ''' <summary>
    ''' Counts RentalSub rows for the form's RentalBillID field. COUNT(*) always returns one row.
    ''' </summary>
    Private Function GetSalesSubBillLine() As Integer
        ' The bill ID comes from the form's RentalBillID field, not from a parameter, so that
        ' field must be set before this is called.
        Dim CnStr As String : Dim dr As SqlDataReader : Dim cmd As SqlCommand
        Dim strsql As String : Dim lnecnt As Integer
        CnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(CnStr)
            cn.Open()
            strsql = "SELECT count(*)as RCount FROM RentalSub WHERE RentalBillID=@RentalBillID"
            cmd = New SqlCommand(strsql, cn)
            cmd.Parameters.AddWithValue("@RentalBillID", RentalBillID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows = True Then .Read() : lnecnt = !rcount
            End With
        End Using
        ' Stays 0 if the reader has no row.
        Return lnecnt
    End Function

    Private Function GetPrintName(ByVal ExCustomerID As Integer) As String
        ' Returns an empty name when partymast has no row for the ID, so the bill's name line is
        ' then blank.
        Dim retstring As String = ""
        Dim CnStr As String : Dim dr As SqlDataReader : Dim cmd As SqlCommand
        CnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(CnStr)
            cn.Open()
            cmd = New SqlCommand("SELECT printname FROM partymast WHERE partyid=@PartyID", cn)
            cmd.Parameters.AddWithValue("@PartyID", ExCustomerID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows = True Then
                    .Read() : retstring = !printname
                End If
            End With
        End Using
        Return retstring
    End Function

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' The list is cleared and reloaded from the database every time the combo gains focus, and
        ' then opened at once.
        LoadSalesRepNames() : ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit13.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Index -1 occurs while the list is cleared and reloaded or when nothing is selected, so
        ' it must not be cast.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim ListItem As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        ' RentalExID receives the employee ID that LedList holds as ItemData.
        RentalExID = ListItem.ItemData
    End Sub

    Private Function LoadSalesRepNames()
        ComboBoxEdit1.Properties.Items.Clear()
        Dim CnStr As String
        CnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(CnStr)
            cn.Open()
            Dim strsql As String : Dim pcnt As Integer = 0 : strsql = ""
            ' Only employees of type 'Sales Executive' in the current company are listed, sorted
            ' by name and then by ID so that equal names keep a stable order.
            strsql = "SELECT empname, empid FROM empmaster WHERE emptype='Sales Executive' and CompID =@CompID ORDER BY empname, empid"
            Dim dr As SqlDataReader
            Dim cmd As SqlCommand = New SqlCommand(strsql, cn)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                While dr.Read() = True
                    ComboBoxEdit1.Properties.Items.Add(New LedList(dr!empname, dr!empid))
                End While
            End If
        End Using
        ' Fills the combo only, and the return value carries nothing.
        Return Nothing
    End Function

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Turning Tab into Keys.None stops the base class from moving focus, so the KeyDown
        ' handlers can decide the next field for both Tab and Enter.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation. Only Yes disposes the form and calls FlushMemory, and
            ' No leaves the form as it was.
            Dim result As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Me.Dispose() : FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub CheckedComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedComboBoxEdit1.GotFocus
        ' Opening the popup is skipped when there are no items to show.
        If CheckedComboBoxEdit1.Properties.Items.Count > 0 Then
            CheckedComboBoxEdit1.ShowPopup()
        End If
    End Sub

    Private Sub CheckedComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Selected PO IDs are gathered only when the bill type is "PO Bill". Other types just
            ' move focus on.
            If ComboBoxEdit10.Text = "PO Bill" Then
                Dim MultiIDsList(-1) As String
                For j As Integer = 0 To Me.CheckedComboBoxEdit1.Properties.Items.Count - 1
                    If Me.CheckedComboBoxEdit1.Properties.Items.Item(j).CheckState = CheckState.Checked Then
                        Dim SelItem As LedList = CType(CheckedComboBoxEdit1.Properties.Items(j).Value, LedList)
                        ' ReDim Preserve resizes the array to the item's own index, not to the
                        ' number of checked items. With items 0 and 2 checked, slot 1 stays
                        ' Nothing and Join yields the first ID, an empty field, then the third ID.
                        ReDim Preserve MultiIDsList(j)
                        MultiIDsList(j) = SelItem.ItemData
                    End If
                Next
                ' The joined ID list is stored in Tag before SetPOSelectedState runs, so the list
                ' is ready by the time that call is made.
                CheckedComboBoxEdit1.Tag = Join(MultiIDsList, ",") : SetPOSelectedState()
            End If
            TextEdit11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Focus order on Enter or Tab: TextEdit8, TextEdit9, TextEdit7, ComboBoxEdit7, TextEdit12,
    ''' TextEdit1.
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
            TextEdit12.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for that key and the
        ' current text. The same rule applies to TextEdit8, TextEdit9 and TextEdit1.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit7.Text)
    End Sub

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
    ''' The result comes back through CashLedgerId and CashLedgerName, and the return value is
    ''' always 0. If the company has no active ledger under 'Cash on Hand', both fields keep their
    ''' earlier values.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim CnStr As String : CnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand : Dim dr As SqlDataReader
        Using cn As New SqlConnection(CnStr)
            cn.Open()
            ' TOP 1 with ORDER BY LedgerName picks the alphabetically first active cash ledger
            ' when several exist.
            Dim strQry As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"
            cmd = New SqlCommand(strQry, cn)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                dr.Read()
                With dr
                    CashLedgerId = !ledgerid : CashLedgerName = !ledgername
                End With
            End If
        End Using
        Return 0
    End Function

    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ComboBoxEdit11.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Focus moves on only once a value is chosen. In that case the next order number is
            ' filled in and GroupControl13 is hidden. An empty combo keeps focus.
            If ComboBoxEdit11.Text <> "" Then
                TextEdit26.Text = NextOrderNo()
                TextEdit26.Focus()
                GroupControl13.Visible = False
            Else
                ComboBoxEdit11.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Totals the item's quantity, free quantity included, over delivery-challan lines for the
    ''' current customer, accounting year and company. Only challans marked selected and not yet
    ''' used are counted. Returns 0 when there are none.
    ''' </summary>
    Private Function GetQty(ByVal ItemID As Integer, ByVal BoxNo As String) As Decimal
        Dim cnStr As String : Dim cmd As SqlCommand : Dim dr As SqlDataReader
        Dim strsql As String : Dim numdec As Byte : Dim TempQty, TempQty1, ReturnQty As Decimal
        ReturnQty = 0 : TempQty = 0 : TempQty1 = 0 : Dim UnitNo As Integer = 0 : numdec = 0 : Dim unittype As String = ""
        cnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(cnStr)
            cn.Open()
            strsql = "SELECT salesdcsub.mainunit, salesdcsub.unitnos, salesdcsub.innerunit, salesdcsub.decimal, Salesdcsub.unittype, " & _
                "Salesdcsub.qty, Salesdcsub.qtyunit, salesdcsub.free FROM SalesDCSub " & _
                "INNER JOIN SalesDcMain ON Salesdcsub.salesdcid = salesdcmain.salesdcid WHERE salesdcsub.itemid=@ItemID and " & _
                "salesdcmain.isselected='True' and salesdcmain.isdcused='False' and salesdcsub.customerid=@CustomerID and salesdcsub.year=@Year " & _
                "and salesdcsub.compid=@CompID"
            cmd = New SqlCommand(strsql, cn)
            cmd.Parameters.AddWithValue("@ItemID", ItemID)
            cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read()
                    ' Unit count, decimal places and unit type are overwritten row by row, so the
                    ' last row's values drive the final formatting. All rows are taken to share
                    ' one unit setup.
                    UnitNo = dr!unitnos : numdec = dr!decimal : unittype = dr!unittype
                    If dr!unittype = "Multiple" Then
                        ' A quantity in the main unit adds its whole part to the main count and,
                        ' through DecExtract, its fractional part to the inner count. A quantity
                        ' in the inner unit adds only whole inner units. A row whose qtyunit
                        ' matches neither unit adds nothing.
                        If dr!qtyunit = dr!mainunit Then
                            TempQty = TempQty + Int(dr!qty) + Int(dr!free)
                            TempQty1 = TempQty1 + DecExtract(dr!qty, dr!decimal)
                            TempQty1 = TempQty1 + DecExtract(dr!free, dr!decimal)
                        ElseIf dr!qtyunit = dr!innerunit Then
                            TempQty1 = TempQty1 + Int(dr!qty) + Int(dr!free)
                        End If
                    Else
                        ' Single-unit rows add qty and free directly, and the integer part is
                        ' taken only at the end.
                        TempQty = TempQty + dr!qty + dr!free
                    End If
                End While
                If unittype = "Multiple" Then
                    ' Inner units carry into main units: with UnitNo 12, TempQty 5 and TempQty1 27
                    ' give 7 main and 3 inner, joined below as "7.03". UnitNo must not be zero for
                    ' Multiple items, since Decimal division by zero throws.
                    TempQty = TempQty + Math.Truncate(TempQty1 / UnitNo)
                    ' Mod keeps the sign of the dividend, so a negative remainder is moved back
                    ' into range by borrowing one main unit.
                    TempQty1 = TempQty1 Mod UnitNo : If TempQty1 < 0 Then TempQty = TempQty - 1 : TempQty1 = TempQty1 + UnitNo
                    ' The inner count is padded to numdec digits so that it reads as the decimal
                    ' part. This only holds while the inner count has no more than numdec digits.
                    ReturnQty = FormatNumber(CDec(Int(TempQty) & "." & Int(TempQty1).ToString().PadLeft(numdec, "0"c)), numdec)
                Else
                    ' Int rounds toward negative infinity, so a total of 4.9 returns 4.
                    ReturnQty = FormatNumber(Int(TempQty), 0)
                End If
            End If
        End Using
        Return ReturnQty
    End Function

    Private Sub NewSalesBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesBillToolStripMenuItem.Click
        ' Clicking the menu item runs the same handler as ToolStripButton1, so both start a new
        ' bill the same way.
        ToolStripButton1.PerformClick()
    End Sub
End Class
