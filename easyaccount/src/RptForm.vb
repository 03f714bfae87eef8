' Shows a Crystal report with its caption taken from GeneralSetting.FText, blocks Tab key focus
' movement, and prints the viewer's report to the printer and page range picked in a print dialog.
Option Explicit On
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Public Class RptForm
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Tab is replaced with Keys.None before base handling, so Tab does not move focus
            ' between controls.
            keyData = Keys.None
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub RptForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("Report")
    End Sub
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Dim mainprinter As PrintDialog = New PrintDialog()
        mainprinter.UseEXDialog = True
        mainprinter.AllowSomePages = True
        If mainprinter.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The viewer's ReportSource must be a ReportDocument, or CType throws.
            Dim doc As ReportDocument = CType(CrystalReportViewer1.ReportSource, ReportDocument)
            doc.PrintOptions.PrinterName = mainprinter.PrinterSettings.PrinterName
            ' Start and end page 0 print the whole report; otherwise the chosen range is printed.
            Dim startPage As Integer = 0
            Dim endPage As Integer = 0
            ' For example, choosing pages 2 to 5 sends startPage 2 and endPage 5.
            If mainprinter.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages Then
                startPage = mainprinter.PrinterSettings.FromPage
                endPage = mainprinter.PrinterSettings.ToPage
            End If
            ' The copy count and collation also come from the dialog's printer settings.
            doc.PrintToPrinter(mainprinter.PrinterSettings.Copies, mainprinter.PrinterSettings.Collate, startPage, endPage)
        Else
            MessageBox.Show("print cancel")
        End If
    End Sub


End Class
