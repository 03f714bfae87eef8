' Loads a party's TDS settings and earlier totals for a purchase bill, and runs in-place cell
' editing for the item grid. LoadTDSDetails makes three queries on one connection: the party
' ledger, then the matching TDS ledger, then the year's other bills. Its results go into form
' fields shared with the rest of the partial class. Clicking or entering a grid cell lays a
' DevExpress editor over the cell. Leaving the cell writes the editor text back and hides it, so
' an editor's Visible flag marks an edit in progress. LoadPurGridColsType sets column widths and
' shows or hides the free-quantity column depending on the dealer option.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors


Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

#Region "Global Variables Declaration"

#End Region
#Region "LOADING TDS DETAILS OF PARTY"
    ''' <summary>
    ''' Fills PartyTDSID, TDSLedgerType, TDSPercent, TDSLedgerName, TDSLedgerID, TDSLowerAmount,
    ''' PreBillAmt and PreTDSDedAmount for the current LedgerID. It expects LedgerID,
    ''' PurchaseBillID, MyCompanyID and CurAcYear to be set already. Each step reads values the step
    ''' before it stored in form fields.
    ''' </summary>
    Private Sub LoadTDSDetails()
        ' The connection string comes from the appSettings entry, not the connectionStrings
        ' section, so it must be stored there under this key.
        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            ' Only the TDS id and the deduction type are read. If the party has no row, PartyTDSID
            ' and TDSLedgerType keep whatever values they held before this call.
            Dim Com As New SqlCommand("SELECT isTds, TDSID, tdsdedcoltype FROM LedgerMast WHERE ledgerid=@ledgerid", MyConnection)
            Com.Parameters.AddWithValue("@ledgerid", LedgerID)
            Dim DR As SqlDataReader = Com.ExecuteReader()
            With DR
                If .HasRows Then
                    .Read()
                    PartyTDSID = DR!tdsid
                    TDSLedgerType = DR!tdsdedcoltype
                End If
            End With
            ' The reader must be closed before the next command runs, because a SqlConnection
            ' allows only one open reader at a time unless multiple active result sets are on.
            DR.Close()
            ' Finds the tax ledger whose duty/tax id and name both match the party's TDS id and
            ' deduction type. The first matching row wins.
            Dim Com1 As New SqlCommand("SELECT * FROM LedgerMast WHERE dutytaxid=@dutytaxid and dtname=@dtname", MyConnection)
            Com1.Parameters.AddWithValue("@dutytaxid", PartyTDSID)
            ' A Nothing type is sent as an empty string, so the parameter always carries a value;
            ' ADO.NET treats a parameter whose value is Nothing as not supplied.
            Com1.Parameters.AddWithValue("@dtname", If(TDSLedgerType, ""))
            Dim DR1 As SqlDataReader = Com1.ExecuteReader()
            With DR1
                If .HasRows Then
                    .Read()
                    ' These four fields are set only when a TDS ledger is found. Otherwise they
                    ' keep their earlier values.
                    TDSPercent = DR1!dttax
                    TDSLedgerName = DR1!ledgername
                    TDSLedgerID = DR1!ledgerid
                    TDSLowerAmount = DR1!tdsloweramt
                Else
                    ' No matching tax ledger: the user is told through the status bar, Timer1 is
                    ' started, and a message box opens. The routine still goes on to read the
                    ' earlier totals.
                    ToolStripStatusLabel1.Text = "Please Create TDS LEDGER FOR " & TDSLedgerType & "..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Create TDS LEDGER FOR " & TDSLedgerType & "..!!", "TAX LEDGER NOT FOUND..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End With
            DR1.Close()
            ' Sums bill amounts and TDS already deducted on this party's other bills in the same
            ' company and accounting year. The current bill is left out, so a re-opened bill is
            ' not counted twice. Example: earlier bills of 40000 and 25000 plus the bill being
            ' edited give a BAMt of 65000.
            Dim Com2 As New SqlCommand("SELECT SUM(billamount) as BAMt, SUM(TDSAmt) as PTDSAmt FROM PurBillMain WHERE purbillid<>@purbillid and compid=@compid and ledgerid=@ledgerid and year=@year", MyConnection)
            Com2.Parameters.AddWithValue("@purbillid", PurchaseBillID)
            Com2.Parameters.AddWithValue("@compid", MyCompanyID)
            Com2.Parameters.AddWithValue("@ledgerid", LedgerID)
            ' An unset CurAcYear is sent as an empty string, which matches only rows whose year is
            ' empty.
            Com2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' CloseConnection closes the connection when DR2 closes. The End Using disposes the
            ' connection anyway, so DR2 needs no explicit Close.
            Dim DR2 As SqlDataReader = Com2.ExecuteReader(CommandBehavior.CloseConnection)
            With DR2
                ' An aggregate query with no GROUP BY always returns one row, even when no bills
                ' match. Its sums are then NULL, which is why both IsDBNull checks are needed.
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(!bamt) Then
                        PreBillAmt = !bamt
                    Else
                        ' A party with no earlier bills this year ends with PreBillAmt and
                        ' PreTDSDedAmount both 0.
                        PreBillAmt = 0
                    End If
                    If Not IsDBNull(!ptdsamt) Then
                        PreTDSDedAmount = !ptdsamt
                    Else
                        PreTDSDedAmount = 0
                    End If
                End If
            End With
        End Using
    End Sub

