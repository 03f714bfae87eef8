' Part of the SQL Server replacement (stubs/SqlServer): runs the rewritten statements in
' PostgreSQL through Npgsql, gives each result column its TDS type from the schema's own
' T-SQL type (kept as a comment on each column), loads schema scripts, and writes backups.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

Public Class ResultSet
    Public Columns As New List(Of OutColumn)
    Public Rows As New List(Of Object())
End Class

' A result column as TDS describes it.
Public Class OutColumn
    Public Name As String
    Public TdsType As Byte
    Public Size As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public Plp As Boolean

    ' Text for a value sent as a parameter or in a character column.
    Public Shared Function AsText(v As Object) As String
        Select Case True
            Case TypeOf v Is DateTime : Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
            Case TypeOf v Is Boolean : Return If(CBool(v), "1", "0")
            Case TypeOf v Is Decimal
                Dim d = CDec(v)
                Return If(d = Decimal.Truncate(d), Decimal.Truncate(d), d).ToString(CultureInfo.InvariantCulture)
            Case TypeOf v Is Double : Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
            Case Else : Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Select
    End Function
End Class

Public Class ExecResult
    Public Sets As New List(Of ResultSet)
    Public RowsAffected As Long
End Class

Public Module Postgres
    ' "table oid:column number" -> {the column's name as the schema wrote it, its T-SQL type}
    Private columns As New Dictionary(Of String, String())

    ' What PostgreSQL lacks of T-SQL, made in the database before the schema is loaded.
    Private ReadOnly InitSql As String() = {
        "CREATE EXTENSION IF NOT EXISTS citext",
        "UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype",
        "CREATE OR REPLACE FUNCTION year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM $1)::integer'",
        "CREATE OR REPLACE FUNCTION month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM $1)::integer'",
        "CREATE OR REPLACE FUNCTION day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM $1)::integer'",
        "CREATE OR REPLACE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))'",
        "CREATE OR REPLACE FUNCTION str(double precision, integer DEFAULT 10, integer DEFAULT 0) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT lpad(round($1::numeric, $3)::text, $2)'",
        "CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(0)'",
        "CREATE OR REPLACE FUNCTION newid() RETURNS uuid LANGUAGE sql VOLATILE AS 'SELECT gen_random_uuid()'",
        "CREATE OR REPLACE FUNCTION round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision'",
        "CREATE OR REPLACE FUNCTION scope_identity() RETURNS numeric LANGUAGE plpgsql AS 'BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END'",
        "CREATE OR REPLACE FUNCTION datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT CASE " &
            "WHEN lower($1) IN (''year'', ''yy'', ''yyyy'') THEN extract(year FROM $3)::integer - extract(year FROM $2)::integer " &
            "WHEN lower($1) IN (''month'', ''mm'', ''m'') THEN (extract(year FROM $3)::integer * 12 + extract(month FROM $3)::integer) - (extract(year FROM $2)::integer * 12 + extract(month FROM $2)::integer) " &
            "WHEN lower($1) IN (''day'', ''dd'', ''d'') THEN $3::date - $2::date " &
            "WHEN lower($1) IN (''hour'', ''hh'') THEN ((extract(epoch FROM date_trunc(''hour'', $3)) - extract(epoch FROM date_trunc(''hour'', $2))) / 3600)::integer " &
            "WHEN lower($1) IN (''minute'', ''mi'', ''n'') THEN ((extract(epoch FROM date_trunc(''minute'', $3)) - extract(epoch FROM date_trunc(''minute'', $2))) / 60)::integer " &
            "ELSE (extract(epoch FROM date_trunc(''second'', $3)) - extract(epoch FROM date_trunc(''second'', $2)))::integer END'",
        "CREATE OR REPLACE FUNCTION tsql_text(anyelement, integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1::text'",
        "CREATE OR REPLACE FUNCTION tsql_text(boolean, integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN $1 THEN ''1'' ELSE ''0'' END'",
        "CREATE OR REPLACE FUNCTION tsql_text(timestamp, integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT CASE $2 " &
            "WHEN 1 THEN to_char($1, ''MM/DD/YY'') WHEN 101 THEN to_char($1, ''MM/DD/YYYY'') WHEN 3 THEN to_char($1, ''DD/MM/YY'') WHEN 103 THEN to_char($1, ''DD/MM/YYYY'') " &
            "WHEN 104 THEN to_char($1, ''DD.MM.YYYY'') WHEN 105 THEN to_char($1, ''DD-MM-YYYY'') WHEN 106 THEN to_char($1, ''DD Mon YYYY'') WHEN 108 THEN to_char($1, ''HH24:MI:SS'') " &
            "WHEN 110 THEN to_char($1, ''MM-DD-YYYY'') WHEN 111 THEN to_char($1, ''YYYY/MM/DD'') WHEN 112 THEN to_char($1, ''YYYYMMDD'') " &
            "WHEN 120 THEN to_char($1, ''YYYY-MM-DD HH24:MI:SS'') WHEN 121 THEN to_char($1, ''YYYY-MM-DD HH24:MI:SS.MS'') " &
            "ELSE to_char($1, ''Mon '') || lpad(to_char($1, ''FMDD''), 2) || to_char($1, '' YYYY '') || lpad(to_char($1, ''FMHH12:MI''), 5) || to_char($1, ''AM'') END'",
        "CREATE OR REPLACE FUNCTION tsql_datetime(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1'",
        "CREATE OR REPLACE FUNCTION tsql_datetime(text, integer) RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT CASE " &
            "WHEN $2 IN (3, 4, 5, 103, 104, 105) THEN to_timestamp($1, ''DD/MM/YYYY HH24:MI:SS'')::timestamp " &
            "WHEN $2 IN (108, 114) THEN ''1900-01-01''::timestamp + $1::time ELSE $1::timestamp END'",
        "CREATE OR REPLACE FUNCTION tsql_add(timestamp, text) RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT CASE WHEN trim($2) = '''' THEN $1 ELSE $1 + $2::time END'",
        "CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat)",
        "CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = text, FUNCTION = tsql_add)",
        "CREATE OR REPLACE FUNCTION tsql_booleq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)'",
        "CREATE OR REPLACE FUNCTION tsql_boolne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)'",
        "CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_booleq)",
        "CREATE OR REPLACE FUNCTION tsql_texteq(citext, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = $2::text'",
        "CREATE OR REPLACE FUNCTION tsql_textne(citext, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> $2::text'",
        "CREATE OPERATOR = (LEFTARG = citext, RIGHTARG = integer, FUNCTION = tsql_texteq)",
        "CREATE OPERATOR <> (LEFTARG = citext, RIGHTARG = integer, FUNCTION = tsql_textne)",
        "CREATE OR REPLACE FUNCTION tsql_intlike(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text LIKE $2'",
        "CREATE OR REPLACE FUNCTION tsql_intnotlike(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text NOT LIKE $2'",
        "CREATE OPERATOR ~~ (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_intlike)",
        "CREATE OPERATOR !~~ (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_intnotlike)",
        "CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_boolne)",
        "CREATE OR REPLACE FUNCTION tsql_reseed() RETURNS void LANGUAGE plpgsql AS 'DECLARE r record; BEGIN " &
            "FOR r IN SELECT c.relname, a.attname FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid WHERE a.attidentity <> '''' AND c.relnamespace = ''public''::regnamespace LOOP " &
            "EXECUTE format(''SELECT setval(pg_get_serial_sequence(%L, %L), COALESCE((SELECT max(%I) FROM %I), 0) + 1, false)'', r.relname, r.attname, r.attname, r.relname); " &
            "END LOOP; END'"}

    ' Runs one statement; inside a transaction a save point keeps an error to that statement,
    ' as SQL Server does.
    Public Function Execute(pg As NpgsqlConnection, tx As NpgsqlTransaction, st As PgStatement, params As Dictionary(Of String, Object)) As ExecResult
        Dim result As New ExecResult
        ' A backup runs here even when a transaction is open, and it returns no rows and a count
        ' of 0, where SQL Server refuses BACKUP inside a transaction.
        If st.BackupFile IsNot Nothing Then
            Backup(st.BackupFile)
            Return result
        End If
        If tx IsNot Nothing Then tx.Save("tds_statement")
        Try
            Using cmd As New NpgsqlCommand(st.Sql, pg, tx)
                For Each kv In params
                    cmd.Parameters.Add(ToParameter(kv.Key.ToLowerInvariant(), kv.Value))
                Next
                Using r = cmd.ExecuteReader()
                    Do
                        If r.FieldCount > 0 Then result.Sets.Add(ReadRows(r, st))
                    Loop While r.NextResult()
                    r.Close()
                    result.RowsAffected = Math.Max(0, r.RecordsAffected)
                End Using
            End Using
            If tx IsNot Nothing Then tx.Release("tds_statement")
        Catch ex As Exception
            If tx IsNot Nothing AndAlso pg.FullState = Data.ConnectionState.Open Then tx.Rollback("tds_statement")
            Dim pe = TryCast(ex, PostgresException)
            If pe IsNot Nothing AndAlso pe.SqlState = "22P02" AndAlso pe.MessageText.EndsWith(": """"") AndAlso params.ContainsValue("") Then
                Dim fixedParams = EmptyAsZero(pg, tx, st, params)
                If fixedParams IsNot Nothing Then Return Execute(pg, tx, st, fixedParams)
            End If
            Throw
        End Try
        If st.ChangesSchema Then LoadColumns(pg, tx)
        Return result
    End Function

    ' SQL Server converts an empty string to 0 for a number and to 1900-01-01 for a date, where
    ' PostgreSQL refuses it: the parameters that PostgreSQL reads as such get those values.
    ' Nothing when no parameter changes.
    Private Function EmptyAsZero(pg As NpgsqlConnection, tx As NpgsqlTransaction, st As PgStatement, params As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
        Dim result As New Dictionary(Of String, Object)(params, StringComparer.OrdinalIgnoreCase)
        Dim changed = False
        Using cmd As New NpgsqlCommand(st.Sql, pg, tx)
            Try
                NpgsqlCommandBuilder.DeriveParameters(cmd)
            Catch ex As PostgresException
                If tx IsNot Nothing Then tx.Rollback("tds_statement")
                Return Nothing
            End Try
            For Each p As NpgsqlParameter In cmd.Parameters
                If Not result.ContainsKey(p.ParameterName) OrElse Not "".Equals(result(p.ParameterName)) Then Continue For
                Select Case p.NpgsqlDbType
                    Case NpgsqlDbType.Smallint, NpgsqlDbType.Integer, NpgsqlDbType.Bigint, NpgsqlDbType.Real, NpgsqlDbType.Double
                        result(p.ParameterName) = 0 : changed = True
                    Case NpgsqlDbType.Timestamp
                        result(p.ParameterName) = New DateTime(1900, 1, 1) : changed = True
                End Select
            Next
        End Using
        Return If(changed, result, Nothing)
    End Function

    ' Parameters go as text of unknown type, so that PostgreSQL reads them as the column they
    ' meet, as SQL Server converts them; binary data goes as bytea.
    Private Function ToParameter(name As String, v As Object) As NpgsqlParameter
        If TypeOf v Is Byte() Then Return New NpgsqlParameter(name, NpgsqlDbType.Bytea) With {.Value = v}
        Dim p As New NpgsqlParameter(name, NpgsqlDbType.Unknown)
        p.Value = If(v Is Nothing OrElse TypeOf v Is DBNull, CObj(DBNull.Value), OutColumn.AsText(v))
        Return p
    End Function

    Private Function ReadRows(r As NpgsqlDataReader, st As PgStatement) As ResultSet
        Dim rs As New ResultSet
        Dim schema = r.GetColumnSchema()
        Dim types(r.FieldCount - 1) As String
        Dim known = columns
        For i = 0 To r.FieldCount - 1
            Dim c = schema(i)
            Dim info As String() = Nothing
            Dim name = r.GetName(i)
            If c.TableOID <> 0 AndAlso known.TryGetValue(c.TableOID & ":" & c.ColumnAttributeNumber, info) AndAlso info(0).ToLowerInvariant() = name Then
                name = info(0)
                types(i) = info(1).ToLowerInvariant()
            ElseIf st.Names.ContainsKey(name.ToLowerInvariant()) Then
                name = st.Names(name.ToLowerInvariant())
            End If
            rs.Columns.Add(New OutColumn With {.Name = If(name = "?column?", "", name)})
        Next
        While r.Read()
            Dim row(r.FieldCount - 1) As Object
            r.GetValues(row)
            rs.Rows.Add(row)
        End While
        For i = 0 To r.FieldCount - 1
            Dim index = i
            Describe(rs.Columns(i), r.GetFieldType(i), If(types(i), ""), rs.Rows.Select(Function(row) row(index)).Where(Function(v) Not TypeOf v Is DBNull).ToList())
        Next
        Return rs
    End Function

    ' The TDS type of a column: from PostgreSQL's type, made exact by the schema's T-SQL type.
    Private Sub Describe(c As OutColumn, clr As Type, tsql As String, values As List(Of Object))
        Dim m = Regex.Match(tsql, "^(\w+)(?:\((\w+)(?:,(\d+))?\))?")
        Dim base = m.Groups(1).Value, size = m.Groups(2).Value
        Select Case clr
            Case GetType(Boolean) : c.TdsType = &H68 : c.Size = 1
            Case GetType(Int16) : c.TdsType = &H26 : c.Size = If(base = "tinyint", 1, 2)
            Case GetType(Int32) : c.TdsType = &H26 : c.Size = 4
            Case GetType(Int64)
                c.TdsType = &H26
                c.Size = If(base = "bigint" OrElse values.Any(Function(v) CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue), 8, 4)
            Case GetType(Decimal)
                If base = "money" OrElse base = "smallmoney" Then
                    c.TdsType = &H6E : c.Size = 8
                Else
                    ' Every decimal column other than money is described with precision 38,
                    ' whatever precision the schema declared, where SQL Server sends the column's
                    ' own. The scale is the declared one; without a declared one it is the most
                    ' decimal places among the values read, so 1.5 and 2.125 give 3, and no values
                    ' give 0.
                    c.TdsType = &H6A : c.Precision = 38
                    c.Scale = CByte(If(m.Groups(3).Success, CInt(m.Groups(3).Value),
                                       values.Select(Function(v) (Decimal.GetBits(CDec(v))(3) >> 16) And 255).DefaultIfEmpty(0).Max()))
                End If
            Case GetType(Single) : c.TdsType = &H6D : c.Size = 4
            Case GetType(Double) : c.TdsType = &H6D : c.Size = 8
            Case GetType(DateTime) : c.TdsType = &H6F : c.Size = 8
            Case GetType(Guid) : c.TdsType = &H24 : c.Size = 16
            Case GetType(Byte()) : c.TdsType = &HA5 : c.Plp = True
            Case Else
                c.TdsType = &HE7
                c.Plp = base = "ntext" OrElse base = "text" OrElse size = "max" OrElse values.Any(Function(v) OutColumn.AsText(v).Length > 4000)
                c.Size = If(IsNumeric(size) AndAlso Val(size) <= 4000, CInt(Val(size)) * 2, 8000)
        End Select
    End Sub

    ' Reads the comments that CREATE TABLE and ALTER TABLE leave on each column.
    Public Sub LoadColumns(pg As NpgsqlConnection, Optional tx As NpgsqlTransaction = Nothing)
        Dim map As New Dictionary(Of String, String())
        Using cmd As New NpgsqlCommand("SELECT d.objoid::bigint, d.objsubid, d.description FROM pg_description d WHERE d.classoid = 'pg_class'::regclass AND d.objsubid > 0", pg, tx)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim text = r.GetString(2)
                    Dim cut = text.LastIndexOf(" "c)
                    If cut > 0 Then map(r.GetInt64(0) & ":" & r.GetInt32(1)) = {text.Substring(0, cut), text.Substring(cut + 1)}
                End While
            End Using
        End Using
        columns = map
    End Sub

    ' The CurCmd of a DONE token.
    Public Function CommandCode(verb As String) As Integer
        Select Case verb
            Case "SELECT" : Return &HC1
            Case "INSERT" : Return &HC3
            Case "DELETE" : Return &HC4
            Case "UPDATE" : Return &HC5
            Case Else : Return 0
        End Select
    End Function

    ' SQL Server's error number for a PostgreSQL error, where the program could look for one.
    Public Function ErrorNumber(ex As Exception) As Integer
        Dim pe = TryCast(ex, PostgresException)
        Select Case If(pe Is Nothing, "", pe.SqlState)
            Case "23505" : Return 2627
            Case "23503" : Return 547
            Case "23502" : Return 515
            Case "42P01" : Return 208
            Case "42703" : Return 207
            Case "42601" : Return 102
            Case "22P02", "22007", "22008" : Return 245
            ' Any other PostgreSQL error, and any exception that does not come from PostgreSQL,
            ' reports 50000, where SQL Server gives each error its own number.
            Case Else : Return 50000
        End Select
    End Function

    ' BACKUP DATABASE ... TO DISK = 'file': pg_dump writes the whole database to that file. A
    ' Windows path is read as Mono's MONO_IOMAP reads it (no drive letter, / for \), so that the
    ' program finds the file where it looks; the folder is made as SQL Server's own would exist.
    Private Sub Backup(file As String)
        file = Regex.Replace(file, "^[A-Za-z]:", "").Replace("\"c, "/"c)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(file)))
        Dim b As New NpgsqlConnectionStringBuilder(Settings.PostgreSQL)
        Dim psi As New ProcessStartInfo(Settings.PgDump, String.Format("-h {0} -p {1} -U {2} -d {3} -f ""{4}""", b.Host, b.Port, b.Username, b.Database, file)) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        psi.EnvironmentVariables("PGPASSWORD") = b.Password
        Using pr = Process.Start(psi)
            Dim err = pr.StandardError.ReadToEnd()
            pr.WaitForExit()
            If pr.ExitCode <> 0 Then Throw New InvalidOperationException("BACKUP DATABASE failed: " & err.Trim())
        End Using
    End Sub

    ' --load: runs T-SQL scripts, batch by batch (a line holding only GO ends a batch), through
    ' the same rewriter. Returns False when a statement failed.
    Public Function Load(files As IEnumerable(Of String)) As Boolean
        Dim ok = True
        Using pg As New NpgsqlConnection(Settings.PostgreSQL)
            pg.Open()
            For Each initStatement As String In InitSql
                Try
                    Using cmd As New NpgsqlCommand(initStatement, pg) : cmd.ExecuteNonQuery() : End Using
                Catch ex As PostgresException When ex.SqlState = "42710" OrElse ex.SqlState = "42723"
                End Try
            Next
            Dim none As New Dictionary(Of String, Object)
            For Each file In files
                For Each batch In Regex.Split(IO.File.ReadAllText(file), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    For Each st In Rewriter.Translate(batch)
                        If st.Sql Is Nothing AndAlso st.BackupFile Is Nothing Then Continue For
                        Try
                            Execute(pg, Nothing, st, none)
                        Catch ex As Exception When TypeOf ex Is NpgsqlException OrElse TypeOf ex Is InvalidOperationException
                            Console.Error.WriteLine(file & ": " & ex.Message & vbLf & "  " & st.Sql)
                            ok = False
                        End Try
                    Next
                Next
            Next
            ' Rows that the scripts insert with explicit identity values do not move PostgreSQL's
            ' sequences, as SQL Server's identity would move. This sets each identity column's
            ' next value to one past its largest value, or to 1 for an empty table.
            Using cmd As New NpgsqlCommand("SELECT tsql_reseed()", pg) : cmd.ExecuteNonQuery() : End Using
        End Using
        Return ok
    End Function
End Module
