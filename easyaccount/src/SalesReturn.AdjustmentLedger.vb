' Handles keyboard entry of the duty, expense and income adjustment rows in DataGridView2 of the
' sales-return form. A ledger is picked from LedMastQueryDataGridView by pressing Enter or Tab in
' TextEdit24 or in that grid. The pick is written to the current row unless another row already
' holds it. The ledger's LedgerMast settings for the current year and company then set the row's
' tax percent and amount, based on Label2's value or on GetPreRowAmtTotal's running total.
' TextEdit25 then takes a positive amount, calls TotalCalc and advances a row. Confirming a blank
' name ends entry and moves to TextEdit17, which fills in a round-off from Label1.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports System.Math
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.easyStatic

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Acts as the ledger-name editor for the current row of DataGridView2. Arrow keys pass focus
    ''' to the lookup grid when it has rows. Enter or Tab either ends entry when the name is blank
    ''' or commits the lookup grid's current row. The commit path is the same code as
    ''' LedMastQueryDataGridView_KeyDown, so a change to one must be copied to the other.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        ' i is an Integer, so the duplicate loop covers every row.
        Dim i As Integer = 0
        ' When the lookup grid is empty, Up and Down keep focus on TextEdit24, so the arrow has no
        ' visible effect.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit24.Text) = "" Then
                ' A blank name with Enter or Tab means the user is done. Yes discards the
                ' unfinished row at the cursor, clears the current cell and hands control to
                ' TextEdit17, whose GotFocus handler computes the round-off.
                Dim msgbtn As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If msgbtn = MsgBoxResult.Yes Then
                    ' RemoveAt needs DataGridView2 to have a current row; the row removed is the
                    ' one whose name was left blank.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    LedMastQueryDataGridView.Visible = False
                    TextEdit24.Visible = False
                Else
                    ' No keeps the row and returns the caret to the name box without touching the
                    ' grid.
                    TextEdit24.Focus()
                    Exit Sub
                End If
            ElseIf LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' The lookup grid's current row is the chosen ledger. Its name is trimmed
                    ' before it goes into column 1, which is the column the duplicate loop below
                    ' compares.
                    TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                    If DataGridView2.CurrentRow.Index >= 0 Then
                        ' Compares column 1 of every other row with the new value. The first match
                        ' blanks the new name and reports it through the status bar,
                        ' ErrorProvider1 and a message box. It exits before the ledger ID or tax
                        ' data are written, so the row keeps any earlier ID until a different
                        ' ledger is chosen.
                        For i = 0 To DataGridView2.RowCount - 1
                            If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i).RowIndex Then
                                If DataGridView2.Item(1, i).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                    TextEdit24.Text = ""
                                    TextEdit24.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' The ledger ID also comes from the lookup row. The query filters on both this
                    ' ID and the trimmed name, so both must match the same LedgerMast record.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                    Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using con As New SqlConnection(myConnectionString)
                        con.Open()
                        ' Reads the chosen ledger's duty/tax and indirect-affect settings,
                        ' restricted to the current accounting year and company. When CurAcYear is
                        ' Nothing, an empty string is passed for the year. Only the first returned
                        ' row is read.
                        Dim str As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, " & _
                                " LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom" & _
                                " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid" & _
                                " WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid" & _
                                " and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                        Dim Sqlcom As New SqlCommand(str, con)
                        Sqlcom.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                        Sqlcom.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                        Sqlcom.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                        Sqlcom.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim Sqlread As SqlDataReader = Sqlcom.ExecuteReader()
                        If Sqlread.HasRows = True Then
                            Sqlread.Read()
                            ' A duty/tax ledger copies DTTax and DutyTaxType into the row, and
                            ' CalcMethod then picks the base. VAT Rate, Surcharge On Tax and Tax
                            ' Based On Item Rate leave amountcol1 as it was. Additional Duty, On
                            ' Total Sales and any unlisted method take the percent of Label2's
                            ' value; for example, 1000 and DTTax 5 give 50. Till Previous Row
                            ' takes the percent of GetPreRowAmtTotal.
                            If Sqlread("isdutytax") = True Then
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = Sqlread("dttax")
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = Sqlread("dutytaxtype")
                                If Sqlread("calcmethod") = "VAT Rate" Then
                                ElseIf Sqlread("Calcmethod") = "Additional Duty" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf Sqlread("calcmethod") = "On Total Sales" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf Sqlread("calcmethod") = "Surcharge On Tax" Then
                                ElseIf Sqlread("calcmethod") = "Till Previous Row" Then
                                    ' Example: Label2 at 1000 with earlier rows Add 50 and Less 20
                                    ' gives a base of 1030, so a rate of 10 here gives 103.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf Sqlread("calcmethod") = "Tax Based On Item Rate" Then
                                Else
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                End If
                                ' The two-decimal grid format is set only on this duty/tax path;
                                ' the other paths leave the cell's format unchanged.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                            ElseIf Sqlread("indirectaffect") = True Then
                                If Sqlread("indirectaffcalcfrom") = "Sub Total" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Sqlread("indirectaffper"))
                                Else
                                    If Sqlread("indirectaffcalcfrom") = "Till Previous Row" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * Sqlread("indirectaffper")
                                    End If
                                End If
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            Else
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    End Using
                    With DataGridView2
                        ' Moving the current cell to amountcol1 passes entry to TextEdit25, whose
                        ' KeyDown writes that column; its mask is set to two decimals before use.
                        .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    End With
                    TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    LedMastQueryDataGridView.Visible = False
                End With
            Else
                ' Text typed with no lookup rows means nothing matched, so the row's name and the
                ' box are cleared and focus stays here.
                ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                TextEdit24.Text = ""
                TextEdit24.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab inside the lookup grid commits its current row the same way as TextEdit24's
    ''' Enter path, from the duplicate check through the tax lookup to the move to amountcol1. The
    ''' key is marked handled first. When the grid has no current row, the handler does nothing.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            e.Handled = True
            Dim i As Integer = 0
            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i).RowIndex Then
                            ' A duplicate leaves the lookup grid visible and moves focus back to
                            ' TextEdit24 for another name.
                            If DataGridView2.Item(1, i).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using con As New SqlConnection(myConnectionString)
                    con.Open()
                    Dim str As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, " & _
                            " LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom" & _
                            " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid" & _
                            " WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid" & _
                            " and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                    Dim Sqlcom As New SqlCommand(str, con)
                    Sqlcom.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                    Sqlcom.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    Sqlcom.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                    Sqlcom.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                    Dim Sqlread As SqlDataReader = Sqlcom.ExecuteReader()
                    If Sqlread.HasRows = True Then
                        Sqlread.Read()
                        If Sqlread("isdutytax") = True Then
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = Sqlread("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = Sqlread("dutytaxtype")
                            ' The CalcMethod branches and their amounts match the TextEdit24 path
                            ' exactly; keep the two in step.
                            If Sqlread("calcmethod") = "VAT Rate" Then
                            ElseIf Sqlread("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf Sqlread("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf Sqlread("calcmethod") = "Surcharge On Tax" Then
                            ElseIf Sqlread("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf Sqlread("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        ElseIf Sqlread("indirectaffect") = True Then
                            If Sqlread("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Sqlread("indirectaffper"))
                            Else
                                If Sqlread("indirectaffcalcfrom") = "Till Previous Row" Then
                                    ' As with the duty/tax path, an indirect source other than Sub
                                    ' Total or Till Previous Row leaves amountcol1 unchanged.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * Sqlread("indirectaffper")
                                End If
                            End If
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        Else
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Else
                        DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                        DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                    End If
                End Using

                With DataGridView2
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Starts from Label2's value, adds amountcol1 of each earlier row marked Add and subtracts
    ''' each one marked Less. Rows with any other addlesscol value are skipped, and RowIndex 0
    ''' returns Label2's value alone. Example: Label2 at 500 with row 0 Add 40, row 1 Less 15 and
    ''' row 2 blank gives 525 for RowIndex 3.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        GetPreRowAmtTotal = CDec(Label2.Text)
        With DataGridView2
            For i As Integer = 0 To RowIndex - 1
                If .Item("addlesscol", i).Value = "Add" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", i).Value)
                ElseIf .Item("addlesscol", i).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", i).Value)
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' Val turns blank or non-numeric text into 0, so a missing amount is rejected. The prompt
    ''' names the row's detailscol text.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) <= 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The cell is updated before TotalCalc runs, so the recalculation sees this row's
                ' new amount.
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                TotalCalc()
                With DataGridView2
                    ' A row is added only when the current one is last, so the next row's
                    ' addlesscol cell always exists for the move below.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                End With
                ' On success, Timer1 is stopped and the status label that earlier prompts may have
                ' shown is hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels any focus change away from the amount box while its value is zero, negative or
    ''' blank, matching the KeyDown check.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0.0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only when DataLoad is False, and after TotalCalc, fills TextEdit17 with the round-off that
    ''' brings Label1's value to a whole unit; otherwise the box is left as it is. Fractions up to
    ''' .50 are cut off as a negative round-off, and larger ones are raised to the next unit. For
    ''' example, 1234.40 gives -0.4 and 1234.75 gives 0.25.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DataLoad = False Then
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)
            Dim RecAmt As Decimal = 0.0, Round As Decimal = 0.0
            TotalCalc()
            ' Scaling by 100 and taking Mod 100 isolates the fraction in hundredths: 1234.40
            ' becomes 123440, then 40.
            RecAmt = CDec(Label1.Text) * 100
            Round = Val(RecAmt Mod 100)
            If Round <= Val(50) Then
                TextEdit17.Text = (Val(Round / 100)) * -1
            ElseIf Round > Val(50) Then
                TextEdit17.Text = (Val(100 - Round)) / 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab reruns TotalCalc after the round-off may have been edited, then moves on to
    ''' ComboBoxEdit9.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TotalCalc()
            ComboBoxEdit9.Focus()
        End If
    End Sub

End Class
