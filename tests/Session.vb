Imports System.Data.SqlClient
Imports System.Reflection
Imports easyaccount

''' <summary>
''' Signs in and opens the seeded company the way a user does: the user name and password typed
''' into Login, then the company chosen in CompSel. The program's forms come from its My.Forms.
''' </summary>
Public Module Session
    Public Const SeededUser As String = "admin"
    Public Const SeededPassword As String = "admin"

    Friend ReadOnly Property Forms As easyaccount.My.MyProject.MyForms
        Get
            Return easyaccount.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>A key pressed on a control, as the keyboard raises it.</summary>
    Public Sub Press(ByVal Target As Control, ByVal Key As Keys)
        Dim OnKeyDown = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        OnKeyDown.Invoke(Target, New Object() {New KeyEventArgs(Key)})
    End Sub

    Public Sub LogIn(ByVal UserName As String, ByVal Password As String)
        Dim LoginForm = Forms.Login
        LoginForm.Show()
        LoginForm.TextEdit1.Text = UserName
        Press(LoginForm.TextEdit1, Keys.Enter)
        LoginForm.TextEdit2.Text = Password
        Press(LoginForm.TextEdit2, Keys.Enter)
    End Sub

    ''' <summary>Logs in as the seeded user and loads the seeded company's settings through CompSel, as the start does.</summary>
    Public Sub SignIn()
        LogIn(SeededUser, SeededPassword)
        DBUpdate.DbaseUpdate()
        CompSetModule.SqlUPSettings()
        Dim Chooser = Forms.CompSel
        Chooser.Show()
        With Chooser.CompmastDataGridView
            For Each Row As DataGridViewRow In .Rows
                If CStr(Row.Cells(1).Value) = "Demo Company" Then .CurrentCell = Row.Cells(1)
            Next
        End With
        Press(Chooser.CompmastDataGridView, Keys.Enter)
    End Sub

    ''' <summary>One value read straight from the database, for a test to check what a job wrote.</summary>
    Public Function Scalar(ByVal Sql As String, ParamArray Values() As Object) As Object
        Using Connection As New SqlConnection(Configuration.ConfigurationManager.AppSettings("MyConnectionString"))
            Connection.Open()
            Dim Command As New SqlCommand(Sql, Connection)
            For i = 0 To Values.Length - 1
                Command.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            Return Command.ExecuteScalar()
        End Using
    End Function
End Module
