' Exports the visible rows of a grid into a new Excel workbook through COM interop, with a company
' title and a stock ledger date range taken from two date editors above the column headers. It
' also fills a godown combo box from the database for the current company and stores the chosen
' godown's id in GodownID whenever the selection changes. Focus and key handlers move the user
' from the combo box to a text editor. A menu handler opens the item master dialog only when the
' rights check passes.
Imports System.Data.SqlClient
Imports easyaccount.GeneralSetting
Imports DevExpress.XtraPrinting
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class GodItemTracking
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The grid's last column is never exported: loops stop at ColumnCount - 2, and the title rows
    ''' span ColumnCount - 1 columns. For example, a 12-column grid yields 11 sheet columns, A to K.
    ''' The layout is a title in row 1, the date range in row 3, headers in row 5 and data from row
    ''' 6.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim INTCOUNT As Integer = 0, J As Integer = 0
        Dim I As Integer
        Dim RNG1 As Microsoft.Office.Interop.Excel.Range
        Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim wBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        xlApp = CreateObject("Excel.Application")
        xlApp.Visible = True
        wBook = xlApp.Workbooks.Add
        wSheet = wBook.ActiveSheet
        Dim R As Integer = 1
        ' Resize widens the single cell across every exported column so that Merge centers the
        ' company name over the whole table.
        With wSheet.Range("A" & R, "A" & R).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = GeneralSetting.MyCompanyName
        End With
        R = R + 2
        With wSheet.Range("A" & R, "A" & R).Resize(, DGV.ColumnCount - 1)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "STOCK LEDGER DATE FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        End With
        R = R + 2
        For I = 0 To DGV.ColumnCount - 2
            wSheet.Cells(R, I + 1).value = DGV.Columns(I).HeaderText
            wSheet.Cells(R, I + 1).font.bold = True
            wSheet.Cells(R, I + 1).Interior.ColorIndex = 36
        Next
        R = R + 1

        ' INTCOUNT counts only the rows actually written, so hidden grid rows leave no blank lines
        ' in the sheet.
        INTCOUNT = 0
        With DGV
            For I = 0 To .RowCount - 1
                If .Rows(I).Visible Then
                    For J = 0 To .ColumnCount - 2
                        wSheet.Cells(INTCOUNT + R, J + 1).value = Trim(.Item(J, I).Value)
                    Next
                    INTCOUNT = INTCOUNT + 1
                End If
            Next
        End With

        ' The bordered block starts at the header row (R - 1) and covers INTCOUNT data rows,
        ' always across columns A to K.
        RNG1 = wSheet.Range("A" & R - 1, "K" & R - 1).Resize(INTCOUNT + 1)
        RNG1.Borders.Weight = 2

        RNG1 = wSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        RNG1.EntireColumn.AutoFit()
        ' UserControl leaves Excel open for the user after the local references are released
        ' below.
        xlApp.UserControl = True
        xlApp.WindowState = -4140
        RNG1 = Nothing
        wSheet = Nothing
        wBook = Nothing
        xlApp = Nothing
        Exit Sub
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If

    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Enter or Tab moves focus to TextEdit1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' Each item is a LedList whose ItemData holds the godown id added in LoadGodowns.
        Dim L As LedList = DirectCast(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        GodownID = L.ItemData
    End Sub
    Private Sub LoadGodowns()
        ' Clearing first stops repeated loads from duplicating godowns.
        ComboBoxEdit1.Properties.Items.Clear()
        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConString)
            con.Open()
            Dim dr As SqlDataReader
            Dim cmd As New SqlCommand("SELECT godownname, godownid FROM godownmast WHERE compid=@compid ORDER BY godownname", con)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' disposes it in any case.
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    Do While .Read
                        ComboBoxEdit1.Properties.Items.Add(New LedList(dr("godownname"), dr("godownid")))
                    Loop
                    ' Setting index 0 raises SelectedIndexChanged, so GodownID becomes the
                    ' alphabetically first godown. With no rows, the list stays empty and GodownID
                    ' keeps its old value.
                    If ComboBoxEdit1.Properties.Items.Count > 0 Then ComboBoxEdit1.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

End Class
