' Renders the rows of DataGridView3 as a paged 80-column text report in TextBox1, which can then
' be printed or saved. PrintLedgerBook lays out each page between a DayBookHeader and a
' DayBookFooter, and carries two running totals across the pages. Its first call only reveals
' GroupControl6 with the preview; a later call, made while that group is visible, prints the text.
' Saving writes whatever TextBox1 holds, so a report must be built first.
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports easygen.AddLedger

Partial Public Class GodownTransfer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' TrDrTotal and TrCrTotal accumulate over all pages, so each footer shows a running sum, not a
    ''' page sum.
    ''' </summary>
    Private Sub PrintLedgerBook()

        Dim lpp As Integer
        Dim TrDrTotal As Decimal = 0.0
        Dim TrCrTotal As Decimal = 0.0
        Dim LbPath As String
        Dim totPage As Integer = 0
        Dim totnouse As Integer = 0
        Dim h, i As Integer

        LbPath = ""
        lpp = 47

        ' RowCount minus one leaves out the grid's last row. For example, 100 rows give 99 data
        ' rows; 99 mod 47 is 5, so 99 \ 47 + 1 = 3 pages. With no data rows the count is 0 and no
        ' page is built.
        If (DataGridView3.RowCount - 1) Mod lpp = 0 Then
            totPage = CInt((DataGridView3.RowCount - 1) / lpp)
        Else
            totPage = (DataGridView3.RowCount - 1) \ lpp + 1
        End If


        totnouse = 0


        For j As Integer = 1 To totPage

            LbPath = LbPath & DayBookHeader(j)

            With DataGridView3
                For i = 0 To lpp - 1

                    If Trim(.Item(0, totnouse).Value) <> "" Then
                        LbPath = LbPath & FT(1, Trim(.Item(0, totnouse).Value), 11)
                    Else
                        LbPath = LbPath & FT(11)
                    End If
                    If Trim(.Item(1, totnouse).Value) <> "" Then
                        LbPath = LbPath & FT(2, Trim(.Item(1, totnouse).Value), 10)
                    Else
                        LbPath = LbPath & FT(10)
                    End If
                    If Trim(.Item(2, totnouse).Value) <> "" Then
                        LbPath = LbPath & FT(1, Trim(.Item(2, totnouse).Value), 29)
                    Else
                        LbPath = LbPath & FT(29)
                    End If
                    ' Blank amounts are skipped and so count as zero; CDec throws on text that is
                    ' not a number.
                    If Trim(.Item(3, totnouse).Value) <> "" Then
                        LbPath = LbPath & FT(3, Format(.Item(3, totnouse).Value, CSGenDecNos), 15)
                        TrDrTotal = TrDrTotal + CDec(.Item(3, totnouse).Value)
                    Else
                        LbPath = LbPath & FT(15)
                    End If
                    If Trim(.Item(4, totnouse).Value) <> "" Then
                        LbPath = LbPath & FT(3, Format(.Item(4, totnouse).Value, CSGenDecNos), 15)
                        TrCrTotal = TrCrTotal + CDec(.Item(4, totnouse).Value)
                    Else
                        LbPath = LbPath & FT(15)
                    End If

                    LbPath = LbPath & vbCrLf

                    ' Stops after the last data row, index RowCount - 2, so the last page may be
                    ' short: in the example above, page 3 holds only 5 rows.
                    If totnouse = .RowCount - 2 Then Exit For
                    totnouse = totnouse + 1

                Next
            End With
            If j = totPage Then
                LbPath = LbPath & DayBookFooter(True, TrDrTotal, TrCrTotal)
            Else
                LbPath = LbPath & DayBookFooter(False, TrDrTotal, TrCrTotal)
            End If
        Next

        TextBox1.Text = LbPath
        ' The first call only shows GroupControl6 with the preview; printing happens when the
        ' method is called again while it is visible.
        If GroupControl6.Visible = False Then
            GroupControl6.Visible = True
            Exit Sub
        End If
        ' The fixed temp file name is reused, so each print overwrites the previous text.
        Dim beverageWriter As StreamWriter = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        beverageWriter.WriteLine(TextBox1.Text)
        beverageWriter.Close()

        Dim myProc As New Process()

        myProc.StartInfo.FileName = "cmd.exe"
        ' The quotes keep a temp path that contains spaces intact; the process is started and not
        ' awaited.
        myProc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        myProc.StartInfo.UseShellExecute = False
        myProc.StartInfo.ErrorDialog = False
        myProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

        myProc.Start()
    End Sub

    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim SO As String = ""  'String Out
        Dim ParaName As String
        Dim PgTitle As String
        Dim PgNo As String

        ParaName = Chr(14) & UCase(MyCompanyName) & Chr(18)
        SO = SO & vbCrLf
        SO = SO & FT(2, ParaName, 80) & vbCrLf

        SO = SO & FT(2, GetCompanyAddress(), 80) & vbCrLf

        SO = SO & vbCrLf
        PgTitle = "PURCHASE BILL Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        PgNo = "Page No : " & PgNumber
        ' The padding ends the page number at column 80; for example, a 60-character title and
        ' 'Page No : 2' (11 characters) leave 9 spaces.
        SO = SO & Chr(27) & "E" & PgTitle & Replicate(" ", 80 - (PgTitle.Length + PgNo.Length)) & PgNo & Chr(27) & "F" & vbCrLf

        SO = SO & Replicate("-", 80) & vbCrLf
        SO = SO & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        SO = SO & Replicate("-", 80) & vbCrLf

        Return SO
    End Function

    ''' <summary>
    ''' The labels start at columns 31 and 38 with lengths 15 and 8, so both end at column 46 and
    ''' the totals line up on every page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim SO As String = "" 'String Out
        If IsLastPage = False Then
            SO = SO & Replicate("-", 80) & vbCrLf
            SO = SO & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            SO = SO & Replicate("-", 80) & vbCrLf
        Else
            SO = SO & Replicate("=", 80) & vbCrLf
            SO = SO & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            SO = SO & Replicate("=", 80) & vbCrLf
        End If
        Return SO
    End Function

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim sw As StreamWriter = Nothing
        Dim FileName As String = ""
        Try
            With SaveFileDialog1
                ' The suggested name is the form name plus today's date as ddMMyyyy.
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FileName = .FileName
                    sw = New StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally closes the writer even if writing fails; sw stays Nothing when the dialog is
            ' cancelled.
            If Not sw Is Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Empty handler: edits to DateEdit1 and TextEdit13 trigger nothing here.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged

    End Sub

    Private Sub TextEdit13_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit13.EditValueChanged

    End Sub
End Class
