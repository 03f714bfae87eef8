' Prints the current sales order through Crystal Reports, looks up an item's tax data, and drives
' keyboard navigation, validation and row ordering on the sales-order form. Three print handlers
' each load a different .rpt file from the Reports folder under the startup path. They point every
' report table at the server and database returned by GetServerName and GetDBPathName, then show
' the report in RptForm, limited to SalesOrderID. Entering a tax-inclusive price back-calculates
' the pre-tax price from the tax percentage in the current row of DataGridView1. The print
' commands and the item-master command first check HaveRight.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

#Region " Get Tax Or Not For Tax Use ??! "
    ''' <summary>
    ''' Returns a one-entry dictionary whose key is the item's vatper and whose value is its
    ''' dutytype, matched on both item and MyCompanyID. Only the first matching row is read. With no
    ''' match the entry is 0 mapped to an empty string, so callers always get exactly one entry.
    ''' </summary>
    Private Function GetTaxDetails(ByVal ExItemID As Integer) As Dictionary(Of Decimal, String)
        Dim TaxMast As New Dictionary(Of Decimal, String)
        Dim dutyType As String = ""
        Dim TaxPer As Decimal = 0
        Dim MyConnStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlconnin As New SqlConnection(MyConnStr)
            sqlconnin.Open()
            Dim SqlCommin As New SqlCommand("SELECT dutytype, vatper FROM itemmaster WHERE itemid=@itemid and compid=@compid", sqlconnin)
            SqlCommin.Parameters.AddWithValue("@itemid", ExItemID)
            SqlCommin.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection to the reader, and the Using block disposes the
            ' connection either way.
            Dim DbadapetrIn As SqlDataReader = SqlCommin.ExecuteReader(CommandBehavior.CloseConnection)
            With DbadapetrIn
                If .HasRows Then
                    .Read()
                    dutyType = DbadapetrIn("dutytype")
                    TaxPer = DbadapetrIn("vatper")
                End If
            End With
        End Using
        ' The dictionary is new, so this single Add cannot hit a duplicate key.
        TaxMast.Add(TaxPer, dutyType)
        Return TaxMast
    End Function
#End Region

    ''' <summary>
    ''' Prints SalesOrdRptTot.rpt for the current order, but only when this form's RPrint right is
    ''' granted.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim myReport As New ReportDocument()
        myReport.FileName = Application.StartupPath + "\Reports\SalesOrdRptTot.rpt"
        ' Stops the report from using data stored inside the .rpt file, so it reads live rows from
        ' the database set below.
        myReport.ReportOptions.EnableSaveDataWithReport = False
        Dim ta As TableLogOnInfo
        ' Logon details are applied table by table, so every table in the report is redirected to
        ' the configured server and database.
        For Each table As Table In myReport.Database.Tables
            ta = table.LogOnInfo
            ta.ConnectionInfo.ServerName = GetServerName()
            ta.ConnectionInfo.DatabaseName = GetDBPathName()
            ' Only the exact server value ".\SQLEXPRESS" uses Windows integrated security with
            ' blank credentials. Any other server logs in with SQLUserName and SQLPassword.
            If ta.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                ta.ConnectionInfo.Password = ""
                ta.ConnectionInfo.UserID = ""
                ta.ConnectionInfo.IntegratedSecurity = True
            Else
                ta.ConnectionInfo.Password = SQLPassword
                ta.ConnectionInfo.UserID = SQLUserName
                ta.ConnectionInfo.IntegratedSecurity = False
            End If
            table.ApplyLogOnInfo(ta)
        Next
        ' The parameter and the viewer's selection formula both restrict output to this order. For
        ' example, SalesOrderID 42 gives the formula " {SalesOrderMain.SalesOrdID}=42".
        myReport.SetParameterValue("SalesOrdID1", SalesOrderID)
        With RptForm
            ' The window title shows the order number from Label3.
            .Text = "SALES ORDER NUMBER : " & Label3.Text & " PRINT"
            .CrystalReportViewer1.SelectionFormula = " {SalesOrderMain.SalesOrdID}=" & SalesOrderID
            .CrystalReportViewer1.ReportSource = myReport
            .Show()
        End With
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ' Opens the list as soon as the combo gains focus, so the user can pick without clicking.
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit10.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' A negative index means nothing is selected, so SalesExID keeps its previous value.
        If ComboBoxEdit7.SelectedIndex < 0 Then Exit Sub
        ' Items in this combo are LedList objects, and their ItemData is stored as SalesExID.
        Dim lv As LedList = CType(ComboBoxEdit7.Properties.Items.Item(ComboBoxEdit7.SelectedIndex), LedList)
        SalesExID = lv.ItemData
    End Sub

    Private Sub TextEdit30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit30.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Rejects text that is not numeric or is zero or negative. The field is reset to
            ' "0.00" and keeps focus.
            If Not IsNumeric(TextEdit30.Text) OrElse Val(TextEdit30.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type PRICE INCLUDE TAX..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type PRICE INCLUDE TAX..!!", "PRICE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit30.Text = "0.00"
                TextEdit30.Focus()
            Else
                With DataGridView1
                    ' The pre-tax price is the inclusive price divided by (100 + rate) and
                    ' multiplied by 100, using vatpercol of the current grid row. For example, 118
                    ' at 18 percent gives 118 / 118 * 100 = 100. A current row must exist.
                    TextEdit22.Text = FormatNumber(((CDec(TextEdit30.Text) / (100 + CDec(.Item("vatpercol", .CurrentRow.Index).Value))) * 100))
                End With
                Timer1.Enabled = True
                ToolStripStatusLabel1.Visible = False
                GroupControl12.Visible = False
                TextEdit22.Focus()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' ItemMaster opens modally only if the RView right on ItemMaster's own name is granted.
        If HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        ' Enter moves focus along TextEdit3, TextEdit4, TextEdit5, TextEdit6 and then TextEdit7.
        If e.KeyCode = Keys.Enter Then
            TextEdit4.Focus()
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The customer place is required. A blank entry keeps focus here and shows the message
            ' in both the status bar and a dialog.
            If Trim(TextEdit5.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type CUSTOMER PLACE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type CUSTOMER PLACE..!!", MsgBoxStyle.Information, "CUSTOMER PLACE..!?")
                TextEdit5.Focus()
                Exit Sub
            Else
                TextEdit6.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        ' Cancelling validation stops focus from leaving the field while it holds only spaces,
        ' even if the user clicks elsewhere.
        If Trim(TextEdit5.Text) = "" Then
            e.Cancel = True
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextEdit7.Focus()
            ' Leaving TextEdit6 with Enter also hides the party lookup grid.
            PartyMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            ' Moves the current row down one place. The last row is never moved. For example, with
            ' 3 rows, row 1 goes to position 2, and row 2 stays put.
            If .CurrentRow.Index >= 0 And .CurrentRow.Index < .RowCount - 1 And .RowCount > 1 Then
                Dim rowIndex As Integer = DataGridView2.CurrentCell.RowIndex
                Dim rowToMove As DataGridViewRow = DataGridView2.CurrentRow
                ' The row is removed first and then reinserted, because a DataGridViewRow can
                ' belong to only one position at a time.
                DataGridView2.Rows.Remove(rowToMove)
                DataGridView2.Rows.Insert(rowIndex + 1, rowToMove)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Inserts one blank row above the current row of DataGridView2, or adds a row if the grid is
    ''' empty.
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            If .RowCount = 0 Then
                .Rows.Add()
            Else
                If .CurrentRow.Index = 0 Then
                    .Rows.Insert(0, 1)
                    .CurrentCell = .Item("addlesscol", 0)
                Else
                    ' The code relies on the current row shifting down one place after the insert,
                    ' so index - 1 addresses the new blank row. For example, if the current row is
                    ' 3, a row is inserted at 3, the current row becomes 4, and the cell moves to
                    ' row 3.
                    .Rows.Insert(.CurrentRow.Index, 1)
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
                End If
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            ' Moves the current row up one place. Row 0 is never moved.
            If .CurrentRow.Index >= 1 And .RowCount > 1 Then
                Dim rowIndex As Integer = DataGridView2.CurrentCell.RowIndex
                Dim rowToMove As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(rowToMove)
                DataGridView2.Rows.Insert(rowIndex - 1, rowToMove)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints SalesOrdRptTA.rpt. Unlike the button handler, it always sets the SQL login
    ''' credentials and has no integrated-security branch.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim myReport As New ReportDocument()
        myReport.FileName = Application.StartupPath + "\Reports\SalesOrdRptTA.rpt"
        myReport.ReportOptions.EnableSaveDataWithReport = False
        Dim ta As TableLogOnInfo
        For Each table As Table In myReport.Database.Tables
            ta = table.LogOnInfo
            ta.ConnectionInfo.ServerName = GetServerName()
            ta.ConnectionInfo.DatabaseName = GetDBPathName()
            ta.ConnectionInfo.Password = SQLPassword
            ta.ConnectionInfo.UserID = SQLUserName
            table.ApplyLogOnInfo(ta)
        Next
        myReport.SetParameterValue("SalesOrdID1", SalesOrderID)
        With RptForm
            .Text = "SALES ORDER NUMBER : " & Label3.Text & " PRINT"
            .CrystalReportViewer1.SelectionFormula = " {SalesOrderMain.SalesOrdID}=" & SalesOrderID
            .CrystalReportViewer1.ReportSource = myReport
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Prints SalesOrdRptTotTA.rpt with the same SQL-login setup and the same order filter as the
    ''' other menu print.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim myReport As New ReportDocument()
        myReport.FileName = Application.StartupPath + "\Reports\SalesOrdRptTotTA.rpt"
        myReport.ReportOptions.EnableSaveDataWithReport = False
        Dim ta As TableLogOnInfo
        For Each table As Table In myReport.Database.Tables
            ta = table.LogOnInfo
            ta.ConnectionInfo.ServerName = GetServerName()
            ta.ConnectionInfo.DatabaseName = GetDBPathName()
            ta.ConnectionInfo.Password = SQLPassword
            ta.ConnectionInfo.UserID = SQLUserName
            table.ApplyLogOnInfo(ta)
        Next
        myReport.SetParameterValue("SalesOrdID1", SalesOrderID)
        With RptForm
            .Text = "SALES ORDER NUMBER : " & Label3.Text & " PRINT"
            .CrystalReportViewer1.SelectionFormula = " {SalesOrderMain.SalesOrdID}=" & SalesOrderID
            .CrystalReportViewer1.ReportSource = myReport
            .Show()
        End With
    End Sub

End Class
