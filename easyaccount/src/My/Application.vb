Namespace My

    ''' <summary>
    ''' The program's start: Login first, then the database update, then the company (the one
    ''' remembered is the current row), and Main with its menus once a company is loaded.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.easyaccount.Main
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Under Mono: grid columns found by name in any case, as the .NET Framework finds them.
            WinFormsCompat.Apply()
            ' Main is made before Login shows, so that its menus are not owned by Login, which
            ' disposes itself once the user is in.
            Me.MainForm = Global.easyaccount.Main
            ' Login sets the user only on the right password; closing it leaves the user empty.
            Login.ShowDialog()
            If MyUserName = "" Then
                e.Cancel = True
                Exit Sub
            End If
            DBUpdate.DbaseUpdate()
            SqlUPSettings()
            ' CompSel loads the chosen company's settings and disposes itself; without a company
            ' the program does not go on.
            AddHandler CompSel.Shown, AddressOf SelectRememberedCompany
            CompSel.ShowDialog()
            If MyCompanyID = 0 Then e.Cancel = True : Exit Sub
            If ShowQuickForm() Then AddHandler Global.easyaccount.Main.Shown, Sub() QuickStart.Show()
        End Sub

        ''' <summary>
        ''' Makes the company and year that CompSel last wrote to the registry the current row.
        ''' </summary>
        Private Sub SelectRememberedCompany(ByVal sender As Object, ByVal e As EventArgs)
            Dim RegKey As String = "HKEY_CURRENT_USER\Software\evtalixs\evtalixs"
            Dim CompID As String = CStr(My.Computer.Registry.GetValue(RegKey, "mycompanyid", ""))
            Dim AcYear As String = CStr(My.Computer.Registry.GetValue(RegKey, "curacyear", ""))
            With CType(sender, CompSel).CompmastDataGridView
                For Each Row As DataGridViewRow In .Rows
                    If CStr(Row.Cells(0).Value) = CompID And CStr(Row.Cells(2).Value) = AcYear Then .CurrentCell = Row.Cells(1)
                Next
            End With
        End Sub
    End Class

End Namespace
