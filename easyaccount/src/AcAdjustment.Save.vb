' Saves a recurring cash adjustment. One click removes any earlier postings for the entry being
' edited, records its schedule in exptrans, and posts a two-row voucher into transdata for each
' scheduled date, all inside one SQL transaction. RadioGroup1 chooses receipt or payment, which
' decides the side the cash ledger takes. RadioGroup2 chooses a monthly day, an nth weekday of the
' month, a weekly weekday or every day. Each voucher pairs the ledger in the grid's first row with
' the cash ledger for a random amount inside the entered range, and each row carries the new
' exptrans GUID as its TallyGUID so a later save can find and replace those rows.
Imports easyaccount.CompSetModule
Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to tran. That handler rolls back whatever this
        ' click has written and disposes the connection, so a failed save leaves no partial
        ' schedule behind.
        On Error GoTo tran
        Dim cnt As Integer = 0
        Dim a As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim c As SqlClient.SqlConnection
        c = New SqlClient.SqlConnection(a)
        c.Open()
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        cmd.Connection = c
        Dim trans As SqlClient.SqlTransaction
        ' Every command below runs on this single transaction, so nothing is made permanent until
        ' the Commit after the branches.
        trans = c.BeginTransaction
        cmd.Transaction = trans

        ' CDR and DDR are the DrCr sides of the ledger row and the cash row. Of the four amounts,
        ' only the pair set for the chosen direction becomes nonzero on each occurrence.
        Dim CDR As String = ""
        Dim Camt As Decimal = 0
        Dim Damt As Decimal = 0
        Dim DDR As String = ""
        Dim Cdramt As Decimal = 0
        Dim Ddramt As Decimal = 0
        Dim Vno As Integer = 0

        ' Index 0 is a receipt: the grid ledger is credited and cash is debited. Any other index
        ' is a payment and reverses both sides. For a receipt of 500, row slno 0 is Cr with debit
        ' Cdramt 0 and credit Damt 500, and row slno 1 is Dr with debit Ddramt 500 and credit Camt
        ' 0, so every voucher balances.
        If RadioGroup1.SelectedIndex = 0 Then
            CDR = "Cr"
            Camt = 0
            DDR = "Dr"
            Ddramt = 0

            ' VType and VName are not locals. Both values are written into every transdata row
            ' posted below.
            VType = "Cash Receipt"
            VName = "Cash Receipt"
            ' The first occurrence uses this number, and each later occurrence adds one, so a
            ' schedule of four dates uses Vno through Vno+3.
            Vno = GetNextCashReceiptNo()
        Else
            DDR = "Cr"
            Ddramt = 0
            CDR = "Dr"
            Damt = 0

            VType = "Cash Payment"
            VName = "Cash Payment"
            Vno = GetNextCashPaymentNo()
        End If

        ' Only entries made on this screen are written. Any other entry goes to the message in the
        ' Else branch, and the transaction is then committed with no changes.
        If DirectEntry = True Then
            If ExRowGUID.ToString <> "00000000-0000-0000-0000-000000000000" Then
                ' Ledgers touched by the old postings are flagged before those rows are deleted,
                ' because once the DELETE has run the join on TallyGUID finds nothing.
                cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and TransData.entrydirectly='True' and TransData.tallyguid=@ExRowGUID and TransData.compid=" & GeneralSetting.MyCompanyID & " and TransData.year='" & CurAcYear & "'"
                Dim paraID As New SqlClient.SqlParameter("@ExRowGUID", SqlDbType.UniqueIdentifier)
                paraID.Value = ExRowGUID
                cmd.Parameters.Add(paraID)
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and tallyguid=@ExRowGUID and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                ' Clearing here drops the first @ExRowGUID so the same name can be added again for
                ' this statement. After this point the collection only grows.
                cmd.Parameters.Clear()
                Dim paraGUID As New SqlClient.SqlParameter("@ExRowGUID", SqlDbType.UniqueIdentifier)
                paraGUID.Value = ExRowGUID
                cmd.Parameters.Add(paraGUID)
                cmd.ExecuteNonQuery()
                ' The old schedule row is matched by the same reference number that the new row
                ' below is inserted with, so a re-save replaces it instead of adding a second one.
                cmd.CommandText = "DELETE from exptrans WHERE entryrefno=@exentryrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.Parameters.AddWithValue("@exentryrefno", Label3.Text)
                cmd.ExecuteNonQuery()
            End If

            ' These values are added once and reused by every later statement, including the
            ' exptrans INSERT, which names only some of them.
            cmd.Parameters.AddWithValue("@daystate", ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@day1", ComboBoxEdit5.Text)
            cmd.Parameters.AddWithValue("@day2", ComboBoxEdit6.Text)
            cmd.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
            ' Only the grid's first row is read, so each voucher has exactly one counter ledger
            ' against cash.
            cmd.Parameters.AddWithValue("@ledgername", Trim(DataGridView1.Item("detailscol", 0).Value & ""))
            cmd.Parameters.AddWithValue("@cashledgername", CashLedgerName & "")
            cmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
            cmd.Parameters.AddWithValue("@ledgerid", DataGridView1.Item("ledgeridcol", 0).Value)
            cmd.Parameters.AddWithValue("@taxtype", DataGridView1.Item("taxtypecol", 0).Value & "")

            ' Stores the schedule itself: the direction as RadioGroup1's index, the option as
            ' RadioGroup2's index, the day from SpinEdit1, the weekday choices and the Sunday
            ' flag. OUTPUT hands back the GUID the database gives the new row.
            cmd.CommandText = "INSERT INTO [dbo].[exptrans] ([entryrefno], [compid], [year], [fromdate], [todate], [crdr], [minamt], [maxamt], [dateoption], [ondate], [daystate], [day1], [day2], [includesunday]) OUTPUT INSERTED.GUID VALUES (@entryrefno, " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & "', '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "', " & RadioGroup1.SelectedIndex & ", " & CDec(TextEdit5.Text) & ", " & CDec(TextEdit6.Text) & ", " & RadioGroup2.SelectedIndex & ", " & CInt(SpinEdit1.Text) & ", @daystate, @day1, @day2, '" & CheckEdit1.Checked & "');"
            ' This GUID is written as TallyGUID on every transdata row posted below. That is how
            ' the update and delete above find those rows on the next save.
            Dim id As Guid = CType(cmd.ExecuteScalar(), Guid)

            ' Option 0: one posting per month on the day of the month taken from SpinEdit1.
            If RadioGroup2.SelectedIndex = 0 Then
                Dim adjamt As Integer = 0
                Dim Dates As Date
                ' DateDiff counts month boundaries crossed, so a start in January and an end in
                ' March give 2 + 1 = 3 occurrences. The loop can stop earlier at the end date
                ' or CSToDate.
                Dim cmns As Integer = DateDiff(DateInterval.Month, DateEdit1.DateTime, DateEdit4.DateTime) + 1
                ' The first date falls in the start month. If that day is already earlier than the
                ' start date, it moves to the next month; for example, day 5 with a start of 20
                ' March gives 5 April.
                Dates = SpinEdit1.Text & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)
                If Dates < DateEdit1.DateTime Then
                    Dates = Dates.AddMonths(1)
                End If
                ' Later dates are counted from this unshifted date, so a Sunday-to-Monday shift
                ' does not carry into later months. It also means a day such as 31, which
                ' AddMonths clamps to 30 or 28 in shorter months, returns to 31 in longer ones.
                Dim FirstDate As Date = Dates
                ' Unless Sundays are included, a date that lands on a Sunday is posted on the
                ' following Monday.
                If CheckEdit1.Checked = False Then
                    If Dates.DayOfWeek = System.DayOfWeek.Sunday Then
                        Dates = Dates.AddDays(1)
                    End If
                End If
                For P As Integer = 1 To cmns
                    ' A date past the chosen end date is not posted.
                    If Dates > DateEdit4.DateTime Then Exit For
                    Dim r As New BetterRandom
                    ' A new amount is drawn for each occurrence, using the minimum and maximum
                    ' boxes as bounds. The same amount goes on both rows of the voucher, which
                    ' keeps it balanced.
                    Dim randomnumber As Integer = r.GetNextInteger(CInt(TextEdit5.Text), CInt(TextEdit6.Text))
                    If RadioGroup1.SelectedIndex = 0 Then
                        Damt = CDec(randomnumber)
                        Ddramt = CDec(randomnumber)
                        ' The first occurrence keeps the number obtained before the branches.
                        If P > 1 Then
                            Vno += 1
                        End If
                    Else
                        Camt = CDec(randomnumber)
                        Cdramt = CDec(randomnumber)
                        If P > 1 Then
                            Vno += 1
                        End If
                    End If

                    With DataGridView1
                        ' Row slno 0 posts the grid ledger on side CDR. The parameter name carries
                        ' the loop counter because the collection is not cleared inside the loop,
                        ' so each added name must differ from the names added in earlier
                        ' iterations.
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dates, "MM/dd/yyyy") & "', '" & CDR & "', @ledgername, " & Cdramt & ", " & Damt & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '0', @narration, @taxtype, " & CDec(.Item("taxpercol", 0).Value) & ", '" & VType & "', '" & VName & "', @newguid0" & P & ", '', 'False', '0', '', '0');"
                        Dim param0 As New SqlClient.SqlParameter("@newguid0" & P.ToString(), SqlDbType.UniqueIdentifier)
                        param0.Value = id
                        cmd.Parameters.Add(param0)
                        cmd.ExecuteNonQuery()

                        ' Flags the counter ledger as modified for this company and year.
                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()

                        ' Row slno 1 posts the same amount to the cash ledger on the opposite
                        ' side, DDR, with no tax. Its prefix 1 keeps its parameter names apart
                        ' from the prefix-0 names of the first row.
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dates, "MM/dd/yyyy") & "', '" & DDR & "', @cashledgername, " & Ddramt & ", " & Camt & ", " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '1', @narration, '', '0', '" & VType & "', '" & VName & "', @newguid1" & P.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param1 As New SqlClient.SqlParameter("@newguid1" & P.ToString(), SqlDbType.UniqueIdentifier)
                        param1.Value = id
                        cmd.Parameters.Add(param1)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()
                    End With
                    adjamt += randomnumber
                    Dates = FirstDate.AddMonths(P)
                    If CheckEdit1.Checked = False Then
                        If Dates.DayOfWeek = System.DayOfWeek.Sunday Then
                            Dates = Dates.AddDays(1)
                        End If
                    End If
                    ' CSToDate is a second limit alongside the end date: the loop stops as soon as
                    ' the next date passes it.
                    If Dates > CSToDate Then Exit For
                Next
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                Dim adjamt As Integer = 0
                Dim Dated As Date
                ' Option 1: the nth or last chosen weekday of each month. Every search starts from
                ' the 1st of the month. Unlike the monthly and daily options, this one applies no
                ' Sunday shift.
                Dated = "01/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)
                Dim cmns As Integer = DateDiff(DateInterval.Month, DateEdit1.DateTime, DateEdit4.DateTime) + 1

                For c1 As Integer = 1 To cmns
                    If ComboBoxEdit1.Text = "1st" Then
                        ' Walks forward from the 1st to the first day whose weekday name equals
                        ' ComboBoxEdit5's text. For a Monday in a month whose 1st is a Thursday,
                        ' it stops on the 5th, and "2nd" then adds 7 to give the 12th.
                        Do Until Dated.DayOfWeek.ToString = ComboBoxEdit5.Text
                            Dated = DateAdd(DateInterval.Day, 1, Dated)
                        Loop
                    ElseIf ComboBoxEdit1.Text = "2nd" Then
                        Do Until Dated.DayOfWeek.ToString = ComboBoxEdit5.Text
                            Dated = DateAdd(DateInterval.Day, 1, Dated)
                        Loop
                        Dated = DateAdd(DateInterval.Day, 7, Dated)
                    ElseIf ComboBoxEdit1.Text = "3rd" Then
                        Do Until Dated.DayOfWeek.ToString = ComboBoxEdit5.Text
                            Dated = DateAdd(DateInterval.Day, 1, Dated)
                        Loop
                        Dated = DateAdd(DateInterval.Day, 14, Dated)
                    ElseIf ComboBoxEdit1.Text = "4th" Then
                        Do Until Dated.DayOfWeek.ToString = ComboBoxEdit5.Text
                            Dated = DateAdd(DateInterval.Day, 1, Dated)
                        Loop
                        Dated = DateAdd(DateInterval.Day, 21, Dated)
                    ElseIf ComboBoxEdit1.Text = "Last" Then
                        ' "Last" jumps to the final day of the month and walks backward until it
                        ' reaches the chosen weekday.
                        Dated = Date.DaysInMonth(Year(Dated), Month(Dated)) & "/" & Month(Dated) & "/" & Year(Dated)
                        Do Until Dated.DayOfWeek.ToString = ComboBoxEdit5.Text
                            Dated = DateAdd(DateInterval.Day, -1, Dated)
                        Loop
                    End If
                    ' A date past the chosen end date stops the loop before anything is posted for
                    ' it.
                    If Dated > DateEdit4.DateTime Then Exit For

                    Dim r As New BetterRandom
                    Dim randomnumber As Integer = r.GetNextInteger(CInt(TextEdit5.Text), CInt(TextEdit6.Text))
                    If RadioGroup1.SelectedIndex = 0 Then
                        Damt = CDec(randomnumber)
                        Ddramt = CDec(randomnumber)
                        If c1 > 1 Then
                            Vno += 1
                        End If
                    Else
                        Camt = CDec(randomnumber)
                        Cdramt = CDec(randomnumber)
                        If c1 > 1 Then
                            Vno += 1
                        End If

                    End If
                    With DataGridView1
                        ' Posts the same balanced two-row voucher as the monthly option, dated on
                        ' the weekday just found.
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dated, "MM/dd/yyyy") & "', '" & CDR & "', @ledgername, " & Cdramt & ", " & Damt & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '0', @narration, @taxtype, " & CDec(.Item("taxpercol", 0).Value) & ", '" & VType & "', '" & VName & "', @newguid0" & c1.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param0 As New SqlClient.SqlParameter("@newguid0" & c1.ToString(), SqlDbType.UniqueIdentifier)
                        param0.Value = id
                        cmd.Parameters.Add(param0)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dated, "MM/dd/yyyy") & "', '" & DDR & "', @cashledgername, " & Ddramt & ", " & Camt & ", " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '1', @narration, '', '0', '" & VType & "', '" & VName & "', @newguid1" & c1.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param1 As New SqlClient.SqlParameter("@newguid1" & c1.ToString(), SqlDbType.UniqueIdentifier)
                        param1.Value = id
                        cmd.Parameters.Add(param1)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()
                    End With
                    adjamt += randomnumber
                    ' The next month is counted from the 1st of the start month, not from the
                    ' date just posted, so the weekday search does not carry its offset forward.
                    Dated = DateAdd(DateInterval.Month, CInt(c1), CDate("01/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)))
                    If Dated > CSToDate Then Exit For
                Next

            ElseIf RadioGroup2.SelectedIndex = 2 Then
                Dim adjamt As Integer = 0
                Dim Dated As Date = DateEdit1.DateTime
                ' Option 2: weekly. The count is one more than the calendar weeks between the two
                ' dates, which is an upper bound; the end-date check inside the loop decides the
                ' last posting.
                Dim cmns As Integer = DateDiff(DateInterval.WeekOfYear, DateEdit1.DateTime, DateEdit4.DateTime) + 1
                ' Moves to the first date on or after the start whose weekday name matches
                ' ComboBoxEdit6. For example, choosing Wednesday with a Monday start advances two
                ' days.
                Do Until ComboBoxEdit6.Text = Dated.DayOfWeek.ToString
                    Dated = DateAdd(DateInterval.Day, 1, Dated)
                Loop

                For c2 As Integer = 1 To cmns
                    ' Checked before posting, so if the first matching weekday is already past the
                    ' end date, nothing is posted.
                    If Dated > DateEdit4.DateTime Then Exit For
                    Dim r As New BetterRandom
                    Dim randomnumber As Integer = r.GetNextInteger(CInt(TextEdit5.Text), CInt(TextEdit6.Text))
                    If RadioGroup1.SelectedIndex = 0 Then
                        Damt = CDec(randomnumber)
                        Ddramt = CDec(randomnumber)
                        If c2 > 1 Then
                            Vno += 1
                        End If
                    Else
                        Camt = CDec(randomnumber)
                        Cdramt = CDec(randomnumber)
                        If c2 > 1 Then
                            Vno += 1
                        End If

                    End If
                    With DataGridView1
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dated, "MM/dd/yyyy") & "', '" & CDR & "', @ledgername, " & Cdramt & ", " & Damt & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '0', @narration, @taxtype, " & CDec(.Item("taxpercol", 0).Value) & ", '" & VType & "', '" & VName & "', @newguid0" & c2.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param0 As New SqlClient.SqlParameter("@newguid0" & c2.ToString(), SqlDbType.UniqueIdentifier)
                        param0.Value = id
                        cmd.Parameters.Add(param0)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dated, "MM/dd/yyyy") & "', '" & DDR & "', @cashledgername, " & Ddramt & ", " & Camt & ", " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '1', @narration, '', '0', '" & VType & "', '" & VName & "', @newguid1" & c2.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param1 As New SqlClient.SqlParameter("@newguid1" & c2.ToString(), SqlDbType.UniqueIdentifier)
                        param1.Value = id
                        cmd.Parameters.Add(param1)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()
                    End With
                    adjamt += randomnumber
                    ' Each next occurrence falls seven days later, on the same weekday. No Sunday
                    ' shift applies in this option.
                    Dated = DateAdd(DateInterval.WeekOfYear, 1, Dated)
                    If Dated > CSToDate Then Exit For
                Next
            ElseIf RadioGroup2.SelectedIndex = 3 Then
                Dim adjamt As Integer = 0
                ' One occurrence per calendar day, both ends included, so the 1st to the 10th
                ' gives 10, or 9 when a Sunday between them is skipped.
                Dim cmns As Integer = DateDiff(DateInterval.Day, DateEdit1.DateTime, DateEdit4.DateTime) + 1
                ' The first daily date also skips a Sunday when Sundays are excluded.
                Dim Dated As Date = DateEdit1.DateTime
                If CheckEdit1.Checked = False Then
                    If Dated.DayOfWeek = System.DayOfWeek.Sunday Then
                        Dated = Dated.AddDays(1)
                    End If
                End If
                For c3 As Integer = 1 To cmns
                    If Dated > DateEdit4.DateTime Then Exit For
                    Dim r As New BetterRandom
                    Dim randomnumber As Integer = r.GetNextInteger(CInt(TextEdit5.Text), CInt(TextEdit6.Text))
                    If RadioGroup1.SelectedIndex = 0 Then
                        Damt = CDec(randomnumber)
                        Ddramt = CDec(randomnumber)
                        If c3 > 1 Then
                            Vno += 1
                        End If
                    Else
                        Camt = CDec(randomnumber)
                        Cdramt = CDec(randomnumber)
                        If c3 > 1 Then
                            Vno += 1
                        End If

                    End If
                    With DataGridView1
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dated, "MM/dd/yyyy") & "', '" & CDR & "', @ledgername, " & Cdramt & ", " & Damt & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '0', @narration, @taxtype, " & CDec(.Item("taxpercol", 0).Value) & ", '" & VType & "', '" & VName & "', @newguid0" & c3.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param0 As New SqlClient.SqlParameter("@newguid0" & c3.ToString(), SqlDbType.UniqueIdentifier)
                        param0.Value = id
                        cmd.Parameters.Add(param0)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Vno & ", '" & Format(Dated, "MM/dd/yyyy") & "', '" & DDR & "', @cashledgername, " & Ddramt & ", " & Camt & ", " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', '1', @narration, '', '0', '" & VType & "', '" & VName & "', @newguid1" & c3.ToString() & ", '', 'False', '0', '', '0');"
                        Dim param1 As New SqlClient.SqlParameter("@newguid1" & c3.ToString(), SqlDbType.UniqueIdentifier)
                        param1.Value = id
                        cmd.Parameters.Add(param1)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()
                    End With
                    adjamt += randomnumber
                    ' Moves to the next calendar day, and past a Sunday when Sundays are excluded.
                    Dated = DateAdd(DateInterval.Day, 1, Dated)
                    If CheckEdit1.Checked = False Then
                        If Dated.DayOfWeek = System.DayOfWeek.Sunday Then
                            Dated = Dated.AddDays(1)
                        End If
                    End If
                    If Dated > CSToDate Then Exit For
                Next
            End If
        Else
            ' An entry made on another screen is left untouched; only the status text, the timer
            ' and the message box change.
            ToolStripStatusLabel1.Text = "THIS EXPENSE ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS EXPENSE ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Reached from both branches. For an entry made on another screen, this commits an empty
        ' transaction.
        trans.Commit()
        ' The success message appears only when rows were actually written.
        If DirectEntry = True Then MsgBox("Saved Successfully..!!")
        trans = Nothing
        cmd = Nothing
        c.Close()
        c.Dispose()
        ' Raises the click of ToolStripSplitButton1 once the connection has been closed and
        ' disposed.
        ToolStripSplitButton1.PerformClick()
        Exit Sub
tran:
        ' trans is still Nothing if the failure happened before BeginTransaction, so a rollback is
        ' attempted only when a transaction was opened. Disposing the connection afterwards also
        ' closes it.
        If trans IsNot Nothing Then trans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If c IsNot Nothing Then c.Dispose()
    End Sub

End Class
