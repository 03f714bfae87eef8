' Lets the user change an item or service price. On load it sets the title, fills the TextEdit12
' list with the current company's item descriptions, then points TAItemMaster at the configured
' connection string. Every exit path disposes the form and then calls
' MemoryManagement.FlushMemory.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Windows.Forms

Partial Public Class ChProSerPrice
    Inherits System.Windows.Forms.Form

    Public WithEvents ScriptControl1 As AxMSScriptControl.AxScriptControl

#Region "Form Closing Section"

    Private Sub ChProSerPrice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

#End Region

#Region "Load Form Section"

    Private Sub ChProSerPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Change Item/Service Price")
        MemoryManagement.FlushMemory()
        LoadItemDescription()
        ' The description list opens its own connection from the same setting, so it does not
        ' depend on this assignment running first.
        TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
    End Sub

    Private Sub LoadItemDescription()
        TextEdit12.Properties.Items.Clear()

        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sourceConnection As SqlConnection = New SqlConnection(connectionString)
            sourceConnection.Open()
            Dim mySqlDataReader As SqlDataReader
            ' GROUP BY gives one entry per distinct description, sorted alphabetically. Empty and
            ' NULL descriptions fail the <> '' test and are left out.
            Dim myCommand As SqlCommand = New SqlCommand("SELECT description FROM itemmaster WHERE compid=@compid and description<>'' Group by description order by description", sourceConnection)
            myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader, and the Using block
            ' disposes the connection as well.
            mySqlDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
            ' With no matching rows the list stays empty, because it was cleared above.
            If mySqlDataReader.HasRows Then
                While mySqlDataReader.Read()
                    TextEdit12.Properties.Items.Add(mySqlDataReader("description"))
                End While
            End If
        End Using

    End Sub

#End Region

#Region "Exit and Close Section"

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            ' Turning Tab into Keys.None keeps the base handler from moving focus between
            ' controls.
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim result As MsgBoxResult
            result = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Answering No leaves the form open, and Escape is still passed to the base handler.
            If (result = MsgBoxResult.Yes) Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

#End Region

End Class
