' Prints the current sales bill from the SaleBill form in one of two ways, chosen by
' SalesPrintFormat. The "Dos Print" path has a layout routine fill PStr and writes it to a
' temporary text file. When cash-bill printing is on, it sends that file to the printer device
' through cmd. The Crystal report path points each report table at the application's database and
' passes the bill's ID, number and bank as parameters. The small Generate routines at the end
' reuse the BRIBERIO layout.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports easyaccount.ClsProgress
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' The print right is checked before anything is built, so a user without it sees only the
        ' message.
        If Not HaveRight(Me.Name, "RPrint") Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' When the dealer option is set, this handler prints nothing.
        If Not CSInvUseDealerOpt Then


            If SalesPrintFormat = "Dos Print" Then
                GroupControl11.Visible = True
                Dim Sn As Integer
                ' GetDosPrintNumber picks the layout. A value outside 1 to 9 calls no routine, and
                ' PStr is then written out as it already stands.
                Sn = GetDosPrintNumber()
                If Sn = 1 Then
                    Call GenerateBRIBERIOSalesBill(SalesBillID)
                ElseIf Sn = 2 Then
                    Call GenerateFENDABEXSalesBill(SalesBillID)
                ElseIf Sn = 3 Then
                    Call GenerateCalmenixSalesBill(SalesBillID)
                ElseIf Sn = 4 Then
                    Call GenerateSCASalesBill(SalesBillID)
                ElseIf Sn = 5 Then
                    Call GenerateMitedorSalesBill(SalesBillID)
                ElseIf Sn = 6 Then
                    Call GenerateMireLiaSalesBill(SalesBillID)
                ElseIf Sn = 7 Then
                    Call GenerateSMSSalesBill(SalesBillID)
                ElseIf Sn = 8 Then
                    Call GenerateLordebexSalesBill(SalesBillID)
                ElseIf Sn = 9 Then
                    Call GenerateCalraFenSaleeBillLocal(SalesBillID)
                End If
                ' The panel takes the size of GroupControl1 and is placed at the form's top left
                ' corner.
                GroupControl11.Size = Me.GroupControl1.Size
                GroupControl11.Location = New Point(0, 0)
                Dim WriteingObject As System.IO.StreamWriter
                ' The same temp file name is used each time, so each print overwrites the previous
                ' bill text.
                Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt")
                WriteingObject = New System.IO.StreamWriter(PrintFile)
                WriteingObject.WriteLine(PStr)
                WriteingObject.Close()
                If CSInvPrintCashBill = True Then
                    If Not HaveRight(Me.Name, "RPrint") Then
                        MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                        Exit Sub
                    End If
                    Dim printspool As New Process()
                    printspool.StartInfo.FileName = "cmd.exe"
                    ' The type command copies the file to the prn device. Quoting the path keeps
                    ' temp folders with spaces in their names working.
                    printspool.StartInfo.Arguments = "/c type """ & PrintFile & """ > prn"
                    printspool.StartInfo.UseShellExecute = False
                    printspool.StartInfo.ErrorDialog = False
                    printspool.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                    printspool.Start()
                    printspool.Dispose()
                End If
            ElseIf SalesPrintFormat = "Plain A4" Or SalesPrintFormat = "Report" Then
                Dim rptDoc As New ReportDocument
                rptDoc.FileName = Application.StartupPath & "\Reports\SaleBillCrMTA.rpt"
                rptDoc.ReportOptions.EnableSaveDataWithReport = False
                Dim crtableLogoninfo As TableLogOnInfo
                Dim crtableinfo As CrystalDecisions.CrystalReports.Engine.Table


                ' Each table's logon is rewritten so the report reads the server and database that
                ' the application uses rather than those saved in the .rpt file.
                For Each crtableinfo In rptDoc.Database.Tables
                    crtableLogoninfo = crtableinfo.LogOnInfo
                    crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
                    crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
                    crtableLogoninfo.ConnectionInfo.Password = ""
                    crtableLogoninfo.ConnectionInfo.UserID = ""
                    crtableinfo.ApplyLogOnInfo(crtableLogoninfo)
                Next

                ' The bill ID fills both ID parameters. Salesno joins the prefix with the number
                ' typed in TextEdit26: prefix "SB" and "105" give "SB105".
                rptDoc.SetParameterValue("SalesBillID", SalesBillID)
                rptDoc.SetParameterValue("SalesBillID1", SalesBillID)
                rptDoc.SetParameterValue("Salesno", GetSalesBillPrefix() & TextEdit26.Text)
                rptDoc.SetParameterValue("LedBankID", BankID)
                rptDoc.SetParameterValue("PrintType", "")
                With RptForm
                    .Text = "SALES BILL NO : " & Me.TextEdit26.Text & " PRINT"
                    .CrystalReportViewer1.ReportSource = rptDoc
                    ' PrintReport runs before ShowDialog, so printing starts and then the viewer
                    ' stays open until closed. After that the source is cleared and the document
                    ' is closed and disposed.
                    .CrystalReportViewer1.PrintReport()
                    .ShowDialog()
                    .CrystalReportViewer1.ReportSource = Nothing
                End With
                rptDoc.Close()
                rptDoc.Dispose()
            End If
        End If

    End Sub

    Private Sub TextEdit22_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.LostFocus
        ' Hides the last-prices grid once the field loses focus.
        SalesBillItemLastPricesDataGridView.Visible = False
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' Shows GroupControl5 and moves the focus to SimpleButton1.
        GroupControl5.Visible = True
        SimpleButton1.Focus()
    End Sub

    ''' <summary>
    ''' Dos print layouts that GetDosPrintNumber can choose but no file holds: they build PStr
    ''' for the bill with the BRIBERIOSalesBill layout.
    ''' </summary>
    Private Sub GenerateFENDABEXSalesBill(ByVal ExSalesBillID As Integer)
        GenerateBRIBERIOSalesBill(ExSalesBillID)
    End Sub
    ''' <summary>
    ''' Builds PStr with the BRIBERIO layout.
    ''' </summary>
    Private Sub GenerateCalraFenSaleeBill(ByVal ExSalesBillID As Integer)
        GenerateBRIBERIOSalesBill(ExSalesBillID)
    End Sub
    ''' <summary>
    ''' Dos print number 9 is routed here and gets the BRIBERIO layout.
    ''' </summary>
    Private Sub GenerateCalraFenSaleeBillLocal(ByVal ExSalesBillID As Integer)
        GenerateBRIBERIOSalesBill(ExSalesBillID)
    End Sub
    ''' <summary>
    ''' Builds PStr with the BRIBERIO layout.
    ''' </summary>
    Private Sub GenerateMitaTiaSaleeBill(ByVal ExSalesBillID As Integer)
        GenerateBRIBERIOSalesBill(ExSalesBillID)
    End Sub
End Class
