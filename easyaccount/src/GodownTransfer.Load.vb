' Records stock transfers between godowns: each transfer has a header in GTransMain (date, number,
' source and destination godown, remarks) and item lines in GTransSub. Loading the form resets the
' state fields and the date limits, then focuses the date. Pressing Enter on the date fills in the
' next free number for that date. Confirming the number reloads any stored transfer with that
' number and date into the editors and the item grid. A toolbar button rebuilds the whole form for
' a new entry, and another toggles a panel that lists transfer lines for a date range.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class GodownTransfer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so the base class does not move focus on
    ''' Tab; the KeyDown handlers below test for Tab alongside Enter. Escape asks for confirmation
    ''' and, on Yes, disposes the form and calls FlushMemory. The base handler still runs after
    ''' that.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim myanswer As MsgBoxResult
            myanswer = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myanswer = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Shared by Load and the new-transfer button, so every fresh form starts from the same state.
    ''' Both table adapters get the connection string from the MyConnectionString app setting, the
    ''' same key the hand-written queries use. All three date editors are limited to the CSFromDate
    ''' to CSToDate range and default to CSLastDate.
    ''' </summary>
    Private Sub LoadSettings()
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        'Set Initial State of variables..
        TransID = 0
        FrGodID = 0
        ToGodID = 0
        TransNumber = 0
        GodFocus = 0
        DGVLoad = False
        ItemMasterGridIDX = 0

        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate
        DateEdit4.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit4.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit4.DateTime = CSLastDate
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Closing the form goes through the same dispose-then-FlushMemory path as Escape and the exit
    ''' commands.
    ''' </summary>
    Private Sub GodownTransfer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub GodownTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Shows the godown lookup grid. With an empty box it loads every godown for MyCompanyID;
    ''' otherwise it passes the typed text to the filtered query. A failed fill only shows the
    ''' exception message, so the grid may keep stale rows.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        DGVGodownMast.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' text already in the box.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is collapsed so the next keystroke
        ' does not overwrite the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Confirming the date proposes a transfer number for that date before the user edits or
        ' accepts it in TextEdit10.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit10.Text = GetNextTrasnferNumber()
            TextEdit10.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Numbers run per company, accounting year and date. The query sorts that day's numbers in
    ''' descending order and reads only the first. For example, stored numbers 1, 2 and 5 on the
    ''' chosen date give 6, and a date with no transfers gives 1. A Nothing CurAcYear is sent as an
    ''' empty string.
    ''' </summary>
    Private Function GetNextTrasnferNumber() As Integer
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            con.Open()
            cmd = New SqlCommand("SELECT transno FROM gtransmain WHERE compid=@compid and year=@year and date=@date ORDER BY transno DESC", con)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' The date is sent as an MM/dd/yyyy string, not a Date parameter, so matching depends
            ' on how the server converts that text.
            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    .Read()
                    GetNextTrasnferNumber = dr("transno") + 1
                Else
                    GetNextTrasnferNumber = 1
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Starts a new transfer by tearing the form down and rebuilding it from the designer code.
    ''' Disposing a control also removes it from its parent, so the loop always disposes index 0
    ''' until the collection is empty. LoadSettings then restores the state fields and the date
    ''' limits.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Set Initial State of variables..
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' The menu commands raise the matching toolbar button's click, so each action is handled in
    ''' one place.
    ''' </summary>
    Private Sub NewTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTransferToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ToolStripButton2.PerformClick()

    End Sub

    Private Sub ViewTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTransferToolStripMenuItem.Click
        ToolStripButton4.PerformClick()

    End Sub

    ''' <summary>
    ''' Needs the "RView" right for the item master form, which opens modally.
    ''' </summary>
    Private Sub ItemMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemMasterToolStripMenuItem.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The godown master is opened with Show, not ShowDialog, so this form stays usable while it is
    ''' open.
    ''' </summary>
    Private Sub GodownMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GodownMasterToolStripMenuItem.Click
        If HaveRight(GodownMast.Name, "RView") Then
            GodownMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Toggles the transfer list panel. When shown, it is resized and placed at the top-left corner
    ''' over the entry area, and its rows are reloaded each time. Hiding it returns focus to the
    ''' transfer date.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New System.Drawing.Size(612, 466)
            GroupControl7.Location = New System.Drawing.Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Lists one grid row per item line, not per transfer, because the header is joined to its
    ''' lines. A transfer with three items therefore appears three times, each row repeating the
    ''' date, number and godowns. Rows cover DateEdit3 to DateEdit4 inclusive for the current
    ''' company and year, ordered by date and then number.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim RowIDX As Integer
        Dim MyConnectionString As String
        Dim TotalQty As Decimal = 0, TotalDif As Decimal = 0
        RowIDX = 0
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            Dim dr As SqlDataReader
            MyConnection.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT GTransMain.TransID, GTransSub.MainUnit," & _
                " GTransSub.decplace, GTransMain.Date, GTransMain.TransNo, GTransMain.FrGodownName," & _
                " GTransMain.ToGodownName, GTransMain.Remarks, GTransSub.ItemCode, GTransSub.ItemName, GTransSub.Qty, GTransSub.QtyUnit" & _
                " FROM GTransMain INNER JOIN GTransSub ON GTransMain.TransID = GTransSub.TransID" & _
                " WHERE (GTransMain.Date >= @fromdate) AND (GTransMain.Date <= @todate) AND (GTransMain.CompID = @compid)" & _
                " AND (GTransMain.Year = @year)" & _
                " ORDER BY GTransMain.Date, GTransMain.TransNo", MyConnection)
            cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@todate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows Then
                ' RowIDX follows Rows.Add on a grid cleared at the start, so it always points at
                ' the row just added.
                Do While dr.Read()
                    With DataGridView3
                        .Rows.Add()
                        .Item("datecol", RowIDX).Value = Format(dr("date"), CSDateFormat)
                        .Item("transnocol", RowIDX).Value = dr("transno")
                        .Item("frgodcol", RowIDX).Value = dr("frgodownname")
                        .Item("togodcol", RowIDX).Value = dr("togodownname")
                        .Item("itemcodecol2", RowIDX).Value = dr("itemcode")
                        .Item("itemnamecol2", RowIDX).Value = dr("itemname")
                        ' Quantities in the item's main unit use its stored decimal places, for
                        ' example 1.25 with decplace 2 shows "1.25". Quantities in any other unit
                        ' are shown with no decimals.
                        If dr("qtyunit") = dr("mainunit") Then
                            .Item("qtycol2", RowIDX).Value = FormatNumber(dr("qty"), dr("decplace"))
                        Else
                            .Item("qtycol2", RowIDX).Value = FormatNumber(dr("qty"), 0)
                        End If

                        .Item("qtyunitcol2", RowIDX).Value = dr("qtyunit")
                        .Item("remarkscol", RowIDX).Value = dr("remarks")
                        ' The hidden transfer id is kept on every row, so a line can be traced
                        ' back to its GTransMain header.
                        .Item("transidcol", RowIDX).Value = dr("transid")
                        RowIDX += 1
                    End With
                Loop
            End If
            DataGridView3.Focus()
        End Using
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        ' Val returns 0 for empty or non-numeric text, so those cases are treated like zero or a
        ' negative number. The user is warned, the proposed number is restored and focus stays on
        ' the box. A valid number loads any existing transfer for that number and date, then
        ' clears the warning state.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit10.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type GODOWN TRANSFER NUMBER..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type GODOWN TRANSFER NUMBER..!!", "TRANSFER NUMBER..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit10.Text = GetNextTrasnferNumber()
                TextEdit10.Focus()
            Else
                DataReload(Val(TextEdit10.Text), DateEdit1.DateTime)
                TextEdit1.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the transfer whose number, date, company and year match. If none matches, nothing on
    ''' the form changes, so the number can be used for a new entry. On a match, the date and number
    ''' editors are disabled, which stops the loaded transfer's key from being changed.
    ''' </summary>
    Private Sub DataReload(ByVal ExTransNo As Integer, ByVal ExDate As Date)
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            con.Open()
            cmd = New SqlCommand("SELECT * FROM GTransMain WHERE transno=@transno and date=@date and compid=@compid and year=@year", con)
            cmd.Parameters.AddWithValue("@transno", ExTransNo)
            cmd.Parameters.AddWithValue("@date", Format(ExDate, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If dr.HasRows = True Then
                dr.Read()
                TransID = dr("transid")
                DateEdit1.DateTime = Format(dr("date"), CSDateFormat)
                TextEdit10.Text = dr("transno")
                ' The godown ids are kept in fields, while the names and the addresses looked up
                ' from the godown master go to the editors. Parameter 1 fills the source address
                ' boxes and 2 fills the destination boxes.
                FrGodID = dr("frgodownid")
                GetGodownAddress(dr("frgodownid"), 1)
                TextEdit1.Text = dr("frgodownname")
                ToGodID = dr("togodownid")
                TextEdit8.Text = dr("togodownname")
                GetGodownAddress(dr("togodownid"), 2)
                TextEdit9.Text = dr("remarks")
                DateEdit1.Enabled = False
                TextEdit1.Focus()
                TextEdit10.Enabled = False
                Dim cmd1 As SqlCommand
                Dim dr1 As SqlDataReader
                ' The item grid is cleared and refilled from GTransSub in slno order. The serial
                ' column is renumbered from 1 by position, not copied from slno. DGVLoad stays
                ' True only while these rows are being added.
                DataGridView1.Rows.Clear()
                Dim RowID As Integer = 0
                DGVLoad = True
                cmd1 = New SqlCommand("SELECT * FROM GTransSub WHERE transid=@transid ORDER BY slno", con)
                cmd1.Parameters.AddWithValue("@transid", TransID)
                dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                If dr1.HasRows = True Then
                    Do While dr1.Read()
                        With DataGridView1
                            .Rows.Add()
                            .Item("slnocol", RowID).Value = RowID + 1
                            .Item("itemcodecol", RowID).Value = dr1("itemcode")
                            .Item("itemnamecol", RowID).Value = dr1("itemname")
                            If dr1("qtyunit") = dr1("mainunit") Then
                                .Item("qtycol", RowID).Value = FormatNumber(dr1("qty"), dr1("decplace"))
                            Else
                                .Item("qtycol", RowID).Value = FormatNumber(dr1("qty"), 0)
                            End If
                            .Item("qtyunitcol", RowID).Value = dr1("qtyunit")
                            ' Hidden columns carry each line's item id, units, unit type, decimal
                            ' places and unit count along with the visible values.
                            .Item("itemidcol", RowID).Value = dr1("itemid")
                            .Item("mainunitcol", RowID).Value = dr1("mainunit")
                            .Item("innerunitcol", RowID).Value = dr1("innerunit")
                            .Item("unittypecol", RowID).Value = dr1("unittype")
                            .Item("decplacecol", RowID).Value = dr1("decplace")
                            .Item("unitnoscol", RowID).Value = dr1("unitnos")
                            RowID += 1
                        End With
                    Loop
                End If
                DGVLoad = False
                ' With no current cell, no row is left selected after loading.
                DataGridView1.CurrentCell = Nothing
                TextEdit1.Focus()
            End If

        End Using
    End Sub
    ''' <summary>
    ''' Copies street, area and place from the godown master into one of two address groups. FromTo
    ''' 1 fills TextEdit2 to TextEdit4 and FromTo 2 fills TextEdit7, TextEdit6 and TextEdit5. Any
    ''' other value, or a godown not found for this company, leaves the boxes unchanged.
    ''' </summary>
    Private Sub GetGodownAddress(ByVal GodownID As Integer, ByVal FromTo As Byte)
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            con.Open()
            cmd = New SqlCommand("SELECT * FROM godownmast WHERE godownid=@godownid and compid=@compid", con)
            cmd.Parameters.AddWithValue("@godownid", GodownID)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    .Read()
                    If FromTo = 1 Then
                        TextEdit2.Text = .Item("street")
                        TextEdit3.Text = .Item("area")
                        TextEdit4.Text = .Item("place")
                    ElseIf FromTo = 2 Then
                        TextEdit7.Text = .Item("street")
                        TextEdit6.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                    End If
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Focus cannot leave the number box until it holds a value greater than zero.
    ''' </summary>
    Private Sub TextEdit10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit10.Validating
        If Val(TextEdit10.Text) <= 0 Then
            e.Cancel = True
            TextEdit10.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Works like the source godown box but for the destination. Both boxes fill the same dataset
    ''' table behind the one lookup grid, so the grid shows whichever box was focused last.
    ''' </summary>
    Private Sub TextEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.GotFocus
        DGVGodownMast.Visible = True
        If Trim(TextEdit8.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, TextEdit8.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

End Class
