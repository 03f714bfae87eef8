' Lets the user edit an adjustment entry grid and fill it from ledger and narration lookup lists.
' Column 1 of even rows is edited through TextEdit1, which is placed over the cell. Choosing a
' ledger writes it into the current even row and writes its balance into the odd row below, so
' each ledger uses a pair of rows. Three helper functions read the highest entry reference number
' for the company and accounting year and return the next one. While DataLoad is True, clicks and
' cell entries do not show the TextEdit1 overlay.
Imports DevExpress.XtraEditors
Imports System.data.sqlClient
Imports System.Configuration
Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows TextEdit1 over the clicked cell only for rows 0, 2, 4 and so on in column 1. For row
    ''' 3, 3 Mod 2 is 1, so the click does nothing. Odd rows hold the balance details and cannot be
    ''' edited here.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then
            Exit Sub
        End If

        With DataGridView1

            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) AndAlso e.ColumnIndex = 1 Then
                TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                ' GetCellDisplayRectangle gives a position relative to the grid. Adding the grid's
                ' Left and Top converts it to the coordinates of the grid's parent, where
                ' TextEdit1 sits.
                TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit1.Visible = True

                TextEdit1.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so that the overlay also appears when the user moves into an
    ''' entry cell with the keyboard, not only with the mouse.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) AndAlso e.ColumnIndex = 1 Then
                TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit1.Visible = True

                TextEdit1.Focus()
            End If
        End With
    End Sub


    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' Enter or Tab on the first date moves focus to DateEdit4, skipping the normal tab order.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit4.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Copies the overlay text back into the cell when leaving it. Unlike entry, this runs even
    ''' while DataLoad is True.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1

            If (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) AndAlso e.ColumnIndex = 1 Then

                ' When the overlay is not showing, the user made no edit there, so the cell keeps
                ' its current value.
                If TextEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text

                TextEdit1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' On Enter or Tab, puts the chosen ledger into the current grid row. It resets that row's tax
    ''' type to empty and its tax percent to "0.00", and stores the ledger ID. It then writes the
    ''' ledger's balance into row CurrentRow.Index + 1, so a row must already exist below the
    ''' current one.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim CurBal As Decimal
        ' Nothing gives a Decimal the value zero. If the balance lookup returns an empty
        ' dictionary, the row below shows a zero balance and empty text.
        CurBal = Nothing
        Dim st As String = ""

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With LedMastQueryDataGridView
                TextEdit1.Text = Trim(CStr(.Item("QLedgerName", .CurrentRow.Index).Value))
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                ' The balance is read as of the entry date when ShowBalOnEntryDate is set, else as of CSToDate.
                If CompSetModule.ShowBalOnEntryDate = True Then
                    ' The balance date follows the company setting. Each pair in the dictionary
                    ' overwrites CurBal and st, so the last pair enumerated is the one shown.
                    Dim LedBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(.Item("QLedgerID", .CurrentRow.Index).Value), DateEdit1.DateTime, CompSetModule.CurAcYear)
                    For Each m As KeyValuePair(Of Decimal, String) In LedBal
                        ' Passing the amount through Format rounds it to the company's decimal
                        ' format before it is stored as a Decimal.
                        CurBal = Format(m.Key, CompSetModule.CSGenDecNos)
                        st = m.Value
                    Next
                Else
                    Dim LedBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(.Item("QLedgerID", .CurrentRow.Index).Value), CompSetModule.CSToDate, CompSetModule.CurAcYear)
                    For Each m As KeyValuePair(Of Decimal, String) In LedBal
                        CurBal = Format(m.Key, CompSetModule.CSGenDecNos)
                        st = m.Value
                    Next
                End If

                ' Produces text such as "Cur Bal : 1500.00 " followed by st. The same amount and
                ' st are also kept in their own columns (curamt and CurDrCr) for later use.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " + Format(CurBal, CompSetModule.CSGenDecNos) + " " + st
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(CurBal, CompSetModule.CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = st

                DataGridView1.Item( _
                "detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
            End With

            ' Copies the ledger name into DetailsCol of the ledger row as well as into column 1.
            DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

            With DataGridView1
                TextEdit4.Focus()

                ' Clearing CurrentCell ends the current cell visit, so CellLeave runs. If the
                ' overlay is still visible, CellLeave writes TextEdit1's text, which is now the
                ' ledger name, into the cell and hides the overlay.
                .CurrentCell = Nothing
            End With
            ' Closes the lookup, stops Timer1 and clears the error and status indicators shown
            ' during the search.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest entryrefno in exptrans for the current company and accounting year plus
    ''' one. If the highest is 41, it returns 42; if no rows match, it returns 1.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Try
            Dim retNo As Integer
            Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using myconnection As New SqlConnection(connstring)
                myconnection.Open()

                Dim statement As String
                ' Val turns the company ID into a number before it is joined into the SQL text.
                ' The year is passed as a parameter.
                statement = "SELECT TOP 1 entryrefno FROM exptrans WHERE compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@year order by entryrefno DESC"
                Dim command As New SqlCommand(statement, myconnection)
                command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)

                Using reader As SqlDataReader = command.ExecuteReader()
                    If reader.HasRows Then
                        reader.Read()
                        retNo = reader("entryrefno") + 1
                    Else : retNo = 1
                    End If
                End Using
                myconnection.Close()
            End Using

            Return retNo
        Catch ex As Exception
            ' After the message the error is passed on to the caller.
            MessageBox.Show(Err.Number & " - " & Err.Description)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Works like LoadJournalNo but counts only 'Cash Payment' rows in transdata, so cash payments
    ''' are numbered separately from other voucher types.
    ''' </summary>
    Private Function GetNextCashPaymentNo() As Integer
        Try
            Dim retNo As Integer
            Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using myconnection As New SqlConnection(connstring)
                myconnection.Open()

                Dim statement As String
                statement = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Cash Payment' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@year order by entryrefno DESC"
                Dim command As New SqlCommand(statement, myconnection)
                command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)

                Using reader As SqlDataReader = command.ExecuteReader()
                    If reader.HasRows Then
                        reader.Read()
                        retNo = reader("entryrefno") + 1
                    Else : retNo = 1
                    End If
                End Using
                myconnection.Close()
            End Using

            Return retNo
        Catch ex As Exception
            ' The error is shown first and then rethrown, so the caller still has to handle the
            ' failure.
            MessageBox.Show(Err.Number & " - " & Err.Description)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Works like GetNextCashPaymentNo but for 'Cash Receipt' rows, giving receipts their own
    ''' sequence for each company and year.
    ''' </summary>
    Private Function GetNextCashReceiptNo() As Integer
        Try
            Dim retNo As Integer
            Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using myconnection As New SqlConnection(connstring)
                myconnection.Open()

                Dim statement As String
                statement = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Cash Receipt' and compid=" & Val(GeneralSetting.MyCompanyID) & " and year=@year order by entryrefno DESC"
                Dim command As New SqlCommand(statement, myconnection)
                command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)

                Using reader As SqlDataReader = command.ExecuteReader()
                    If reader.HasRows Then
                        reader.Read()
                        retNo = reader("entryrefno") + 1
                    Else : retNo = 1
                    End If
                End Using
                myconnection.Close()
            End Using

            Return retNo
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
            Throw
        End Try
    End Function

    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        ' Enter or Tab copies the selected narration into TextEdit4 and returns focus there, with
        ' the caret after the copied text so the user can keep typing. With an empty list, nothing
        ' happens.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then

                TextEdit4.Text = Me.NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub

End Class
