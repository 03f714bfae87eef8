' Part of the SQL Server replacement (stubs/SqlServer): one client connection, spoken to in the
' TDS 7.4 that Mono's SqlClient sends. PRELOGIN (no encryption), LOGIN7, SQL batches, RPC
' sp_executesql with typed parameters, transaction-manager requests and attention are answered;
' each statement runs in PostgreSQL through Postgres.Execute. With MARS the connection carries
' several TDS sessions in SMP packets; they share its PostgreSQL connection and transaction.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Npgsql

''' <summary>
''' Answers one client connection. Run reads each request whole and dispatches it by packet type;
''' before login, and without MARS, the request comes from plain TDS packets, and once MARS is on it
''' comes from SMP packets collected per session. Each handler builds its reply in a TdsWriter and
''' passes it to Send, which cuts the reply into packets and either writes them or queues them for
''' the current session's window. Login opens the PostgreSQL connection that batches, RPCs and
''' transaction requests then run on. The one open transaction is kept here for every MARS session.
''' TdsReader decodes the typed RPC parameters that RunSql receives by name.
''' </summary>
Public Class TdsSession
    Private ReadOnly client As TcpClient
    Private ReadOnly net As NetworkStream
    Private pg As NpgsqlConnection
    Private tx As NpgsqlTransaction
    Private txId As Long
    Private packetSize As Integer = 4096
    Private database As String
    Private Shared lastTx As Long
    Private mars, marsAsked As Boolean ' MARS: SMP packets from the login on, when the client asked
    Private ReadOnly sessions As New Dictionary(Of Integer, SmpSession)
    Private current As SmpSession ' the MARS session whose request is being answered

    Public Sub New(client As TcpClient)
        Me.client = client
        client.NoDelay = True ' SMP's small ACK packets would otherwise hold each reply back
        net = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            While True
                Dim status As Byte
                Dim kind As Integer
                Dim p = If(mars, NextSmpMessage(kind, status), ReadMessage(kind, status))
                If p Is Nothing Then Exit While
                If (status And &H8) <> 0 AndAlso tx IsNot Nothing Then
                    ' RESETCONNECTION: a pooled connection starts afresh.
                    tx.Rollback() : tx = Nothing
                End If
                Select Case kind
                    Case &H12 : PreLogin(p)
                    Case &H10 : If Not Login(p) Then Exit While
                    Case &H1 : Batch(p)
                    Case &H3 : Rpc(p)
                    Case &HE : Transaction(p)
                    ' Attention cancels nothing here, because each request is answered in full
                    ' before the next is read; SQL Server would stop a running request, while this
                    ' only sends the DONE with the attention bit 0x20 that the client waits for.
                    Case &H6
                        Dim w As New TdsWriter
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w)
                    Case Else : Exit While
                End Select
            End While
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            If pg IsNot Nothing Then pg.Dispose()
            client.Close()
        End Try
    End Sub

    ' Reads one message, joined from its packets; Nothing when the client has gone.
    Private Function ReadMessage(ByRef kind As Integer, ByRef status As Byte) As Byte()
        Dim body As New MemoryStream
        Dim head(7) As Byte
        Dim first = True
        Do
            If Not ReadFull(head, 8) Then Return Nothing
            kind = head(0)
            If first Then status = head(1)
            first = False
            Dim length = head(2) * 256 + head(3) - 8
            Dim part(length - 1) As Byte
            If Not ReadFull(part, length) Then Return Nothing
            body.Write(part, 0, length)
        Loop Until (head(1) And 1) = 1
        Return body.ToArray()
    End Function

    Private Function ReadFull(buf As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = net.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' Sends a reply as packets of type 4 (tabular result), each at most the agreed size.
    Private Sub Send(w As TdsWriter)
        Dim data = w.ToArray()
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = If(pos + n >= data.Length, CByte(1), CByte(0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And 255)
            ' Bytes 4 and 5, where SQL Server puts the session id in its reply packets, stay zero
            ' in this stub.
            packet(6) = CByte(id And 255)
            Array.Copy(data, pos, packet, 8, n)
            If mars Then
                current.Pending.Enqueue(packet)
                Flush(current)
            Else
                net.Write(packet, 0, packet.Length)
            End If
            pos += n : id += 1
        Loop While pos < data.Length
    End Sub

    ' MARS: reads SMP packets until a session holds a whole message, and makes it the current one.
    ' Each DATA packet is acknowledged at once; replies wait for the client's window.
    Private Function NextSmpMessage(ByRef kind As Integer, ByRef status As Byte) As Byte()
        Dim head(15) As Byte
        Do
            For Each s In sessions.Values
                Dim msg = s.TakeMessage(kind, status)
                If msg IsNot Nothing Then current = s : Return msg
            Next
            If Not ReadFull(head, 16) OrElse head(0) <> &H53 Then Return Nothing
            Dim id = BitConverter.ToUInt16(head, 2)
            Dim data(BitConverter.ToInt32(head, 4) - 17) As Byte
            If Not ReadFull(data, data.Length) Then Return Nothing
            If head(1) = 1 Then sessions(id) = New SmpSession With {.Id = id}
            Dim session As SmpSession = Nothing
            If Not sessions.TryGetValue(id, session) Then Continue Do
            session.PeerWindow = BitConverter.ToUInt32(head, 12)
            Select Case head(1)
                Case 4 : sessions.Remove(id)
                Case 8
                    session.Input.Write(data, 0, data.Length)
                    session.SeqRecv = BitConverter.ToUInt32(head, 8)
                    SmpWrite(session, 2, {})
            End Select
            Flush(session)
        Loop
    End Function

    ' Sends a session's waiting packets as far as the client's window allows.
    Private Sub Flush(s As SmpSession)
        While s.Pending.Count > 0 AndAlso s.SeqSend < s.PeerWindow
            s.SeqSend += 1UI
            SmpWrite(s, 8, s.Pending.Dequeue())
        End While
    End Sub

    ' An SMP packet: SMID 0x53, flags (2 ACK, 8 DATA), session, length, sequence number, window.
    Private Sub SmpWrite(s As SmpSession, flags As Byte, data As Byte())
        Dim packet(15 + data.Length) As Byte
        packet(0) = &H53 : packet(1) = flags
        BitConverter.GetBytes(CUShort(s.Id)).CopyTo(packet, 2)
        BitConverter.GetBytes(packet.Length).CopyTo(packet, 4)
        BitConverter.GetBytes(s.SeqSend).CopyTo(packet, 8)
        BitConverter.GetBytes(s.SeqRecv + 4UI).CopyTo(packet, 12)
        data.CopyTo(packet, 16)
        net.Write(packet, 0, packet.Length)
    End Sub

    Private Sub PreLogin(p As Byte())
        ' MARS (option 4) is on when the client asks for it.
        Dim pos = 0
        While pos + 4 < p.Length AndAlso p(pos) <> &HFF
            If p(pos) = 4 AndAlso p(pos + 4) > 0 Then marsAsked = p(p(pos + 1) * 256 + p(pos + 2)) = 1
            pos += 5
        End While
        ' VERSION 11.0, ENCRYPTION 2 (not supported), INSTOPT 0, THREADID, MARS.
        Dim w As New TdsWriter
        Dim data As Byte()() = {New Byte() {11, 0, 8, &H34, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {If(marsAsked, CByte(1), CByte(0))}}
        Dim offset = data.Length * 5 + 1
        For i = 0 To data.Length - 1
            w.Byte1(CByte(i))
            w.Byte1(CByte(offset >> 8)) : w.Byte1(CByte(offset And 255))
            w.Byte1(0) : w.Byte1(CByte(data(i).Length))
            offset += data(i).Length
        Next
        w.Byte1(&HFF)
        For Each d In data
            w.Bytes(d)
        Next
        Send(w)
    End Sub

    Private Function Login(p As Byte()) As Boolean
        packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(p, 8)))
        Dim text = Function(at As Integer) Encoding.Unicode.GetString(p, BitConverter.ToUInt16(p, at), BitConverter.ToUInt16(p, at + 2) * 2)
        Dim user = text(40)
        Dim pwBytes = Encoding.Unicode.GetBytes(text(44))
        For i = 0 To pwBytes.Length - 1
            Dim b = pwBytes(i) Xor &HA5
            pwBytes(i) = CByte(((b << 4) And &HF0) Or (b >> 4))
        Next
        Dim password = Encoding.Unicode.GetString(pwBytes)
        database = text(68)
        ' The database is taken as given and never checked, and the change is always reported as
        ' coming from master; SQL Server refuses a login to a database that does not exist.
        If database = "" Then database = Settings.Database
        Dim w As New TdsWriter
        If Not String.Equals(user, Settings.Login, StringComparison.OrdinalIgnoreCase) OrElse password <> Settings.Password Then
            w.ErrorToken(18456, "Login failed for user '" & user & "'.", 14)
            w.Done(&HFD, 2, 0, 0)
            Send(w)
            Return False
        End If
        pg = New NpgsqlConnection(Settings.PostgreSQL)
        pg.Open()
        w.EnvChange(1, database, "master")
        w.EnvChangeBytes(7, TdsWriter.TdsCollation, {})
        w.EnvChange(2, "us_english", "")
        w.EnvChange(4, packetSize.ToString(), "4096")
        ' LOGINACK: interface T-SQL, TDS 7.4, program name and version 11.0.
        Dim ack As New TdsWriter
        ack.Byte1(1)
        ack.Bytes({&H74, 0, 0, 4})
        ack.BVarChar("Microsoft SQL Server")
        ack.Bytes({11, 0, 8, &H34})
        w.Byte1(&HAD)
        w.UInt16(ack.Length)
        w.Bytes(ack.ToArray())
        w.Done(&HFD, 0, 0, 0)
        Send(w)
        mars = marsAsked
        Return True
    End Function

    ' Skips ALL_HEADERS at the start of a batch, RPC or transaction request.
    Private Function AfterHeaders(p As Byte()) As Integer
        Return If(p.Length >= 4, BitConverter.ToInt32(p, 0), 0)
    End Function

    Private Sub Batch(p As Byte())
        Dim at = AfterHeaders(p)
        Dim sql = Encoding.Unicode.GetString(p, at, p.Length - at)
        Dim w As New TdsWriter
        RunSql(w, sql, New Dictionary(Of String, Object), False)
        Send(w)
    End Sub

    Private Sub Rpc(p As Byte())
        Dim pos = AfterHeaders(p)
        Dim nameLen = BitConverter.ToUInt16(p, pos)
        Dim proc As String
        If nameLen = &HFFFF Then
            proc = If(BitConverter.ToUInt16(p, pos + 2) = 10, "sp_executesql", "proc " & BitConverter.ToUInt16(p, pos + 2))
            pos += 4
        Else
            proc = Encoding.Unicode.GetString(p, pos + 2, nameLen * 2)
            pos += 2 + nameLen * 2
        End If
        pos += 2 ' option flags
        Dim values As New List(Of Object)
        Dim named As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim w As New TdsWriter
        Try
            While pos < p.Length AndAlso p(pos) <> &H80 AndAlso p(pos) <> &HFF
                Dim n = p(pos)
                Dim name = Encoding.Unicode.GetString(p, pos + 1, n * 2)
                pos += 1 + n * 2 + 1
                Dim value = TdsReader.ReadValue(p, pos)
                values.Add(value)
                If name <> "" Then named(name.TrimStart("@"c)) = value
            End While
        Catch ex As Exception
            Console.Error.WriteLine("rpc: " & ex.Message)
            w.ErrorToken(8016, "The request has a parameter that cannot be read: " & ex.Message, 16)
            w.Done(&HFD, 2, 0, 0)
            Send(w)
            Return
        End Try
        ' Only sp_executesql, by name or as procedure id 10, is run; every other procedure,
        ' including other ids such as sp_prepare, gets error 2812, whereas SQL Server would run
        ' it.
        If proc.ToLowerInvariant().EndsWith("sp_executesql") AndAlso values.Count > 0 Then
            RunSql(w, CStr(values(0)), named, True)
        Else
            w.ErrorToken(2812, "Could not find stored procedure '" & proc & "'.", 16)
            w.Done(&HFD, 2, 0, 0)
        End If
        Send(w)
    End Sub

    ' Runs each statement of a batch and writes its rows and counts; stops at the first error.
    Private Sub RunSql(w As TdsWriter, sql As String, params As Dictionary(Of String, Object), inProc As Boolean)
        Dim statements As List(Of PgStatement)
        Dim failed = False
        Try
            statements = Rewriter.Translate(sql)
        Catch ex As Exception
            Console.Error.WriteLine("rewrite failed: " & ex.Message & vbLf & "  " & sql)
            w.ErrorToken(102, "Incorrect syntax: " & ex.Message, 15)
            statements = New List(Of PgStatement)
            failed = True
        End Try
        For Each st In statements
            Dim doneToken = If(inProc, &HFF, &HFD)
            Try
                If st.Sql Is Nothing AndAlso st.BackupFile Is Nothing Then
                    w.Done(doneToken, 1, 0, 0)
                    Continue For
                End If
                Dim result = Postgres.Execute(pg, tx, st, params)
                For Each rs In result.Sets
                    w.Results(rs)
                Next
                Dim cmdCode = Postgres.CommandCode(st.Verb)
                If result.Sets.Count > 0 AndAlso st.Verb <> "INSERT" AndAlso st.Verb <> "UPDATE" AndAlso st.Verb <> "DELETE" Then
                    w.Done(doneToken, &H11, &HC1, result.Sets(result.Sets.Count - 1).Rows.Count)
                ElseIf cmdCode <> 0 Then
                    w.Done(doneToken, &H11, cmdCode, result.RowsAffected)
                Else
                    w.Done(doneToken, 1, 0, 0)
                End If
            Catch ex As Exception
                Dim msg = If(TypeOf ex Is PostgresException, DirectCast(ex, PostgresException).MessageText, ex.Message)
                Console.Error.WriteLine("error: " & msg & vbLf & "  T-SQL: " & sql & vbLf & "  PostgreSQL: " & st.Sql)
                w.ErrorToken(Postgres.ErrorNumber(ex), msg, 16)
                failed = True
                Exit For
            End Try
        Next
        If inProc Then
            w.Byte1(&H79) : w.Int32(If(failed, -6, 0))
            w.Done(&HFE, If(failed, 2, 0), 0, 0)
        Else
            w.Done(&HFD, If(failed, 2, 0), 0, 0)
        End If
    End Sub

    ' Transaction-manager requests: begin (5), commit (7), rollback (8), save point (9).
    Private Sub Transaction(p As Byte())
        Dim pos = AfterHeaders(p)
        Dim request = BitConverter.ToUInt16(p, pos)
        pos += 2
        ' The isolation level is skipped rather than applied; SQL Server would run the new
        ' transaction at that level.
        If request = 5 Then pos += 1 ' isolation level
        Dim name = If(pos < p.Length, Encoding.Unicode.GetString(p, pos + 1, p(pos) * 2), "")
        Dim w As New TdsWriter
        Try
            Select Case request
                Case 5
                    If tx Is Nothing Then tx = pg.BeginTransaction()
                    txId = Threading.Interlocked.Increment(lastTx)
                    w.EnvChangeBytes(8, BitConverter.GetBytes(txId), {})
                Case 7
                    If tx IsNot Nothing Then tx.Commit()
                    tx = Nothing
                    w.EnvChangeBytes(9, {}, BitConverter.GetBytes(txId))
                Case 8
                    If name <> "" AndAlso tx IsNot Nothing Then
                        tx.Rollback(name)
                    Else
                        If tx IsNot Nothing Then tx.Rollback()
                        tx = Nothing
                        w.EnvChangeBytes(10, {}, BitConverter.GetBytes(txId))
                    End If
                Case 9
                    If tx IsNot Nothing Then tx.Save(name)
            End Select
            ' Any other request type, such as the DTC ones, falls through to a plain DONE with
            ' nothing done, where SQL Server would act on it.
            w.Done(&HFD, 0, 0, 0)
        Catch ex As NpgsqlException
            w.ErrorToken(3902, ex.Message, 16)
            w.Done(&HFD, 2, 0, 0)
        End Try
        Send(w)
    End Sub
End Class

' One TDS session of a MARS connection: what the client has sent of its next request, the
' sequence numbers of SMP, the client's window, and the reply packets waiting for it.
Public Class SmpSession
    Public Id As Integer
    Public Input As New MemoryStream
    Public SeqRecv, SeqSend, PeerWindow As UInteger
    Public Pending As New Queue(Of Byte())

    ' Takes a whole message (its TDS packets joined) from the input; Nothing until all is there.
    Public Function TakeMessage(ByRef kind As Integer, ByRef status As Byte) As Byte()
        Dim buf = Input.ToArray()
        Dim body As New MemoryStream
        Dim pos = 0
        While pos + 8 <= buf.Length
            Dim length = buf(pos + 2) * 256 + buf(pos + 3)
            If pos + length > buf.Length Then Exit While
            If pos = 0 Then kind = buf(0) : status = buf(1)
            body.Write(buf, pos + 8, length - 8)
            pos += length
            If (buf(pos - length + 1) And 1) = 1 Then
                Input = New MemoryStream
                Input.Write(buf, pos, buf.Length - pos)
                Return body.ToArray()
            End If
        End While
        Return Nothing
    End Function
End Class

' Builds the tokens of a reply.
Public Class TdsWriter
    Private ReadOnly buf As New MemoryStream

    Public ReadOnly Property Length As Integer
        Get
            Return CInt(buf.Length)
        End Get
    End Property

    Public Function ToArray() As Byte()
        Return buf.ToArray()
    End Function

    Public Sub Byte1(b As Integer)
        buf.WriteByte(CByte(b And 255))
    End Sub

    Public Sub Bytes(b As Byte())
        buf.Write(b, 0, b.Length)
    End Sub

    Public Sub UInt16(v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub

    Public Sub Int32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub Int64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    ' B_VARCHAR: a length in characters in one byte, then UCS-2.
    Public Sub BVarChar(s As String)
        Byte1(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ' US_VARCHAR: a length in characters in two bytes, then UCS-2.
    Public Sub USVarChar(s As String)
        UInt16(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, rows As Long)
        Byte1(token) : UInt16(status) : UInt16(curCmd) : Int64(rows)
    End Sub

    Public Sub ErrorToken(number As Integer, message As String, severity As Integer)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        Dim body As New TdsWriter
        body.Int32(number) : body.Byte1(1) : body.Byte1(severity)
        ' The state and line number are always 1 and the procedure name is empty, whichever
        ' statement failed; SQL Server reports the real line within the batch.
        body.USVarChar(message) : body.BVarChar("easyaccount") : body.BVarChar("") : body.Int32(1)
        Byte1(&HAA) : UInt16(body.Length) : Bytes(body.ToArray())
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Dim body As New TdsWriter
        body.Byte1(type) : body.BVarChar(newValue) : body.BVarChar(oldValue)
        Byte1(&HE3) : UInt16(body.Length) : Bytes(body.ToArray())
    End Sub

    Public Sub EnvChangeBytes(type As Integer, newValue As Byte(), oldValue As Byte())
        Dim body As New TdsWriter
        body.Byte1(type)
        body.Byte1(newValue.Length) : body.Bytes(newValue)
        body.Byte1(oldValue.Length) : body.Bytes(oldValue)
        Byte1(&HE3) : UInt16(body.Length) : Bytes(body.ToArray())
    End Sub

    ' COLMETADATA, then a ROW token for each row.
    Public Sub Results(rs As ResultSet)
        Byte1(&H81)
        UInt16(rs.Columns.Count)
        For Each c In rs.Columns
            Int32(0)                 ' user type
            UInt16(&H9)              ' nullable, updatable
            Byte1(c.TdsType)
            Select Case c.TdsType
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : Byte1(c.Size)
                Case &H6A : Byte1(17) : Byte1(c.Precision) : Byte1(c.Scale)
                Case &HE7 : UInt16(If(c.Plp, &HFFFF, c.Size)) : Bytes(TdsCollation)
                Case &HA5 : UInt16(&HFFFF)
            End Select
            BVarChar(c.Name)
        Next
        For Each row In rs.Rows
            Byte1(&HD1)
            For i = 0 To rs.Columns.Count - 1
                Value(rs.Columns(i), row(i))
            Next
        Next
    End Sub

    ' SQL_Latin1_General_CP1_CI_AS, the collation that every character column is sent with.
    Public Shared ReadOnly TdsCollation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private Sub Value(c As OutColumn, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.TdsType
            Case &H26
                If isNull Then Byte1(0) : Return
                Byte1(c.Size)
                Dim l = Convert.ToInt64(v)
                Select Case c.Size
                    Case 1 : Byte1(CInt(l))
                    Case 2 : UInt16(CInt(l))
                    Case 4 : Int32(CInt(l))
                    Case 8 : Int64(l)
                End Select
            Case &H68
                If isNull Then Byte1(0) Else Byte1(1) : Byte1(If(CBool(v), 1, 0))
            Case &H6D
                If isNull Then Byte1(0) : Return
                Byte1(c.Size)
                If c.Size = 4 Then Bytes(BitConverter.GetBytes(Convert.ToSingle(v))) Else Bytes(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case &H6E
                If isNull Then Byte1(0) : Return
                Dim m = CLng(Decimal.Round(Convert.ToDecimal(v) * 10000D))
                Byte1(8) : Int32(CInt(m >> 32)) : Bytes(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
            Case &H6A
                If isNull Then Byte1(0) : Return
                Dim d = Data.SqlTypes.SqlDecimal.ConvertToPrecScale(New Data.SqlTypes.SqlDecimal(Convert.ToDecimal(v)), c.Precision, c.Scale)
                Byte1(17) : Byte1(If(d.IsPositive, 1, 0))
                For Each part In d.Data
                    Int32(part)
                Next
            Case &H6F
                If isNull Then Byte1(0) : Return
                Dim t = Convert.ToDateTime(v)
                Dim days = CInt((t.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks = Math.Min(CLng(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3)), 25919999L)
                Byte1(8) : Int32(days) : Int32(CInt(ticks))
            Case &H24
                If isNull Then Byte1(0) Else Byte1(16) : Bytes(CType(v, Guid).ToByteArray())
            Case &HE7, &HA5
                Dim data As Byte() = Nothing
                If Not isNull Then data = If(c.TdsType = &HA5, CType(v, Byte()), Encoding.Unicode.GetBytes(OutColumn.AsText(v)))
                If c.Plp Then
                    If isNull Then Int64(-1) : Return
                    Int64(data.Length)
                    If data.Length > 0 Then Int32(data.Length) : Bytes(data)
                    Int32(0)
                Else
                    If isNull Then UInt16(&HFFFF) : Return
                    UInt16(data.Length) : Bytes(data)
                End If
        End Select
    End Sub
End Class

' Reads the typed values of RPC parameters.
Public Module TdsReader
    Public Function ReadValue(p As Byte(), ByRef pos As Integer) As Object
        Dim t = p(pos)
        pos += 1
        Select Case t
            Case &H30, &H32 : pos += 1 : Return p(pos - 1)
            Case &H34 : pos += 2 : Return BitConverter.ToInt16(p, pos - 2)
            Case &H38 : pos += 4 : Return BitConverter.ToInt32(p, pos - 4)
            Case &H7F : pos += 8 : Return BitConverter.ToInt64(p, pos - 8)
            Case &H3B : pos += 4 : Return CDbl(BitConverter.ToSingle(p, pos - 4))
            Case &H3E : pos += 8 : Return BitConverter.ToDouble(p, pos - 8)
            Case &H3C : Return Money(p, pos, 8)
            Case &H7A : Return Money(p, pos, 4)
            Case &H3D : Return DateTimeValue(p, pos, 8)
            Case &H3A : Return DateTimeValue(p, pos, 4)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                pos += 1 ' maximum length
                Dim n = p(pos)
                pos += 1
                If n = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26
                        pos += n
                        Select Case n
                            Case 1 : Return p(pos - 1)
                            Case 2 : Return BitConverter.ToInt16(p, pos - 2)
                            Case 4 : Return BitConverter.ToInt32(p, pos - 4)
                            Case Else : Return BitConverter.ToInt64(p, pos - 8)
                        End Select
                    Case &H68 : pos += 1 : Return p(pos - 1) <> 0
                    Case &H6D
                        pos += n
                        Return If(n = 4, CDbl(BitConverter.ToSingle(p, pos - 4)), BitConverter.ToDouble(p, pos - 8))
                    Case &H6E : Return Money(p, pos, n)
                    Case &H6F : Return DateTimeValue(p, pos, n)
                    Case Else
                        pos += 16
                        Dim g(15) As Byte
                        Array.Copy(p, pos - 16, g, 0, 16)
                        Return New Guid(g)
                End Select
            Case &H6A, &H6C
                Dim scale = p(pos + 2)
                pos += 3
                Dim n = p(pos)
                pos += 1
                If n = 0 Then Return DBNull.Value
                Dim positive = p(pos) = 1
                Dim bits(3) As Integer
                For i = 0 To (n - 1) \ 4 - 1
                    bits(i) = BitConverter.ToInt32(p, pos + 1 + i * 4)
                Next
                pos += n
                Return New Decimal(bits(0), bits(1), bits(2), Not positive, scale)
            Case &H28
                Dim n = p(pos) : pos += 1
                If n = 0 Then Return DBNull.Value
                pos += 3
                Return New DateTime(1, 1, 1).AddDays(p(pos - 3) + p(pos - 2) * 256 + p(pos - 1) * 65536)
            Case &H29, &H2A, &H2B
                Dim scale = p(pos)
                Dim n = p(pos + 1)
                pos += 2
                If n = 0 Then Return DBNull.Value
                Dim timeLen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim units As Long = 0
                For i = timeLen - 1 To 0 Step -1
                    units = units * 256 + p(pos + i)
                Next
                Dim time = TimeSpan.FromTicks(units * CLng(Math.Pow(10, 7 - scale)))
                Dim result As Object = time
                ' For datetimeoffset (0x2B) the date and time on the wire are UTC, and the
                ' two-byte offset after them is only skipped by pos += n. The value therefore
                ' comes back as a UTC DateTime with its offset lost, unlike SQL Server, which
                ' keeps it.
                If t <> &H29 Then
                    Dim d = pos + timeLen
                    result = New DateTime(1, 1, 1).AddDays(p(d) + p(d + 1) * 256 + p(d + 2) * 65536).Add(time)
                End If
                pos += n
                Return result
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim max = BitConverter.ToUInt16(p, pos)
                pos += 2
                Dim isText = t <> &HA5 AndAlso t <> &HAD
                If isText Then pos += 5
                Dim data As Byte()
                If max = &HFFFF Then
                    data = ReadPlp(p, pos)
                Else
                    Dim n = BitConverter.ToUInt16(p, pos)
                    pos += 2
                    If n = &HFFFF Then Return DBNull.Value
                    data = New Byte(n - 1) {}
                    Array.Copy(p, pos, data, 0, n)
                    pos += n
                End If
                If data Is Nothing Then Return DBNull.Value
                Return Decode(t, data)
            Case &H63, &H23, &H22
                pos += 4
                If t <> &H22 Then pos += 5
                Dim n = BitConverter.ToInt32(p, pos)
                pos += 4
                If n < 0 Then Return DBNull.Value
                Dim data(n - 1) As Byte
                Array.Copy(p, pos, data, 0, n)
                pos += n
                Return Decode(t, data)
            Case Else
                Throw New NotSupportedException("parameter type 0x" & Hex(t))
        End Select
    End Function

    Private Function Decode(t As Byte, data As Byte()) As Object
        Select Case t
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(data)
            ' Non-Unicode text is always read as code page 1252, and the collation bytes sent with
            ' the parameter are skipped unread; SQL Server decodes such text by that collation.
            Case &HA7, &HAF, &H23 : Return Encoding.GetEncoding(1252).GetString(data)
            Case Else : Return data
        End Select
    End Function

    Private Function ReadPlp(p As Byte(), ByRef pos As Integer) As Byte()
        Dim total = BitConverter.ToInt64(p, pos)
        pos += 8
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = BitConverter.ToInt32(p, pos)
            pos += 4
            If n = 0 Then Exit Do
            ms.Write(p, pos, n)
            pos += n
        Loop
        Return ms.ToArray()
    End Function

    Private Function Money(p As Byte(), ByRef pos As Integer, n As Integer) As Object
        Dim v As Long
        If n = 4 Then
            v = BitConverter.ToInt32(p, pos)
        Else
            v = (CLng(BitConverter.ToInt32(p, pos)) << 32) Or BitConverter.ToUInt32(p, pos + 4)
        End If
        pos += n
        Return v / 10000D
    End Function

    Private Function DateTimeValue(p As Byte(), ByRef pos As Integer, n As Integer) As Object
        Dim result As DateTime
        If n = 4 Then
            result = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(p, pos)).AddMinutes(BitConverter.ToUInt16(p, pos + 2))
        Else
            result = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(p, pos)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(p, pos + 4) / 0.3))
        End If
        pos += n
        Return result
    End Function
End Module
