Namespace My

    '''<summary>
    '''The program's settings: the connection string that the typed TableAdapters read, taken
    '''from the app.config appSettings key MyConnectionString that the rest of the program uses.
    '''</summary>
    Partial Friend NotInheritable Class MySettings

        Private Shared defaultInstance As New MySettings

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        Public ReadOnly Property easyaccountConnectionString() As String
            Get
                Return Global.System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            End Get
        End Property
    End Class
End Namespace
