' Builds a fixed-layout plain-text sales bill for one bill ID, and handles keys, godown lookup and
' row order on the sale entry form. GenerateSCASalesBill clears TextBox1, TextBox2 and the shared
' PStr field. It then reads SalesBillMain, salesbillDetail joined to itemmaster, and salesbillsub.
' It appends lines to PStr in a set order: header, customer block, items, subtotal, ledger lines,
' padding, total and amount in words. It finally copies PStr into TextBox2. The key handlers move
' focus on Enter or Tab, the godown lookup fills the current DataGridView1 row, and three buttons
' insert or reorder DataGridView2 rows.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Data
Imports System.Data.Sql
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.windows.forms
Imports DevExpress.XtraEditors

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The header reader stays open for the whole method because later steps still read its fields
    ''' after the item and ledger queries run. These fields are subtotal, roff, remarks and
    ''' billamount. When no header row exists, nothing is appended and TextBox2 ends up empty.
    ''' </summary>
    Private Sub GenerateSCASalesBill(ByVal ExSalesBillID As Integer)
        Dim MyConStr As String
        '***bill heading
        Dim LenBillAmt As Integer = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' PStr is the only output buffer, so it is reset here to keep text from a previous bill
        ' out of this one.
        PStr = ""

        '***bill body
        MyConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using myCon1 As New SqlConnection(MyConStr)
            '---main details
            myCon1.Open()
            Dim MyDataRead1 As SqlDataReader
            Dim MyComm1 As SqlCommand
            Dim MyQuery1 As String = ""

            MyQuery1 = "SELECT * FROM SalesBillMain WHERE SalesBillID=" & ExSalesBillID
            MyComm1 = New SqlCommand(MyQuery1, myCon1)
            MyDataRead1 = MyComm1.ExecuteReader(CommandBehavior.CloseConnection)
            If MyDataRead1.HasRows Then
                With MyDataRead1
                    .Read()
                    '----1234567890u34567890u34567890u345678901234567890u234567890u23456789012345678901234567890u234567890123456
                    '----1         2         3         4         5         6         7         8         9         10        11         12        13        14        15
                    '****header
                    PStr = PStr + vbNewLine
                    ' Together with the line above, ten blank lines move the bill number and date
                    ' down to a fixed vertical position.
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    ' The line starts with an escape character followed by E, a printer control
                    ' sequence, then 52 blank columns. Next comes the bill reference number, with
                    ' no decimals and no digit grouping, in a 15-wide field, then the sale date as
                    ' dd/MM/yyyy in a 12-wide field.
                    PStr = PStr + Chr(27) + "E" + FT(1, " ", 52) + FT(1, FormatNumber(MyDataRead1("salesbillrefno"), 0, , , TriState.False), 15) + FT(1, Format(MyDataRead1("salesdate"), "dd/MM/yyyy"), 12) + vbNewLine

                    ' The customer's print name comes from GetPrintName, indented 7 spaces in a
                    ' 50-wide field.
                    PStr = PStr + "       " + FT(1, GetPrintName(MyDataRead1("customerid")), 50) + vbNewLine
                    ' The PO text is "manpo / podate". When either part is non-blank, its first 25
                    ' characters go at the end of the street line.
                    If Trim(MyDataRead1("manpo")) <> "" Or Trim(MyDataRead1("podate")) <> "" Then
                        PStr = PStr + "       " + FT(1, MyDataRead1("street"), 48) + Microsoft.VisualBasic.Left(MyDataRead1("manpo") & " / " & MyDataRead1("podate"), 25) + vbNewLine
                    Else
                        PStr = PStr + "       " + FT(1, MyDataRead1("street"), 48) + vbNewLine
                    End If
                    Dim LenBillAmt1 As Integer
                    ' Overflow is measured on the untrimmed combined text, so the separator alone
                    ' counts 3 characters. Example: a 32-character text prints 25 characters on
                    ' the street line and the last 7 on the area line.
                    LenBillAmt1 = Len(MyDataRead1("manpo") & " / " & MyDataRead1("podate"))
                    If LenBillAmt1 > 25 Then
                        PStr = PStr + "       " + FT(1, MyDataRead1("area"), 48) + FT(1, Microsoft.VisualBasic.Right(MyDataRead1("manpo") & " / " & MyDataRead1("podate"), LenBillAmt1 - 25), 25) + vbNewLine
                    Else
                        PStr = PStr + "       " + FT(1, MyDataRead1("area"), 48) + vbNewLine
                    End If

                    ' The mandc / dcdate text follows the same 25-character split, starting on the
                    ' place and pincode line.
                    If Trim(MyDataRead1("mandc")) <> "" Or Trim(MyDataRead1("dcdate")) <> "" Then
                        PStr = PStr + "       " + FT(1, MyDataRead1("place") & " " & MyDataRead1("pincode"), 48) + Microsoft.VisualBasic.Left(MyDataRead1("mandc") & " / " & MyDataRead1("dcdate"), 25) + vbNewLine
                    Else
                        PStr = PStr + "       " + FT(1, MyDataRead1("place") & " " & MyDataRead1("pincode"), 48) + vbNewLine
                    End If

                    Dim LenBillAmt2 As Integer
                    LenBillAmt2 = Len(MyDataRead1("mandc") & " / " & MyDataRead1("dcdate"))

                    ' An overflowing mandc text gets its own line after 55 leading spaces (7 plus
                    ' a 48-wide blank). Otherwise a blank line is printed, so the header always
                    ' has the same number of lines.
                    If LenBillAmt2 > 25 Then
                        PStr = PStr + "       " + FT(1, " ", 48) + FT(1, Microsoft.VisualBasic.Right(MyDataRead1("mandc") & " / " & MyDataRead1("dcdate"), LenBillAmt2 - 25), 25) + vbNewLine
                    Else
                        PStr = PStr + vbNewLine
                    End If

                    ' receiptno / lrdate is printed after 57 spaces only when receiptno is
                    ' non-blank. Otherwise a blank line keeps the following lines in place.
                    If Trim(MyDataRead1("receiptno")) <> "" Then
                        '----1234567890u34567890u34567890u345678901234567890u234567890u23456789012345678901234567890u234567890123456
                        '----1         2         3         4         5         6         7         8         9         10        11         12        13        14        15
                        PStr += FT(1, " ", 57) & MyDataRead1("receiptno") & " / " & MyDataRead1("lrdate") & vbNewLine
                    Else
                        PStr = PStr + vbNewLine
                    End If

                    ' One blank line comes first. Then comes the customer's TIN (28 wide) and CST
                    ' (22 wide) from GetPartyTIN and GetPartyCST, followed by the transport name.
                    PStr = PStr + vbNewLine
                    '----1234567890123456    1234567890123456     1234567890u2345678901235679012345
                    '----1         2         3         4         5         6         7         8
                    PStr += "        " + FT(1, GetPartyTIN(MyDataRead1("customerid")), 28) + FT(1, GetPartyCST(MyDataRead1("customerid")), 22) & MyDataRead1("transportname") & vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine

                    '---Item Details
                    Dim LineCount As Integer = 0
                    ' Item lines come from salesbillDetail inner-joined to itemmaster on itemid,
                    ' so a detail row with no matching itemmaster row is not printed. ORDER BY
                    ' slno keeps the entry order.
                    Dim Myitem As SqlCommand = New SqlCommand("SELECT salesbillDetail.itemname, salesbillDetail.qty, salesbillDetail.price, salesbillDetail.amount, itemmaster.manufacturer, salesbilldetail.itemcode, Salesbilldetail.dis FROM salesbillDetail INNER JOIN itemmaster ON salesbilldetail.itemid=itemmaster.itemid WHERE salesbilldetail.salesbillid=" & ExSalesBillID & " ORDER BY salesbilldetail.slno", myCon1)

                    Dim MyItemReader As SqlDataReader = Myitem.ExecuteReader(CommandBehavior.CloseConnection)
                    With MyItemReader
                        If MyItemReader.HasRows Then
                            Dim i As Integer
                            i = 1
                            Do While MyItemReader.Read()
                                ' The 8-wide discount column is filled only when dis is above
                                ' zero. Otherwise 8 blanks keep price and amount aligned. The
                                ' serial i starts at 1, and LineCount counts each printed item.
                                If CDec(MyItemReader("dis")) > 0 Then
                                    '1234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
                                    '          1         2         3         4         5         6         7         8         9         10        11        12        13        14        15        16        17        18        19        20        21        22        23        24        25        26        27        28        29
                                    PStr = PStr + "   " + FT(1, Format(i, 0), 4) + "  " + FT(1, MyItemReader("itemcode") & " " & MyItemReader("manufacturer"), 31) + FT(3, FormatNumber(MyItemReader("qty"), 0), 6) + "  " + FT(3, FormatNumber(MyItemReader("price"), 2), 9) + FT(3, FormatNumber(.Item("dis"), 2), 8) + FT(3, FormatNumber(MyItemReader("amount"), 2), 13) + vbNewLine
                                Else
                                    PStr = PStr + "   " + FT(1, Format(i, 0), 4) + "  " + FT(1, MyItemReader("itemcode") & " " & MyItemReader("manufacturer"), 31) + FT(3, FormatNumber(MyItemReader("qty"), 0), 6) + "  " + FT(3, FormatNumber(MyItemReader("price"), 2), 9) + FT(3, " ", 8) + FT(3, FormatNumber(MyItemReader("amount"), 2), 13) + vbNewLine
                                End If
                                i = i + 1
                                LineCount = LineCount + 1
                            Loop
                        End If
                    End With
                    '---Sub Total
                    PStr = PStr + FT(1, " ", 40) + FT(1, "--------------------------------------", 38) + vbNewLine
                    LineCount = LineCount + 1
                    ' Sub Total prints the stored subtotal column of the header row, not a sum of
                    ' the printed amounts. The dashed rule, this line and the blank line add 3 to
                    ' LineCount.
                    PStr = PStr + FT(3, "Sub Total", 40) + FT(1, " ", 25) + FT(3, FormatNumber(MyDataRead1("subtotal"), 2), 13) + vbNewLine
                    LineCount = LineCount + 1
                    PStr = PStr + vbNewLine
                    LineCount = LineCount + 1
                    '---SubBill Ledger

                    Dim RoffFirst As Boolean = False
                    Myitem = New SqlCommand("SELECT * FROM salesbillsub WHERE salesbillid=" & ExSalesBillID & " ORDER BY slno", myCon1)
                    MyItemReader = Myitem.ExecuteReader(CommandBehavior.CloseConnection)
                    If MyItemReader.HasRows Then
                        Do While MyItemReader.Read()
                            ' RoffFirst adds the header's roff value to the first ledger line
                            ' only. Example: a first ledger amount of 100.00 with roff 0.40 prints
                            ' as 100.40, and later lines print their own amount. With no ledger
                            ' rows, roff is not printed anywhere.
                            If RoffFirst = False Then
                                If CDec(MyDataRead1("roff")) <> 0 Then
                                    PStr = PStr + FT(3, MyItemReader("ledgername"), 40) + FT(1, " ", 25) + FT(3, FormatNumber(MyItemReader("amount") + MyDataRead1("roff"), 2), 13) + vbNewLine
                                    LineCount = LineCount + 1
                                Else
                                    PStr = PStr + FT(3, MyItemReader("ledgername"), 40) + FT(1, " ", 25) + FT(3, FormatNumber(MyItemReader("amount"), 2), 13) + vbNewLine
                                    LineCount = LineCount + 1
                                End If
                                RoffFirst = True
                            Else
                                PStr = PStr + FT(3, MyItemReader("ledgername"), 40) + FT(1, " ", 25) + FT(3, FormatNumber(MyItemReader("amount"), 2), 13) + vbNewLine
                                LineCount = LineCount + 1
                            End If
                        Loop
                    End If
                    ' Pads the body so the total lands at a fixed position. The loop runs from
                    ' LineCount to 30 inclusive, so 10 counted lines gives 21 blank lines. At 31
                    ' or more nothing is added, and the total moves down.
                    For i As Integer = LineCount To 30
                        PStr = PStr + vbNewLine
                        LineCount = LineCount + 1
                    Next
                    ' Remarks are printed after 13 spaces in a 52-wide field, followed by the bill
                    ' amount in a 13-wide field.
                    PStr = PStr + FT(1, " ", 13) + FT(1, MyDataRead1("remarks"), 52) + FT(3, FormatNumber(MyDataRead1("billamount"), 2), 13) + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    ' The upper-cased amount in words is split at 45 characters. A 60-character
                    ' text prints 45 characters on the first line and the last 15 on a second
                    ' line. At 45 or fewer, only one line is printed. AmtInWord is called again
                    ' for each piece with the same arguments.
                    LenBillAmt = Len(UCase(AmtInWord(MyDataRead1("billamount"), False)))
                    PStr = PStr + CurBalance.Replicate(" ", 8) + FT(1, Microsoft.VisualBasic.Left(UCase(AmtInWord(MyDataRead1("billamount"), False)), 45), 45) + vbNewLine
                    If LenBillAmt > 45 Then
                        PStr = PStr + CurBalance.Replicate(" ", 8) + FT(1, Microsoft.VisualBasic.Right(UCase(AmtInWord(MyDataRead1("billamount"), False)), LenBillAmt - 45), 45) + vbNewLine
                    End If
                    ' Twelve trailing blank lines complete the page.
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                    PStr = PStr + vbNewLine
                End With
            End If
        End Using
        ' Runs after the Using block, so TextBox2 gets whatever PStr holds, including an empty
        ' string when no header row was found.
        TextBox2.Text = PStr
    End Sub

    ''' <summary>
    ''' Enter or Tab in TextEdit31 moves focus to ComboBoxEdit7.
    ''' </summary>
    Private Sub TextEdit31_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit31.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Val turns non-numeric text into 0, so only a negative number is rejected. It is reset to 0
    ''' and focus stays; anything else moves on to TextEdit33.
    ''' </summary>
    Private Sub TextEdit32_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit32.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit32.Text) < 0 Then
                TextEdit32.Text = 0
                TextEdit32.Focus()
            Else
                TextEdit33.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as TextEdit32: a negative value is reset to 0 and focus stays. Otherwise focus
    ''' goes to TextEdit12.
    ''' </summary>
    Private Sub TextEdit33_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit33.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit33.Text) < 0 Then

                TextEdit33.Text = 0
                TextEdit33.Focus()
            Else
                TextEdit12.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A negative sub-unit count is reported in the status strip and a message box, reset to "0",
    ''' and Timer1 is switched on. A blank entry becomes 0. The value is then stored in subunitcol
    ''' of the current DataGridView1 row, and the cursor moves to qtyCol of that row.
    ''' </summary>
    Private Sub TextEdit34_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit34.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit34.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type NUMBER OF SUB UNIT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type NUMBER OF SUB UNIT..!!", "SUB UNIT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit34.Text = "0"
                TextEdit34.Focus()
            Else
                If Trim(TextEdit34.Text) = "" Then
                    TextEdit34.Text = 0
                End If
                With DataGridView1
                    .Item("subunitcol", .CurrentRow.Index).Value = TextEdit34.Text
                    .CurrentCell = .Item("qtyCol", .CurrentRow.Index)
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab on RadioGroup1 moves focus to SimpleButton8.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for that character and the
    ''' current text.
    ''' </summary>
    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    ''' <summary>
    ''' Every text change shows the godown grid and refills GodownMast for MyCompanyID. A blank box
    ''' loads the full list; otherwise FillByGodownLike is called with the typed text. Load errors
    ''' are shown in a message box and not rethrown.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab copies the highlighted godown's name and id into the current DataGridView1 row,
    ''' then picks the next cell by unit type. Multiple goes to qtyunitcol. Single goes to freecol
    ''' when CSInvUseDealerOpt is on, else pricecol. Any other unit type leaves the current cell.
    ''' Setting ComboBoxEdit21.Text fires its TextChanged handler, which makes the grid visible
    ''' again, so the grid is hidden only afterwards.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    If CSInvUseDealerOpt = True Then
                        .CurrentCell = .Item("freecol", .CurrentRow.Index)
                    Else
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If
                End If
                GroupControl4.Visible = False
                GodownMastDataGridView.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Moves the current DataGridView2 row down one place by removing it and reinserting it one
    ''' index later, so row 2 goes to index 3. A row at index RowCount - 1 or higher is not moved.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            If .CurrentRow.Index >= 0 And .CurrentRow.Index < .RowCount - 1 And .RowCount > 1 Then
                Dim rownumber As Integer
                Dim rowvalue As DataGridViewRow
                rownumber = DataGridView2.CurrentCell.RowIndex
                rowvalue = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(rowvalue)
                DataGridView2.Rows.Insert(rownumber + 1, rowvalue)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Inserts one empty row into DataGridView2. The row is appended when the grid is empty, placed
    ''' at the top when the cursor is on row 0, and otherwise placed at the current row's index. The
    ''' cursor then goes to addlesscol of the row above the current one.
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            If .RowCount = 0 Then
                .Rows.Add()
            Else
                If .CurrentRow.Index = 0 Then
                    .Rows.Insert(0, 1)
                    .CurrentCell = .Item("addlesscol", 0)
                Else
                    .Rows.Insert(.CurrentRow.Index, 1)
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the current row up one place: row 3 is removed and reinserted at index 2. Row 0 is
    ''' never moved.
    ''' </summary>
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            If .CurrentRow.Index >= 1 And .RowCount > 1 Then
                Dim rownumber As Integer
                Dim rowvalue As DataGridViewRow
                rownumber = DataGridView2.CurrentCell.RowIndex
                rowvalue = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(rowvalue)
                DataGridView2.Rows.Insert(rownumber - 1, rowvalue)
            End If
        End With
    End Sub
End Class
