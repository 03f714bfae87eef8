' Records cheques for the current company and accounting year, lists them newest first, and prints
' one. Save inserts a row, writes the date, payee and amount into TextBox1 and reloads the grid.
' Print writes whatever TextBox1 holds to a temp file and passes it to the command shell's print
' command, so it prints the last saved cheque unless the box was edited afterwards.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class ChqPrint

    Private Sub ChqPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Cheque Print")
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        ' The picker is limited to the range CSFromDate to CSToDate and starts at CSLastDate.
        DateEdit1.DateTime = CSLastDate
        LoadCheques()
    End Sub

    Private Sub LoadCheques()
        ' The grid is cleared first so that each reload after a save does not add the rows a
        ' second time.
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT chqdate, payee, amount FROM chequeprint WHERE compid=@compid and year=@year ORDER BY chqid DESC", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' A Nothing year is sent as an empty string, because SqlClient leaves out a parameter
            ' whose value is Nothing.
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Format(Rdr("chqdate"), CSDateFormat), Rdr("payee"), Format(Rdr("amount"), CSGenDecNos))
                End While
            End Using
        End Using
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Val returns 0 for text that does not start with a number, so an amount like "abc" is
        ' rejected here along with zero and negative amounts. Or evaluates both sides.
        If Trim(TextEdit1.Text) = "" Or Val(TextEdit2.Text) <= 0 Then
            MsgBox("Please Type PAYEE NAME and AMOUNT..!!", MsgBoxStyle.Information, "CHEQUE..?!")
            TextEdit1.Focus()
            Exit Sub
        End If
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("INSERT INTO chequeprint (compid, year, chqdate, payee, amount) VALUES (@compid, @year, @chqdate, @payee, @amount)", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            ' .Date drops the time part, so only the calendar day is stored.
            Cmd.Parameters.AddWithValue("@chqdate", DateEdit1.DateTime.Date)
            Cmd.Parameters.AddWithValue("@payee", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@amount", CDec(TextEdit2.Text))
            Cmd.ExecuteNonQuery()
        End Using
        ' The layout uses a fixed dd/MM/yyyy date format, not the company's CSDateFormat.
        TextBox1.Text = FT(50) & Format(DateEdit1.DateTime, "dd/MM/yyyy") & vbCrLf & vbCrLf & FT(5) & Trim(TextEdit1.Text) & vbCrLf & vbCrLf & FT(50) & Format(CDec(TextEdit2.Text), CSGenDecNos) & vbCrLf
        LoadCheques()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ChqText.txt"))
        objWriter.WriteLine(TextBox1.Text)
        ' The writer is closed before the process starts, so the file is complete when the print
        ' command reads it.
        objWriter.Close()
        Dim p As New System.Diagnostics.Process()
        p.StartInfo.FileName = "cmd.exe"
        ' The path is quoted so a temp folder whose path contains spaces still reaches print as
        ' one argument.
        p.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ChqText.txt") & """"
        p.StartInfo.UseShellExecute = False
        p.StartInfo.ErrorDialog = False
        p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        p.Start()
    End Sub

End Class
