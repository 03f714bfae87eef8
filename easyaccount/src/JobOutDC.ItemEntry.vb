' Drives keyboard entry of item rows in DataGridView1: the user picks a party reference number,
' then a party lot, then types a quantity and, where needed, a unit or godown, and a new row is
' then started. The reference and lot boxes refill the JobCardInfo table through TAJobCardInfo on
' each change, scoped to MyCompanyID, CurAcYear and CustomerID, and JobCardInfoDataGridView shows
' the matches; Up or Down moves focus into that list and Enter or Tab takes its current row. Lot
' lookup reads partyrefnocol from the current grid row, so the reference must be chosen first.
' Timer1 and ToolStripStatusLabel1 carry a prompt while input is missing and are switched off once
' a step succeeds. A separate combo lists saved dcrefno values and reloads the chosen one.
Option Explicit On


Imports System.Configuration
Imports System.Drawing.Printing
Imports easyaccount.CommonClass
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports easyAccount.LedgerPosting
Imports DevExpress.LookAndFeel
Imports Microsoft.office.interop.excel
Imports System.threading


Partial Public Class JobOutDC
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Shows the match list on every edit; blank text lists all job cards for the customer, and any
    ''' other text uses the Like fill with the typed text.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit18.TextChanged
        JobCardInfoDataGridView.Visible = True
        If Trim(TextEdit18.Text) = "" Then
            Try
                Me.TAJobCardInfo.FillByCustPartyRefNo(Me.EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, CustomerID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAJobCardInfo.FillByCustPartyRefNoLike(Me.EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, TextEdit18.Text, CustomerID)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the same query as TextEdit19_TextChanged, so the list matches the current row's party
    ''' reference even when the box is entered without typing.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit19.GotFocus
        JobCardInfoDataGridView.Visible = True
        With DataGridView1
            If Trim(TextEdit19.Text) = "" Then
                Try
                    Me.TAJobCardInfo.FillByCustPartyLot(Me.EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value, CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAJobCardInfo.FillByCustPartyLotLike(Me.EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value, TextEdit19.Text, CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Up or Down moves into the match list only when it has rows, and ItemMasterGridIDX = 2
    ''' records that the list was opened from the lot box. Enter or Tab copies the list's current
    ''' row into the grid row, not the typed text.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If JobCardInfoDataGridView.RowCount > 0 Then
                JobCardInfoDataGridView.Focus()
                ItemMasterGridIDX = 2
            Else
                TextEdit19.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If JobCardInfoDataGridView.RowCount > 0 Then
                With DataGridView1

                    ' Replaces partial typing with the full lot from the selected list row, e.g.
                    ' typing "A1" and pressing Enter on row "A105" leaves "A105" in the box.
                    TextEdit19.Text = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value

                    .Item("lotcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value

                    .Item("itemnamecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemnamecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemcodecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemcodecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                    .Item("itemidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value

                    .Item("jobcardidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("jobcardidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value


                    ' The stock figure shown in LabelControl29 comes from GetCurStock (item id,
                    ' name and CSToDate) or GetSingleItemStock (item name and code), depending on
                    ' IsSingleStkSystem.
                    If IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(.Item("itemidcol", .CurrentRow.Index).Value, .Item("itemnamecol", .CurrentRow.Index).Value, CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    ' Hides the list before the item check so it is closed whether or not the item
                    ' is found.
                    JobCardInfoDataGridView.Visible = False

                    'checking Item in Itemmaster
                    Dim objConnetionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using objConnection As New SqlConnection(objConnetionString)
                        objConnection.Open()
                        With DataGridView1
                            Dim qry As String
                            ' The item must match on id, code and name together for this company;
                            ' any one differing means no row and the error branch below.
                            qry = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim cmd As New SqlCommand(qry, objConnection)
                            cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                            cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim sdr As SqlDataReader = cmd.ExecuteReader()
                            If sdr.HasRows Then
                                sdr.Read()
                                ' When the item on this row differs from the one it held before
                                ' (olditemidcol) and no godown is set, the godown is reset to id 0
                                ' and an empty name so later steps read a number.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                        .Item("godidcol", .CurrentRow.Index).Value = 0
                                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If
                                End If
                                ' Unit settings are copied from Itemmaster into hidden row
                                ' columns; unittypecol later decides, in TextEdit20_KeyDown,
                                ' whether a unit must be chosen.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = sdr.Item("purper")
                                .Item("mainunitcol", .CurrentRow.Index).Value = sdr.Item("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = sdr.Item("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = sdr.Item("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = sdr.Item("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = sdr.Item("unittype")
                                ' The quantity box's mask is rebuilt from the item's decimal
                                ' places, so each item can allow a different number of decimals.
                                TextEdit20.Properties.Mask.EditMask = TextMask(sdr.Item("decimal"))
                            Else
                                ' On a failed match the cursor goes back to the item name cell and
                                ' the handler leaves; the Using block still closes the connection
                                ' on Exit Sub.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", vbCritical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ' Only after a successful item check does entry move on to the quantity cell.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' With no matching lots the prompt goes to the status bar with Timer1 on and focus
                ' stays in the lot box.
                ToolStripStatusLabel1.Text = "Please Select PARTY LOT NUMBER..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select PARTY LOT NUMBER..!!", "PARTY LOT NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit19.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextEdit19.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it and the current text
        ' before it is inserted.
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Relies on partyrefnocol of the current grid row, set in TextEdit18_KeyDown; lots are listed
    ''' only for that reference.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit19.TextChanged
        JobCardInfoDataGridView.Visible = True
        With DataGridView1
            If Trim(TextEdit19.Text) = "" Then
                Try
                    Me.TAJobCardInfo.FillByCustPartyLot(Me.EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value, CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAJobCardInfo.FillByCustPartyLotLike(Me.EasyaccountDataSet1.JobCardInfo, MyCompanyID, CurAcYear, .Item("partyrefnocol", .CurrentRow.Index).Value, TextEdit19.Text, CustomerID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End With
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Same per-character TCase step as the lot box.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)

    End Sub

    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If JobCardInfoDataGridView.RowCount > 0 Then
                ' ItemMasterGridIDX = 1 marks the list as opened from the reference box, unlike 2
                ' for the lot box.
                ItemMasterGridIDX = 1
                JobCardInfoDataGridView.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If


        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter on an empty reference box ends item entry, but only when the grid has more
            ' than one row, so a single row cannot be discarded this way.
            If Trim(TextEdit18.Text) = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim resp As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If resp = MsgBoxResult.Yes Then
                        ' The current row is the blank row just started, so it is removed and the
                        ' current cell cleared before GroupControl3 is shown and TextEdit8 gets
                        ' focus.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        JobCardInfoDataGridView.Visible = False
                        GroupControl3.Visible = True
                        TextEdit8.Focus()
                    Else
                        TextEdit18.Focus()
                    End If
                Else
                    TextEdit18.Focus()
                End If

            Else
                If JobCardInfoDataGridView.RowCount > 0 Then
                    With DataGridView1


                        TextEdit18.Text = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                        ' Stores the full reference from the list on the row and moves to the lot
                        ' cell, which the lot queries then use.
                        .Item("partyrefnocol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
                        .CurrentCell = .Item("lotcol", .CurrentRow.Index)
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no matching references the user is told and kept in the box.
                    ToolStripStatusLabel1.Text = "Please Select PARTY REFERENCE NUMBER..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Select PARTY REFERENCE NUMBER..!!", "PARTY REFERENCE NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit18.Focus()
                End If

            End If

        End If
    End Sub


    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number, so "abc" gives 0 and is refused while "2.5" passes.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' With multi-godown enabled a godown must be picked first: GroupControl9 is
                    ' aligned to the quantity box and prefilled only when godidcol is above 0.
                    If CSInvUseMultiGodown = True Then
                        GroupControl9.Visible = True
                        GroupControl9.Top = TextEdit20.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' A "Multiple" unit item goes on to the unit cell; a "Single" one
                        ' completes the row. Any other value leaves the current cell where it is.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                            ' A new row is added only when on the last row, with olditemidcol set
                            ' to 0 so the item-change check in the lot step treats the first item
                            ' as new.
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            End If
                            .CurrentCell = .Item("partyrefnocol", .CurrentRow.Index + 1)
                            ' Runs after the current cell has moved, so it numbers the new row:
                            ' moving from index 0 to 1 writes 2.
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        End If
                    End If

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit4.GotFocus
        ' Opens the unit list on focus so it can be picked with the keyboard.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' For the inner unit the quantity is cut to a whole number with Int, e.g. 3.7
                ' becomes 3.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If

                ' Ends the row the same way as a "Single" unit item in TextEdit20_KeyDown: add a
                ' row if on the last one, move to its reference cell, number it.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If

                .CurrentCell = .Item("partyrefnocol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim objConnetionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using objConnection As New SqlConnection(objConnetionString)
            objConnection.Open()
            ' Lists this company's dcrefno values for the current year, newest first; Nothing for
            ' CurAcYear is sent as an empty string.
            Dim objCmd As New SqlCommand("SELECT dcrefno FROM JobOutDCMain WHERE year=@year and compid=@compid order by dcrefno DESC", objConnection)
            objCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            objCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Using objDR As SqlDataReader = objCmd.ExecuteReader()
            If objDR.HasRows Then
                ' The list is cleared only when rows come back, so an empty result leaves the
                ' previous items in place.
                ComboBoxEdit1.Properties.Items.Clear()
                Do While objDR.Read
                    ComboBoxEdit1.Properties.Items.Add(objDR.Item("dcrefno"))
                Loop

            End If
            End Using
            End Using
        Catch ex As Exception
            ' Reports the failure through the Err object, which the Catch fills, and leaves the
            ' list as it stands.
            MsgBox(Err.Description & " - " & Err.Number)
            Exit Sub
        End Try
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.GotFocus
        ' Opens the reference list on focus so a challan can be chosen without clicking.
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Selecting a challan reference reloads that challan; other text loads nothing.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub

End Class
