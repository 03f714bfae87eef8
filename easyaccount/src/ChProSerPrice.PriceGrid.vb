' Lets the user edit item prices and units inside the DGVItemMaster grid. DataLoad fills the grid
' with items for the current accounting year and company. Clicking or entering a cell floats a
' standalone text or combo editor over it, and CellLeave copies the editor's text back into the
' cell and hides the editor. DGVDataLoad is the shared flag that keeps the click and enter
' handlers from opening editors while DataLoad adds rows. The price editors' key handlers check
' and format the entry, then move the current cell, which fires CellLeave to commit and CellEnter
' to open the next editor.
Imports System
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Configuration
Imports Microsoft.VisualBasic.Strings
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Partial Public Class ChProSerPrice
    Inherits System.Windows.Forms.Form

#Region "Items Price Change"
   
    ''' <summary>
    ''' Picks one overlay editor per grid column: columns 2, 4, 6 and 8 get a text editor, and
    ''' columns 3, 5 and 7 get a unit combo. The editor is placed over the cell and given focus. Row
    ''' index -1 is the header row, which is ignored.
    ''' </summary>
    Private Sub ItemMasterDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItemMaster.CellClick
        ' While DataLoad is adding rows, the flag stops editors from opening on rows that are
        ' still being filled.
        If DGVDataLoad = True Then Exit Sub
        With DGVItemMaster
            If e.RowIndex >= 0 Then
                ' Single-unit rows have no unit choice, so the combos for columns 3 and 5 are not
                ' opened on those rows. Every other column still proceeds.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 3 Or e.ColumnIndex = 5 Then Exit Sub
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top moves it into the grid container's coordinates. For example, a cell at X
                    ' 120 in a grid whose Left is 10 puts the editor at X 130. Width and height
                    ' are taken from CurrentCell.
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    With ComboBoxEdit1
                        .Properties.Items.Clear()
                        ' The choice list is rebuilt from the current row's main and inner unit,
                        ' so units from a previously edited row never remain in the list.
                        .Properties.Items.Add(Me.DGVItemMaster.Item("mainunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Properties.Items.Add(Me.DGVItemMaster.Item("innerunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Text = Me.DGVItemMaster.Item("purunitcol", Me.DGVItemMaster.CurrentRow.Index).Value
                    End With
                    ' Replaces the purunitcol text set just above with the clicked cell's own
                    ' value, so the combo opens showing what the cell holds.
                    ComboBoxEdit1.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit2.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    With ComboBoxEdit2
                        ' Same pattern as column 3, but the combo is first preset from
                        ' salesunitcol before the cell's own value replaces it.
                        .Properties.Items.Clear()
                        .Properties.Items.Add(Me.DGVItemMaster.Item("mainunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Properties.Items.Add(Me.DGVItemMaster.Item("innerunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Text = Me.DGVItemMaster.Item("salesunitcol", Me.DGVItemMaster.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit2.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit7.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    With ComboBoxEdit3
                        ' Column 7 also presets from salesunitcol and then takes the column 7
                        ' cell's own value.
                        .Properties.Items.Clear()
                        .Properties.Items.Add(Me.DGVItemMaster.Item("mainunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Properties.Items.Add(Me.DGVItemMaster.Item("innerunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Text = Me.DGVItemMaster.Item("salesunitcol", Me.DGVItemMaster.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit3.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit3.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    ComboBoxEdit3.Visible = True
                    ComboBoxEdit3.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit5.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Duplicates the click handler so that keyboard moves open the same editor as a mouse click.
    ''' This includes the CurrentCell changes made by the KeyDown handlers. Any change to the column
    ''' mapping must be made in both handlers.
    ''' </summary>
    Private Sub ItemMasterDataGridView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItemMaster.CellEnter
        If DGVDataLoad = True Then Exit Sub
        With DGVItemMaster
            If e.RowIndex >= 0 Then
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 3 Or e.ColumnIndex = 5 Then Exit Sub
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    With ComboBoxEdit1
                        .Properties.Items.Clear()
                        .Properties.Items.Add(Me.DGVItemMaster.Item("mainunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Properties.Items.Add(Me.DGVItemMaster.Item("innerunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Text = Me.DGVItemMaster.Item("purunitcol", Me.DGVItemMaster.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit1.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit2.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    With ComboBoxEdit2
                        .Properties.Items.Clear()
                        .Properties.Items.Add(Me.DGVItemMaster.Item("mainunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Properties.Items.Add(Me.DGVItemMaster.Item("innerunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Text = Me.DGVItemMaster.Item("salesunitcol", Me.DGVItemMaster.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit2.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit7.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    With ComboBoxEdit3
                        .Properties.Items.Clear()
                        .Properties.Items.Add(Me.DGVItemMaster.Item("mainunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Properties.Items.Add(Me.DGVItemMaster.Item("innerunitcol", Me.DGVItemMaster.CurrentRow.Index).Value)
                        .Text = Me.DGVItemMaster.Item("salesunitcol", Me.DGVItemMaster.CurrentRow.Index).Value
                    End With
                    ComboBoxEdit3.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit3.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    ComboBoxEdit3.Visible = True
                    ComboBoxEdit3.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit5.Text = Me.DGVItemMaster.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DGVItemMaster.Left, Me.DGVItemMaster.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DGVItemMaster.Top, Me.DGVItemMaster.CurrentCell.Size.Width, Me.DGVItemMaster.CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Commits the editor that belongs to the column being left: its text is written into that cell
    ''' and the editor is hidden. The text is stored as typed, without parsing or formatting.
    ''' </summary>
    Private Sub ItemMasterDataGridView_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItemMaster.CellLeave
        With DGVItemMaster
            If e.ColumnIndex = 2 Then
                ' If the editor was never opened, it stays hidden, and the cell is left unchanged.
                ' This covers Single-unit columns and cells entered during loading.
                If TextEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False

            End If
            If e.ColumnIndex = 3 Then
                If ComboBoxEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If TextEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit2.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit2.Text
                ComboBoxEdit2.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit7.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit7.Text
                TextEdit7.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit3.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit3.Text
                ComboBoxEdit3.Visible = False
            End If
            If e.ColumnIndex = 8 Then
                If TextEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                TextEdit5.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database. It returns Nothing, so callers use it only for its
    ''' effect on DGVItemMaster.
    ''' </summary>
    Private Function DataLoad()
        Dim i As Integer = 0
        Dim Query As String = ""


        Dim connectionString As String
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As SqlConnection = New SqlConnection(connectionString)
            cnn.Open()

            ' Rows are cleared first so that the counter i, which starts at 0, always equals the
            ' index of the row just added.
            DGVItemMaster.Rows.Clear()

            ' RadioGroup2 selects the filter. Option 0 lists all items. Option 1 filters by item
            ' code in TextEdit4, and option 2 filters by description in TextEdit12. Options 1 and
            ' 2 fall back to the full list when their box is blank. Every query is limited to the
            ' current year and company and sorted by item name.
            If RadioGroup2.SelectedIndex = 0 Then
                Query = "SELECT itemmaster.* FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmasteryear.year=@year and itemmaster.CompID =@compid order by itemmaster.itemname"

            ElseIf RadioGroup2.SelectedIndex = 1 Then
                If Trim(TextEdit4.Text) <> "" Then
                    Query = "SELECT itemmaster.* FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.itemcode=@itemcode and itemmasteryear.year=@year and itemmaster.CompID =@compid order by itemmaster.itemname"
                Else
                    Query = "SELECT itemmaster.* FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmasteryear.year=@year and itemmaster.CompID =@compid order by itemmaster.itemname"
                End If
            ElseIf RadioGroup2.SelectedIndex = 2 Then
                If Trim(TextEdit12.Text) <> "" Then
                    Query = "SELECT itemmaster.* FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.description=@description and itemmasteryear.year=@year and itemmaster.CompID =@compid order by itemmaster.itemname"
                Else
                    Query = "SELECT itemmaster.* FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmasteryear.year=@year and itemmaster.CompID =@compid order by itemmaster.itemname"
                End If
            End If

            Dim LedCommand As SqlCommand = New SqlCommand(Query, cnn)
            ' All four parameters are bound every time, so one command serves each query text.
            ' Parameters a query does not name are unused. A Nothing CurAcYear is sent as an empty
            ' string.
            LedCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            LedCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            LedCommand.Parameters.AddWithValue("@itemcode", Trim(TextEdit4.Text))
            LedCommand.Parameters.AddWithValue("@description", Trim(TextEdit12.Text))

            Dim LedReader As SqlDataReader
            ' start reading  
            LedReader = LedCommand.ExecuteReader()
            ' With no matching rows, the grid stays empty after the clear and DGVDataLoad is not
            ' touched.
            If LedReader.HasRows Then
                ' Raised before the first Rows.Add so the cell events that adding rows can fire do
                ' not open editors.
                DGVDataLoad = True
                While LedReader.Read
                    With DGVItemMaster

                        ' Rows.Add appends a blank row that the following lines fill through index
                        ' i. For example, on the third record i is 2, so row 2 is created and
                        ' filled.
                        .Rows.Add()
                        .Item("itemcodecol", i).Value = LedReader.Item("itemcode")
                        .Item("itemnamecol", i).Value = LedReader.Item("itemname")
                        .Item("itemidcol", i).Value = LedReader.Item("itemid")
                        ' Prices are formatted with the CSGenDecNos format string. The discount
                        ' below is always fixed at 2 decimals by FormatNumber.
                        .Item("purpricecol", i).Value = Format(LedReader.Item("purchaserate"), CSGenDecNos)
                        .Item("purunitcol", i).Value = LedReader.Item("purper")
                        .Item("mrppricecol", i).Value = Format(LedReader.Item("mrp"), CSGenDecNos)
                        .Item("mrpunitcol", i).Value = LedReader.Item("mrpper")
                        ' The old columns receive the same loaded values as the editable ones. The
                        ' grid therefore still holds the as-loaded purchase price, MRP, discount
                        ' and sales price after the user edits them.
                        .Item("oldmrppricecol", i).Value = Format(LedReader.Item("mrp"), CSGenDecNos)
                        .Item("oldpurpricecol", i).Value = Format(LedReader.Item("purchaserate"), CSGenDecNos)

                        .Item("salespricecol", i).Value = Format(LedReader.Item("salesrate"), CSGenDecNos)
                        .Item("itemdiscol", i).Value = FormatNumber(LedReader.Item("disper"), 2)
                        .Item("olditemdiscol", i).Value = FormatNumber(LedReader.Item("disper"), 2)
                        .Item("salesunitcol", i).Value = LedReader.Item("salesper")
                        .Item("oldsalespricecol", i).Value = Format(LedReader.Item("salesrate"), CSGenDecNos)

                        ' These unit columns feed the combo choice lists and the Single/Multiple
                        ' checks used by the editor handlers.
                        .Item("mainunitcol", i).Value = LedReader.Item("mainunit")
                        .Item("innerunitcol", i).Value = LedReader.Item("innerunit")
                        .Item("unittypecol", i).Value = LedReader.Item("unittype")
                        .Item("unitnoscol", i).Value = LedReader.Item("unitnos")
                        .Item("decimalcol", i).Value = LedReader.Item("decimal")

                        i = i + 1
                        ' DoEvents lets the window repaint and handle input between rows of a long
                        ' list. DGVDataLoad keeps any cell events raised meanwhile from opening
                        ' editors.
                        My.Application.DoEvents()
                    End With
                End While
                ' Editors can open again once loading is over. The current cell of
                ' ItemMasterDataGridView is cleared so that no cell starts selected.
                DGVDataLoad = False
                ItemMasterDataGridView.CurrentCell = Nothing

            End If
            Return Nothing
        End Using

    End Function
 

    ''' <summary>
    ''' Resets the form to its starting state by disposing every child control and rebuilding the
    ''' layout from InitializeComponent.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a child control removes it from Controls, so repeatedly disposing index 0
        ' empties the collection. Clear afterwards is a final sweep.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' Set after InitializeComponent because rebuilding restores the designer's title.
        Text = FText("Change Item/Service Price")
        Call LoadItemDescription()
        ' Points the adapter at the same MyConnectionString setting that DataLoad reads.
        Me.TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")


        ' 0 means no editor has opened the formula panel. The price editors set 1 or 2 with
        ' Ctrl+Q.
        FormulaCalcFrom = 0
        Me.TextEdit4.Focus()
    End Sub


    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The menu Refresh reuses the toolbar reset, so both always behave the same.
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Handles keys in the editor for grid column 4. Enter or Tab commits a sales price and moves
    ''' to the next cell.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Ctrl+Q shows GroupControl4 and focuses TextEdit20, recording 2 as the source editor,
        ' whereas TextEdit1 records 1.
        If e.Control = True AndAlso e.KeyCode = Keys.Q Then
            GroupControl4.Visible = True
            TextEdit20.Focus()
            FormulaCalcFrom = 2
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val of non-numeric text such as "abc" is 0, so only IsNumeric rejects it. Rejected
            ' input becomes "0.00", and the handler exits without writing or moving, leaving the
            ' editor open.
            If Val(TextEdit2.Text) < 0 OrElse Not IsNumeric(TextEdit2.Text) Then
                TextEdit2.Text = "0.00"
                Exit Sub
            End If
            ' For example, "12.5" becomes "12.50" before it reaches the grid.
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            With DGVItemMaster
                ' Written straight into salespricecol, in addition to the copy that CellLeave
                ' makes when the current cell moves.
                .Item("salespricecol", .CurrentRow.Index).Value = FormatNumber(TextEdit2.Text, 2)
                ' Changing CurrentCell fires CellLeave on the current cell and then CellEnter on
                ' the target. CellLeave commits and hides this editor, and CellEnter opens the
                ' target's editor. Multiple-unit rows go to the sales unit, and Single rows skip
                ' to the MRP price.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("salesunitcol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("mrppricecol", .CurrentRow.Index)
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Blocks focus from leaving the sales price editor only for negative values. Non-numeric text
    ''' gives a Val of 0 and passes here, so it is caught only on Enter or Tab.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Val(TextEdit2.Text) < 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles keys in the purchase price editor for grid column 2, with the same checks as the
    ''' sales price editor. It writes nothing itself: moving CurrentCell makes CellLeave copy
    ''' TextEdit1's text into column 2.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.Control = True AndAlso e.KeyCode = Keys.Q Then
            GroupControl4.Visible = True
            TextEdit20.Focus()
            FormulaCalcFrom = 1
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Negative or non-numeric input is reset to "0.00", and the cursor stays in the editor
            ' instead of moving on.
            If Val(TextEdit1.Text) < 0 OrElse Not IsNumeric(TextEdit1.Text) Then
                TextEdit1.Text = "0.00"
                Exit Sub
            End If
            ' For example, "7" becomes "7.00".
            TextEdit1.Text = FormatNumber(TextEdit1.Text, 2)
            With DGVItemMaster
                ' Multiple-unit rows continue to the purchase unit combo. Single rows have no unit
                ' choice, so they go straight to the sales price.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("purunitcol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("salespricecol", .CurrentRow.Index)
                End If
            End With
        End If

    End Sub
#End Region

End Class
