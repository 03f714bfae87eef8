' Brings an existing database schema up to date in steps, keyed by a marker string kept as the
' single row of the dbupdate table. DbaseUpdate asks GetCurStatus for that marker over its own
' connection, then opens a second connection and runs every pending step in one transaction. Each
' step adds a column to salesdcmain, purdcmain, SubOutDCMain and subindcmain, rewrites the marker
' row and moves its local marker on, so the next If can run in the same call.
Imports System.Data.SqlClient
Imports System.Configuration

Module DBUpdate
    Public Function DbaseUpdate()
        On Error GoTo Err1
        Dim tran As SqlTransaction
        Dim strcon As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Dim CurStatus As String = GetCurStatus()
        Dim con As New SqlConnection(strcon)
        con.Open()
        Dim cmd1 As New SqlCommand
        cmd1.Connection = con
        'Start the Transaction
        tran = con.BeginTransaction
        cmd1.Transaction = tran
        ' An empty marker means no step has run yet. Because CurStatus is reassigned at the end of
        ' this block, such a database also runs the next block and ends on the second marker after
        ' one call.
        If CurStatus = "" Then
            ' Each column is added as nullable, filled, then made NOT NULL, because SQL Server
            ' will not add a NOT NULL column without a default to a table that already has rows.
            cmd1.CommandText = "ALTER TABLE salesdcmain ADD IsSelected Bit NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE salesdcmain SET IsSelected='False'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE salesdcmain ALTER COLUMN IsSelected Bit NOT NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE purdcmain ADD IsSelected Bit NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE purdcmain SET IsSelected='False'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE purdcmain ALTER COLUMN IsSelected Bit NOT NULL" : cmd1.ExecuteNonQuery()

            cmd1.CommandText = "ALTER TABLE SubOutDCMain ADD IsSelected Bit NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE SubOutDCMain SET IsSelected='False'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE SubOutDCMain ALTER COLUMN IsSelected Bit NOT NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE subindcmain ADD IsSelected Bit NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE subindcmain SET IsSelected='False'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE subindcmain ALTER COLUMN IsSelected Bit NOT NULL" : cmd1.ExecuteNonQuery()

            ' Emptying the table before the insert leaves exactly one row, the one GetCurStatus
            ' reads back. The date column gets today's date as month/day/year text.
            cmd1.CommandText = "DELETE FROM dbupdate" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "INSERT INTO [dbo].[dbupdate] ([updatestr], [version], [date]) VALUES('10/09/2008', '2009', '" & Format(Today, "MM/dd/yyyy") & "');" : cmd1.ExecuteNonQuery()
            CurStatus = "10/09/2008"
        End If
        If CurStatus = "10/09/2008" Then
            ' A database already at the first marker starts here. Each table gets an int id column
            ' set to 0 by the same add, fill and tighten sequence.
            cmd1.CommandText = "ALTER TABLE salesdcmain ADD SalesbillID int NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE salesdcmain SET SalesBillID='0'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE salesdcmain ALTER COLUMN SalesBillID Int NOT NULL" : cmd1.ExecuteNonQuery()

            cmd1.CommandText = "ALTER TABLE purdcmain ADD PurBillID int NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE purdcmain SET PurBillID='0'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE purdcmain ALTER COLUMN PurBillID int NOT NULL" : cmd1.ExecuteNonQuery()

            cmd1.CommandText = "ALTER TABLE SubOutDCMain ADD SubBillID int NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE SubOutDCMain SET SubBillID='0'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE SubOutDCMain ALTER COLUMN SubBillID int NOT NULL" : cmd1.ExecuteNonQuery()

            cmd1.CommandText = "ALTER TABLE subindcmain ADD SubBillID int NULL" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "UPDATE subindcmain SET SubBillID='0'" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "ALTER TABLE subindcmain ALTER COLUMN SubBillID int NOT NULL" : cmd1.ExecuteNonQuery()

            cmd1.CommandText = "DELETE FROM dbupdate" : cmd1.ExecuteNonQuery()
            cmd1.CommandText = "INSERT INTO [dbo].[dbupdate] ([updatestr], [version], [date]) VALUES('14/09/2008', '2009', '" & Format(Today, "MM/dd/yyyy") & "');" : cmd1.ExecuteNonQuery()
            CurStatus = "14/09/2008"
        End If
        If CurStatus = "14/09/2008" Then
        End If

        ' Nothing written above is visible to other connections until this commit, after every
        ' step has run.
        tran.Commit()
        tran = Nothing
        cmd1 = Nothing
        con.Close()
        con.Dispose()
        Return Nothing
Err1:
        ' Error number 5 resumes at the statement after the one that failed. Any other error shows
        ' its number and text, rolls back all steps run so far and disposes the connection.
        If Err.Number = 5 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
        If tran IsNot Nothing Then tran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns updatestr from the first row of DbUpdate; an empty table gives an empty string,
    ''' which DbaseUpdate treats as no step applied.
    ''' </summary>
    Public Function GetCurStatus() As String
        Dim CurStatus As String = ""
        Dim strcon As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using con As New SqlConnection(strcon)
            con.Open()
            Dim strsql As String = "SELECT * FROM DbUpdate"
            Dim cmd As New SqlCommand(strsql, con)
            Dim rdr As SqlDataReader = cmd.ExecuteReader()
            If rdr.HasRows = True Then
                rdr.Read()
                CurStatus = rdr.Item("updatestr")
            Else
                CurStatus = ""
            End If
        End Using
        Return CurStatus
    End Function
End Module
