' Drives keyboard entry of add/less ledger rows in DataGridView2. Each row's ledger name is typed
' in TextEdit24 or picked in LedMastQueryDataGridView, and its amount is typed in TextEdit25.
' Picking a ledger does four things: it refuses a name already used in another row, copies the
' ledger ID, reads that ledger's duty/tax settings for the current year and company, and proposes
' an amount from Label2 or from the running total built by GetPreRowAmtTotal. Confirming an amount
' calls FindTaxLedger and TotalCalc and moves to the next row. An empty name plus confirmation
' ends entry and hands focus to TextEdit17, which proposes a rounding adjustment from Label1.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

#Region " VARIABLES DECLARATION "

#End Region


    ''' <summary>
    ''' Editor for the ledger-name cell. Up/Down hands focus to the lookup grid only when the grid
    ''' has rows to move through. On Enter/Tab, an empty name means entry is finished. Otherwise the
    ''' lookup grid's current row is the selection, and if the lookup has no rows the name is
    ''' refused.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim I As Integer

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If


        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty name means the user wants to stop. Yes discards the current row, clears the
            ' grid's current cell and hides both the editor and the lookup. No keeps the user on
            ' the name and changes nothing.
            If Trim(TextEdit24.Text) = "" Then
                Dim Res As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If Res = MsgBoxResult.Yes Then
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    ' Moving focus to TextEdit17 fires its GotFocus handler, which proposes the
                    ' rounding adjustment once the empty row is gone.
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If
            ElseIf LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' The lookup's current row decides the ledger, not the typed text. Its trimmed
                    ' name replaces whatever was typed and is written to column 1 before the
                    ' duplicate check, so the check compares stored cell values.
                    TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                    ' The duplicate check compares the chosen name against every other row, above
                    ' and below, also when the current row is row 0.
                    If DataGridView2.CurrentRow.Index >= 0 Then
                        For I = 0 To DataGridView2.RowCount - 1
                            If DataGridView2.CurrentRow.Index = DataGridView2.Item(1, I).RowIndex Then
                            Else
                                ' Cells are compared by value with =. On a match, the name is
                                ' wiped from both the cell and the editor. The method then exits
                                ' before the ledger ID and tax columns are touched, so they keep
                                ' their earlier values.
                                If DataGridView2.Item(1, I).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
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
                    ' The ID is copied only after the name passes the duplicate check, so a
                    ' refused name never gets an ID from this selection.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                    Dim ConnectionString As String
                    ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                    ' Fetches the selected ledger's settings, matching year, ID, name and company
                    ' together. The Using block closes the connection even if a branch below
                    ' throws.
                    Using MyConnection As New SqlClient.SqlConnection(ConnectionString)

                        MyConnection.Open()
                        Dim MyCmd As New SqlClient.SqlCommand("SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID", MyConnection)
                        MyCmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                        MyCmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                        MyCmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                        MyCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        Dim MyReader As SqlDataReader
                        MyReader = MyCmd.ExecuteReader

                        ' Because of the inner join, a ledger with no ledgermastyear row for the
                        ' current year finds nothing. In that case the tax percentage becomes
                        ' "0.00", the type becomes empty, and the amount cell keeps its earlier
                        ' value.
                        If MyReader.HasRows = True Then
                            MyReader.Read()
                            ' Duty/tax ledgers take their percentage and type from the record.
                            ' Depending on the calculation method, the proposed amount is base
                            ' times percentage over 100. For example, Label2 showing 1000 and
                            ' dttax 5 give 50 for Additional Duty, On Total Sales, or any method
                            ' not listed. VAT Rate, Surcharge On Tax and Tax Based On Item Rate
                            ' set no amount here, so the cell keeps its earlier value.
                            If MyReader.Item("isdutytax") = True Then
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = MyReader.Item("dttax")
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = MyReader.Item("dutytaxtype")

                                If MyReader.Item("calcmethod") = "VAT Rate" Then
                                ElseIf MyReader.Item("Calcmethod") = "Additional Duty" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf MyReader.Item("calcmethod") = "On Total Sales" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf MyReader.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf MyReader.Item("calcmethod") = "Till Previous Row" Then
                                    ' Till Previous Row uses the running total above this row as
                                    ' the base. With Label2 at 1000, row 0 Add 50 and row 1 Less
                                    ' 20, row 2 at 10 percent gets 1030 times 10 over 100, which
                                    ' is 103.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf MyReader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                Else
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                End If
                                ' The grid format is applied on every duty/tax branch, including
                                ' the ones that set no amount.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                            ElseIf MyReader.Item("indirectaffect") = True Then
                                If MyReader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                    ' Example: Label2 showing 2000 and indirectaffper 2 give 40.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * MyReader.Item("indirectaffper")
                                ElseIf MyReader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * MyReader.Item("indirectaffper")
                                End If
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            Else
                                ' Ledgers that are neither duty/tax nor indirect-affect get zeroed
                                ' tax columns and no proposed amount.
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""

                        End If
                    End Using


                    With DataGridView2
                        ' Moving the current cell to the amount column starts the amount step for
                        ' the same row. The lookup is hidden because the selection is complete.
                        .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                        TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        LedMastQueryDataGridView.Visible = False
                    End With
                End With

            Else
                ' Reached when a non-empty name was typed but the lookup has no rows. A name with
                ' no ledger to select is refused and cleared.
                ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                TextEdit24.Text = ""
                TextEdit24.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the selection, duplicate check and tax lookup of TextEdit24_KeyDown's Enter/Tab
    ''' branch, started from the lookup grid itself, so a change to one copy must be made to the
    ''' other. This copy has no finish prompt and runs only when the lookup has a current row.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            e.Handled = True
            Dim I As Integer

            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                If DataGridView2.CurrentRow.Index >= 0 Then
                    For I = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index = DataGridView2.Item(1, I).RowIndex Then
                        Else
                            If DataGridView2.Item(1, I).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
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

                Dim ConnectionString As String
                ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                Using MyConnection As New SqlClient.SqlConnection(ConnectionString)

                    MyConnection.Open()
                    Dim MyCmd As New SqlClient.SqlCommand("SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID", MyConnection)
                    MyCmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                    MyCmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    MyCmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    MyCmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim MyReader As SqlDataReader
                    MyReader = MyCmd.ExecuteReader

                    If MyReader.HasRows = True Then
                        MyReader.Read()
                        If MyReader.Item("isdutytax") = True Then
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = MyReader.Item("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = MyReader.Item("dutytaxtype")

                            If MyReader.Item("calcmethod") = "VAT Rate" Then
                            ElseIf MyReader.Item("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf MyReader.Item("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf MyReader.Item("calcmethod") = "Surcharge On Tax" Then
                            ElseIf MyReader.Item("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf MyReader.Item("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                        ElseIf MyReader.Item("indirectaffect") = True Then
                            If MyReader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * MyReader.Item("indirectaffper")
                            ElseIf MyReader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * MyReader.Item("indirectaffper")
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
                    TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    LedMastQueryDataGridView.Visible = False
                End With
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the running total that stands before a given row. It starts from Label2 and walks
    ''' rows 0 to RowIndex - 1, adding amounts marked Add and subtracting those marked Less. Rows
    ''' with any other addlesscol value are skipped, and RowIndex 0 returns Label2 alone. Example:
    ''' Label2 at 500, row 0 Add 100 and a row 1 with no add/less value give 600 for RowIndex 2.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        Dim I As Integer

        GetPreRowAmtTotal = CDec(Label2.Text)

        With DataGridView2
            For I = 0 To RowIndex - 1
                If .Item("addlesscol", I).Value = "Add" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", I).Value)
                ElseIf .Item("addlesscol", I).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", I).Value)
                End If
            Next
        End With
    End Function


    ''' <summary>
    ''' Amount editor. Enter/Tab accepts only a value that Val reads as above zero. Val reads
    ''' leading numeric characters only, so text that does not start with a number counts as 0. A
    ''' refused amount is reported with the row's detailscol text in the message.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True

                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            End If
            TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
            ' The amount is written into the grid before FindTaxLedger and TotalCalc are called,
            ' so it is already in the row when they run.
            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text

            FindTaxLedger()
            TotalCalc()

            With DataGridView2
                ' A new row is added only when leaving the last row, so there is always a row
                ' below to move to. The next row starts at its add/less column.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
            End With

            ' Stops the timer and hides the status label, which may still show a message from an
            ' earlier refused entry.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in the amount editor while its value is zero, negative or not numeric. This
    ''' backs up the Enter/Tab check for any other way of leaving the editor.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' While DataLoad is False, every time TextEdit17 gains focus it is reset to 0 and TotalCalc
    ''' runs. It then gets a proposed adjustment that brings Label1 to a whole number, overwriting
    ''' any earlier value in TextEdit17.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DataLoad = False Then
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)

            Dim Temp1 As Decimal
            Dim Temp2 As Decimal
            Temp1 = Nothing
            Temp2 = Nothing

            TotalCalc()

            ' Temp2 is Label1's fraction in hundredths. Label1 at 1234.40 gives 123440 Mod 100,
            ' which is 40, so the adjustment is -0.40. At 1234.75 the remainder is 75, giving
            ' +0.25, and exactly 50 rounds down to -0.50. For a negative Label1 the Mod result is
            ' negative: -1234.40 gives -40 and an adjustment of +0.40.
            Temp1 = CDec(Label1.Text) * 100
            Temp2 = Val((Temp1) Mod 100)
            If CDbl(Temp2) <= Val(50) Then
                TextEdit17.Text = Val(CDec(Temp2) / 100) * -1
            ElseIf CDbl(Temp2) > Val(50) Then
                TextEdit17.Text = Val(CDec(100 - Temp2)) / 100
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter/Tab reruns TotalCalc after the user has kept or changed the proposed adjustment, then
    ''' moves on to TextEdit8.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TotalCalc()
            TextEdit8.Focus()
        End If
    End Sub

End Class
