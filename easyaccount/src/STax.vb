' Edits stmast service-tax rows. LoadServices fills the grid through TASTMastQuery and returns the
' form to new-entry mode. Clicking a grid row copies that row into the edit boxes and sets STID.
' Save and Delete then act on the row STID names, and both call LoadServices again afterwards.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class STax
    ''' <summary>
    ''' Key of the row shown in the edit boxes; 0 means no row is picked, so Save inserts and Delete
    ''' does nothing.
    ''' </summary>
    Dim STID As Integer

    Private Sub STax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be set here, before LoadServices runs the first fill.
        Me.TASTMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.Text = FText("Service Tax")
        LoadServices()
    End Sub

    Private Sub LoadServices()
        Me.TASTMastQuery.FillBySTName(Me.EasyaccountDataSet1.STMastQuery)
        ' Clearing STID together with the boxes below puts the form back into insert mode.
        STID = 0
        ' Only direct children of the form are checked, so a TextEdit placed inside a panel or
        ' group is not cleared.
        For Each Ctl As Control In Me.Controls
            If TypeOf Ctl Is DevExpress.XtraEditors.TextEdit Then Ctl.Text = ""
        Next
        TextEdit1.Focus()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        LoadServices()
    End Sub

    Private Sub STMastQueryDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles STMastQueryDataGridView.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Row As DataRowView = CType(STMastQueryBindingSource.Current, DataRowView)
        STID = Row("STID")
        ' Concatenating with "" turns a DBNull column into empty text instead of failing.
        TextEdit1.Text = Row("STCode") & ""
        TextEdit2.Text = Row("STName") & ""
        TextEdit3.Text = Row("TaxAcNo") & ""
        TextEdit4.Text = Row("FineIntAcNo") & ""
        ' The four rate columns are shown through the CSGenDecNos format pattern.
        TextEdit5.Text = Format(Row("Tax"), CSGenDecNos)
        TextEdit6.Text = Format(Row("Cess"), CSGenDecNos)
        TextEdit7.Text = Format(Row("SHECess"), CSGenDecNos)
        TextEdit8.Text = Format(Row("Abatement"), CSGenDecNos)
        TextEdit9.Text = Row("NotificationNo") & ""
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Trim(TextEdit2.Text) = "" Then
            MsgBox("Please Type SERVICE NAME..!!", MsgBoxStyle.Information, "SERVICE TAX..?!")
            TextEdit2.Focus()
            Exit Sub
        End If
        ' The right needed depends on STID: a new entry needs RSave and an existing one needs
        ' RModify.
        If HaveRight(Me.Name, IIf(STID = 0, "RSave", "RModify")) = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("INSERT INTO stmast (stcode, stname, taxacno, fineintacno, tax, cess, shecess, abatement, notificationno) VALUES (@stcode, @stname, @taxacno, @fineintacno, @tax, @cess, @shecess, @abatement, @notificationno)", Con)
            ' One parameter set serves both statements; @stid is still added on insert but only
            ' the UPDATE refers to it.
            If STID > 0 Then Cmd.CommandText = "UPDATE stmast SET stcode=@stcode, stname=@stname, taxacno=@taxacno, fineintacno=@fineintacno, tax=@tax, cess=@cess, shecess=@shecess, abatement=@abatement, notificationno=@notificationno WHERE stid=@stid"
            Cmd.Parameters.AddWithValue("@stcode", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@stname", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@taxacno", Trim(TextEdit3.Text))
            Cmd.Parameters.AddWithValue("@fineintacno", Trim(TextEdit4.Text))
            ' Val reads the leading number, so "12.5%" becomes 12.5 and text with no leading
            ' digits becomes 0.
            Cmd.Parameters.AddWithValue("@tax", CDec(Val(TextEdit5.Text)))
            Cmd.Parameters.AddWithValue("@cess", CDec(Val(TextEdit6.Text)))
            Cmd.Parameters.AddWithValue("@shecess", CDec(Val(TextEdit7.Text)))
            Cmd.Parameters.AddWithValue("@abatement", CDec(Val(TextEdit8.Text)))
            Cmd.Parameters.AddWithValue("@notificationno", Trim(TextEdit9.Text))
            Cmd.Parameters.AddWithValue("@stid", STID)
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Saved Successfully..!!")
        LoadServices()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' With no row picked there is nothing to delete, and no message is shown.
        If STID = 0 Then Exit Sub
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!") = MsgBoxResult.No Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("DELETE FROM stmast WHERE stid=@stid", Con)
            Cmd.Parameters.AddWithValue("@stid", STID)
            Cmd.ExecuteNonQuery()
        End Using
        MsgBox("Deleted Successfully..!!")
        ' Reloading resets STID to 0, so the deleted row's key is not used by a later Save.
        LoadServices()
    End Sub

End Class
