' Sizes the sales entry grid's columns and refills the item lookup grids whenever the item code
' box (TextEdit18) or the item name box (TextEdit19) gets focus or, for the code box, its text
' changes. The bill type in ComboBoxEdit10 picks the source. "Direct Bill" fills
' EasyaccountDataSet.ItemMaster through TAItemMaster and shows DGVItemMaster. "PO Bill" fills
' EasyaccountDataSet1.SalesOrderSelDetail through TASalesOrderSelDetail for CustomerID and shows
' DGVPOItems. Every query is scoped by GeneralSetting.MyCompanyID and CurAcYear, and when
' CSUseItemFilter is set the item master queries also pass ComboBoxEdit11.Text and "Sales". Query
' exceptions are caught and shown in a message box rather than thrown.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports easydll32.Functions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Called for its side effect on DataGridView1; it has no declared return type and returns
    ''' Nothing. In dealer mode it shows the free and scheme discount columns and narrows the others
    ''' to fit them. Summing the widths gives 910 in dealer mode and 920 otherwise, whether or not
    ''' the sub-unit column is shown.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        ' Dealer mode, worked example: 100+255+75+60+60+70+60+65+70+95 = 910.
        If CompSetModule.CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100

                ' Showing the sub-unit column takes its 65 from the item name column (255 to 190),
                ' so the total width stays the same.
                If UseSubUnit = False Then
                    .Columns("SubUnitCol").Visible = False
                    .Columns("itemnamecol").Width = 255
                Else
                    .Columns("SubUnitCol").Visible = True
                    .Columns("SubUnitCol").Width = 65
                    .Columns("itemnamecol").Width = 190
                End If

                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 60
                ' Free quantity and scheme discount columns exist only in dealer mode; outside it
                ' they are hidden further down.
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 60
                .Columns("pricecol").Width = 70
                .Columns("priceunitcol").Width = 60
                .Columns("discol").Width = 65
                .Columns("schemediscol").Visible = True
                .Columns("schemediscol").Width = 70
                .Columns("amountcol").Width = 95
            End With
        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 110

                ' Same trade as in dealer mode: item name drops from 285 to 220 to make room for
                ' the 65-wide sub-unit column.
                If UseSubUnit = False Then
                    .Columns("SubUnitCol").Visible = False
                    .Columns("itemnamecol").Width = 285
                Else
                    .Columns("SubUnitCol").Visible = True
                    .Columns("SubUnitCol").Width = 65
                    .Columns("itemnamecol").Width = 220
                End If
                .Columns("qtycol").Width = 90
                .Columns("qtyunitcol").Width = 75
                ' freecol and schemediscol are hidden without a width, so the width they had
                ' before is kept if they are shown again.
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 80
                .Columns("priceunitcol").Width = 75
                .Columns("discol").Width = 85
                .Columns("schemediscol").Visible = False
                .Columns("amountcol").Width = 120

            End With
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Loads the code lookup as soon as the box is entered, so a list is shown before any typing;
    ''' this logic mirrors TextEdit18_TextChanged and the two must be changed together.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        ' Only the two exact bill type texts are handled; any other value leaves the lookup grids
        ' and their data untouched.
        If ComboBoxEdit10.Text = "Direct Bill" Then
            ' Unlike the name box handler, this does not hide DGVPOItems.
            DGVItemMaster.Visible = True

            ' Without the item filter, the master list is scoped only by company and accounting
            ' year.
            If CSUseItemFilter = False Then

                ' Blank or whitespace-only text loads the full list. Otherwise the untrimmed text
                ' goes to the Like query, so leading or trailing spaces reach it.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                End If

            Else
                ' With the item filter on, the ComboBoxEdit11 text and the literal "Sales" are
                ' passed as extra query arguments.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Sales")
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                End If

            End If

        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' PO bills draw items from the selected customer's sales order details; CustomerID
            ' narrows the rows and CSUseItemFilter plays no part.
            DGVPOItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASalesOrderSelDetail.FillByItemCode(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID)
                Catch thr As Exception
                    MessageBox.Show(thr.Message)
                End Try
            Else
                Try
                    Me.TASalesOrderSelDetail.FillByItemCodeLike(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID, TextEdit18.Text)
                Catch thr As Exception
                    MessageBox.Show(thr.Message)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every change of the code box, so each keystroke issues a new database query that
    ''' refills the bound lookup table.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged

        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Sales")
                    Catch thr As Exception
                        MessageBox.Show(thr.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            DGVPOItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASalesOrderSelDetail.FillByItemCode(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID)
                Catch thr As Exception
                    MessageBox.Show(thr.Message)
                End Try
            Else
                Try
                    Me.TASalesOrderSelDetail.FillByItemCodeLike(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID, TextEdit18.Text)
                Catch thr As Exception
                    MessageBox.Show(thr.Message)
                End Try
            End If
        End If


    End Sub

    ''' <summary>
    ''' Name lookup. Unlike the code lookup, it also reads the item code already in the current row
    ''' of DataGridView1. An empty code searches by name alone, and a filled code restricts the list
    ''' to that code. It shows one lookup grid and hides the other.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            DGVPOItems.Visible = False
            With DataGridView1
                If CSUseItemFilter = False Then
                    ' DataGridView1.CurrentRow must be set here, because this read sits outside
                    ' the Try blocks. A cell whose Value is Nothing trims to an empty string and
                    ' is treated as no code.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        ' Blank name text asks for every matching item; otherwise the text is
                        ' passed untrimmed to the Like query.
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Argument order differs between adapter methods. Here the item
                                ' code comes before CurAcYear, but in the filtered variants below
                                ' it comes after CurAcYear.
                                Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        End If
                    End If
                Else
                    ' The filtered branch makes the same empty-code test as the unfiltered one and
                    ' adds the ComboBoxEdit11 text and "Sales" to each query.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Code is set and the name box is blank, so the list is limited to
                                ' the row's item code within the filter.
                                Me.TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Sales")
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                            Catch thr As Exception
                                MessageBox.Show(thr.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' PO bill name lookup: shows the sales order item grid and hides the item master grid,
            ' so only one is visible.
            DGVPOItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                ' The same empty-code rule applies. A blank code searches the customer's order
                ' lines by name, and a filled code pins the list to that item.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemName(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID)
                        Catch thr As Exception
                            MessageBox.Show(thr.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemNameLike(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID, TextEdit19.Text)
                        Catch thr As Exception
                            MessageBox.Show(thr.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' The customer comes before the item code here, and TextEdit19 text is
                            ' added last in the Like variant below.
                            Me.TASalesOrderSelDetail.FillByItemCodeName(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch thr As Exception
                            MessageBox.Show(thr.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemCodeNameLike(EasyaccountDataSet1.SalesOrderSelDetail, GeneralSetting.MyCompanyID, CurAcYear, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch thr As Exception
                            MessageBox.Show(thr.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub


End Class
