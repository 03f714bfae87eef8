''' <summary>
''' A plain web browser window: the address typed is opened on Go or Enter.
''' </summary>
Public Class Browser

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Trim(ToolStripTextBox1.Text) <> "" Then WebBrowser1.Navigate(Trim(ToolStripTextBox1.Text))
    End Sub

    Private Sub ToolStripTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then ToolStripButton1.PerformClick()
    End Sub
End Class