#End Region
#Region "Datagridview Cell Click ,Enter , Leave Events"

    ''' <summary>
    ''' Opens the editor that belongs to the clicked column over the clicked cell. Columns 1, 2, 3,
    ''' 5, 6 and 8 use text editors. Columns 4 and 7 use unit combo boxes. Cells in other columns,
    ''' and header clicks, open nothing.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' DGVLoad suppresses editor pop-ups while rows are being filled in code.
        If DGVLoad Then Exit Sub
        With DataGridView1
            ' Header cells report row index -1 and are skipped.
            If e.RowIndex >= 0 Then
                If ComboBoxEdit10.Text = "DC Bill" Then
                    ' For a "DC Bill" the first two item columns stay read-only, so no editor
                    ' opens on them.
                    If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then Exit Sub
                End If
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    ' Rows with a "Single" unit type have no unit choice, so the two unit columns
                    ' get no combo box.
                    If e.ColumnIndex = 4 Or e.ColumnIndex = 7 Then Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    ' Cell values go into the editor's Text. A DBNull cell value would fail this
                    ' conversion.
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to place the editor in the parent's coordinates. Example: a grid
                    ' at (12,150) and a cell at (230,44) put the editor at (242,194). This assumes
                    ' the editor and the grid share one parent container.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' The combo's list holds the row's main and inner units. Its starting text
                    ' depends on whether the bill is new (id 0) or saved (id above 0). A negative
                    ' id leaves the list as it was.
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The cell's own value is then set as the combo text, replacing the text
                    ' chosen inside the With block.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                ' Same as the quantity-unit combo above, except that a saved bill starts from the
                ' price unit column.
                If e.ColumnIndex = 7 Then
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same logic as CellClick, so keyboard moves into a cell also open its editor. A mouse click
    ''' can raise both events, and the second one places the same editor again at the same spot.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If ComboBoxEdit10.Text = "DC Bill" Then
                    If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then Exit Sub
                End If
                ' Like CellClick, this reads unittypecol before choosing the column, so a "Single"
                ' row blocks the unit columns for both mouse and keyboard entry.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 4 Or e.ColumnIndex = 7 Then Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    If PurchaseBillID = 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurchaseBillID > 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the overlay editor for the cell being left. The editor's text is written into that
    ''' cell and the editor is hidden. There is no DGVLoad guard here, so this also runs while rows
    ''' are loaded in code.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            ' A hidden editor means no edit was opened for this cell, for example a DC Bill or
            ' Single-unit cell, so the cell value is left untouched.
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = False Then
                    Exit Sub
                Else
                    ' The value is stored as the editor's text string, whatever type the column
                    ' holds. Later parsing of quantities or prices must convert it.
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                End If
            End If
            ' For the unit combos, whatever text the combo shows is stored, whether or not it is
            ' one of the two listed units.
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                End If
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                    TextEdit21.Visible = False
                End If
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                    TextEdit22.Visible = False
                End If
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                    ComboBoxEdit5.Visible = False
                End If
            End If
            ' Each column index maps to exactly one editor, matching the mapping used in CellClick
            ' and CellEnter, so only one branch can run for a given cell.
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = False Then
                    Exit Sub
                Else
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                    TextEdit23.Visible = False
                End If
            End If
        End With
    End Sub
#End Region
#Region "Load Pur Grid col type START"
    ''' <summary>
    ''' Sets item-grid column widths for the dealer option. Columns are addressed by name here,
    ''' while the editing handlers above use index numbers.
    ''' </summary>
    Private Function LoadPurGridColsType()
        ' With the dealer option on, the free column appears at width 60, and the code and name
        ' columns each give up 30. Both layouts therefore total 845: 100+200+75+80+60+75+80+75+100
        ' against 130+230+75+80+75+80+75+100.
        If CSInvUseDealerOpt Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 200
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 80
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 60
                .Columns("pricecol").Width = 75
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 75
                .Columns("amountcol").Width = 100
            End With
        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 130
                .Columns("itemnamecol").Width = 230
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 80
                ' Hiding the free column keeps its data in the grid. It only stops being shown.
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 75
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 75
                .Columns("amountcol").Width = 100
            End With
        End If
        ' Nothing is returned, so callers use this function only for its effect on the grid.
        Return Nothing
    End Function
#End Region
End Class
