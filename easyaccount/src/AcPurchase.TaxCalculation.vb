' Purchase voucher helpers that turn percentage inputs into tax and duty amounts, check those
' inputs, and post the totals into the entry grid. Enter or Tab on a rate box recalculates its
' label chain and moves focus on, so the chain runs from the duty pickers to the rate boxes and
' then to debit cell 4 of DataGridView1. Both the tax panel and the excise panel write to that
' same cell, so whichever panel was confirmed last sets its value. The rest of the file toggles
' Dr/Cr on grid rows, loads voucher names and purchase listings from SQL Server, and resets the
' form.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each label is computed from earlier ones, read back from their text, so the order of these
    ''' lines matters. Example: Label4=1000, TextEdit5=10 gives Label5=100; with TextEdit6=50,
    ''' Label6=850; rates 12, 2 and 1 give 102, 17 and 8.5; Label10 is their sum, 127.5. Each label
    ''' shows whatever text GeneralSetting.GetLabelAlign returns for its value.
    ''' </summary>
    Private Function GetSTCalculation()
        Label5.Text = GeneralSetting.GetLabelAlign(Label5, Label5.Left, Label5.Width, CDec(Label4.Text) / 100 * (CDec(TextEdit5.Text)))
        Label6.Text = GeneralSetting.GetLabelAlign(Label6, Label6.Left, Label6.Width, CDec(Label4.Text) - CDec(Label5.Text) - CDec(TextEdit6.Text))
        Label7.Text = GeneralSetting.GetLabelAlign(Label7, Label7.Left, Label7.Width, CDec(Label6.Text) / 100 * (CDec(TextEdit7.Text)))
        Label8.Text = GeneralSetting.GetLabelAlign(Label8, Label8.Left, Label8.Width, CDec(Label6.Text) / 100 * (CDec(TextEdit8.Text)))
        Label9.Text = GeneralSetting.GetLabelAlign(Label9, Label9.Left, Label9.Width, CDec(Label6.Text) / 100 * (CDec(TextEdit9.Text)))
        Label10.Text = GeneralSetting.GetLabelAlign(Label10, Label10.Left, Label10.Width, CDec(Label7.Text) + CDec(Label8.Text) + CDec(Label9.Text))
        Return Nothing
    End Function
    ''' <summary>
    ''' Four rates, in TextEdit13 down to TextEdit10, are each applied to Label14's value, and
    ''' Label13 adds up the results. Example: Label14=500 with rates 16 and 4 and two zero rates
    ''' gives 80, 20, 0 and 0, so Label13 shows 100.
    ''' </summary>
    Private Function GetExciseCalculation()
        Label15.Text = GeneralSetting.GetLabelAlign(Label15, Label15.Left, Label15.Width, CDec(Label14.Text) / 100 * (CDec(TextEdit13.Text)))
        Label16.Text = GeneralSetting.GetLabelAlign(Label16, Label16.Left, Label16.Width, CDec(Label14.Text) / 100 * (CDec(TextEdit12.Text)))
        Label17.Text = GeneralSetting.GetLabelAlign(Label17, Label17.Left, Label17.Width, CDec(Label14.Text) / 100 * (CDec(TextEdit11.Text)))
        Label18.Text = GeneralSetting.GetLabelAlign(Label18, Label18.Left, Label18.Width, CDec(Label14.Text) / 100 * (CDec(TextEdit10.Text)))
        Label13.Text = GeneralSetting.GetLabelAlign(Label13, Label13.Left, Label13.Width, CDec(Label15.Text) + CDec(Label16.Text) + CDec(Label17.Text) + CDec(Label18.Text))
        Return Nothing
    End Function


    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating


        ' Or evaluates both sides, which does no harm here because Val returns 0 for text it
        ' cannot read. Cancelling keeps focus in the box until it holds a number that is zero or
        ' more.
        If Not IsNumeric(TextEdit5.Text) Or Val(TextEdit5.Text) < 0 Then
            e.Cancel = True
            TextEdit5.Focus()
        End If

    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        ' Tab reaches this handler because ProcessDialogKey swallows the normal Tab focus move.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit6.Text) Then
                ToolStripStatusLabel1.Text = "Please Type EXPENSE AMOUNT..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit6, "Please Type EXPENSE AMOUNT..!!")
                MessageBox.Show("Please Type EXPENSE AMOUNT..!!", "EXPENSE AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            ElseIf Val(TextEdit6.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type EXPENSE AMOUNT..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit6, "Please Type EXPENSE AMOUNT..!!")
                MessageBox.Show("Please Type EXPENSE AMOUNT..!!", "EXPENSE AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            Else
                ' The amount is rounded to two decimals before the labels read it, so the totals
                ' use the figure the user sees.
                TextEdit6.Text = FormatNumber(TextEdit6.Text, 2)
                GetSTCalculation()
                ' The tax total goes into debit cell 4, which the excise panel also writes to. The
                ' panel is then hidden and focus moves to that cell.
                Me.DataGridView1.Item("debitcol", 4).Value = Format(Label10.Text, 2)
                DataGridView1.CurrentCell = DataGridView1.Item("debitcol", 4)
                GroupControl3.Visible = False
                Timer1.Enabled = True
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        If Not IsNumeric(TextEdit6.Text) Or Val(TextEdit6.Text) < 0 Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit13.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Picking a duty loads its default rate into TextEdit13: 16 for basic or additional excise
        ' duty, 4 for special excise duty, 25 for basic customs duty. Any other text leaves the
        ' rate as it was.
        If ComboBoxEdit2.Text = "Basic Excise Duty" Then
            TextEdit13.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit2.Text = "Additional Excise Duty" Then
            TextEdit13.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit2.Text = "Special Excise Duty" Then
            TextEdit13.Text = Format(4, CSGenDecNos)
        ElseIf ComboBoxEdit2.Text = "Basic Customs Duty" Then
            TextEdit13.Text = Format(25, CSGenDecNos)
        End If
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ' The list is rebuilt each time the box gets focus, and its text is reset to None, so an
        ' earlier second-duty choice is dropped.
        With ComboBoxEdit3
            .Properties.Items.Clear()
            .Properties.Items.Add("Basic Excise Duty")
            .Properties.Items.Add("Additional Excise Duty")
            .Properties.Items.Add("Special Excise Duty")
            .Properties.Items.Add("Basic Customs Duty")
            .Properties.Items.Add("None")
            .Text = "None"
        End With
        ' The first duty's name is taken out of this list, so the same duty cannot be picked
        ' twice.
        ComboBoxEdit3.Properties.Items.Remove(ComboBoxEdit2.Text)
    End Sub

    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit12.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' The first duty is removed again here in case ComboBoxEdit2 changed after this list was
        ' built.
        ComboBoxEdit3.Properties.Items.Remove(ComboBoxEdit2.Text)

        ' The rate mapping matches ComboBoxEdit2's. None matches no branch and leaves TextEdit12
        ' as it was.
        If ComboBoxEdit3.Text = "Basic Excise Duty" Then
            TextEdit12.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit3.Text = "Additional Excise Duty" Then
            TextEdit12.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit3.Text = "Special Excise Duty" Then
            TextEdit12.Text = Format(4, CSGenDecNos)
        ElseIf ComboBoxEdit3.Text = "Basic Customs Duty" Then
            TextEdit12.Text = Format(25, CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit13.Text) Then
                ' The prompt names the duty chosen in ComboBoxEdit2, so the message follows that
                ' selection.
                ToolStripStatusLabel1.Text = "Please Type " + ComboBoxEdit2.Text + " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit13, "Please Type " + ComboBoxEdit2.Text + " %..!!")
                MessageBox.Show("Please Type " + ComboBoxEdit2.Text + " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit13.Focus()
            ElseIf Val(TextEdit13.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " + ComboBoxEdit2.Text + " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit13, "Please Type " + ComboBoxEdit2.Text + " %..!!")
                MessageBox.Show("Please Type " + ComboBoxEdit2.Text + " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit13.Focus()
            Else
                ' When the rate is accepted, the excise labels are recalculated at once and focus
                ' moves on to pick an optional second duty.
                TextEdit13.Text = FormatNumber(TextEdit13.Text, 2)
                GetExciseCalculation()
                ComboBoxEdit3.Focus()
                Timer1.Enabled = True
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit13_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit13.Validating
        If Not IsNumeric(TextEdit13.Text) Or Val(TextEdit13.Text) < 0 Then
            e.Cancel = True
            TextEdit13.Focus()
        End If
    End Sub

#Region "Excise"
    ''' <summary>
    ''' The second rate box ends the excise chain. On success it posts Label13 into grid cell 4,
    ''' where it replaces any tax total, and hides the excise panel.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit12.Text) Then
                ToolStripStatusLabel1.Text = "Please Type " + ComboBoxEdit3.Text + " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit12, "Please Type " + ComboBoxEdit3.Text + " %..!!")
                MessageBox.Show("Please Type " + ComboBoxEdit3.Text + " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
            ElseIf Val(TextEdit12.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " + ComboBoxEdit3.Text + " %..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit12, "Please Type " + ComboBoxEdit3.Text + " %..!!")
                MessageBox.Show("Please Type " + ComboBoxEdit3.Text + " %..!!", "DUTY %..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
            Else
                ' Rounding comes before the calculation, so Label13 sums rates with at most two
                ' decimals.
                TextEdit12.Text = FormatNumber(TextEdit12.Text, 2)
                GetExciseCalculation()
                DataGridView1.Item("debitcol", 4).Value = Format(Label13.Text, 2)
                DataGridView1.CurrentCell = DataGridView1.Item("debitcol", 4)
                GroupControl4.Visible = False
                Timer1.Enabled = True
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit12.Validating
        If Not IsNumeric(TextEdit12.Text) Or Val(TextEdit12.Text) < 0 Then
            e.Cancel = True
            TextEdit12.Focus()
        End If
    End Sub

#End Region

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

    Private Function ChDrCr()
        ' Only even-indexed rows are toggled; odd rows are left alone. Column 0 holds Dr or Cr,
        ' column 2 the debit amount and column 3 the credit amount.
        If DataGridView1.CurrentRow.Index Mod 2 = 0 Then
            If DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "Dr" Then
                DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "Cr"
                ' The amount moves only when Val reads it as zero or more. An empty cell reads as
                ' 0, so it moves too. A negative amount stays where it is even though its Dr/Cr
                ' label has flipped.
                If Val(DataGridView1(2, DataGridView1.CurrentRow.Index).Value) >= 0 Then
                    DataGridView1(3, DataGridView1.CurrentRow.Index).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value
                    DataGridView1(2, DataGridView1.CurrentRow.Index).Value = Nothing
                End If
            ElseIf DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "Cr" Then
                DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "Dr"
                If Val(DataGridView1(3, DataGridView1.CurrentRow.Index).Value) >= 0 Then
                    DataGridView1(2, DataGridView1.CurrentRow.Index).Value = DataGridView1(3, DataGridView1.CurrentRow.Index).Value
                    DataGridView1(3, DataGridView1.CurrentRow.Index).Value = Nothing
                End If
            End If
        End If
        Return Nothing
    End Function

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is changed to Keys.None before the base call, so the form never moves focus on Tab
        ' by itself; each KeyDown handler chooses the next control.
        Select Case keyData
            Case Keys.Tab
                keyData = Keys.None
            Case Keys.Escape
                Dim Answer As MsgBoxResult
                Answer = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' On Yes the form is disposed before FlushMemory runs. The base call below still
                ' receives Escape.
                If Answer = MsgBoxResult.Yes Then
                    Me.Dispose()
                    FlushMemory()
                End If
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and indexing the items with it would
        ' throw, hence the early exit.
        If ComboBoxEdit5.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList objects, and their ItemData becomes the form-wide SelLedID used by
        ' other code.
        Dim selectedCust As LedList = ComboBoxEdit5.Properties.Items(ComboBoxEdit5.SelectedIndex)
        SelLedID = selectedCust.ItemData
    End Sub


    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The ledger master opens only if HaveRight grants the RView right for that form's name.
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit7.Properties.Items.Clear()
        Dim myconstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(myconstring)
            myConnection.Open()
            Dim myDR As SqlDataReader
            ' GROUP BY makes each voucher name appear once for the type. A null type is sent as an
            ' empty string.
            Dim mysqlquery As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType " _
            + "= @VType GROUP BY VoucherName, VoucherType"
            Dim myCom As New SqlCommand(mysqlquery, myConnection)
            myCom.Parameters.AddWithValue("@VType", If(VType, String.Empty))
            ' CloseConnection ties the connection's life to the reader, and the Using block also
            ' disposes the connection on exit.
            myDR = myCom.ExecuteReader(CommandBehavior.CloseConnection)
            With myDR
                If .HasRows Then
                    While .Read
                        ComboBoxEdit7.Properties.Items.Add(.Item("Vouchername"))
                    End While
                    ' With several names the user must choose one. With exactly one, the box is
                    ' disabled and that name is selected. With no rows the list stays empty and
                    ' the enabled state does not change.
                    If ComboBoxEdit7.Properties.Items.Count > 1 Then
                        ComboBoxEdit7.Enabled = True
                    Else
                        ComboBoxEdit7.Enabled = False
                        ComboBoxEdit7.SelectedIndex = 0
                    End If

                End If
            End With
        End Using
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ' Opening the popup on focus lets the user pick a voucher name from the keyboard at once.
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub

    Private Sub ToolStripSplitButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        ' Resetting means disposing every control and rebuilding the form through
        ' InitializeComponent, followed by LoadSettings. A disposed control leaves its parent's
        ' Controls collection, so the loop that disposes index 0 always ends.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()

        LoadSettings()
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        ' A new entry reuses the same full reset as the split button.
        ToolStripSplitButton1.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The button toggles an overlay placed at the top-left corner at a fixed size. It loads
        ' Purchase transactions each time it opens.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Location = New Point(0, 0)
            GroupControl7.Size = New Size(784, 483)
            LoadGroupData("Purchase")
        Else
            GroupControl7.Visible = False
        End If

    End Sub


    Private Sub LoadGroupData(ByVal Vtype As String)
        ' rowscounter tracks the index of the next row, which is valid because the grid is cleared
        ' first and Rows.Add always appends.
        DataGridView3.Rows.Clear()
        Dim debittotal As Decimal = 0, credittotal As Decimal = 0, rowscounter As Integer = 0
        Dim myconstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(myconstring)
            myConnection.Open()
            Dim myDR As SqlDataReader
            ' Only credit-side lines within the chosen date range, accounting year and company are
            ' listed. They are sorted by ascending date, with the highest entryrefno first within
            ' each date.
            Dim mysqlquery As String = "SELECT date, entryrefno, ledgername, debit, credit, transid, narration, refno FROM transdata WHERE drcr='Cr' and date>=@FromDate and date<=@ToDate and vouchertype = @VType and year=@AcYear and compid=@CompID ORDER BY date, entryrefno DESC"
            Dim myCom As New SqlCommand(mysqlquery, myConnection)
            ' Dates are sent as MM/dd/yyyy strings, so the server's conversion of that format
            ' decides which rows match.
            myCom.Parameters.AddWithValue("@FromDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            myCom.Parameters.AddWithValue("@ToDate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            myCom.Parameters.AddWithValue("@VType", If(Vtype, String.Empty))
            myCom.Parameters.AddWithValue("@AcYear", If(CurAcYear, String.Empty))
            myCom.Parameters.AddWithValue("@CompID", MyCompanyID)
            myDR = myCom.ExecuteReader(CommandBehavior.CloseConnection)
            With myDR
                If .HasRows Then
                    While .Read
                        With DataGridView3
                            ' Each transaction takes two grid rows: a detail row and then a row
                            ' holding its narration in the name column. Example: two records give
                            ' rows 0 to 3, and the total lands in row 4.
                            .Rows.Add()
                            .Item("datecol", rowscounter).Value = Format(myDR.Item("date"), CSDateFormat)
                            .Item("BillNoCol", rowscounter).Value = myDR.Item("entryrefno")
                            .Item("refnocol", rowscounter).Value = myDR.Item("refno")
                            .Item("BillNameCol", rowscounter).Value = myDR.Item("ledgername")
                            .Item("subtotalcol", rowscounter).Value = Format(myDR.Item("debit"), CSGenDecNos)
                            ' CDec throws if debit or credit is DBNull, so both columns must hold
                            ' values.
                            debittotal += CDec(myDR.Item("debit"))
                            .Item("billamountcol", rowscounter).Value = Format(myDR.Item("credit"), CSGenDecNos)
                            credittotal += CDec(myDR.Item("credit"))
                            .Item("billidcol", rowscounter).Value = myDR.Item("transid")
                            rowscounter = rowscounter + 1
                            .Rows.Add()
                            .Item("BillNameCol", rowscounter).Value = myDR.Item("narration")
                            rowscounter = rowscounter + 1
                        End With
                    End While
                End If
                With DataGridView3
                    ' The totals row is always added, even with no rows, in which case both totals
                    ' show as formatted zeros.
                    .Rows.Add()
                    .Item("BillNameCol", rowscounter).Value = "Total..."
                    .Item("subtotalcol", rowscounter).Style.BackColor = Color.Yellow
                    .Item("billamountcol", rowscounter).Style.BackColor = Color.Yellow
                    .Item("billnamecol", rowscounter).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Item("subtotalcol", rowscounter).Value = Format(debittotal, CSGenDecNos)
                    .Item("billamountcol", rowscounter).Value = Format(credittotal, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using


    End Sub

End Class
