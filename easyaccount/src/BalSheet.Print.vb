' Builds a fixed-width text version of the balance sheet from the liabilities and assets grids.
' After a rights check, it shows the text in a text box and saves it to a temporary file. The
' click handler walks both grids in an order set by where GroupControl2 sits, writing one
' 80-character line per qualifying ledger row. The page-line and page-number counters are shared
' across the two grids, so pages run on from one grid into the next. DayBookHeader and
' DayBookFooter supply page headers and footers and receive the running group sums. A closing
' block prints the ledger-level Cr and Dr totals.
Imports System.IO

Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Form-feed character appended after each full page, so a printer or viewer of the plain-text
    ''' output starts a new page at that point.
    ''' </summary>
    Private Const vbNewPage As String = vbFormFeed

    ''' <summary>
    ''' Produces the report in one pass: a rights check, then showing the output panel, then
    ''' concatenating every qualifying grid row into pagecontent, and finally showing the text and
    ''' writing it to a file. A user without the right gets a message box and nothing else changes.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The permission is looked up by this form's Name with the action key RPrint; a False
        ' result stops before any layout change or file write.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' The output panel is placed at (0, 49), as wide as both grid panels together and as tall
        ' as GroupControl2, so it covers them while the report text is shown.
        GroupControl1.Visible = True
        GroupControl1.Location = New System.Drawing.Point(0, 49)
        GroupControl1.Size = New System.Drawing.Size((GroupControl2.Width + GroupControl3.Width), GroupControl2.Height)
        ' pagelines counts lines on the current page, including 10 reserved for the header. Zero
        ' means a new page must start before the next row is written.
        Dim pagelines As Integer = 0
        ' pageno is never reset here, so numbering runs on through both grids.
        Dim pageno As Integer = 0
        Dim pagecontent As String = ""
        ' Four running group sums passed to every header and footer. Lamount and lgramount collect
        ' liability group amounts marked Dr and Cr. aamount collects asset group amounts marked
        ' Cr, and agramount those marked Dr.
        Dim Lamount As Decimal = 0
        Dim lgramount As Decimal = 0
        Dim agramount As Decimal = 0
        Dim aamount As Decimal = 0
        Dim lineChar As Char = "|"
        ' Ledger-level totals from both grids, split by the row's Cr/Dr sign. Only these feed the
        ' closing totals line; the group sums never reach it.
        Dim ltotsumcr As Decimal = 0
        Dim ltotsumdr As Decimal = 0
        Dim i As Integer
        Dim OStream As StreamWriter
        ' The panel's left position selects the layout. At 0, liabilities print first with Cr in
        ' the first amount column. At 496, assets print first and the Cr and Dr columns swap. At
        ' any other position no rows print, only the closing rule.
        If GroupControl2.Left = 0 Then
            With DGVLiabilities

                ' The loop stops at RowCount - 2, so the grid's last row is never printed. Rows
                ' whose ledger ID is not positive are skipped entirely and do not count toward
                ' page lines.
                For i = 0 To (.RowCount - 2)
                    If CInt(.Item("LLedgerIDCol", i).Value) > 0 Then
                        ' Starting a page charges 10 lines for the header. That leaves 45 row
                        ' lines before the 55-line limit below triggers the footer.
                        If pagelines = 0 Then
                            pageno = pageno + 1
                            pagecontent = pagecontent & DayBookHeader(pageno, Lamount, lgramount, agramount, aamount)
                            pagelines = pagelines + 10
                        End If
                        ' The name cell is the trimmed first-column text, cut to 42 characters.
                        If Trim$(.Item(0, i).Value) <> "" Then
                            If CDec(.Item("LAmountcol", i).Value) > 0 Then
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            Else
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            End If
                            ' Pads the name to exactly 42 characters; for example, a 30-character
                            ' name is followed by 12 spaces and then the separator. Names longer
                            ' than 42 were already cut, so only the separator is added.
                            If Trim(.Item(0, i).Value).ToString.Length <= 42 Then
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 42 - Trim(.Item(0, i).Value).ToString.Length) & lineChar
                            Else
                                pagecontent = pagecontent & lineChar
                            End If
                        Else
                            ' A blank name still fills the 42-character cell with spaces, so the
                            ' amount columns below stay aligned.
                            pagecontent += "|" & .Item(0, i).Value & CurBalance.Replicate(" ", 42) & lineChar
                        End If

                        ' A positive ledger total takes precedence. The row then adds only to
                        ' ltotsumcr or ltotsumdr, never to the group sums, even if its group
                        ' amount is also positive.
                        If CDec(.Item("LLedTotcol", i).Value) > 0 Then
                            If CStr(.Item("lpluscol", i).Value) = "Cr" Then
                                ' Right-aligns the total in a 17-character cell; a value whose
                                ' text is 1234.50 (7 characters) gets 10 leading spaces. In this
                                ' layout, Cr totals go in the first amount column and the second
                                ' stays blank.
                                pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("LLedTotcol", i).Value).ToString.Length) & .Item("LLedTotcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                ltotsumcr = ltotsumcr + CDec(.Item("LLedTotcol", i).Value)

                            ElseIf CStr(.Item("lpluscol", i).Value) = "Dr" Then
                                pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("LLedTotcol", i).Value).ToString.Length) & .Item("LLedTotcol", i).Value & "|"
                                ltotsumdr = ltotsumdr + CDec(.Item("LLedTotcol", i).Value)
                            Else
                                ' A sign other than Cr or Dr prints two empty amount cells and
                                ' adds nothing to any total.
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If
                        Else
                            ' Without a positive ledger total, the group amount is placed by the
                            ' group sign and added to the liability group sums that later headers
                            ' and footers receive.
                            If CDec(.Item("LAmountcol", i).Value) > 0 Then
                                If CStr(.Item("lgrppluscol", i).Value) = "Cr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("LAmountcol", i).Value).ToString.Length) & .Item("LAmountcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                    lgramount = lgramount + CDec(.Item("LAmountcol", i).Value)

                                ElseIf CStr(.Item("lgrppluscol", i).Value) = "Dr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("LAmountcol", i).Value).ToString.Length) & .Item("LAmountcol", i).Value & "|"
                                    Lamount = Lamount + CDec(.Item("LAmountcol", i).Value)
                                Else
                                    pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                                End If
                            Else
                                ' A row with neither a positive ledger total nor a positive group
                                ' amount prints blank amount cells. This keeps every row 80
                                ' characters wide: 1 + 42 + 1 + 17 + 1 + 17 + 1.
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If

                        End If

                        ' The line break ends the row before the page counter is advanced.
                        pagecontent = pagecontent & vbNewLine
                        pagelines = pagelines + 1
                        ' After 45 rows a page reaches 55 lines. The footer gets the group sums so
                        ' far, the counter resets, and a form feed closes the page. Because of the
                        ' reset, the next printed row starts a fresh header, even when that row
                        ' comes from the other grid.
                        If pagelines >= 55 Then
                            pagecontent = pagecontent & DayBookFooter(False, Lamount, lgramount, agramount, aamount)
                            pagelines = 0
                            pagecontent = pagecontent & vbNewPage
                        End If
                    End If
                Next
            End With
            ' The assets grid carries on with the same page and counters as the liabilities. A new
            ' header appears only if the previous page has just been closed.
            With DGVAssets

                ' Same row bounds and ledger-ID filter as the liabilities loop.
                For i = 0 To (.RowCount - 2)
                    If CInt(.Item("ALedgerIDCol", i).Value) > 0 Then
                        If pagelines = 0 Then
                            pageno = pageno + 1
                            pagecontent = pagecontent & DayBookHeader(pageno, Lamount, lgramount, agramount, aamount)
                            pagelines = pagelines + 10
                        End If
                        If Trim$(DGVAssets.Item(0, i).Value) <> "" Then
                            If CDec(.Item("AAmountcol", i).Value) > 0 Then
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            Else
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            End If
                            If Trim(.Item(0, i).Value).ToString.Length <= 42 Then
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 42 - Trim(.Item(0, i).Value).ToString.Length) & lineChar
                            Else
                                pagecontent = pagecontent & lineChar
                            End If
                        Else
                            pagecontent += "|" & DGVAssets.Item(0, i).Value & CurBalance.Replicate(" ", 42) & lineChar
                        End If

                        ' Asset ledger totals feed the same ltotsumcr and ltotsumdr as the
                        ' liability rows, so the closing line mixes both grids.
                        If CDec(.Item("ALedTotcol", i).Value) > 0 Then
                            If CStr(.Item("apluscol", i).Value) = "Cr" Then
                                pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("ALedTotcol", i).Value).ToString.Length) & .Item("ALedTotcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                ltotsumcr = ltotsumcr + CDec(.Item("ALedTotcol", i).Value)

                            ElseIf CStr(.Item("apluscol", i).Value) = "Dr" Then
                                pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("ALedTotcol", i).Value).ToString.Length) & .Item("ALedTotcol", i).Value & "|"
                                ltotsumdr = ltotsumdr + CDec(.Item("ALedTotcol", i).Value)
                            Else
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If
                        Else
                            ' Asset group amounts go to aamount when Cr and to agramount when Dr.
                            If CDec(.Item("AAmountcol", i).Value) > 0 Then
                                If CStr(.Item("agrppluscol", i).Value) = "Cr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("AAmountcol", i).Value).ToString.Length) & .Item("AAmountcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                    aamount = aamount + CDec(.Item("AAmountcol", i).Value)

                                ElseIf CStr(.Item("agrppluscol", i).Value) = "Dr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("AAmountcol", i).Value).ToString.Length) & .Item("AAmountcol", i).Value & "|"
                                    agramount = agramount + CDec(.Item("AAmountcol", i).Value)
                                Else
                                    pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                                End If
                            Else
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If

                        End If

                        pagecontent = pagecontent & vbNewLine

                        pagelines = pagelines + 1
                        If pagelines >= 55 Then
                            pagecontent = pagecontent & DayBookFooter(False, Lamount, lgramount, agramount, aamount)
                            pagelines = 0
                            pagecontent = pagecontent & vbNewPage
                        End If
                    End If
                Next
            End With
            ' Closing block: an 80-character rule, then a row with a blank name cell and the
            ' ledger Cr and Dr totals in the same column order as the rows above. FormatNumber
            ' with 2 decimals turns 1234.5 into 1,234.50 under a comma-grouping culture; at 8
            ' characters it gets 9 padding spaces.
            pagecontent = pagecontent & CurBalance.Replicate("=", 80) & vbNewLine
            pagecontent = pagecontent & "|" & CurBalance.Replicate(" ", 42) & "|" & CurBalance.Replicate(" ", 17 - (FormatNumber(ltotsumcr, 2).ToString.Length)) & FormatNumber(ltotsumcr, 2) & "|" & CurBalance.Replicate(" ", 17 - (FormatNumber(ltotsumdr, 2).ToString.Length)) & FormatNumber(ltotsumdr, 2) & "|" & vbNewLine
        ElseIf GroupControl2.Left = 496 Then
            With DGVAssets

                For i = 0 To (.RowCount - 2)
                    If CInt(.Item("ALedgerIDCol", i).Value) > 0 Then
                        If pagelines = 0 Then
                            pageno = pageno + 1
                            pagecontent = pagecontent & DayBookHeader(pageno, Lamount, lgramount, agramount, aamount)
                            pagelines = pagelines + 10
                        End If
                        If Trim$(DGVAssets.Item(0, i).Value) <> "" Then
                            If CDec(.Item("AAmountcol", i).Value) > 0 Then
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            Else
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            End If
                            If Trim(.Item(0, i).Value).ToString.Length <= 42 Then
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 42 - Trim(.Item(0, i).Value).ToString.Length) & lineChar
                            Else
                                pagecontent = pagecontent & lineChar
                            End If
                        Else
                            pagecontent += "|" & DGVAssets.Item(0, i).Value & CurBalance.Replicate(" ", 42) & lineChar
                        End If

                        If CDec(.Item("ALedTotcol", i).Value) > 0 Then
                            If CStr(.Item("apluscol", i).Value) = "Cr" Then
                                ' In this layout a Cr ledger total goes in the second amount
                                ' column and the first stays blank; the sum it feeds is unchanged.
                                pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("ALedTotcol", i).Value).ToString.Length) & .Item("ALedTotcol", i).Value & "|"
                                ltotsumcr = ltotsumcr + CDec(.Item("ALedTotcol", i).Value)

                            ElseIf CStr(.Item("apluscol", i).Value) = "Dr" Then
                                pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("ALedTotcol", i).Value).ToString.Length) & .Item("ALedTotcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                ltotsumdr = ltotsumdr + CDec(.Item("ALedTotcol", i).Value)
                            Else
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If
                        Else
                            If CDec(.Item("AAmountcol", i).Value) > 0 Then
                                If CStr(.Item("agrppluscol", i).Value) = "Cr" Then
                                    ' Group amounts use the same mirrored placement but still feed
                                    ' the same sums as in the other layout.
                                    pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("AAmountcol", i).Value).ToString.Length) & .Item("AAmountcol", i).Value & "|"
                                    aamount = aamount + CDec(.Item("AAmountcol", i).Value)

                                ElseIf CStr(.Item("agrppluscol", i).Value) = "Dr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("AAmountcol", i).Value).ToString.Length) & .Item("AAmountcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                    agramount = agramount + CDec(.Item("AAmountcol", i).Value)
                                Else
                                    pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                                End If
                            Else
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If

                        End If

                        pagecontent = pagecontent & vbNewLine
                        pagelines = pagelines + 1
                        ' Pagination is identical to the other layout, so page breaks fall after
                        ' the same number of qualifying rows.
                        If pagelines >= 55 Then
                            pagecontent = pagecontent & DayBookFooter(False, Lamount, lgramount, agramount, aamount)
                            pagelines = 0
                            pagecontent = pagecontent & vbNewPage
                        End If
                    End If
                Next
            End With

            ' Liabilities follow the assets on the shared counters, with the same mirrored
            ' columns.
            With DGVLiabilities

                For i = 0 To (.RowCount - 2)
                    If CInt(.Item("LLedgerIDCol", i).Value) > 0 Then
                        If pagelines = 0 Then
                            pageno = pageno + 1
                            pagecontent = pagecontent & DayBookHeader(pageno, Lamount, lgramount, agramount, aamount)
                            pagelines = pagelines + 10
                        End If
                        If Trim$(.Item(0, i).Value) <> "" Then
                            If CDec(.Item("LAmountcol", i).Value) > 0 Then
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            Else
                                pagecontent = pagecontent & "|" & Strings.Left(Trim(.Item(0, i).Value), 42)
                            End If
                            If Trim(.Item(0, i).Value).ToString.Length <= 42 Then
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 42 - Trim(.Item(0, i).Value).ToString.Length) & lineChar
                            Else
                                pagecontent = pagecontent & lineChar
                            End If
                        Else
                            pagecontent += "|" & .Item(0, i).Value & CurBalance.Replicate(" ", 42) & lineChar
                        End If

                        If CDec(.Item("LLedTotcol", i).Value) > 0 Then
                            If CStr(.Item("lpluscol", i).Value) = "Cr" Then
                                pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("LLedTotcol", i).Value).ToString.Length) & .Item("LLedTotcol", i).Value & "|"
                                ltotsumcr = ltotsumcr + CDec(.Item("LLedTotcol", i).Value)

                            ElseIf CStr(.Item("lpluscol", i).Value) = "Dr" Then
                                ' A Dr ledger total goes in the first amount column here, the
                                ' reverse of the liabilities-first layout.
                                pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("LLedTotcol", i).Value).ToString.Length) & .Item("LLedTotcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                ltotsumdr = ltotsumdr + CDec(.Item("LLedTotcol", i).Value)
                            Else
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If
                        Else
                            If CDec(.Item("LAmountcol", i).Value) > 0 Then
                                If CStr(.Item("lgrppluscol", i).Value) = "Cr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17 - Trim(.Item("LAmountcol", i).Value).ToString.Length) & .Item("LAmountcol", i).Value & "|"
                                    lgramount = lgramount + CDec(.Item("LAmountcol", i).Value)

                                ElseIf CStr(.Item("lgrppluscol", i).Value) = "Dr" Then
                                    pagecontent += CurBalance.Replicate(" ", 17 - Trim(.Item("LAmountcol", i).Value).ToString.Length) & .Item("LAmountcol", i).Value & "|" & CurBalance.Replicate(" ", 17) & "|"
                                    Lamount = Lamount + CDec(.Item("LAmountcol", i).Value)
                                Else
                                    pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                                End If
                            Else
                                pagecontent = pagecontent & CurBalance.Replicate(" ", 17) & "|" & CurBalance.Replicate(" ", 17) & "|"
                            End If

                        End If

                        pagecontent = pagecontent & vbNewLine
                        pagelines = pagelines + 1
                        If pagelines >= 55 Then
                            pagecontent = pagecontent & DayBookFooter(False, Lamount, lgramount, agramount, aamount)
                            pagelines = 0
                            pagecontent = pagecontent & vbNewPage
                        End If
                    End If
                Next
            End With
            pagecontent = pagecontent & CurBalance.Replicate("=", 80) & vbNewLine
            ' The totals row mirrors the column order too: Dr total first, Cr total second.
            pagecontent = pagecontent & "|" & CurBalance.Replicate(" ", 42) & "|" & CurBalance.Replicate(" ", 17 - (FormatNumber(ltotsumdr, 2).ToString.Length)) & FormatNumber(ltotsumdr, 2) & "|" & CurBalance.Replicate(" ", 17 - (FormatNumber(ltotsumcr, 2).ToString.Length)) & FormatNumber(ltotsumcr, 2) & "|" & vbNewLine
        End If

        ' The final rule closes the report. The last page ends with this rule and the totals block
        ' rather than a DayBookFooter call, because a footer is only written when a page fills.
        pagecontent = pagecontent & CurBalance.Replicate("=", 80) & vbNewLine
        ' The text box shows the whole report, and the file receives exactly this text.
        TextBox1.Text = pagecontent
        ' A StreamWriter opened with only a path replaces any earlier BLSheet.txt in the temp
        ' folder. WriteLine adds one more line break after the report's own last one.
        OStream = New StreamWriter(Path.Combine(Path.GetTempPath(), "BLSheet.txt"))
        OStream.WriteLine(TextBox1.Text)
        OStream.Close()

    End Sub

End Class
