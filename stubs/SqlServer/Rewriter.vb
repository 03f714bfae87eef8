' Part of the SQL Server replacement (stubs/SqlServer): turns the T-SQL that easyaccount and its
' schema script send into PostgreSQL. The statements are cut into tokens, the T-SQL forms are
' rebuilt in PostgreSQL's words, and the functions that PostgreSQL lacks (YEAR, LEN, DATEDIFF,
' CONVERT's styles ...) are made in the database by Postgres.InitSql.
Imports System.Text

''' <summary>
''' Turns a batch of T-SQL into PostgreSQL statements. Translate tokenizes the text, SplitStatements
''' cuts the tokens at semicolons or at a keyword that starts a new statement, and TranslateOne
''' picks a rewrite by the statement's first word while recording each name as written. Each rewrite
''' works on token lists: Generic handles functions, CONVERT, parameters and hints; TopToLimit turns
''' TOP into LIMIT; further rewrites cover the INSERT, UPDATE, DELETE, CREATE and ALTER forms.
''' Render then writes the tokens back as text, adding NULLS FIRST or LAST to each ORDER BY.
''' </summary>
Public Enum TokKind
    Word
    Quoted
    Str
    Num
    Sym
End Enum

Public Class Tok
    Public Kind As TokKind
    Public Text As String

    Public Sub New(kind As TokKind, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    ' The upper-case text of a word, for comparing with keywords.
    Public ReadOnly Property Up As String
        Get
            Return If(Kind = TokKind.Word, Text.ToUpperInvariant(), "")
        End Get
    End Property

    Public Function IsWord(ParamArray words() As String) As Boolean
        Return Kind = TokKind.Word AndAlso words.Contains(Up)
    End Function

    Public Function IsSym(s As String) As Boolean
        Return Kind = TokKind.Sym AndAlso Text = s
    End Function

    ' The name a word or quoted name stands for, in lower case as PostgreSQL folds it.
    Public ReadOnly Property Name As String
        Get
            Return If(Kind = TokKind.Word OrElse Kind = TokKind.Quoted, Text.ToLowerInvariant(), "")
        End Get
    End Property
End Class

' One statement as PostgreSQL runs it.
Public Class PgStatement
    Public Sql As String            ' the PostgreSQL text; Nothing when there is nothing to run
    Public Verb As String           ' the T-SQL statement's first word: SELECT, INSERT, UPDATE, DELETE ...
    Public BackupFile As String     ' BACKUP DATABASE: the file to write
    Public ChangesSchema As Boolean ' CREATE, ALTER or DROP: the column map is read again
    Public Names As New Dictionary(Of String, String) ' each name in the T-SQL by its lower case, as written
End Class

Public Module Rewriter

    ' Words that PostgreSQL reserves and so must be quoted when they name a column or table.
    Private ReadOnly PgReserved As New HashSet(Of String)(("all analyse analyze and any array as asc asymmetric authorization binary both case cast check collate collation column " &
        "concurrently constraint create cross current_catalog current_date current_role current_schema current_time current_timestamp current_user default " &
        "deferrable desc distinct do else end except false fetch for foreign freeze from full grant group having ilike in initially inner intersect into is " &
        "isnull join lateral leading left like limit localtime localtimestamp natural not notnull null offset on only or order outer overlaps placing primary " &
        "references returning right select session_user similar some symmetric table tablesample then to trailing true union unique user using variadic verbose " &
        "when where window with").Split(" "c))

    Private ReadOnly Starters As New HashSet(Of String)("SELECT INSERT UPDATE DELETE CREATE ALTER DROP SET DECLARE USE PRINT EXEC EXECUTE BACKUP DBCC TRUNCATE BEGIN COMMIT ROLLBACK".Split(" "c))

    ' Cuts a batch into statements and rewrites each.
    Public Function Translate(sql As String) As List(Of PgStatement)
        Dim result As New List(Of PgStatement)
        For Each part In SplitStatements(Tokenize(sql))
            result.Add(TranslateOne(part))
        Next
        Return result
    End Function

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim toks As New List(Of Tok)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            Dim nx = If(i + 1 < n, sql(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                Dim j = If(c = "'"c, i, i + 1) + 1
                While j < n
                    If sql(j) = "'"c Then
                        If j + 1 < n AndAlso sql(j + 1) = "'"c Then j += 1 Else Exit While
                    End If
                    j += 1
                End While
                Dim start = If(c = "'"c, i, i + 1)
                toks.Add(New Tok(TokKind.Str, sql.Substring(start, Math.Min(j, n - 1) - start + 1)))
                i = j + 1
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder
                Dim j = i + 1
                While j < n
                    If sql(j) = close Then
                        If j + 1 < n AndAlso sql(j + 1) = close Then sb.Append(close) : j += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(sql(j)) : j += 1
                End While
                toks.Add(New Tok(TokKind.Quoted, sb.ToString()))
                i = j + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                Dim j = i
                If c = "0"c AndAlso (nx = "x"c OrElse nx = "X"c) Then
                    j += 2
                    While j < n AndAlso Uri.IsHexDigit(sql(j)) : j += 1 : End While
                Else
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                    If j < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) Then
                        j += 2
                        While j < n AndAlso Char.IsDigit(sql(j)) : j += 1 : End While
                    End If
                End If
                toks.Add(New Tok(TokKind.Num, sql.Substring(i, j - i)))
                i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".Contains(sql(j))) : j += 1 : End While
                toks.Add(New Tok(TokKind.Word, sql.Substring(i, j - i)))
                i = j
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If {"<=", ">=", "<>", "!=", "!<", "!>", "::", "||"}.Contains(two) Then
                    toks.Add(New Tok(TokKind.Sym, two)) : i += 2
                Else
                    toks.Add(New Tok(TokKind.Sym, c.ToString())) : i += 1
                End If
            End If
        End While
        Return toks
    End Function

    ' Statements end at a ";" or where a new one begins with its first word, as T-SQL allows.
    Private Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim parts As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0, sawValues = False
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.IsSym("(") Then depth += 1
            If t.IsSym(")") Then depth -= 1
            Dim nextTok = If(i + 1 < toks.Count, toks(i + 1), New Tok(TokKind.Sym, ""))
            If depth = 0 AndAlso (t.IsSym(";") OrElse (cur.Count > 0 AndAlso Starters.Contains(t.Up) AndAlso StartsStatement(cur, t, nextTok, sawValues))) Then
                If cur.Count > 0 Then parts.Add(cur)
                cur = New List(Of Tok) : sawValues = False
                If t.IsSym(";") Then Continue For
            End If
            If depth = 0 AndAlso t.IsWord("VALUES") Then sawValues = True
            cur.Add(t)
        Next
        If cur.Count > 0 Then parts.Add(cur)
        Return parts
    End Function

    Private Function StartsStatement(cur As List(Of Tok), t As Tok, nextTok As Tok, sawValues As Boolean) As Boolean
        Dim first = cur(0).Up, prev = cur(cur.Count - 1)
        Select Case t.Up
            Case "SELECT" : Return Not ((first = "INSERT" AndAlso Not sawValues) OrElse first = "CREATE" OrElse prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT"))
            Case "SET" : Return first <> "UPDATE" AndAlso Not prev.IsWord("DELETE", "UPDATE")
            Case "DELETE", "UPDATE" : Return Not prev.IsWord("ON")
            Case "ALTER", "DROP" : Return first <> "ALTER" OrElse Not nextTok.IsWord("COLUMN", "CONSTRAINT")
            Case "EXEC", "EXECUTE" : Return first <> "INSERT"
            Case Else : Return True
        End Select
    End Function

    Private Function TranslateOne(t As List(Of Tok)) As PgStatement
        Dim st As New PgStatement With {.Verb = t(0).Up}
        For i = 0 To t.Count - 1
            Dim x = t(i)
            Dim written = If(x.Kind = TokKind.Str AndAlso i > 0 AndAlso t(i - 1).IsWord("AS"), x.Text.Trim("'"c), If(x.Kind = TokKind.Str, "", x.Text))
            If written <> "" AndAlso x.Kind <> TokKind.Num AndAlso x.Kind <> TokKind.Sym AndAlso Not st.Names.ContainsKey(written.ToLowerInvariant()) Then st.Names(written.ToLowerInvariant()) = written
        Next
        t = NormalizeNames(t)
        Select Case st.Verb
            Case "SELECT"
                st.Sql = Render(TopToLimit(Generic(UnionOrder(UnionBits(t)))))
            Case "INSERT"
                st.Sql = Render(InsertStmt(t))
            Case "UPDATE"
                st.Sql = Render(UpdateOrDelete(t, True))
            Case "DELETE"
                st.Sql = Render(UpdateOrDelete(t, False))
            Case "CREATE"
                st.ChangesSchema = True
                If t.Count > 1 AndAlso t(1).IsWord("TABLE") Then
                    st.Sql = CreateTable(t)
                ElseIf t.Any(Function(x) x.IsWord("INDEX")) Then
                    st.Sql = Render(CleanIndex(t))
                Else
                    st.Sql = Render(TopToLimit(Generic(t)))
                End If
            Case "ALTER"
                st.ChangesSchema = True
                st.Sql = AlterTable(t)
            Case "DROP", "TRUNCATE"
                st.ChangesSchema = True
                st.Sql = Render(t)
            ' Every other SET, such as SET NOCOUNT or SET IDENTITY_INSERT ... ON, gives no SQL.
            ' The identity columns made by ColumnDef are GENERATED BY DEFAULT and take explicit
            ' keys without it, whereas SQL Server refuses explicit identity values unless
            ' IDENTITY_INSERT is ON.
            Case "SET"
                ' SET IDENTITY_INSERT t OFF: the identity goes on after the highest key given.
                If t.Count > 3 AndAlso t(1).IsWord("IDENTITY_INSERT") AndAlso t(3).IsWord("OFF") Then st.Sql = "SELECT FROM tsql_reseed()"
            Case "DBCC"
                If t.Count > 1 AndAlso t(1).Up.StartsWith("SHRINK") Then st.Sql = "VACUUM"
            Case "BACKUP"
                Dim i = t.FindIndex(Function(x) x.IsWord("DISK"))
                If i > 0 AndAlso i + 2 < t.Count AndAlso t(i + 2).Kind = TokKind.Str Then
                    st.BackupFile = t(i + 2).Text.Substring(1, t(i + 2).Text.Length - 2).Replace("''", "'")
                End If
            Case "USE", "PRINT", "BEGIN", "COMMIT", "ROLLBACK"
                ' Nothing to run: there is one database, and transactions come as requests.
            Case Else
                st.Sql = Render(TopToLimit(Generic(t)))
        End Select
        Return st
    End Function

    ' [names] and "names" lose their brackets; dbo. goes.
    Private Function NormalizeNames(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        For i = 0 To t.Count - 1
            Dim x = t(i)
            If x.Name = "dbo" AndAlso i + 1 < t.Count AndAlso t(i + 1).IsSym(".") Then
                i += 1
                Continue For
            End If
            If x.Kind = TokKind.Quoted Then
                Dim nm = x.Text.ToLowerInvariant()
                If System.Text.RegularExpressions.Regex.IsMatch(nm, "^[a-z_][a-z0-9_]*$") AndAlso Not PgReserved.Contains(nm) Then
                    x = New Tok(TokKind.Word, x.Text)
                End If
            End If
            r.Add(x)
        Next
        Return r
    End Function

    Private Function FindClose(t As List(Of Tok), open As Integer) As Integer
        Dim depth = 0
        For i = open To t.Count - 1
            If t(i).IsSym("(") Then depth += 1
            If t(i).IsSym(")") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Return t.Count - 1
    End Function

    ' Cuts a token list at its top-level commas.
    Private Function SplitTop(t As List(Of Tok), Optional sep As String = ",") As List(Of List(Of Tok))
        Dim parts As New List(Of List(Of Tok)) From {New List(Of Tok)}
        Dim depth = 0
        For Each x In t
            If x.IsSym("(") Then depth += 1
            If x.IsSym(")") Then depth -= 1
            If depth = 0 AndAlso x.IsSym(sep) Then
                parts.Add(New List(Of Tok))
            Else
                parts(parts.Count - 1).Add(x)
            End If
        Next
        Return parts
    End Function

    ' The index of the first top-level word among words, from start on; -1 when none.
    Private Function FindTop(t As List(Of Tok), start As Integer, ParamArray words() As String) As Integer
        Dim depth = 0
        For i = start To t.Count - 1
            If t(i).IsSym("(") Then depth += 1
            If t(i).IsSym(")") Then depth -= 1
            If depth = 0 AndAlso t(i).IsWord(words) Then Return i
        Next
        Return -1
    End Function

    Private Function W(text As String) As Tok
        Return New Tok(TokKind.Word, text)
    End Function

    Private Function S(text As String) As Tok
        Return New Tok(TokKind.Sym, text)
    End Function

    Private Function Slice(t As List(Of Tok), from As Integer, upTo As Integer) As List(Of Tok)
        If upTo < from Then Return New List(Of Tok)
        Return t.GetRange(from, upTo - from)
    End Function

    ' The token-level forms: functions, CONVERT and CAST, parameters, aliases in quotes, 0x binary.
    Private Function Generic(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            Dim x = t(i)
            Dim nextOpen = i + 1 < t.Count AndAlso t(i + 1).IsSym("(")
            If x.IsWord("ISNULL") AndAlso nextOpen Then
                r.Add(W("COALESCE"))
            ElseIf x.IsWord("@@IDENTITY") Then
                ' @@IDENTITY is written as scope_identity(). In SQL Server the two differ:
                ' @@IDENTITY, unlike SCOPE_IDENTITY, also returns a key inserted by a trigger.
                r.AddRange({W("scope_identity"), S("("), S(")")})
            ElseIf x.Kind = TokKind.Word AndAlso x.Text.StartsWith("@") Then
                r.Add(W(x.Text.ToLowerInvariant()))
            ElseIf x.IsWord("CONVERT", "CAST") AndAlso nextOpen Then
                Dim close = FindClose(t, i + 1)
                r.AddRange(ConvertCall(x.Up, Slice(t, i + 2, close)))
                i = close
            ElseIf x.IsWord("DATEDIFF", "DATEADD", "DATEPART", "DATENAME") AndAlso nextOpen AndAlso i + 2 < t.Count AndAlso t(i + 2).Kind = TokKind.Word Then
                r.AddRange({W(x.Text), S("("), New Tok(TokKind.Str, "'" & t(i + 2).Text.ToLowerInvariant() & "'")})
                i += 2
            ElseIf x.IsWord("AS") AndAlso i + 1 < t.Count AndAlso t(i + 1).Kind = TokKind.Str Then
                Dim a = t(i + 1).Text
                r.AddRange({x, New Tok(TokKind.Quoted, a.Substring(1, a.Length - 2).Replace("''", "'"))})
                i += 1
            ElseIf x.Kind = TokKind.Num AndAlso x.Text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then
                r.AddRange({New Tok(TokKind.Str, "'\x" & x.Text.Substring(2) & "'"), S("::"), W("bytea")})
            ElseIf x.IsWord("WITH") AndAlso nextOpen AndAlso i + 2 < t.Count AndAlso t(i + 2).IsWord("NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "TABLOCK", "READPAST") Then
                ' Locking hints in WITH (...) are dropped with their parentheses. A read under
                ' NOLOCK then sees only committed rows, as PostgreSQL reads them, not the
                ' uncommitted rows SQL Server would return.
                i = FindClose(t, i + 1)
            Else
                r.Add(x)
            End If
            i += 1
        End While
        Return r
    End Function

    ' CONVERT(type, x[, style]) and CAST(x AS type): string and date targets go through
    ' tsql_text and tsql_datetime, which know CONVERT's styles; others are a CAST.
    Private Function ConvertCall(fn As String, args As List(Of Tok)) As List(Of Tok)
        Dim typ As List(Of Tok), expr As List(Of Tok), style As List(Of Tok) = Nothing
        If fn = "CAST" Then
            Dim a = FindTop(args, 0, "AS")
            Dim lastAs = a
            While a >= 0
                lastAs = a
                a = FindTop(args, a + 1, "AS")
            End While
            expr = Slice(args, 0, lastAs)
            typ = Slice(args, lastAs + 1, args.Count)
        Else
            Dim parts = SplitTop(args)
            typ = parts(0)
            expr = parts(1)
            If parts.Count > 2 Then style = Generic(parts(2))
        End If
        expr = Generic(expr)
        Dim tname = typ(0).Up
        Dim pgType = PgTypeOf(typ, True)
        Dim r As New List(Of Tok) From {W("CAST"), S("(")}
        If {"VARCHAR", "NVARCHAR", "CHAR", "NCHAR", "TEXT", "NTEXT", "DATETIME", "SMALLDATETIME", "DATE", "DATETIME2"}.Contains(tname) Then
            r.AddRange({W(If(tname.Contains("DATE"), "tsql_datetime", "tsql_text")), S("(")})
            r.AddRange(expr)
            r.Add(S(","))
            If style Is Nothing Then r.Add(New Tok(TokKind.Num, "0")) Else r.AddRange(style)
            r.Add(S(")"))
        Else
            r.AddRange(expr)
        End If
        r.Add(W("AS"))
        r.AddRange(Tokenize(pgType))
        r.Add(S(")"))
        Return r
    End Function

    ' The PostgreSQL type for a T-SQL type. In CAST and CONVERT the character types keep
    ' their length, so that they cut the text as SQL Server does; in columns they are citext,
    ' which compares without case as SQL Server's default collation does.
    Public Function PgTypeOf(typ As List(Of Tok), inCast As Boolean) As String
        Dim name = typ(0).Name
        Dim args = If(typ.Count > 2 AndAlso typ(1).IsSym("("), String.Join("", typ.Skip(2).Take(typ.Count - 3).Select(Function(x) x.Text)), "")
        Select Case name
            Case "int", "integer" : Return "integer"
            Case "bigint" : Return "bigint"
            ' tinyint becomes smallint, so the column accepts negative numbers and numbers above
            ' 255 that SQL Server refuses.
            Case "smallint", "tinyint" : Return "smallint"
            Case "bit" : Return "boolean"
            Case "decimal", "numeric" : Return "numeric(" & If(args = "", "18,0", args) & ")"
            Case "money" : Return "numeric(19,4)"
            Case "smallmoney" : Return "numeric(10,4)"
            Case "float" : Return If(args <> "" AndAlso Val(args) <= 24, "real", "double precision")
            Case "real" : Return "real"
            ' Every datetime form becomes timestamp(3). datetime2 loses the seven fractional
            ' digits SQL Server keeps by default, smalldatetime keeps seconds where SQL Server
            ' rounds to the minute, and datetime keeps exact milliseconds where SQL Server rounds
            ' to steps of about 3 ms.
            Case "datetime", "smalldatetime", "datetime2" : Return "timestamp(3)"
            Case "date" : Return "date"
            Case "time" : Return "time"
            ' rowversion and timestamp become a plain bytea that nothing fills in, whereas SQL
            ' Server writes a new value into such a column on each insert and update.
            Case "image", "varbinary", "binary", "timestamp", "rowversion" : Return "bytea"
            Case "uniqueidentifier" : Return "uuid"
            Case "varchar", "nvarchar", "char", "nchar"
                If inCast Then Return If(args = "" OrElse args.ToLowerInvariant() = "max", "text", "varchar(" & args & ")")
                ' In a column the declared length is dropped, so text longer than varchar(n) is
                ' stored whole, where SQL Server raises a truncation error.
                Return "citext"
            Case Else
                Return If(inCast, "text", "citext")
        End Select
    End Function

    ' In a UNION, a select item 'True' or 'False' meets a bit column of another SELECT, and SQL Server
    ' makes it a bit: PostgreSQL gets a boolean there, since it would take the text for the column.
    Private Function UnionBits(t As List(Of Tok)) As List(Of Tok)
        If FindTop(t, 0, "UNION") < 0 Then Return t
        Dim r As New List(Of Tok)(t)
        For i = 1 To r.Count - 2
            If r(i).Kind = TokKind.Str AndAlso {"'true'", "'false'"}.Contains(r(i).Text.ToLowerInvariant()) AndAlso
               (r(i - 1).IsWord("SELECT") OrElse r(i - 1).IsSym(",")) AndAlso (r(i + 1).IsWord("AS", "FROM") OrElse r(i + 1).IsSym(",")) Then
                r(i) = W(r(i).Text.Trim("'"c).ToUpperInvariant())
            End If
        Next
        Return r
    End Function

    ' SQL Server removes a UNION's duplicates by sorting them, and so hands its rows back sorted where
    ' the query gives no ORDER BY; PostgreSQL hashes them. Such a UNION is sorted by its whole rows.
    Private Function UnionOrder(t As List(Of Tok)) As List(Of Tok)
        Dim at = FindTop(t, 0, "UNION")
        If at < 0 OrElse t(at + 1).IsWord("ALL") OrElse FindTop(t, 0, "ORDER") >= 0 Then Return t
        Dim r As New List(Of Tok) From {W("SELECT"), S("*"), W("FROM"), S("(")}
        r.AddRange(t)
        r.AddRange({S(")"), W("AS"), W("tsql_union"), W("ORDER"), W("BY"), W("tsql_union")})
        Return r
    End Function

    ' SELECT TOP n ... becomes SELECT ... LIMIT n, at the end of the query that the SELECT begins.
    Private Function TopToLimit(t As List(Of Tok)) As List(Of Tok)
        For i = 0 To t.Count - 1
            If Not t(i).IsWord("SELECT") Then Continue For
            Dim j = i + 1
            If j < t.Count AndAlso t(j).IsWord("DISTINCT", "ALL") Then j += 1
            If j + 1 >= t.Count OrElse Not t(j).IsWord("TOP") Then Continue For
            Dim count As List(Of Tok)
            Dim afterTop As Integer
            If t(j + 1).IsSym("(") Then
                Dim close = FindClose(t, j + 1)
                count = Slice(t, j + 1, close + 1)
                afterTop = close + 1
            Else
                count = Slice(t, j + 1, j + 2)
                afterTop = j + 2
            End If
            Dim depth = 0, ending = t.Count
            For k = afterTop To t.Count - 1
                If t(k).IsSym("(") Then depth += 1
                If t(k).IsSym(")") Then depth -= 1
                If depth < 0 Then ending = k : Exit For
            Next
            Dim r = Slice(t, 0, j)
            r.AddRange(Slice(t, afterTop, ending))
            r.Add(W("LIMIT"))
            r.AddRange(count)
            r.AddRange(Slice(t, ending, t.Count))
            Return TopToLimit(r)
        Next
        Return t
    End Function

    ' INSERT [INTO] t (...) [OUTPUT INSERTED.x] VALUES/SELECT ... : OUTPUT becomes RETURNING.
    Private Function InsertStmt(t As List(Of Tok)) As List(Of Tok)
        If t.Count > 1 AndAlso Not t(1).IsWord("INTO") Then t.Insert(1, W("INTO"))
        Dim returning = TakeOutput(t)
        Dim r = TopToLimit(Generic(t))
        r.AddRange(returning)
        Return r
    End Function

    ' Removes a top-level OUTPUT INSERTED.x, DELETED.y clause and gives it back as RETURNING x, y.
    Private Function TakeOutput(t As List(Of Tok)) As List(Of Tok)
        Dim o = FindTop(t, 0, "OUTPUT")
        If o < 0 Then Return New List(Of Tok)
        Dim e = FindTop(t, o + 1, "VALUES", "SELECT", "DEFAULT", "FROM", "WHERE", "EXEC", "EXECUTE")
        If e < 0 Then e = t.Count
        Dim r As New List(Of Tok) From {W("RETURNING")}
        For k = o + 1 To e - 1
            If t(k).IsWord("INSERTED", "DELETED") AndAlso k + 1 < e AndAlso t(k + 1).IsSym(".") Then
                k += 1
            Else
                r.Add(t(k))
            End If
        Next
        t.RemoveRange(o, e - o)
        Return r
    End Function

    ' UPDATE t SET ... FROM t JOIN u ON c WHERE w  becomes  UPDATE t SET ... FROM u WHERE c AND (w);
    ' DELETE [FROM] t FROM t JOIN u ON c WHERE w  becomes  DELETE FROM t USING u WHERE c AND (w).
    Private Function UpdateOrDelete(t As List(Of Tok), isUpdate As Boolean) As List(Of Tok)
        Dim returning = TakeOutput(t)
        Dim p = 1
        If Not isUpdate AndAlso t.Count > 1 AndAlso t(1).IsWord("FROM") Then p = 2
        Dim target = t(p).Name
        Dim setPart As New List(Of Tok)
        Dim afterTarget = p + 1
        If isUpdate Then
            Dim sIdx = FindTop(t, p, "SET")
            Dim sEnd = FindTop(t, sIdx + 1, "FROM", "WHERE", "OPTION")
            If sEnd < 0 Then sEnd = t.Count
            For Each item In SplitTop(Slice(t, sIdx + 1, sEnd))
                ' SET t.col = x: PostgreSQL names the column alone.
                Dim eq = item.FindIndex(Function(x) x.IsSym("="))
                If eq > 1 AndAlso item(eq - 2).IsSym(".") Then item.RemoveRange(0, eq - 1)
                If setPart.Count > 0 Then setPart.Add(S(","))
                setPart.AddRange(item)
            Next
            afterTarget = sEnd
        End If
        Dim f = If(afterTarget < t.Count AndAlso t(afterTarget).IsWord("FROM"), afterTarget, -1)
        Dim wIdx = FindTop(t, Math.Max(afterTarget, 0), "WHERE")
        Dim whereCond = If(wIdx < 0, New List(Of Tok), Slice(t, wIdx + 1, t.Count))
        Dim table = t(p), aliasTok As Tok = Nothing
        Dim fromPart As New List(Of Tok)
        Dim conds As New List(Of List(Of Tok))
        If f >= 0 Then
            Dim fromEnd = If(wIdx < 0, t.Count, wIdx)
            Dim items = SplitTop(Slice(t, f + 1, fromEnd))
            For Each item In items
                Dim refs = ParseJoins(item)
                Dim hit = refs.FindIndex(Function(rf) rf.Names.Contains(target))
                If hit >= 0 Then
                    table = refs(hit).Ref(0)
                    If refs(hit).Names.Count > 1 Then aliasTok = W(refs(hit).Names(1))
                    Dim allInner = refs.All(Function(rf) rf.Inner)
                    For k = 0 To refs.Count - 1
                        If k <> hit AndAlso Not allInner AndAlso Not (k = hit + 1 AndAlso hit = 0) Then Continue For
                        If refs(k).Cond.Count > 0 Then conds.Add(refs(k).Cond)
                    Next
                    refs.RemoveAt(hit)
                    Dim first = True
                    For k = 0 To refs.Count - 1
                        If allInner OrElse first Then
                            If fromPart.Count > 0 Then fromPart.Add(S(","))
                            fromPart.AddRange(refs(k).Ref)
                        Else
                            fromPart.AddRange(refs(k).Join)
                            fromPart.AddRange(refs(k).Ref)
                            fromPart.Add(W("ON"))
                            fromPart.AddRange(refs(k).Cond)
                        End If
                        first = False
                    Next
                Else
                    If fromPart.Count > 0 Then fromPart.Add(S(","))
                    fromPart.AddRange(item)
                End If
            Next
        End If
        If whereCond.Count > 0 Then conds.Add(whereCond)
        Dim r As New List(Of Tok)
        r.AddRange(If(isUpdate, {W("UPDATE")}, {W("DELETE"), W("FROM")}))
        r.Add(table)
        If aliasTok IsNot Nothing Then r.Add(aliasTok)
        If isUpdate Then r.Add(W("SET")) : r.AddRange(setPart)
        If fromPart.Count > 0 Then r.Add(W(If(isUpdate, "FROM", "USING"))) : r.AddRange(fromPart)
        If conds.Count > 0 Then
            r.Add(W("WHERE"))
            For k = 0 To conds.Count - 1
                If k > 0 Then r.Add(W("AND"))
                r.Add(S("(")) : r.AddRange(conds(k)) : r.Add(S(")"))
            Next
        End If
        r = TopToLimit(Generic(r))
        r.AddRange(returning)
        Return r
    End Function

    Private Class JoinRef
        Public Join As New List(Of Tok)   ' the join words before the table: INNER JOIN, LEFT OUTER JOIN ...
        Public Ref As New List(Of Tok)    ' the table and its alias
        Public Cond As New List(Of Tok)   ' the ON condition
        Public Names As New List(Of String)
        Public Inner As Boolean = True
    End Class

    ' Cuts  a [AS] x JOIN b [AS] y ON c ...  into its tables, each with its join words and condition.
    Private Function ParseJoins(item As List(Of Tok)) As List(Of JoinRef)
        Dim refs As New List(Of JoinRef)
        Dim cur As New JoinRef
        Dim part = 0 ' 0 join words, 1 table, 2 condition
        Dim depth = 0
        For Each x In item
            If depth = 0 AndAlso x.IsWord("INNER", "LEFT", "RIGHT", "FULL", "CROSS", "JOIN", "OUTER") AndAlso part <> 0 Then
                refs.Add(cur) : cur = New JoinRef : part = 0
            End If
            If depth = 0 AndAlso x.IsWord("ON") AndAlso part = 1 Then part = 2 : Continue For
            If x.IsSym("(") Then depth += 1
            If x.IsSym(")") Then depth -= 1
            If part = 0 AndAlso Not x.IsWord("INNER", "LEFT", "RIGHT", "FULL", "CROSS", "JOIN", "OUTER") Then part = 1
            Select Case part
                Case 0
                    cur.Join.Add(x)
                    If x.IsWord("LEFT", "RIGHT", "FULL") Then cur.Inner = False
                Case 1
                    cur.Ref.Add(x)
                    If depth = 0 AndAlso (x.Kind = TokKind.Word OrElse x.Kind = TokKind.Quoted) AndAlso Not x.IsWord("AS") Then cur.Names.Add(x.Name)
                Case 2
                    cur.Cond.Add(x)
            End Select
        Next
        refs.Add(cur)
        Return refs
    End Function

    ' CREATE TABLE: the column types become PostgreSQL's, IDENTITY becomes an identity column,
    ' and each column gets a comment with its own name and T-SQL type, which the replacement
    ' reads back to give result columns their name's case and their TDS type.
    Private Function CreateTable(t As List(Of Tok)) As String
        Dim table = t(2)
        Dim open = t.FindIndex(Function(x) x.IsSym("("))
        Dim close = FindClose(t, open)
        Dim defs As New List(Of String), comments As New List(Of String)
        For Each item In SplitTop(Slice(t, open + 1, close))
            If item.Count = 0 Then Continue For
            If item(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                defs.Add(Render(CleanConstraint(item)))
            ElseIf Not item(0).IsWord("INDEX") Then
                defs.Add(ColumnDef(item, table, comments))
            End If
        Next
        Return "CREATE TABLE " & Render({table}.ToList()) & " (" & String.Join(", ", defs) & ")" & String.Concat(comments)
    End Function

    ' One column: name, type and the rest, with IDENTITY(s,i), COLLATE, ROWGUIDCOL and
    ' NOT FOR REPLICATION put into PostgreSQL's words or left out.
    Private Function ColumnDef(item As List(Of Tok), table As Tok, comments As List(Of String)) As String
        Dim name = item(0)
        Dim typeEnd = 2
        If item.Count > 2 AndAlso item(2).IsSym("(") Then typeEnd = FindClose(item, 2) + 1
        Dim typ = Slice(item, 1, typeEnd)
        Dim r As New List(Of Tok) From {name}
        r.AddRange(Tokenize(PgTypeOf(typ, False)))
        Dim rest = Slice(item, typeEnd, item.Count)
        Dim i = 0
        While i < rest.Count
            Dim x = rest(i)
            If x.IsWord("IDENTITY") Then
                Dim seed = "1", incr = "1"
                If i + 1 < rest.Count AndAlso rest(i + 1).IsSym("(") Then
                    Dim args = SplitTop(Slice(rest, i + 2, FindClose(rest, i + 1)))
                    seed = Render(args(0)) : incr = Render(args(1))
                    i = FindClose(rest, i + 1)
                End If
                r.AddRange(Tokenize("GENERATED BY DEFAULT AS IDENTITY (START WITH " & seed & " INCREMENT BY " & incr & ")"))
            ElseIf x.IsWord("COLLATE") Then
                ' COLLATE and its collation name are dropped, so a column keeps no collation of
                ' its own and compares as its mapped type (citext for character columns). SQL
                ' Server would compare and sort it by the named collation.
                i += 1
            ElseIf x.IsWord("ROWGUIDCOL", "CLUSTERED", "NONCLUSTERED") Then
            ElseIf x.IsWord("NOT") AndAlso i + 1 < rest.Count AndAlso rest(i + 1).IsWord("FOR") Then
                i += 2
            Else
                r.Add(x)
            End If
            i += 1
        End While
        comments.Add(ColumnComment(table, name, typ))
        Return Render(CleanConstraint(Generic(r)))
    End Function

    ' The column's name as the script wrote it, before PostgreSQL folds it, and its T-SQL type.
    Private Function ColumnComment(table As Tok, column As Tok, typ As List(Of Tok)) As String
        Return "; COMMENT ON COLUMN " & Render({table, S("."), column}) & " IS '" & (column.Text & " " & Render(typ).Replace(" ", "")).Replace("'", "''") & "'"
    End Function

    ' Leaves out what PostgreSQL has no words for: CLUSTERED, WITH (index options), ON [filegroup],
    ' ASC and DESC in key lists.
    Private Function CleanConstraint(item As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        While i < item.Count
            Dim x = item(i)
            ' CLUSTERED and NONCLUSTERED leave no trace: PostgreSQL keeps no table in index order,
            ' while SQL Server stores a table's rows by its clustered key. ASC and DESC in key
            ' lists are dropped too, so each index and key here is built ascending.
            If x.IsWord("CLUSTERED", "NONCLUSTERED", "ASC", "DESC") Then
            ElseIf x.IsWord("WITH") AndAlso i + 1 < item.Count AndAlso item(i + 1).IsSym("(") Then
                i = FindClose(item, i + 1)
            ElseIf x.IsWord("WITH") AndAlso i + 1 < item.Count AndAlso item(i + 1).IsWord("CHECK", "NOCHECK") Then
                i += 1
            ElseIf x.IsWord("ON") AndAlso i + 1 < item.Count AndAlso Not item(i + 1).IsWord("DELETE", "UPDATE") Then
                i += 1
                If i + 1 < item.Count AndAlso item(i + 1).IsSym("(") Then i = FindClose(item, i + 1)
            Else
                r.Add(x)
            End If
            i += 1
        End While
        Return r
    End Function

    ' CREATE [UNIQUE] [CLUSTERED] INDEX name ON t (cols) [WITH (...)] [ON filegroup].
    Private Function CleanIndex(t As List(Of Tok)) As List(Of Tok)
        Dim onAt = FindTop(t, 0, "ON")
        Dim r = Slice(t, 0, onAt + 1).Where(Function(x) Not x.IsWord("CLUSTERED", "NONCLUSTERED")).ToList()
        r.AddRange(CleanConstraint(Slice(t, onAt + 1, t.Count)))
        Return r
    End Function

    ' ALTER TABLE t ADD col type [, ...] | ADD CONSTRAINT ... | ALTER COLUMN col type [NOT] NULL | DROP ...
    Private Function AlterTable(t As List(Of Tok)) As String
        If t.Count < 4 OrElse Not t(1).IsWord("TABLE") Then Return Render(Generic(t))
        Dim table = t(2)
        Dim head = "ALTER TABLE " & Render({table}.ToList()) & " "
        Dim rest = Slice(t, 3, t.Count)
        ' WITH CHECK or WITH NOCHECK is removed, so PostgreSQL validates an added constraint
        ' against the rows already present. Under WITH NOCHECK, SQL Server skips that validation.
        If rest(0).IsWord("WITH") Then rest.RemoveRange(0, 2)
        Dim comments As New List(Of String)
        Dim actions As New List(Of String)
        If rest(0).IsWord("ADD") Then
            For Each item In SplitTop(Slice(rest, 1, rest.Count))
                If item(0).IsWord("CONSTRAINT") AndAlso item.Count > 2 AndAlso item(2).IsWord("DEFAULT") Then
                    ' ADD CONSTRAINT name DEFAULT (v) FOR col
                    Dim forAt = FindTop(item, 3, "FOR")
                    actions.Add("ALTER COLUMN " & Render({item(forAt + 1)}.ToList()) & " SET DEFAULT " & Render(Generic(Slice(item, 3, forAt))))
                ElseIf item(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                    actions.Add("ADD " & Render(CleanConstraint(Generic(item))))
                Else
                    actions.Add("ADD COLUMN " & ColumnDef(item, table, comments))
                End If
            Next
        ElseIf rest(0).IsWord("ALTER") AndAlso rest.Count > 3 AndAlso rest(1).IsWord("COLUMN") Then
            Dim col = rest(2)
            Dim typeEnd = 4
            If rest.Count > 4 AndAlso rest(4).IsSym("(") Then typeEnd = FindClose(rest, 4) + 1
            Dim typ = Slice(rest, 3, typeEnd)
            Dim pgType = PgTypeOf(typ, False)
            Dim c = Render({col}.ToList())
            actions.Add("ALTER COLUMN " & c & " TYPE " & pgType & " USING " & c & "::" & pgType)
            Dim tail = Slice(rest, typeEnd, rest.Count)
            If tail.Count > 1 AndAlso tail(0).IsWord("NOT") AndAlso tail(1).IsWord("NULL") Then actions.Add("ALTER COLUMN " & c & " SET NOT NULL")
            If tail.Count > 0 AndAlso tail(0).IsWord("NULL") Then actions.Add("ALTER COLUMN " & c & " DROP NOT NULL")
            comments.Add(ColumnComment(table, col, typ))
        ElseIf rest(0).IsWord("DROP") Then
            Dim kind = If(rest(1).IsWord("CONSTRAINT"), "CONSTRAINT ", "COLUMN ")
            Dim start = If(rest(1).IsWord("CONSTRAINT", "COLUMN"), 2, 1)
            For Each item In SplitTop(Slice(rest, start, rest.Count))
                actions.Add("DROP " & kind & Render(item))
            Next
        ElseIf rest(0).IsWord("CHECK", "NOCHECK") Then
            ' ALTER TABLE t CHECK or NOCHECK CONSTRAINT gives nothing to run, so constraints stay
            ' enforced. SQL Server stops checking a constraint under NOCHECK until CHECK turns it
            ' on again.
            Return Nothing
        Else
            Return Render(Generic(t))
        End If
        Return head & String.Join(", ", actions) & String.Concat(comments)
    End Function

    ' ORDER BY puts NULLs first going up and last going down, as SQL Server sorts them.
    Private Function NullsOrder(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim depth = 0, orderDepth = -1
        For i = 0 To t.Count - 1
            Dim x = t(i)
            Dim ends = x.IsSym(",") OrElse x.IsSym(")") OrElse x.IsWord("LIMIT", "OFFSET", "FOR", "RETURNING")
            If orderDepth = depth AndAlso ends AndAlso Not (r.Count > 0 AndAlso r(r.Count - 1).IsWord("FIRST", "LAST")) Then
                r.AddRange({W("NULLS"), W(If(r(r.Count - 1).IsWord("DESC"), "LAST", "FIRST"))})
            End If
            If orderDepth = depth AndAlso ends AndAlso Not x.IsSym(",") Then orderDepth = -1
            If x.IsSym("(") Then depth += 1
            If x.IsSym(")") Then depth -= 1
            If x.IsWord("BY") AndAlso i > 0 AndAlso t(i - 1).IsWord("ORDER") Then orderDepth = depth
            r.Add(x)
        Next
        If orderDepth = depth AndAlso orderDepth >= 0 AndAlso Not r(r.Count - 1).IsWord("FIRST", "LAST") Then
            r.AddRange({W("NULLS"), W(If(r(r.Count - 1).IsWord("DESC"), "LAST", "FIRST"))})
        End If
        Return r
    End Function

    ' Writes tokens back as text: names that PostgreSQL reserves, or that are not plain, in quotes.
    Public Function Render(tokens As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each x In NullsOrder(tokens.ToList())
            Dim tight = prev Is Nothing OrElse prev.IsSym(".") OrElse prev.IsSym("(") OrElse prev.IsSym("::") OrElse
                        x.IsSym(".") OrElse x.IsSym(",") OrElse x.IsSym(")") OrElse x.IsSym("::") OrElse
                        (x.IsSym("(") AndAlso prev.Kind = TokKind.Word AndAlso Not prev.IsWord("IN", "AS", "AND", "OR", "NOT", "ON", "VALUES", "EXISTS", "WHERE", "SELECT", "FROM", "JOIN", "BY", "WHEN", "THEN", "ELSE", "IS", "LIKE"))
            If Not tight Then sb.Append(" "c)
            If x.Kind = TokKind.Quoted Then
                sb.Append("""").Append(x.Text.ToLowerInvariant().Replace("""", """""")).Append("""")
            Else
                sb.Append(x.Text)
            End If
            prev = x
        Next
        Return sb.ToString()
    End Function
End Module
