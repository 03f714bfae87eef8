' Lets the user pick duty, expense or income ledgers into the charges grid DataGridView2, and
' keeps the running amounts and the round-off current. The name editor TextEdit24 and the lookup
' grid LedMastQueryDataGridView both commit a choice in the same way. Committing writes the name
' into column 1, rejects a name already used on another row, stores the ledger ID, reads that
' ledger's tax settings from LedgerMast for CurAcYear and the company, and may fill amountcol1.
' Control then passes to the amount editor TextEdit25, which saves the amount, recalculates totals
' and opens the next row. TextEdit17 holds the round-off, which is recalculated whenever it gains
' focus.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arrow keys hand focus to the lookup grid so the user can browse matches there. Return or Tab
    ''' either ends row entry, when the editor is blank, or commits the lookup's current row to the
    ''' current row of DataGridView2.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim Z As Integer = 0
        ' With no lookup rows, focus stays in the editor, so arrow keys never land on an empty
        ' grid.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' A blank name at commit means the user has finished adding charge rows.
            If Trim(TextEdit24.Text) = "" Then
                Dim TT As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If TT = MsgBoxResult.Yes Then
                    ' The current row is the blank row being typed into, so removing it leaves
                    ' only filled rows. Setting CurrentCell to Nothing clears the selection.
                    ' Focusing TextEdit17 then runs TextEdit17_GotFocus, which recalculates the
                    ' round-off.
                    Me.DataGridView2.Rows.RemoveAt(Me.DataGridView2.CurrentRow.Index)
                    Me.DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    ' Answering No keeps the user in the editor, and the half-entered row is left
                    ' in place.
                    TextEdit24.Focus()
                    Exit Sub
                End If
            Else
                ' The lookup's current row is the selection. When the lookup has no rows, the Else
                ' branch below rejects the entry.
                If Me.LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        ' The trimmed name is shown in the editor and stored in column 1. The
                        ' query below then matches on this trimmed text.
                        TextEdit24.Text = Trim(.Item("LedgerNamecol", LedMastQueryDataGridView.CurrentRow.Index).Value)
                        Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                        ' The check runs for every row, the first included: the
                        ' newly written name is compared with every other row, and on a match the
                        ' name is cleared. LedgerIDCol1 is written only after the check passes.
                        If Me.DataGridView2.CurrentRow.Index >= 0 Then
                            For Z = 0 To Me.DataGridView2.RowCount - 1       'To Checking already added same party.....
                                If Me.DataGridView2.CurrentRow.Index <> Me.DataGridView2.Item(1, Z).RowIndex Then
                                    If Me.DataGridView2.Item(1, Z).Value = Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                        TextEdit24.Text = ""
                                        TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' The ID is copied only when no duplicate was found, so a rejected row
                        ' keeps an empty name and does not get the new ID.
                        Me.DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value
                        '-------------------------Fetching Dutytax---------------'
                        Dim connstr As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using conn As SqlConnection = New SqlConnection(connstr)
                            conn.Open()
                            Dim sql As String
                            ' The ledger must match on ID, exact name, company and the current
                            ' accounting year through ledgermastyear. Without a row for that year,
                            ' the tax columns are reset as if the ledger had no settings.
                            sql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, " & _
                                    "LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, " & _
                                    "LedgerMast.IndirectAffCalcFrom " & _
                                    "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                                    "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName " & _
                                    "and LedgerMast.CompID =@CompID"

                            Dim Cmd As New SqlCommand(sql, conn)
                            Cmd.Parameters.AddWithValue("@Year", CurAcYear)
                            Cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value)
                            Cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                            Cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            ' Only the first returned row is read.
                            Dim dr As SqlDataReader = Cmd.ExecuteReader
                            If dr.HasRows = True Then
                                dr.Read()
                                ' The duty/tax flag is checked first. The indirect-affect settings
                                ' are used only when it is False.
                                If dr.Item("isdutytax") = True Then
                                    '//To find Is dutytax available
                                    Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr.Item("dttax")
                                    Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr.Item("dutytaxtype")
                                    ' The VAT Rate, Surcharge On Tax and Tax Based On Item Rate
                                    ' branches are empty, so amountcol1 keeps whatever value the
                                    ' row already had.
                                    If dr.Item("calcmethod") = "VAT Rate" Then

                                    ElseIf dr.Item("Calcmethod") = "Additional Duty" Then
                                        ' The amount is the Label2 sub total times the row's rate.
                                        ' For example, a sub total of 1000 and a rate of 5 give
                                        ' 1000/100*5 = 50.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    ElseIf dr.Item("calcmethod") = "On Total Sales" Then
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    ElseIf dr.Item("calcmethod") = "Surcharge On Tax" Then

                                    ElseIf dr.Item("calcmethod") = "Till Previous Row" Then
                                        ' Here the base is the sub total adjusted by the earlier
                                        ' rows' Add/Less amounts, so the result depends on the
                                        ' order of the rows above this one.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    ElseIf dr.Item("calcmethod") = "Tax Based On Item Rate" Then

                                    Else
                                        ' Any calculation method not named above falls back to the
                                        ' sub total basis.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    End If
                                    ' The two-place grid format is applied only on the duty/tax
                                    ' path.
                                    Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                                ElseIf dr.Item("indirectaffect") = True Then
                                    '//To find Is IndirectAffect Checked True
                                    If dr.Item("indirectaffcalcfrom") = "Sub Total" Then
                                        ' An indirect ledger uses its own percentage instead of a
                                        ' tax rate. For example, a sub total of 2000 and
                                        ' indirectaffper 2 give 40. A calcfrom value other than
                                        ' the two handled here leaves the amount unchanged.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * dr.Item("indirectaffper")

                                    ElseIf dr.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * dr.Item("indirectaffper")

                                    End If
                                    ' The rate and type columns are cleared so that an indirect
                                    ' row never shows a tax rate.
                                    Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                Else
                                    Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                ' When no settings row is found, the rate and type are reset, but
                                ' amountcol1 is left as it was.
                                Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        End Using
                    End With

                    With DataGridView2
                        ' Moving to amountcol1 hands editing to TextEdit25, whose two-place mask
                        ' is set here before the user types.
                        .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    End With
                    TextEdit25.Properties.Mask.EditMask = TextMask(2)
                    LedMastQueryDataGridView.Visible = False
                Else
                    ' Typed text with no lookup match is rejected. The name cell and the editor
                    ' are cleared so the row cannot keep an unknown ledger.
                    ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                    MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                    TextEdit24.Text = ""
                    TextEdit24.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the base amount for row RowIndex. It starts from the sub total in Label2, adds each
    ''' earlier row's amountcol1 marked "Add" and subtracts each one marked "Less". For example,
    ''' with a sub total of 1000, row 0 Add 50 and row 1 Less 20, row 2 gets 1030. Row 0 gets the
    ''' sub total alone.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        ' Label2's text is converted implicitly, so non-numeric text raises an exception here.
        GetPreRowAmtTotal = Label2.Text 'Sub Total
        With DataGridView2
            Dim i As Integer
            For i = 0 To RowIndex - 1
                ' Rows whose addlesscol is empty or holds any other value add nothing.
                If .Item("addlesscol", i).Value = "Add" Then
                    ' CDec on an empty amount cell in an Add or Less row raises an exception.
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", i).Value)
                ElseIf .Item("addlesscol", i).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", i).Value)
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Commits the lookup's current row with the same steps as the editor handler, for a user who
    ''' pressed Return or Tab inside the grid. The CurrentRow check skips a grid with no selected
    ''' row.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marking the key as handled keeps the grid from also applying its own Return/Tab
            ' handling after the commit.
            e.Handled = True
            Dim Z As Integer = 0
            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", LedMastQueryDataGridView.CurrentRow.Index).Value)
                Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If Me.DataGridView2.CurrentRow.Index >= 0 Then
                    ' Same duplicate-name rule as the editor handler. Every row except the current
                    ' one is compared with the name just written.
                    For Z = 0 To Me.DataGridView2.RowCount - 1       'To Checking already added same party.....
                        If Me.DataGridView2.CurrentRow.Index <> Me.DataGridView2.Item(1, Z).RowIndex Then
                            If Me.DataGridView2.Item(1, Z).Value = Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                ' The ledger ID is stored only after the duplicate check passes.
                Me.DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value
                '-------------------------Fetching Dutytax---------------'
                Dim connstr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using conn As SqlConnection = New SqlConnection(connstr)
                    conn.Open()
                    Dim sql As String
                    ' The same query and parameters as the editor handler, so both entry paths
                    ' fill the row identically.
                    sql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, " & _
                            "LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, " & _
                            "LedgerMast.IndirectAffCalcFrom " & _
                            "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                            "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName " & _
                            "and LedgerMast.CompID =@CompID"

                    Dim Cmd As New SqlCommand(sql, conn)
                    Cmd.Parameters.AddWithValue("@Year", CurAcYear)
                    Cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value)
                    Cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    Cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim dr As SqlDataReader = Cmd.ExecuteReader
                    If dr.HasRows = True Then
                        dr.Read()
                        ' The same choice order applies: duty/tax first, then indirect affect,
                        ' then a reset of the rate and type.
                        If dr.Item("isdutytax") = True Then
                            '//To find Is dutytax available
                            Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr.Item("dttax")
                            Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr.Item("dutytaxtype")
                            ' Empty branches leave amountcol1 unchanged, as in the editor handler.
                            If dr.Item("calcmethod") = "VAT Rate" Then

                            ElseIf dr.Item("Calcmethod") = "Additional Duty" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr.Item("calcmethod") = "On Total Sales" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr.Item("calcmethod") = "Surcharge On Tax" Then

                            ElseIf dr.Item("calcmethod") = "Till Previous Row" Then
                                ' The base comes from GetPreRowAmtTotal, so the amounts of the
                                ' rows above the current one feed into this one.
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr.Item("calcmethod") = "Tax Based On Item Rate" Then

                            Else
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                        ElseIf dr.Item("indirectaffect") = True Then
                            '//To find Is IndirectAffect Checked True
                            If dr.Item("indirectaffcalcfrom") = "Sub Total" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * dr.Item("indirectaffper")

                            ElseIf dr.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * dr.Item("indirectaffper")

                            End If
                            ' Indirect rows carry no tax rate or type.
                            Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        Else
                            Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Else
                        ' When no settings row is found, only the rate and type are reset.
                        Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                        Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                    End If
                End Using
            End With

            With DataGridView2
                ' Focus moves to the amount cell so the amount editor can confirm or change the
                ' amount.
                .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
            End With
            TextEdit25.Properties.Mask.EditMask = TextMask(2)
            LedMastQueryDataGridView.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Accepts the amount for the current charge row, recalculates totals and moves to the next
    ''' row's Add/Less cell, adding a row if needed.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Val reads only leading numeric text, so blank or non-numeric input gives 0. Zero and
            ' negative amounts are rejected, and the message names the row's detail text.
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            End If
            TextEdit25.Properties.Mask.EditMask = TextMask(2)
            ' The amount is written before TotalCalc runs, so the totals include it.
            Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
            TotalCalc()
            With DataGridView2
                ' A new row is added only when the current row is the last one. This guarantees
                ' that CurrentRow.Index + 1 exists for the next line.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
            End With
            ' Stopping the timer and hiding the label clears any error message left by earlier
            ' entry.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the amount editor while its value is zero, negative or non-numeric. This
    ''' matches the check in the key handler.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the round-off each time the field gains focus, unless DGVLoad is True. The value
    ''' is the amount that moves the total in Label1 to a whole number.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DGVLoad = False Then
            ' The old round-off is zeroed before TotalCalc runs, so the fraction is measured on
            ' the total without the previous adjustment.
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = TextMask(2)
            Dim txt As Decimal = 0
            Dim N As Decimal = 0
            TotalCalc()
            ' The fractional part is taken in hundredths. For example, a total of 1234.37 gives
            ' 123437 Mod 100 = 37.
            txt = CDec(Label1.Text) * 100
            N = Val(txt Mod 100)
            ' Fractions up to 50 round down. For example, 37 gives -0.37, so the total becomes
            ' 1234.00. A fraction of 0 gives 0, and exactly 50 also rounds down, giving -0.50.
            If N <= Val(50) Then
                TextEdit17.Text = ((Val(N / 100)) * (-1))
            ElseIf N > Val(50) Then
                ' Fractions above 50 round up. For example, 1234.75 gives (100 - 75) / 100 = 0.25,
                ' so the total becomes 1235.00.
                TextEdit17.Text = Val(100 - N) / 100
            End If
        End If

    End Sub
    Private Sub TextEdit17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        ' Return or Tab recalculates totals with the round-off as entered, then moves on to
        ' ComboBoxEdit18.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TotalCalc()
            ComboBoxEdit18.Focus()
        End If
    End Sub

End Class
