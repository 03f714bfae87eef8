' Totals the two sides of a balance sheet held in the DGVLiabilities and DGVAssets grids. Each of
' the three menu handlers stores a grouping level in TrBalGrpType, reloads both grids for the date
' in DateEdit1, and then calls GetTotalOfAssetsLiabilities. That method strips rows flagged as not
' visible, pads the shorter grid so both sides line up row for row, and appends one net total row
' to each side.
Imports DevExpress.Utils.Controls
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Data.Mask
Imports DevExpress.XtraEditors.Repository
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.BindingSource
Imports easyaccount.Masters

Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

    Private Sub GetTotalOfAssetsLiabilities()
        Dim TotalAssetsamount As Decimal
        Dim TotalAssetsamount_dr As Decimal
        Dim TotalLiabilitiesamount As Decimal
        Dim TotalLiabilitiesamount_Dr As Decimal
        Dim i, j As Integer
        'I used 10 (vertical) in case there are 10 hidden rows
        For x As Integer = 1 To 10
            ' Removing row i shifts the next row into index i, and the i += 1 below then skips it,
            ' so a run of hidden rows is only partly cleared in one pass; the outer loop repeats
            ' the pass to catch the rest.
            i = 0
            With DGVLiabilities
                Do Until i > .RowCount - 1
                    'To avoid deleting the last added row, checks are put aside here, that is, if i < .RowCount - 1.
                    'Recheck empty rows then hide
                    If Not CBool(.Item("lvisiblecol", i).Value) Then
                        .Rows.RemoveAt(i)
                        My.Application.DoEvents()
                    End If
                    i += 1
                Loop
            End With
        Next

        'I used 10 (vertical) in case there are 10 hidden rows
        For x As Integer = 1 To 10
            j = 0
            With DGVAssets
                Do Until j > .RowCount - 1
                    'To avoid deleting the last added row, checks are put aside here, that is, if i < .RowCount - 1.
                    'recheck Empty rows then hide
                    If Not CBool(.Item("avisiblecol", j).Value) Then
                        .Rows.RemoveAt(j)
                        My.Application.DoEvents()
                    End If
                    j += 1
                Loop
            End With
        Next

        ' RowCount - 1 is the last row index, and the difference between the two sides is how many
        ' blank rows the shorter grid needs: a liabilities last index of 5 against an assets last
        ' index of 3 adds 2 rows to DGVAssets.
        Dim RowsLiabilities As Integer
        Dim RowsAssets As Integer
        RowsLiabilities = DGVLiabilities.RowCount - 1
        RowsAssets = DGVAssets.RowCount - 1
        If RowsLiabilities > RowsAssets Then
            With DGVAssets
                .Rows.Add(RowsLiabilities - RowsAssets)
            End With
        ElseIf RowsAssets > RowsLiabilities Then
            With DGVLiabilities
                .Rows.Add(RowsAssets - RowsLiabilities)
            End With
        End If
        ' After padding, both grids have the same row count, so DGVLRows and DGVARows are equal
        ' and either one addresses the total row in both grids.
        DGVLRows = DGVLiabilities.RowCount - 1
        DGVARows = DGVAssets.RowCount - 1
        With DGVLiabilities
            For i = 0 To .RowCount - 1
                ' Padding rows carry no Cr/Dr mark, so they fall through both branches and add
                ' nothing to the sums.
                If CStr(.Item("lgrppluscol", i).Value) = "Cr" Then
                    TotalLiabilitiesamount += CDec(.Item("lamountcol", i).Value)
                ElseIf CStr(.Item("lgrppluscol", i).Value) = "Dr" Then
                    TotalLiabilitiesamount_Dr += CDec(.Item("lamountcol", i).Value)
                End If
            Next
            .Rows.Add()
            ' The row just added sits at index DGVLRows + 1. Liabilities net as credits minus
            ' debits: Cr rows totalling 500 and Dr rows totalling 100 give 400.00.
            .Item("lamountcol", DGVLRows + 1).Value = FormatNumber(TotalLiabilitiesamount - TotalLiabilitiesamount_Dr, 2)
            .Item("lamountcol", DGVLRows + 1).Style.ForeColor = Color.DarkRed
            .Item("lgrppluscol", DGVARows + 1).Value = "Cr"
            .Item("lgrppluscol", DGVARows + 1).Style.ForeColor = Color.DarkRed
        End With
        TotalLiabilitiesamount_Dr = Nothing
        TotalLiabilitiesamount = Nothing
        With DGVAssets
            For j = 0 To .RowCount - 1
                If CStr(.Item("agrppluscol", j).Value) = "Cr" Then
                    TotalAssetsamount += CDec(.Item("aamountcol", j).Value)
                ElseIf CStr(.Item("agrppluscol", j).Value) = "Dr" Then
                    TotalAssetsamount_dr += CDec(.Item("aamountcol", j).Value)
                End If
            Next
            .Rows.Add()
            ' Assets net the other way, as debits minus credits, and the total is marked Dr to
            ' match.
            .Item("aamountcol", DGVARows + 1).Value = FormatNumber(TotalAssetsamount_dr - TotalAssetsamount, 2)
            .Item("aamountcol", DGVARows + 1).Style.ForeColor = Color.DarkRed
            .Item("agrppluscol", DGVARows + 1).Value = "Dr"
            .Item("agrppluscol", DGVARows + 1).Style.ForeColor = Color.DarkRed
        End With
    End Sub

    Private Sub GroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupToolStripMenuItem.Click
        ' The totals must be computed last, because the total row is appended to whatever rows the
        ' two loads leave in the grids.
        TrBalGrpType = "Group"
        LoadSpeedLiabilitiesData(DateEdit1.DateTime)
        LoadSpeedAssetsData(DateEdit1.DateTime)
        GetTotalOfAssetsLiabilities()
    End Sub

    Private Sub GroupwiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupwiseToolStripMenuItem.Click
        TrBalGrpType = "SubGroup"
        LoadSpeedLiabilitiesData(DateEdit1.DateTime)
        LoadSpeedAssetsData(DateEdit1.DateTime)
        GetTotalOfAssetsLiabilities()
    End Sub

    Private Sub DetailedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailedToolStripMenuItem.Click
        TrBalGrpType = "Ledgers"
        LoadSpeedLiabilitiesData(DateEdit1.DateTime)
        LoadSpeedAssetsData(DateEdit1.DateTime)
        GetTotalOfAssetsLiabilities()
    End Sub
End Class
