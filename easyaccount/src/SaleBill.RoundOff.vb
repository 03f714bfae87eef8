' Handles the sale bill's extra-charge rows, its round-off amount and its totals, and answers two
' database questions the bill form asks. Both extra-charge loops read DataGridView2, adding "Add"
' rows and subtracting "Less" rows. The round-off handlers combine that with the item amounts in
' DataGridView1 and write the totals to Label2 and Label1. TextEdit25 is the amount editor for a
' DataGridView2 row, and TextEdit17 holds the round-off. The two query functions each open their
' own connection from the MyConnectionString app setting.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region "SaleBill Basic Event"
    ''' <summary>
    ''' Returns the Label2 amount plus the net of the extra-charge rows above RowIndex. With
    ''' RowIndex 0 the loop never runs and the Label2 value comes back unchanged. Rows whose
    ''' addlesscol is neither "Add" nor "Less" are skipped.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer, ByVal TaxPer As Decimal) As Decimal
        Dim PreRowAmtTotal As Decimal
        Dim I As Integer
        Dim DetailsDGV As DataGridView
        If TaxPer > 0 Then
            DetailsDGV = DataGridView1    'DGVOthercharges
            DetailsDGV = Nothing
        End If
        ' Label2's text is converted implicitly to Decimal, so it must hold a numeric string when
        ' this runs.
        PreRowAmtTotal = Label2.Text 'TotalAmount.Text

        With DataGridView2
            For I = 0 To RowIndex - 1
                If .Item("addlesscol", I).Value = "Add" Then
                    PreRowAmtTotal = PreRowAmtTotal + CDec(.Item("amountcol1", I).Value)
                ElseIf .Item("addlesscol", I).Value = "Less" Then
                    PreRowAmtTotal = PreRowAmtTotal - CDec(.Item("amountcol1", I).Value)
                End If
            Next
        End With
        Return PreRowAmtTotal
    End Function
    Private Sub TextEdit25_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Zero, negative or non-numeric entries are refused: Val gives 0 for text it cannot
            ' parse. The status label names the charge from the current row's detailscol.
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                ' Stores the typed amount into the current charge row and recalculates through
                ' TotalCalc before the cursor moves on.
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                Call TotalCalc()

                With DataGridView2

                    ' Adds a blank row when the last row was just filled, so the move to the next
                    ' row below always has a target.
                    If .CurrentRow.Index = .RowCount - 1 Then

                        .Rows.Add()

                    End If


                    ' Sends the cursor to the next row's add/less column, ready for the next
                    ' charge.
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)

                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

        End If


    End Sub
    Private Sub TextEdit25_Validating( _
    ByVal sender As Object, _
    ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        ' Keeps focus in the amount editor while its value is zero or less, matching the check in
        ' TextEdit25_KeyDown.
        If Val(TextEdit25.Text) <= 0 Then

            e.Cancel = True
            TextEdit25.Focus()

        End If

    End Sub
    Private Sub TextEdit17_GotFocus( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        ' Nothing is recalculated while DGVLoad is True.
        If DGVLoad = False Then

            Dim Total As Decimal
            Dim I As Integer
            Dim OtherChar As Decimal
            Dim TotalRndOff As Decimal
            Dim RoundOff As Decimal
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)
            Total = 0
            OtherChar = 0

            ' Item total from DataGridView1, shown in Label2 before charges are applied.
            For I = 0 To DataGridView1.RowCount - 1
                Total = Total + DataGridView1.Item("amountcol", I).Value
            Next

            Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, Total)
            If DataGridView2.RowCount > 0 Then

                For I = 0 To DataGridView2.RowCount - 1
                    If DataGridView2.Item("addlessCol", I).Value = "Add" Then
                        OtherChar = OtherChar + CDec(DataGridView2.Item("amountcol1", I).Value)
                    ElseIf DataGridView2.Item("addlesscol", I).Value = "Less" Then
                        OtherChar = OtherChar - CDec(DataGridView2.Item("amountcol1", I).Value)
                    End If
                Next

            End If

            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, Total + OtherChar)

            RoundOff = 0
            TotalRndOff = 0
            ' Works in paise: the remainder of the amount times 100, Mod 100, is the fractional
            ' part. For example, 1234.37 gives 123437 and a remainder of 37, so the round-off is
            ' -0.37 and the total becomes 1234.00.
            TotalRndOff = (Total + OtherChar) * 100 'TotalAmount.Text
            RoundOff = TotalRndOff Mod 100

            ' A remainder of exactly 50 rounds down. A larger remainder rounds up: 1234.68 gives
            ' 68, so the round-off is (100-68)/100 = 0.32 and the total becomes 1235.00. For
            ' negative totals Mod returns a negative remainder, so -12.30 gives +0.30.
            If RoundOff <= Val(50) Then
                TextEdit17.Text = FormatNumber((RoundOff / 100) * (-1), 2)
            ElseIf RoundOff > Val(50) Then
                TextEdit17.Text = FormatNumber((100 - RoundOff) / 100, 2)
            End If


            ' The grand total in Label1 includes the round-off just computed.
            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, Total + OtherChar + CDec(TextEdit17.Text))

        End If
    End Sub

    Private Sub TextEdit17_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown

        ' Recomputes the totals using whatever round-off the user typed instead of the suggested
        ' one, then returns to the first tab page.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim I As Integer
            Dim OtherChar, Total As Decimal
            Total = 0
            OtherChar = 0

            For I = 0 To DataGridView1.RowCount - 1
                Total = Total + DataGridView1.Item("amountcol", I).Value
            Next

            Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, Total)
            If DataGridView2.RowCount > 0 Then

                For I = 0 To DataGridView2.RowCount - 1
                    If DataGridView2.Item("addlessCol", I).Value = "Add" Then
                        OtherChar = OtherChar + CDec(DataGridView2.Item("amountcol1", I).Value)
                    ElseIf DataGridView2.Item("addlesscol", I).Value = "Less" Then
                        OtherChar = OtherChar - CDec(DataGridView2.Item("amountcol1", I).Value)
                    End If
                Next

            End If

            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, Total + OtherChar + CDec(TextEdit17.Text))

            XtraTabControl1.SelectedTabPageIndex = 0
            ComboBoxEdit18.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Reads the salesagent flag of the current company from compmast. When no row matches, control
    ''' leaves without a Return, so the function yields Boolean's default, False.
    ''' </summary>
    Private Function IsSalesAgentAccount() As Boolean
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MyCommand As New SqlCommand("SELECT salesagent FROM compmast WHERE compid=@compid", MyConnection)
            MyCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)

            ' CloseConnection ties the connection's closing to the reader.
            Dim dr As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With dr

                If .HasRows Then

                    .Read()

                    Return CBool(.Item("salesagent"))
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Reports whether a bill number is already used for the current company and accounting year,
    ''' ignoring rows marked as other bills.
    ''' </summary>
    Private Function IsNextSalesBillNoFound(ByVal ExSalesBillNo As Integer) As Boolean
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim strsql As String = ""
            ' SeparateCashBillNo limits the check to credit bills, so cash bills keep their own
            ' sequence. Without IsSingleNumberSystem, the voucher name in ComboBoxEdit11 is also
            ' matched, giving each voucher its own numbering.
            If Not SeparateCashBillNo Then
                If Not IsSingleNumberSystem Then
                    strsql = "SELECT Salesbillrefno FROM Salesbillmain WHERE salesbillrefno=@billno and isotherbill='False' and salesvname =@vname and CompID =@compid and year=@year ORDER BY Salesbillrefno DESC"
                Else
                    strsql = "SELECT Salesbillrefno FROM Salesbillmain WHERE salesbillrefno=@billno and isotherbill='False' and CompID =@compid and year=@year ORDER BY Salesbillrefno DESC"
                End If
            Else
                If Not IsSingleNumberSystem Then
                    strsql = "SELECT Salesbillrefno FROM Salesbillmain WHERE salesbillrefno=@billno and creditcash='" & "Credit Bill" & "' and isotherbill='False' and salesvname =@vname and CompID =@compid and year=@year ORDER BY Salesbillrefno DESC"
                Else
                    strsql = "SELECT Salesbillrefno FROM Salesbillmain WHERE salesbillrefno=@billno and creditcash='" & "Credit Bill" & "' and isotherbill='False' and CompID =@compid and year=@year ORDER BY Salesbillrefno DESC"
                End If
            End If

            Dim MyCommand As New SqlCommand(strsql, MyConnection)
            MyCommand.Parameters.AddWithValue("@billno", ExSalesBillNo)
            ' @vname is always added. Only the two queries without the single-number system
            ' reference it.
            MyCommand.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            MyCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' The year is passed as a string.
            MyCommand.Parameters.AddWithValue("@year", CStr(CompSetModule.CurAcYear))

            Dim dr As SqlDataReader = MyCommand.ExecuteReader

            If dr.HasRows Then
                dr.Read()
                Return True
            Else
                Return False
            End If
        End Using
    End Function

#End Region
End Class
