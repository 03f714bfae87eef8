' Drives the header entry of a job card order: customer, raw item, unit and dates. LoadSettings
' runs on load and after a reset; it clears the per-order fields, fills the process list, points
' the table adapters at the configured connection string, proposes the next job card number and
' limits the date editors to the period from CSFromDate to CSToDate. Typing in TextEdit2 refilters
' the party grid, and Enter or Tab copies the chosen party's address and IDs into the form.
' TextEdit18 (code) and TextEdit19 (name) refilter the item grid, and Enter in TextEdit19 loads
' the picked item's units. Timer1 blinks the status label while a "Please Select" prompt is
' pending.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class JobCard
   Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Zeroes the order, customer, ledger and item IDs and the unit fields so that each new card
    ''' starts empty. JobCardID = 0 also decides, in TextEdit19_KeyDown, whether the item's Salesper
    ''' unit is filled in as a default.
    ''' </summary>
    Private Sub LoadSettings()

        Me.Text = FText("Job Card Order Entry")
        JobCardNumber = 0
        LedgerID = 0
        CustomerID = 0
        ItemMasterGridIDX = 0
        JobCardID = 0

        LoadingExData = False
        IsJobCardComplete = False
        RawItemID = 0

        IMainUnit = ""
        IInnerUnit = ""
        IUnitNos = 0
        IDecPlace = 0
        IUnitType = ""

        ' Adds to whatever ComboBoxEdit5 already holds. On every path LoadSettings runs right
        ' after the designer has built the controls.
        LoadProcess()

        ' The adapters read through these connections, so the connection strings are set here,
        ' before any GotFocus or TextChanged handler below calls a Fill method.
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' The proposed number is only shown on Label3 and kept in JobCardNumber; nothing is
        ' written to JobCardMain here.
        JobCardNumber = NextOrderNo()
        Label3.Text = JobCardNumber

        ' The min and max values keep every date inside the current accounting period, and each
        ' editor starts at CSLastDate. DateEdit1 takes focus, so entry begins with the date.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit1.Focus()

        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit6.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit6.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit6.DateTime = CSLastDate

    End Sub

    ''' <summary>
    ''' Each tick flips the label's visibility, which makes it blink. The prompts below start the
    ''' timer, and a valid pick stops it and hides the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    Private Sub JobCard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dispose()
        FlushMemory()

    End Sub

    Private Sub JobCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadSettings()

    End Sub
    
    ''' <summary>
    ''' Resets the form to a blank new order without closing it. Disposing a child control removes
    ''' it from Controls, so the loop ends once Controls(0) has been disposed for every child.
    ''' InitializeComponent then rebuilds the controls and LoadSettings sets them up again,
    ''' including a freshly computed order number.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()

    End Sub

    ''' <summary>
    ''' Tears the form down the same way as closing it.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Dispose()
        FlushMemory()

    End Sub

    ''' <summary>
    ''' Numbers are counted per company and accounting year. The highest JobCardNo for MyCompanyID
    ''' and CurAcYear is read and one is added: if the highest is 41, the result is 42, and with no
    ''' rows for that pair the result is 1.
    ''' </summary>
    Private Function NextOrderNo() As Integer

        Dim MyConnection As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using MySQLConnection As New SqlConnection(MyConnection)

            MySQLConnection.Open()

            Dim qrystr As String = "SELECT TOP 1 JobCardNo FROM JobCardMain WHERE CompID =@CompID and year=@Year order by JobCardNo DESC"
            Dim oknResults As SqlDataReader
            Dim cmd2 As New SqlCommand(qrystr, MySQLConnection)
            cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd2.Parameters.AddWithValue("@Year", CurAcYear)
            oknResults = cmd2.ExecuteReader()

            If oknResults.HasRows Then
                oknResults.Read()
                ' The reader value is an Object, so the addition is late-bound and yields the next
                ' number.
                Return oknResults("JobCardNo") + 1
            Else
                Return 1
            End If

        End Using

    End Function
    
    ''' <summary>
    ''' Fills the process drop-down with every distinct process value found in JobCardMain. GROUP BY
    ''' removes the duplicates, and the query does not filter by company or year.
    ''' </summary>
    Private Sub LoadProcess()
        Dim MyConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MySQLConnection As New SqlConnection(MyConnection)
            MySQLConnection.Open()
            Dim SQLstring As String
            Dim results As SqlDataReader
            SQLstring = "SELECT process FROM JobCardMain group by process"
            Dim cmd As New SqlCommand(SQLstring, MySQLConnection)
            results = cmd.ExecuteReader()

            If results.HasRows Then
                While results.Read
                    ComboBoxEdit5.Properties.Items.Add(results("Process"))
                End While
            End If
        End Using

    End Sub

    ''' <summary>
    ''' When the whole date text is selected, the selection is dropped before the key is handled, so
    ''' a typed key does not replace the entire date at once. Enter (13) or Tab (9) moves on to the
    ''' customer box.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown

        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            TextEdit2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shows the party grid and loads it as TextEdit2_TextChanged does: an empty or blank box lists
    ''' every "Job Work" party of the company and year, and any other text lists only the names like
    ''' it.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus

        DGVPartyMastQuery.Visible = True

        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Job Work", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Up or Down (38, 40) moves into the grid only when it has rows. Enter or Tab copies the
    ''' grid's current row into the customer fields.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown

        ' Error 13 (type mismatch, as when a grid cell holds a value that cannot become text)
        ' resumes at the next statement, so that one field is skipped and the rest are still
        ' copied. Any other error shows its number and description.
        On Error GoTo err_Renamed

        If e.KeyCode = 38 Or e.KeyCode = 40 Then
            If DGVPartyMastQuery.RowCount > 0 Then
                DGVPartyMastQuery.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If DGVPartyMastQuery.RowCount > 0 Then
                With DGVPartyMastQuery
                    ' Setting the name raises TextEdit2_TextChanged, which refills the grid with
                    ' the parties like that name, so the columns below are read after that refill.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    TextEdit1.Focus()
                    DGVPartyMastQuery.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

            Else
                ' No party matches the typed text. Clearing the box raises TextChanged, which
                ' reloads the full party list for the next attempt, and the blinking prompt
                ' starts.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True

                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If

        Exit Sub

err_Renamed:
        If Err.Number = 13 Then Resume Next

        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refilters the party grid on every change, so the grid follows the typing. Text that is only
    ''' spaces counts as empty and brings back the full list.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged

        If Trim(TextEdit2.Text) = "" Then
            Try
                Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Job Work", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, Me.TextEdit2.Text, "Job Work", CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the customer box while the grid has no rows, that is, while no
    ''' party name is like the typed text.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating

        If DGVPartyMastQuery.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Copies the same columns as TextEdit2_KeyDown. The name is set last because setting
    ''' TextEdit2.Text raises TextChanged, which refills the grid, and by then every other column
    ''' has already been read from the chosen row.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPartyMastQuery.KeyDown

        ' Uses the same error-13 skipping as TextEdit2_KeyDown.
        On Error GoTo err_Renamed

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            With DGVPartyMastQuery
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                DGVPartyMastQuery.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                TextEdit1.Focus()
            End With

        End If

        Exit Sub

err_Renamed:
        If Err.Number = 13 Then Resume Next

        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' The item grid is shared by the code and name boxes and is placed at the same Top for both.
    ''' CSUseItemFilter picks between the plain queries and the "F" queries, which also take "Job
    ''' Card" twice. An empty code box loads all items of the company and year, and a filled box
    ''' loads the codes like it.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus

        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 164

        If CSUseItemFilter = False Then

            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If

        Else

            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Job Card", "Job Card")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text, "Job Card", "Job Card")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Repeats the query choice of TextEdit18_GotFocus on every edit, so the grid follows the typed
    ''' code.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged

        If CSUseItemFilter = False Then

            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If

        Else

            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Job Card", "Job Card")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text, "Job Card", "Job Card")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' The query is chosen from three facts: the filter flag, whether a code is typed and whether a
    ''' name is typed. A typed code narrows the name list to that code, and the code is always
    ''' trimmed. For example, code "A1" with an empty name loads every item named under code A1, and
    ''' adding the name "Cot" loads only those A1 items whose name is like it.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus

        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 164

        With DGVRaw

            If CSUseItemFilter = False Then

                If Trim(TextEdit18.Text) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try

                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit19.Text)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If

                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, Trim(TextEdit18.Text), CurAcYear)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, Trim(TextEdit18.Text), CurAcYear, Me.TextEdit19.Text)
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Job Card", "Job Card")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try

                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit19.Text, "Job Card", "Job Card")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If

                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Trim(TextEdit18.Text), "Job Card", "Job Card")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Trim(TextEdit18.Text), TextEdit19.Text, "Job Card", "Job Card")
                        Catch ex As System.Exception
                            System.Windows.Forms.MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With

    End Sub

    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown

        Dim varDouble As Byte = 0

        ' Before focus moves into the grid, ItemMasterGridIDX records 2. LoadSettings resets it to
        ' 0.
        If e.KeyCode = 38 Or e.KeyCode = 40 Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If DGVItemMaster.RowCount > 0 Then
                ' Name and ID come from the grid row. When a code is typed in TextEdit18, the query
                ' below also requires it to match, so if the code and the row disagree, no units are
                ' loaded and the previous unit values stay.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The item ID comes from the grid row and keys the lookup below.
                RawItemID = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit20.Focus()

                Dim MyConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using MySQLConnection As New SqlConnection(MyConnection)
                    MySQLConnection.Open()
                    Dim SQLstring As String
                    Dim results As SqlDataReader
                    ' The @ItemCode = '' test makes the code optional. An empty code box matches
                    ' on ID, name and company alone, and a filled box must also equal the row's
                    ' code.
                    SQLstring = "SELECT * FROM Itemmaster WHERE itemid=@ItemID and (@ItemCode = '' or itemcode=@ItemCode) and itemname=@ItemName and  CompID =@CompID"
                    Dim cmd As New SqlCommand(SQLstring, MySQLConnection)
                    cmd.Parameters.AddWithValue("@ItemID", RawItemID)
                    cmd.Parameters.AddWithValue("@ItemCode", Trim(TextEdit18.Text))
                    cmd.Parameters.AddWithValue("@ItemName", Trim(TextEdit19.Text))
                    cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    results = cmd.ExecuteReader()
                    If results.HasRows Then
                        results.Read()
                        ' A "Single" unit type offers only its unit; any other type offers the
                        ' main and inner units. The list is cleared first, so it holds only the
                        ' units of the item just picked.
                        ComboBoxEdit4.Properties.Items.Clear()
                        If results("unittype") = "Single" Then
                            ComboBoxEdit4.Properties.Items.Add(results("unit"))
                        Else
                            With ComboBoxEdit4
                                .Properties.Items.Add(results("mainunit"))
                                .Properties.Items.Add(results("innerunit"))
                            End With
                        End If
                        ' The Salesper unit is filled in as the default only when JobCardID is 0,
                        ' as LoadSettings leaves it. A non-zero JobCardID keeps the unit already
                        ' in the box.
                        If JobCardID = 0 Then ComboBoxEdit4.Text = results("Salesper")
                        ' Keeps the picked item's unit setup for the rest of the form.
                        ' LoadSettings resets these fields to empty strings and zero.
                        IMainUnit = results("mainunit")
                        IInnerUnit = results("innerunit")
                        IUnitNos = results("unitnos")
                        IDecPlace = results("decimal")
                        IUnitType = results("unittype")

                        ' TextMask is given the item's decimal count, and its result becomes the
                        ' mask on the quantity box.
                        TextEdit20.Properties.Mask.EditMask = TextMask(results("decimal"))

                    End If

                End Using
                ' The prompt stops and the grid hides once a row was picked, even when the lookup
                ' above found no matching item.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            Else
                ' The grid has no rows, so the prompt blinks, a message is shown and the name box
                ' is cleared and refocused for another try.
                ToolStripStatusLabel1.Text = "Please Select ORDER RAW ITEM NAME..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select ORDER RAW ITEM NAME...!!", "ITEM NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit19.Text = ""
                TextEdit19.Focus()

            End If
        End If

    End Sub

    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit19.Text)
    End Sub

End Class
