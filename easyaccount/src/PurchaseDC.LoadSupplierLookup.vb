' Drives the supplier header of a purchase delivery challan form. LoadSettings runs on load and on
' reset: it points the table adapters at the configured connection string, fetches the next
' challan number and the company's update-price flag, bounds the date pickers and clears the
' selected supplier state. The supplier name box and the DGVPartyMast grid work as a lookup:
' typing or focusing refills the grid, and Enter or Tab in either control copies the current row's
' address, IDs, price group and discount into the form. When no supplier matches, Timer1 blinks a
' status message.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

#Region "LOAD SETTINGS"
    Private Sub LoadSettings()

        ' Every adapter below gets the same app setting, so all lookups hit the database that
        ' NextDCNo and UpdatePurchasePrice query.
        Me.Text = GeneralSetting.FText("Purchase Delivery Challan")

        Me.TAItemMaster.Connection.ConnectionString = _
        ConfigurationManager.AppSettings("MyConnectionString")

        Me.TAPartyMastQuery.Connection.ConnectionString = _
        ConfigurationManager.AppSettings("MyConnectionString")

        Me.TAPurOrderSelDetail.Connection.ConnectionString = _
        ConfigurationManager.AppSettings("MyConnectionString")

        Me.TAGodownMast.Connection.ConnectionString = _
        ConfigurationManager.AppSettings("MyConnectionString")

        LoadPurGridColsType()

        ' The computed number is shown in Label3 before PurDCNumber is reset to 0 further down, so
        ' the label keeps the value.
        PurDCNumber = NextDCNo()
        Label3.Text = PurDCNumber

        ' False is the default; UpdatePurchasePrice only overwrites it when compmast has a row for
        ' the company.
        UpdatePrice = False
        supDisPer = 0

        UpdatePurchasePrice()

        ' Each date picker is limited to the CSFromDate to CSToDate range and starts on
        ' CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit5.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit5.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit5.DateTime = CSLastDate

        DateEdit6.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit6.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit6.DateTime = CSLastDate

        DateEdit1.Focus()
        PriceGrp = ""

        PurDCNumber = 0

        LedgerID = 0
        SupplierID = 0
        ItemMasterGridIDX = 0
        PurDCID = 0

        LoadingExData = False

        ' Decides whether the supplier lookup lists suppliers only or customers and suppliers
        ' together.
        UseCustSupList = CheckIfSupCustListTogether()

        DCUsed = False

    End Sub

    ''' <summary>
    ''' Reads the first matching compmast row's updatepurprice into UpdatePrice; with no row the
    ''' flag is left unchanged.
    ''' </summary>
    Private Sub UpdatePurchasePrice()
        Dim ConnStr As String
        ConnStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(ConnStr)
            MyConn.Open()
            Dim MySQLComm As SqlCommand
            Dim Sqlstr As String
            Dim MyRead As SqlDataReader
            Sqlstr = "SELECT updatepurprice FROM compmast WHERE compid=@CompID"
            MySQLComm = New SqlCommand(Sqlstr, MyConn)
            MySQLComm.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            MyRead = MySQLComm.ExecuteReader(CommandBehavior.CloseConnection)
            With MyRead
                If .HasRows Then
                    .Read()
                    UpdatePrice = CBool(MyRead.Item("updatepurprice"))
                End If
            End With
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' Toggles the status label each tick, making it blink while Timer1 is enabled (turned on when
    ''' no supplier matches).
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub PurchaseDC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub PurchaseDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Resets the form for a fresh entry: disposes the components and every child control, then
    ''' rebuilds the designer layout and reruns LoadSettings.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 always
        ' holds the next remaining control.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest dcrefno for the current company and year; for example, a
    ''' highest of 41 gives 42, and no rows gives 1.
    ''' </summary>
    Private Function NextDCNo() As Integer
        Dim ConnStr As String
        ConnStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(ConnStr)
            MyConn.Open()
            Dim MySQLComm As SqlCommand
            Dim Sqlstr As String
            Dim MyRead As SqlDataReader

            Sqlstr = "SELECT TOP 1 dcrefno FROM purdcmain WHERE CompID =@CompID and year=@Year order by dcrefno DESC"
            MySQLComm = New SqlCommand(Sqlstr, MyConn)
            MySQLComm.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, so the query still gets a value.
            MySQLComm.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            MyRead = MySQLComm.ExecuteReader
            With MyRead
                If .HasRows Then
                    .Read()
                    Return MyRead.Item("dcrefno") + 1
                Else
                    Return 1
                End If
            End With
        End Using
    End Function

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If all the text is selected, the selection is cleared.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Enter or Tab moves on to the supplier name box.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the grid and fills it. Empty text lists all parties; otherwise a like-match on the
    ''' typed text is used. Only "Supplier" parties are listed unless UseCustSupList adds
    ''' "Customer". TextChanged repeats the same logic, so both need to change together.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        DGVPartyMast.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves into the grid when it has rows. Enter or Tab takes the grid's current row
    ''' as the supplier. With no rows it clears the name, starts the blinking prompt and keeps focus
    ''' here.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrHandler
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVPartyMast.RowCount > 0 Then
                DGVPartyMast.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If DGVPartyMast.RowCount > 0 Then
                With DGVPartyMast
                    ' The assignments run in this order, and each reads the grid's CurrentRow
                    ' again.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    supDisPer = .Item("discountcol", .CurrentRow.Index).Value

                    ' After a pick, the grid is hidden and the blinking prompt is stopped.
                    TextEdit7.Focus()
                    DGVPartyMast.Visible = False
                    Me.Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' Clearing the text fires TextChanged, which refills the grid with all parties.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select SUPPLIER NAME..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "SUPPLIER NAME..!!")
                TextEdit2.Focus()
            End If

        End If
        Exit Sub
ErrHandler:
        ' Error 13 (type mismatch), for example from a null cell value, skips only that assignment
        ' and carries on. Any other error is shown and ends the handler.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' Each typed character is replaced by TCase's result for that character and the current
        ' text.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Refills the lookup on every edit with the same queries as GotFocus, so the grid tracks the
    ''' typed text.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus cannot leave the name box while the grid has no rows.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If DGVPartyMast.RowCount <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the grid copies the current row into the header fields and the supplier
    ''' state, then moves on to TextEdit7.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPartyMast.KeyDown
        On Error GoTo ErrHandler
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            With DGVPartyMast
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                supDisPer = .Item("discountcol", .CurrentRow.Index).Value
                ' The name is set last: its TextChanged handler refills the grid, and by this
                ' point the other columns have already been read from the chosen row.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value

                TextEdit7.Focus()
                DGVPartyMast.Visible = False
                Me.Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ErrHandler:
        ' Error 13 is handled the same way as in TextEdit2_KeyDown: the failing assignment is
        ' skipped and the rest of the copy goes ahead.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


End Class
