' Main-form menu handlers that open other forms only if the user holds the right for them, plus a
' database shrink command and a helper that closes every other open form. Each form-opening
' handler passes the target form's Name with "RView" to GeneralSetting.HaveRight, then shows that
' form or a "NO RIGHTS" message box. The rights key is the Name of the form opened, not the menu
' item, so CustomerSubmission is checked against WarrentyDelivery and CreditSales against
' RptPurCC. Most forms open modelessly with Show, but the company and user forms open modally with
' ShowDialog.
Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Show returns at once, so the main form stays usable while WarrentyInfo is open; a denied
    ''' check only shows the message and opens nothing.
    ''' </summary>
    Private Sub WarrentyInfoRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WarrentyInfoRecordToolStripMenuItem.Click
        If GeneralSetting.HaveRight(WarrentyInfo.Name, "RView") = True Then
            WarrentyInfo.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CloseAllOpenForms()
        ' Closing a form removes it from OpenForms and shifts the later indices, so the loop runs
        ' from the last index down to 0. With three forms open, closing index 2 leaves indices 0
        ' and 1 still valid; a forward loop would skip forms or run past the end.
        For i = My.Application.OpenForms.Count - 1 To 0 Step -1
            ' The cast to Object makes IsNot a plain reference comparison, so only this main form
            ' is skipped and kept open.
            If CType(My.Application.OpenForms.Item(i), Object) IsNot Me Then
                My.Application.OpenForms.Item(i).Close()
            End If
        Next
    End Sub

    Private Sub SupplierSubmissionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierSubmissionToolStripMenuItem.Click
        If GeneralSetting.HaveRight(WarrentySubmit.Name, "RView") = True Then
            WarrentySubmit.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ReplacementReceiveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplacementReceiveToolStripMenuItem.Click
        If GeneralSetting.HaveRight(WarrentyReceive.Name, "RView") = True Then
            WarrentyReceive.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub SerialSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerialSearchToolStripMenuItem.Click
        If GeneralSetting.HaveRight(SerialSearch.Name, "RView") = True Then
            SerialSearch.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CustomerSubmissionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerSubmissionToolStripMenuItem.Click
        If GeneralSetting.HaveRight(WarrentyDelivery.Name, "RView") = True Then
            WarrentyDelivery.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub AgentCommissionReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentCommissionReportToolStripMenuItem.Click
        If GeneralSetting.HaveRight(RptAgentCom.Name, "RView") = True Then
            RptAgentCom.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CreditSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditSalesToolStripMenuItem.Click
        If GeneralSetting.HaveRight(RptPurCC.Name, "RView") = True Then
            RptPurCC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem103.Click
        ' Any error in the steps below jumps to ErrorHandler, which reports the error number and
        ' description instead of letting the exception escape the click handler.
        On Error GoTo ErrorHandler

        Dim sConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim iCmd As System.Data.SqlClient.SqlCommand
        ' Create a database connection object using the connection string
        Dim MyConnection As New System.Data.SqlClient.SqlConnection(sConnectionString)
        MyConnection.Open()

        'Shrink The database 
        iCmd = New System.Data.SqlClient.SqlCommand
        iCmd.Connection = MyConnection

        ' The database name comes from the open connection. Doubling "]" keeps a name that
        ' contains a bracket inside the quoted identifier. USE switches the session to this
        ' database, which the later SHRINKFILE needs because it acts on the current database's
        ' files.
        iCmd.CommandText = "USE [" & MyConnection.Database.Replace("]", "]]") & "] "
        iCmd.ExecuteNonQuery()
        ' Doubling single quotes keeps the name a single N'...' string literal. SHRINKDATABASE
        ' frees unused space in every file of the named database.
        iCmd.CommandText = "DBCC SHRINKDATABASE(N'" & MyConnection.Database.Replace("'", "''") & "' ) "
        iCmd.ExecuteNonQuery()
        ' The logical file name is fixed as 'easyaccount', so this step only affects a database
        ' that has a file with that name. With TRUNCATEONLY, free space at the end of the file is
        ' released without moving pages, and the target size of 0 is ignored.
        iCmd.CommandText = "DBCC SHRINKFILE (N'easyaccount' , 0, TRUNCATEONLY)"
        iCmd.ExecuteNonQuery()
        ' The success message is reached only when all three commands ran without raising an
        ' error.
        MsgBox("success")
        iCmd = Nothing
        MyConnection.Close()
        MyConnection.Dispose()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & " - " & Err.Description)
        ' The connection is tested for Nothing because an error thrown while it is being
        ' constructed leaves the variable unset.
        If MyConnection IsNot Nothing Then MyConnection.Dispose()
    End Sub

    Private Sub OrderwiseSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderwiseSalesToolStripMenuItem.Click
        If GeneralSetting.HaveRight(RptSalesBill.Name, "RView") = True Then
            RptSalesBill.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub SalesReturnToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnToolStripMenuItem1.Click
        If GeneralSetting.HaveRight(RptSalesRtn.Name, "RView") = True Then
            RptSalesRtn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CustomerOrderPendingReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerOrderPendingReportsToolStripMenuItem.Click
        If GeneralSetting.HaveRight(RptSalesOrder.Name, "RView") = True Then
            RptSalesOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub InwardReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InwardReportToolStripMenuItem.Click
        If GeneralSetting.HaveRight(RptPurOrder.Name, "RView") = True Then
            RptPurOrder.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub NewCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCompanyToolStripMenuItem.Click
        If GeneralSetting.HaveRight(comp.Name, "RView") = True Then
            ' ShowDialog blocks the main form until the company form closes, unlike the modeless
            ' Show used by the other handlers.
            comp.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub UserCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserCreationToolStripMenuItem.Click
        If GeneralSetting.HaveRight(MastUser.Name, "RView") = True Then
            ' Like the company form, the user form opens modally, so control returns here only
            ' after it is closed.
            MastUser.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", vbOKOnly + vbInformation, "NO RIGHTS..!!")
        End If
    End Sub
End Class
