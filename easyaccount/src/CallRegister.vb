' Records service calls for the current company and accounting year. LoadSettings readies an empty
' call with the next call number. LoadExData fills the form from a callmain row and its callsub
' material rows, and LoadGroupData lists calls between two dates in an overlay panel. The customer
' box requeries the party master as text is typed, and Enter copies the chosen party's address and
' ids into the form. Material rows are edited through floating editors placed over grid columns 1
' to 3, and the LoadData flag suppresses those editors while rows are being loaded.
Imports System.Data
Imports System.Data.SqlClient
Imports easyaccount.CurBalance
Imports System.Configuration

Partial Public Class CallRegister
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the designer components; ToolStripButton1_Click disposes it before rebuilding the
    ''' whole form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Panel that ToolStripButton4 toggles over GroupControl1 to show the dated call list in
    ''' DataGridView3, bounded by DateEdit3 and DateEdit4.
    ''' </summary>
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DateEdit4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' TextEdit7, TextEdit8 and TextEdit9 float over columns 1, 2 and 3 of DataGridView1 as cell
    ''' editors; only a visible one is written back by CellLeave.
    ''' </summary>
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit

    ''' <summary>
    ''' CallID stays 0 until LoadExData reads an existing call. CustomerID and LedgerID come from
    ''' the chosen party row or the loaded record, and ReportID comes only from a loaded record.
    ''' </summary>
    Dim CallID, CustomerID, LedgerID As Integer
    ''' <summary>
    ''' True only while LoadExData fills DataGridView1, so CellClick and CellEnter do not open
    ''' editors on rows as they are added.
    ''' </summary>
    Dim LoadData As Boolean
    ''' <summary>
    ''' Set from the company setting; it picks Supplier instead of Contractor as the second party
    ''' type in the customer lookup.
    ''' </summary>
    Dim UseCustSupList As Boolean
    Dim ReportID As Integer

    ''' <summary>
    ''' Fills the party lookup grid as soon as the customer box gets focus: the full list when the
    ''' box is blank, otherwise a name match on the typed text. Each query covers Customer parties
    ''' plus Contractor or Supplier parties, chosen by UseCustSupList. A failed query is shown as a
    ''' message and leaves the grid as it was.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True

        If UseCustSupList = False Then  'IF USER WANT TO QUERY IN CUSTOMER/CONTRACTOR MASTER
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            'IF USER WANT TO QUERY IN CUSTOMER/SUPPLIER MASTER
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' The typed character is replaced by whatever TCase returns for it, given the text already
        ' in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Returns one more than the highest call number stored for this company and year, or 1 when
    ''' none exist. For example, if the stored numbers are 3, 17 and 41, the query's descending TOP
    ''' 1 returns 41 and the result is 42.
    ''' </summary>
    Private Function GetNextCallNumber() As Integer
        Dim myconnstring As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using con As New SqlConnection(myconnstring)
            con.Open()

            Dim dr As SqlDataReader
            Dim cur As New SqlCommand("SELECT TOP 1 callnumber FROM callmain WHERE compid=@compid and year=@year ORDER BY callnumber DESC", con)
            cur.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A Nothing year is sent as an empty string, so the parameter always carries a value.
            cur.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))
            ' CloseConnection ties the connection to the reader, and the Using block disposes the
            ' connection in any case.
            dr = cur.ExecuteReader(CommandBehavior.CloseConnection)

            With dr
                If .HasRows Then
                    .Read()
                    GetNextCallNumber = dr("callnumber") + 1
                Else
                    GetNextCallNumber = 1
                End If
            End With
        End Using
    End Function

    Private Sub CallRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Readies a new call: the party list's connection, the date range, the next call number, the
    ''' call types and the year's call numbers that ComboBoxEdit2 recalls.
    ''' </summary>
    Private Sub LoadSettings()
        ' The table adapter gets the same configured connection string as the direct SqlCommands,
        ' so the party lookup and the call queries read from the same database.
        TAPartyMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Clearing the ids marks the form as a new call; CallID 0 is what distinguishes it from a
        ' call loaded by LoadExData.
        CallID = 0 : CustomerID = 0 : LedgerID = 0 : ReportID = 0 : LoadData = False
        UseCustSupList = CompSetModule.CheckIfSupCustListTogether
        ' The call date and both list-range dates are limited to the CS from/to dates, and each
        ' starts at CSLastDate.
        For Each DE As DevExpress.XtraEditors.DateEdit In New DevExpress.XtraEditors.DateEdit() {DateEdit1, DateEdit3, DateEdit4}
            DE.Properties.MinValue = Format(CSFromDate, CSDateFormat)
            DE.Properties.MaxValue = Format(CSToDate, CSDateFormat)
            DE.DateTime = CSLastDate
        Next
        ' This number is only a preview taken from the stored calls; it is not reserved here.
        Label1.Text = GetNextCallNumber()
        LoadCallType()
        ' The list is cleared before refilling, so the repeated calls from the New button do not
        ' duplicate numbers. It then holds every call number of this company and year in ascending
        ' order.
        ComboBoxEdit2.Properties.Items.Clear()
        Using con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            con.Open()
            Dim cur As New SqlCommand("SELECT callnumber FROM callmain WHERE compid=@compid and year=@year ORDER BY callnumber", con)
            cur.Parameters.AddWithValue("@compid", MyCompanyID)
            cur.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))
            Using dr As SqlDataReader = cur.ExecuteReader()
                While dr.Read()
                    ComboBoxEdit2.Properties.Items.Add(dr("callnumber"))
                End While
            End Using
        End Using
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the call list panel. Showing it sizes it to GroupControl1, puts it at the form's
    ''' origin and reloads the rows for the current range; hiding it returns focus to the call date.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = GroupControl1.Size
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView3 from callmain joined to callsub for DateEdit3 to DateEdit4 inclusive.
    ''' Because the join is inner, a call appears once for each of its material rows, and a call
    ''' with no callsub rows does not appear. The hidden callidcol keeps each row's call id.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim rowno As Integer = 0

        Dim myconnstring As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using con As New SqlConnection(myconnstring)
            con.Open()
            Dim dr As SqlDataReader
            Dim cur As New SqlCommand("SELECT callmain.callnumber, callmain.customername, callmain.date, callmain.complaint, callmain.callreceivedby, callmain.calltype, callsub.material, callmain.callid FROM callmain INNER JOIN callsub ON callmain.callid=callsub.callid WHERE callmain.date>=@fromdate and callmain.date<=@todate and callmain.compid=@compid and callmain.year=@year ORDER BY callmain.date", con)
            ' Both dates are passed as month-first strings such as 03/15/2024, which the server
            ' converts for the comparison.
            cur.Parameters.AddWithValue("@fromdate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cur.Parameters.AddWithValue("@todate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            cur.Parameters.AddWithValue("@compid", MyCompanyID)
            cur.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))

            dr = cur.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows Then
                    While dr.Read
                        With DataGridView3
                            ' rowno matches the index of the row just added, because the grid was
                            ' cleared at the start of this method.
                            .Rows.Add()
                            .Item("callnocol", rowno).Value = dr("callnumber")
                            .Item("datecol", rowno).Value = Format(dr("date"), CSDateFormat)
                            .Item("customernameCol", rowno).Value = dr("customername")
                            .Item("complaintcol", rowno).Value = dr("complaint")
                            .Item("callrecdbycol", rowno).Value = dr("callreceivedby")
                            .Item("calltypecol", rowno).Value = dr("calltype")
                            .Item("materialcol", rowno).Value = dr("material")
                            .Item("callidcol", rowno).Value = dr("callid")
                        End With
                        rowno = rowno + 1
                    End While
                End If
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Exit and close dispose the form immediately; the menu item does the same through an
        ' identical handler.
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub NewCallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCallToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Each master dialog opens only if the user holds the RView right on that form's name;
        ' otherwise an information box is shown.
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Clicking a cell in columns 1 to 3 of a data row copies the cell's value into the matching
    ''' floating editor. The editor is then laid over the cell, using the cell's display rectangle
    ''' offset by the grid's own position on the form, and given focus. Clicks on headers (row -1)
    ''' and other columns are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If LoadData Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 1 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit8.Visible = True
                    TextEdit8.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit9.Visible = True
                    TextEdit9.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the form for a new call by discarding every control and building them again.
        ' Disposing a control removes it from Controls, so the loop keeps disposing index 0 until
        ' none are left; the freshly built controls are then filled by LoadSettings.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()

        LoadSettings()
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Enter or Tab with a blank name shows the prompt in the status bar and a message box and
        ' keeps focus. A filled name moves focus to the call type and turns off the status prompt
        ' and Timer1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CALL RECEIVED PERSON NAME..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CALL RECEIVED PERSON NAME..!!", "NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            Else
                ComboBoxEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads a stored call by number into the form and its materials into DataGridView1. When no
    ''' call matches, the fields keep their values, but focus, Timer1, the status label and the
    ''' party grid are still reset by the steps after the If.
    ''' </summary>
    Private Sub LoadExData(ByVal ExCallNo As Integer)
        'ALREADY RECORD OR EDIT
        Dim myconnstring As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using con As New SqlConnection(myconnstring)
            con.Open()

            'Get Data from main table
            Dim dr As SqlDataReader
            Dim cur As New SqlCommand("SELECT * FROM callmain WHERE callnumber=@callnumber and compid=@compid and year=@year", con)
            cur.Parameters.AddWithValue("@callnumber", ExCallNo)
            cur.Parameters.AddWithValue("@compid", MyCompanyID)
            cur.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))
            dr = cur.ExecuteReader(CommandBehavior.CloseConnection)

            With dr
                If .HasRows Then
                    .Read()
                    Label1.Text = dr("callnumber") 'call number
                    CallID = dr("callid") 'CallID
                    DateEdit1.DateTime = Format(dr("date"), CSDateFormat)
                    TextEdit2.Text = dr("customername") 'customer name
                    TextEdit3.Text = dr("street")
                    TextEdit4.Text = dr("area")
                    TextEdit5.Text = dr("place")
                    TextEdit6.Text = dr("pincode")
                    MemoEdit1.Text = dr("complaint")
                    TextEdit1.Text = dr("callreceivedby")
                    ComboBoxEdit1.Text = dr("calltype")
                    ' The material-received check box is bound straight to the stored flag, and
                    ' ReportID and LedgerID are taken from the record rather than from a party
                    ' selection.
                    CheckEdit1.Checked = dr("ismaterialrecd")
                    ReportID = dr("reportid")
                    LedgerID = dr("ledgerid")
                    LoadData = True
                    DataGridView1.Rows.Clear()
                    Dim rowno As Integer = 0
                    Dim dr2 As SqlDataReader
                    ' The reader was opened with CloseConnection, so closing it also closes con;
                    ' the connection has to be reopened before the callsub command can run.
                    dr.Close()
                    con.Open()
                    Dim cur2 As New SqlCommand("SELECT * FROM callsub WHERE callid=@callid and compid=@compid and year=@year ORDER BY slno", con)
                    cur2.Parameters.AddWithValue("@callid", CallID)
                    cur2.Parameters.AddWithValue("@compid", MyCompanyID)
                    cur2.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))
                    ' The callsub rows are read after dr is closed and the connection reopened.
                    dr2 = cur2.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr2
                        If .HasRows Then
                            While .Read
                                With DataGridView1
                                    .Rows.Add()
                                    ' The serial number shown is the row's position (1, 2, 3, …)
                                    ' in slno order, not the stored slno value.
                                    .Item("slnocol1", rowno).Value = rowno + 1
                                    .Item("materialnamecol1", rowno).Value = dr2("material")
                                    ' Quantity is shown with no decimals, so a stored 12.0 appears
                                    ' as 12.
                                    .Item("qtycol1", rowno).Value = FormatNumber(dr2("qty"), 0)
                                    .Item("descriptioncol1", rowno).Value = dr2("description")
                                    rowno = rowno + 1
                                End With
                            End While
                        End If
                    End With
                    ' The flag is cleared and the current cell removed only after all rows are in.
                    ' That way the next cell the user enters opens its editor normally.
                    LoadData = False
                    DataGridView1.CurrentCell = Nothing
                End If

                DateEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                PartyMastQueryDataGridView.Visible = False
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Repeats the CellClick placement whenever a cell in columns 1 to 3 becomes current, so moving
    ''' by keyboard also opens the floating editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If LoadData Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 1 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit8.Visible = True
                    TextEdit8.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit9.Visible = True
                    TextEdit9.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the floating editor's text back into the cell being left and hides the editor. Only a
    ''' visible editor is written, so leaving a cell whose editor never opened changes nothing.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit7.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit7.Text
                    TextEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit8.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit8.Text
                    TextEdit8.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit9.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit9.Text
                    TextEdit9.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the received-by box until it holds non-blank text.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' A fully selected date text has its selection collapsed before the key is handled.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same party lookup as GotFocus on every change of the customer text, so the grid
    ''' narrows as the user types.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        PartyMastQueryDataGridView.Visible = True

        If UseCustSupList = False Then  'IF USER WANT TO QUERY IN CUSTOMER/CONTRACTOR MASTER
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Contractor")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            'IF USER WANT TO QUERY IN CUSTOMER/SUPPLIER MASTER
            If Trim(TextEdit2.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Errors jump to ErrTxt. A type mismatch (runtime error 13), such as a null cell value
        ' assigned to a text box, resumes at the next statement; any other error is shown with its
        ' number and description.
        On Error GoTo ErrTxt
        ' Up or Down hands focus to the party grid only when it has rows, so the user can pick a
        ' match with the arrow keys.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Copies the current party row into the name and address boxes and keeps its
                    ' party and ledger ids. Appending an empty string turns a null street, area or
                    ' pincode into blank text.
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value & ""
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value & ""
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value & ""
                    CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                End With
                MemoEdit1.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' With no matching party, the typed name is cleared and the user is prompted and
                ' kept in the box, so a call cannot move on without a chosen customer.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ErrTxt:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
End Class
