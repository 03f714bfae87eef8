' Handles picking the original sales bills for a sales return in the DGVBills grid. Floating
' editors sit over the cells: TextEdit11 over the bill number column (0) and TextEdit12 over the
' return amount column (3). Typing a bill number refills the SalesBillMain lookup grid, and Enter
' copies the chosen bill into the current row. The return amount is then checked against that
' bill's amount, and a new row is opened for the next bill. An empty bill number ends the
' selection and writes the IsSelected flag for every listed bill in one transaction.
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints only if HaveRight grants "RPrint" for this form's name. Otherwise it shows a message
    ''' and returns.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Hides GroupControl7 and puts focus back on DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' CellEnter repeats this logic, so the editor opens whether the cell is reached by mouse or
    ''' keyboard. Any change must be made in both handlers.
    ''' </summary>
    Private Sub DGVBills_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellClick
        ' DGVBillLoad being True suppresses the overlay editors, so filling the grid does not pop
        ' them up on each cell it touches.
        If DGVBillLoad = True Then Exit Sub

        With DGVBills

            If e.ColumnIndex = 0 Or e.ColumnIndex = 3 Then
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ' GetCellDisplayRectangle is relative to the grid, so adding the grid's
                        ' Left and Top places the editor in the grid's parent coordinates. The
                        ' size is taken from CurrentCell.
                        TextEdit11.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit11.Visible = True
                        TextEdit11.Focus()
                    End If

                    If e.ColumnIndex = 3 Then
                        TextEdit12.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit12.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit12.Visible = True
                        TextEdit12.Focus()
                    End If

                End If
            End If
        End With


    End Sub

    Private Sub DGVBills_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellEnter
        If DGVBillLoad = True Then Exit Sub

        With DGVBills

            If e.ColumnIndex = 0 Or e.ColumnIndex = 3 Then
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex = 0 Then
                        TextEdit11.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit11.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit11.Visible = True
                        TextEdit11.Focus()
                    End If
                    If e.ColumnIndex = 3 Then
                        TextEdit12.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit12.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit12.Visible = True
                        TextEdit12.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Typed text reaches the grid cell only here, when the cell is left. A hidden editor means
    ''' nothing is being edited, so the cell keeps its value.
    ''' </summary>
    Private Sub DGVBills_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellLeave

        With DGVBills

            If e.ColumnIndex = 0 Then
                If TextEdit11.Visible = False Then Exit Sub

                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit11.Text
                TextEdit11.Visible = False
            End If


            If e.ColumnIndex = 3 Then
                If TextEdit12.Visible = False Then Exit Sub

                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit12.Text
                TextEdit12.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' TextChanged runs the same query. Four Fill variants are chosen by two tests. When
    ''' ShowPreviousYrBill is False the lookup is limited to CurAcYear. An empty bill number lists
    ''' all of the customer's bills; otherwise the "Like" query filters by the number. For text such
    ''' as "12a", CInt throws before Fill is called, so the message is shown and the lookup keeps
    ''' its earlier rows.
    ''' </summary>
    Private Sub TextEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.GotFocus

        DGVSalesBillMain.Visible = True

        If ShowPreviousYrBill = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    TASalesBillMain.FillByYrBillNo(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, CurAcYear, Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TASalesBillMain.FillByYrBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, CurAcYear, CInt(TextEdit11.Text), Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    TASalesBillMain.FillByBillNo(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TASalesBillMain.FillByBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, CInt(TextEdit11.Text), Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

    End Sub

    Private Sub TextEdit11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Up or Down moves focus into the lookup grid so a bill can be picked with the arrow keys,
        ' but only when the lookup has rows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then

            If Me.DGVSalesBillMain.RowCount > 0 Then
                Me.DGVSalesBillMain.Focus()
            Else
                TextEdit11.Focus()
            End If

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit11.Text) = "" Then
                ' Enter or Tab on an empty bill number is taken as the request to finish selecting
                ' bills.
                Dim answer As MsgBoxResult = MsgBox("Are You FINISH BILL SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                If answer = MsgBoxResult.Yes Then
                    ' The current row has no chosen bill, so it is removed before the selected
                    ' flags are written from the remaining rows.
                    DGVBills.Rows.RemoveAt(DGVBills.CurrentRow.Index) ' Delete Incomplete Bill Entry
                    DGVBills.CurrentCell = Nothing
                    DGVSalesBillMain.Visible = False
                    If ComboBoxEdit11.Enabled = False Then
                        ComboBoxEdit8.Focus()
                    Else
                        ComboBoxEdit11.Focus()
                    End If
                    TextEdit11.Visible = False

                    'Reset Selected State
                    SetSalesBillSelectedState()

                Else
                    TextEdit11.Focus()
                    Exit Sub
                End If
            ElseIf Me.DGVSalesBillMain.RowCount > 0 Then
                With DGVBills
                    .Item("billnocol1", .CurrentRow.Index).Value = DGVSalesBillMain.Item("billnocol2", DGVSalesBillMain.CurrentRow.Index).Value
                    ' The date and amount are stored as text formatted with CSDateFormat and
                    ' CSGenDecNos. TextEdit12_KeyDown later parses billamtcol1 back with CDec.
                    .Item("Billdatecol1", .CurrentRow.Index).Value = Format(DGVSalesBillMain.Item("Billdatecol2", DGVSalesBillMain.CurrentRow.Index).Value, CSDateFormat)
                    .Item("Billamtcol1", .CurrentRow.Index).Value = Format(DGVSalesBillMain.Item("Billamtcol2", DGVSalesBillMain.CurrentRow.Index).Value, CSGenDecNos)
                    .Item("billidcol1", .CurrentRow.Index).Value = DGVSalesBillMain.Item("billidcol2", DGVSalesBillMain.CurrentRow.Index).Value
                    ' The editor text is set to the chosen number so that CellLeave, fired by the
                    ' next line, writes back the real bill number and not the partial text typed.
                    TextEdit11.Text = .Item("billnocol1", .CurrentRow.Index).Value
                    ' Moving to returnamtcol1 fires CellLeave on column 0, which hides TextEdit11,
                    ' and then CellEnter on column 3, which opens TextEdit12.
                    .CurrentCell = .Item("returnamtcol1", .CurrentRow.Index)

                    ' Stops Timer1 and hides the status label that the no-match branch below turns
                    ' on.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Select PURCHASE BILL NUMBER..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select PURCHASE BILL NUMBER..!!", "BILL NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit11.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection from the MyConnectionString app setting and starts a transaction.
    ''' It then marks each bill listed in DGVBills as selected for this customer and company. All
    ''' updates commit together. Any error rolls them back, shows the error number and text, and
    ''' disposes the connection.
    ''' </summary>
    Private Sub SetSalesBillSelectedState()
        On Error GoTo ErrGoto
        Dim ExTransaction As SqlClient.SqlTransaction
        Dim ExRecAff As Integer = 0
        Dim ExErrStatus As String = ""
        Dim ApConnectionString As String = Nothing
        ApConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Dim ApCompany As New SqlClient.SqlConnection(ApConnectionString)
        ApCompany.Open()
        Dim ApComd As New SqlClient.SqlCommand

        With ApComd
            .Connection = ApCompany
        End With

        ExTransaction = ApCompany.BeginTransaction
        ApComd.Transaction = ExTransaction

        ' ReleasePurBills runs before any row is flagged and is not passed ExTransaction.
        Call ReleasePurBills()

        Dim i As Integer

        With DGVBills
            If .RowCount > 0 Then
                ' Each grid row yields one UPDATE keyed on its billidcol1 value. A value CDec
                ' cannot convert raises an error that jumps to ErrGoto, and every update already
                ' made is rolled back.
                For i = 0 To .RowCount - 1
                    ApComd.CommandText = "Update SalesBillMain SET Isselected = 'True' WHERE customerid=@CustomerID and compid=@CompID and salesbillid=@SalesBillID"
                    ' The same command is reused for each row, so parameters are cleared first.
                    ' Otherwise a second set of same-named parameters would be added.
                    ApComd.Parameters.Clear()
                    ApComd.Parameters.AddWithValue("@CustomerID", CustomerID)
                    ApComd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    ApComd.Parameters.AddWithValue("@SalesBillID", CDec(.Item("billidcol1", i).Value))
                    ApComd.ExecuteNonQuery()

                Next
            End If
        End With

        ExTransaction.Commit()
        ExTransaction = Nothing

        ApComd = Nothing
        ApCompany.Close()
        ApCompany.Dispose()

        Exit Sub
ErrGoto:
        ' ExTransaction is still Nothing if the failure came before BeginTransaction, for example
        ' when Open fails, so there is nothing to roll back.
        If ExTransaction IsNot Nothing Then ExTransaction.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If ApCompany IsNot Nothing Then ApCompany.Dispose()
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already in the
    ''' editor.
    ''' </summary>
    Private Sub TextEdit11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus query on every change, so the lookup narrows as the bill number is
    ''' typed.
    ''' </summary>
    Private Sub TextEdit11_TextChanged(sender As Object, e As EventArgs) Handles TextEdit11.TextChanged

        DGVSalesBillMain.Visible = True

        If ShowPreviousYrBill = False Then
            If Trim(TextEdit11.Text) = "" Then
                Try
                    TASalesBillMain.FillByYrBillNo(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, CurAcYear, Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TASalesBillMain.FillByYrBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, CurAcYear, CInt(TextEdit11.Text), Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit11.Text) = "" Then
                Try
                    TASalesBillMain.FillByBillNo(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TASalesBillMain.FillByBillNoLike(Me.EasyaccountDataSet1.SalesBillMain, MyCompanyID, CInt(TextEdit11.Text), Me.CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab commits a return amount. A blank becomes "0.00", and non-numeric text keeps
    ''' focus in the editor.
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Trim(TextEdit12.Text) = "" Then TextEdit12.Text = "0.00"
            If Not IsNumeric(TextEdit12.Text) Then
                XtraMessageBox.Show("Please Enter a Valid AMOUNT..!!", "AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
                Exit Sub
            End If

            With DGVBills
                ' The amount may equal the bill amount but not exceed it. For a bill of 1500.00,
                ' entering 1500 is accepted and 1600 is rejected with focus kept in the editor.
                If CDec(TextEdit12.Text) > CDec(.Item("billamtcol1", .CurrentRow.Index).Value) Then
                    ToolStripStatusLabel1.Text = "EXCEEDING ORIGINAL BILL AMOUNT..!!"
                    Timer1.Enabled = True

                    XtraMessageBox.Show("EXCEEDING ORIGINAL BILL AMOUNT..!!", "AMOUNT EXCEED..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    TextEdit12.Focus()

                    Exit Sub
                End If

                ' A row is added when editing the last row, so a next row always exists to move
                ' to.
                If (.RowCount - 1) = .CurrentRow.Index Then
                    .Rows.Add()
                End If

                ' Moving to the next row's bill number fires CellLeave, which commits TextEdit12
                ' into column 3, and then CellEnter, which opens TextEdit11 for the next bill.
                .CurrentCell = .Item("billnocol1", .CurrentRow.Index + 1)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With

        End If
    End Sub


End Class
