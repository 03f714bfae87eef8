' Lets the user choose, per company, which columns of a given screen are shown and in what order.
' LoadFromDaybook fills a checked list from coltable: each item holds the column name as its
' value, the caption as its description, and a check for visibility. The up and down buttons
' reorder that list, and the save button writes each item's check state and position back in one
' transaction. CurScreenName is set when loading and is the screen the save filters on, so loading
' must come before saving. The close handlers dispose the form and then call
' MemoryManagement.FlushMemory.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class ColSetting
    Dim LoadFrom As Boolean = False
    Dim CurScreenName As String = ""
    Dim UpDown As Boolean = False
    ''' <summary>
    ''' Titles the form after the screen and fills the list. The list is not cleared first, so each
    ''' call appends the screen's rows again.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExScreenName As String)
        Me.Text = ExScreenName & " Columns Setting"
        ExDataLoad(ExScreenName)
        CurScreenName = ExScreenName
        ComboBoxEdit1.Text = ExScreenName
        LoadFrom = True
    End Sub
    Private Sub ExDataLoad(ByVal ExScreen As String)
        Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connstring)
            conn.Open()
            ' Rows come back sorted by slno, so the list starts in the stored order that the save
            ' step later rewrites.
            Dim cmd As New SqlCommand("SELECT colname, coltext, visible FROM coltable WHERE compid=@compid and screen=@screen ORDER BY slno", conn)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@screen", If(ExScreen, ""))
            Dim rslt As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If rslt.HasRows Then
                While rslt.Read
                    With CheckedListBoxControl1
                        ' Only a visible value equal to "True" checks the item; any other value
                        ' leaves it unchecked.
                        If rslt("visible") = "True" Then
                            .Items.Add(rslt("colname"), rslt("coltext"), CheckState.Checked, True)
                        Else
                            .Items.Add(rslt("colname"), rslt("coltext"), CheckState.Unchecked, True)
                        End If
                    End With
                End While
            End If
        End Using
    End Sub
    Private Sub ColSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Shares the toolbar button's close path.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        On Error GoTo L0
        Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(connstring)
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        Dim tx As SqlTransaction = conn.BeginTransaction
        cmd.Transaction = tx
        ' slno is written as the list position plus one, so the top item gets 1; for example, an
        ' item moved from third to second place is saved with slno 2.
        For u As Integer = 0 To CheckedListBoxControl1.ItemCount - 1
            ' Rows match on column name, caption, screen and company, so a list item with no
            ' matching row updates nothing.
            cmd.CommandText = "UPDATE coltable SET visible=@visible, slno=@slno WHERE colname=@colname and coltext=@coltext and screen=@screen and compid=@compid"
            cmd.Parameters.Clear()
            ' CheckState converts to its integer, so Checked is stored as "1" and Unchecked as
            ' "0".
            cmd.Parameters.AddWithValue("@visible", CStr(CInt(CheckedListBoxControl1.Items(u).CheckState)))
            cmd.Parameters.AddWithValue("@slno", u + 1)
            cmd.Parameters.AddWithValue("@colname", If(CheckedListBoxControl1.Items(u).Value, ""))
            cmd.Parameters.AddWithValue("@coltext", If(CheckedListBoxControl1.Items(u).Description, ""))
            cmd.Parameters.AddWithValue("@screen", If(CurScreenName, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.ExecuteNonQuery()
        Next
        tx.Commit()
        tx = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()
        Me.Dispose()
        Exit Sub
' On any error the transaction is rolled back, the connection is disposed, and the error number
' and text are shown; the form stays open.
L0:
        If tx IsNot Nothing Then tx.Rollback()
        If conn IsNot Nothing Then conn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        UpDown = True
        With CheckedListBoxControl1
            Dim Inx As Integer = .SelectedIndex
            Dim ssl As Object = .SelectedItem
            ' SelectedIndex is -1 when nothing is selected, so this check also skips the move
            ' then. For example, the item at index 2 is removed, reinserted at 1, and the
            ' selection follows it.
            If Inx > 0 Then
                .Items.RemoveAt(Inx)
                .Items.Insert(Inx - 1, ssl)
                .SelectedIndex = Inx - 1
            End If
        End With
        UpDown = False
    End Sub

    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        UpDown = True
        With CheckedListBoxControl1
            Dim Inx As Integer = .SelectedIndex
            Dim ssl As Object = .SelectedItem
            ' The upper bound keeps the last item in place, and the lower bound skips the move
            ' when nothing is selected.
            If Inx >= 0 AndAlso Inx < .Items.Count - 1 Then
                .Items.RemoveAt(Inx)
                .Items.Insert(Inx + 1, ssl)
                .SelectedIndex = Inx + 1
            End If
        End With
        UpDown = False
    End Sub

End Class
