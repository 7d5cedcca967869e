' Stand-in for Microsoft SQL Server: the TDS 7.4 protocol side (what System.Data.SqlClient speaks).
' PRELOGIN (no encryption), LOGIN7 (any SQL login accepted), SQL batches, RPC sp_executesql,
' transaction-manager requests, attention; results as COLMETADATA / ROW / DONE, errors as ERROR.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Accepts one client socket and answers it in the TDS packet format. A background reader thread
''' reassembles packets into messages, interrupts the current session's SQLite connection when an
''' attention arrives, and queues every message. Run consumes that queue on the calling thread and
''' dispatches each message by packet type. Requests go to a Session, and TdsWriter encodes the
''' events it returns as tokens, which Send splits into packets no larger than the negotiated size.
''' TdsReader decodes RPC parameters, and the session field is shared by both threads and stays null
''' until a login succeeds.
''' </summary>
Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly ns As NetworkStream
    Private packetSize As Integer = 4096
    Private session As Session
    Private ReadOnly spid As Integer
    Private Shared spidCounter As Integer = 50
    ''' <summary>
    ''' Every session reports this one collation at login and in each column's metadata, while SQL
    ''' Server reports the database's collation and each column's own.
    ''' </summary>
    Private Shared ReadOnly Collation As Byte() = {&H5, &H4, &HD0, &H0, &H0}   ' Czech_CI_AS (LCID 0x405, code page 1250)

    Public Sub New(c As TcpClient)
        client = c
        client.NoDelay = True
        ns = c.GetStream()
        spid = Interlocked.Increment(spidCounter)
    End Sub

    Private Class Message
        Public Type As Byte
        Public Status As Byte
        Public Data As Byte()
    End Class

    Private ReadOnly inbox As New System.Collections.Concurrent.BlockingCollection(Of Message)

    ''' <summary>Reads client messages on its own thread so an ATTENTION can stop a running statement.</summary>
    Private Sub ReadLoop()
        Try
            While True
                Dim st As Byte = 0
                Dim ty As Byte = 0
                Dim msg = ReadMessage(ty, st)
                If msg Is Nothing Then Exit While
                If ty = &H6 Then
                    Dim s = session
                    If s IsNot Nothing AndAlso s.Cn IsNot Nothing Then
                        Try
                            SQLitePCL.raw.sqlite3_interrupt(s.Cn.Handle)
                        Catch
                        End Try
                    End If
                End If
                inbox.Add(New Message With {.Type = ty, .Status = st, .Data = msg})
            End While
        Catch
        Finally
            inbox.CompleteAdding()
        End Try
    End Sub

    Public Sub Run()
        Dim reader As New Thread(AddressOf ReadLoop)
        reader.IsBackground = True
        reader.Start()
        Try
            For Each m In inbox.GetConsumingEnumerable()
                Dim status = m.Status
                Dim type = m.Type
                Dim msg = m.Data
                If (status And &H8) <> 0 OrElse (status And &H10) <> 0 Then
                    If session IsNot Nothing Then session.Reset()
                End If
                Select Case type
                    Case &H12 : OnPrelogin(msg)
                    Case &H10 : OnLogin(msg)
                    Case &H1 : OnBatch(msg)
                    Case &H3 : OnRpc(msg)
                    Case &HE : OnTm(msg)
                    Case &H6 : OnAttention()
                    ' Packet types other than the six listed, bulk load among them, get an error
                    ' here, whereas SQL Server accepts bulk load from SqlBulkCopy.
                    Case Else
                        Dim w As New TdsWriter
                        w.ErrorToken(50000, "Unsupported TDS packet type " & type, 16)
                        w.Done(&H2, 0, 0)
                        Send(w)
                End Select
            Next
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session " & spid & ": " & ex.ToString())
        Finally
            If session IsNot Nothing Then session.Close()
            client.Close()
        End Try
    End Sub

    Private Function ReadExact(buf As Byte(), off As Integer, count As Integer) As Boolean
        While count > 0
            Dim n = ns.Read(buf, off, count)
            If n <= 0 Then Return False
            off += n
            count -= n
        End While
        Return True
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        Do
            Dim hdr(7) As Byte
            If Not ReadExact(hdr, 0, 8) Then Return Nothing
            Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
            If first Then
                type = hdr(0)
                status = hdr(1)
                first = False
            End If
            Dim body(len - 9) As Byte
            If len > 8 AndAlso Not ReadExact(body, 0, len - 8) Then Return Nothing
            ms.Write(body, 0, len - 8)
            If (hdr(1) And &H1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Send(w As TdsWriter, Optional type As Byte = &H4)
        Dim data = w.ToArray()
        Dim maxBody = packetSize - 8
        Dim off = 0
        Dim pid As Byte = 1
        Do
            Dim n = Math.Min(maxBody, data.Length - off)
            Dim last = off + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = type
            pkt(1) = CByte(If(last, 1, 0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            pkt(4) = CByte(spid >> 8)
            pkt(5) = CByte(spid And &HFF)
            pkt(6) = pid
            pkt(7) = 0
            Buffer.BlockCopy(data, off, pkt, 8, n)
            ns.Write(pkt, 0, pkt.Length)
            pid = CByte((pid + 1) And &HFF)
            off += n
            If last Then Exit Do
        Loop
        ns.Flush()
    End Sub

    ' ---- PRELOGIN ---------------------------------------------------------------------------------
    Private Sub OnPrelogin(msg As Byte())
        ' options: VERSION, ENCRYPTION (NOT_SUP), INSTOPT, THREADID, MARS
        Dim opts As New List(Of KeyValuePair(Of Byte, Byte()))
        opts.Add(New KeyValuePair(Of Byte, Byte())(0, New Byte() {11, 0, &HC, &H38, 0, 0}))
        opts.Add(New KeyValuePair(Of Byte, Byte())(1, New Byte() {2}))
        opts.Add(New KeyValuePair(Of Byte, Byte())(2, New Byte() {0}))
        opts.Add(New KeyValuePair(Of Byte, Byte())(3, New Byte() {}))
        opts.Add(New KeyValuePair(Of Byte, Byte())(4, New Byte() {0}))
        Dim w As New TdsWriter
        Dim off = opts.Count * 5 + 1
        For Each o In opts
            w.U8(o.Key)
            w.U16BE(off)
            w.U16BE(o.Value.Length)
            off += o.Value.Length
        Next
        w.U8(&HFF)
        For Each o In opts
            w.Bytes(o.Value)
        Next
        Send(w)
    End Sub

    ' ---- LOGIN7 -----------------------------------------------------------------------------------
    Private Function LoginString(msg As Byte(), at As Integer) As String
        Dim off = BitConverter.ToUInt16(msg, at)
        Dim len = BitConverter.ToUInt16(msg, at + 2)
        If len = 0 OrElse off + len * 2 > msg.Length Then Return ""
        Return Encoding.Unicode.GetString(msg, off, len * 2)
    End Function

    Private Sub OnLogin(msg As Byte())
        Dim reqPacket = BitConverter.ToInt32(msg, 8)
        Dim user = LoginString(msg, 40)
        Dim dbName = LoginString(msg, 68)
        If String.IsNullOrEmpty(dbName) Then dbName = "master"
        If reqPacket >= 512 AndAlso reqPacket <= 32767 Then packetSize = reqPacket
        Dim w As New TdsWriter
        Try
            session = New Session(dbName, spid)
            session.UserName = If(String.IsNullOrEmpty(user), "sa", user)
        Catch ex As Exception
            w.ErrorToken(4060, "Cannot open database """ & dbName & """ requested by the login. The login failed. " & ex.Message, 11)
            w.Done(&H2, 0, 0)
            Send(w)
            Return
        End Try
        w.EnvChangeString(1, dbName, "master")
        w.EnvChangeCollation(Collation)
        w.EnvChangeString(2, "us_english", "")
        w.EnvChangeString(4, packetSize.ToString(), "4096")
        ' LOGINACK
        Dim prog = "Microsoft SQL Server"
        w.U8(&HAD)
        w.U16(CUShort(1 + 4 + 1 + prog.Length * 2 + 4))
        w.U8(1)
        w.Bytes(New Byte() {&H74, 0, 0, &H4})
        w.BVarChar(prog)
        ' The server version in this token and in the PRELOGIN answer is fixed, while SQL Server
        ' reports its own build.
        w.Bytes(New Byte() {11, 0, &HC, &H38})
        w.Done(0, 0, 0)
        Send(w)
    End Sub

    ' ---- requests ---------------------------------------------------------------------------------
    Private Shared Function SkipAllHeaders(msg As Byte()) As Integer
        If msg.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(msg, 0)
        If total >= 4 AndAlso total <= msg.Length AndAlso total < 1024 Then Return total
        Return 0
    End Function

    Private Sub OnBatch(msg As Byte())
        Dim off = SkipAllHeaders(msg)
        Dim sql = Encoding.Unicode.GetString(msg, off, msg.Length - off)
        RunAndSend(sql, Nothing, False)
    End Sub

    Private Sub RunAndSend(sql As String, params As Dictionary(Of String, Object), isRpc As Boolean)
        Dim w As New TdsWriter
        If session Is Nothing Then
            w.ErrorToken(18456, "Login failed: no session.", 14)
            w.Done(&H2, 0, 0)
            Send(w)
            Return
        End If
        Dim evs As List(Of EngineEvent)
        Dim err As SqlError = Nothing
        Try
            evs = session.Execute(sql, params)
        Catch ex As BatchError
            evs = ex.Events
            err = ex.Err
        End Try
        WriteEvents(w, evs, isRpc)
        If err IsNot Nothing Then
            Console.Error.WriteLine("[" & session.Db.Name & "] error " & err.Number & ": " & err.Message & " | " & Left(sql.Replace(vbCr, " ").Replace(vbLf, " "), 400) & If(session.LastSql IsNot Nothing, vbLf & "    as SQLite: " & Left(session.LastSql, 600), ""))
            w.ErrorToken(err.Number, err.Message, err.Severity)
        End If
        Dim st As Integer = If(err IsNot Nothing, &H2, 0)
        If session.TranCount > 0 Then st = st Or &H4
        If isRpc Then
            w.U8(&H79) : w.I32(If(err IsNot Nothing, -6, 0))   ' RETURNSTATUS
            w.DoneToken(&HFE, st, 0, 0)
        Else
            w.Done(st, 0, 0)
        End If
        Send(w)
    End Sub

    Private Sub WriteEvents(w As TdsWriter, evs As List(Of EngineEvent), isRpc As Boolean)
        Dim doneTok As Byte = If(isRpc, CByte(&HFF), CByte(&HFD))
        For Each e In evs
            If TypeOf e Is ResultSetEvent Then
                Dim rs = DirectCast(e, ResultSetEvent)
                w.ColMetadata(rs.Columns, Collation)
                If rs.TableNames IsNot Nothing Then w.BrowseInfo(rs)
                For Each r In rs.Rows
                    w.Row(rs.Columns, r)
                Next
            ElseIf TypeOf e Is DoneEvent Then
                Dim d = DirectCast(e, DoneEvent)
                Dim st = &H1
                If d.HasCount Then st = st Or &H10
                If session.TranCount > 0 Then st = st Or &H4
                w.DoneToken(doneTok, st, d.Cmd, d.Count)
            ElseIf TypeOf e Is TranEvent Then
                Dim t = DirectCast(e, TranEvent)
                Dim desc = BitConverter.GetBytes(t.Descriptor)
                w.U8(&HE3)
                If t.Kind = 8 Then
                    w.U16(CUShort(1 + 1 + 8 + 1))
                    w.U8(8) : w.U8(8) : w.Bytes(desc) : w.U8(0)
                Else
                    w.U16(CUShort(1 + 1 + 1 + 8))
                    w.U8(CByte(t.Kind)) : w.U8(0) : w.U8(8) : w.Bytes(desc)
                End If
            ElseIf TypeOf e Is EnvDatabaseEvent Then
                Dim d = DirectCast(e, EnvDatabaseEvent)
                w.EnvChangeString(1, d.NewName, d.OldName)
            End If
        Next
    End Sub

    Private Sub OnAttention()
        Dim w As New TdsWriter
        w.Done(&H20, 0, 0)
        Send(w)
    End Sub

    ' ---- transaction manager (SqlConnection.BeginTransaction / Commit / Rollback) -------------------
    Private Sub OnTm(msg As Byte())
        Dim off = SkipAllHeaders(msg)
        Dim req = BitConverter.ToUInt16(msg, off)
        Dim w As New TdsWriter
        Dim evs As List(Of EngineEvent) = Nothing
        Dim err As SqlError = Nothing
        Try
            Select Case req
                Case 5 ' TM_BEGIN_XACT
                    evs = session.RunTm(Sub() session.BeginTran())
                Case 7 ' TM_COMMIT_XACT (optionally with a new transaction)
                    Dim beginNew = False
                    Dim p = off + 2
                    If p < msg.Length Then
                        Dim nameLen = msg(p) : p += 1 + nameLen
                        If p < msg.Length AndAlso (msg(p) And 1) <> 0 Then beginNew = True
                    End If
                    evs = session.RunTm(Sub()
                                            If session.TranCount > 0 Then
                                                session.TranCount = 1
                                                session.CommitTran()
                                            End If
                                            If beginNew Then session.BeginTran()
                                        End Sub)
                Case 8 ' TM_ROLLBACK_XACT
                    Dim beginNew = False
                    Dim p = off + 2
                    If p < msg.Length Then
                        Dim nameLen = msg(p) : p += 1 + nameLen
                        If p < msg.Length AndAlso (msg(p) And 1) <> 0 Then beginNew = True
                    End If
                    evs = session.RunTm(Sub()
                                            If session.TranCount > 0 Then session.RollbackTran()
                                            If beginNew Then session.BeginTran()
                                        End Sub)
                Case 9 ' TM_SAVE_XACT
                    ' A save-transaction request is acknowledged without creating a savepoint,
                    ' unlike SQL Server.
                    evs = New List(Of EngineEvent)
                Case Else
                    ' Other transaction-manager requests, such as enlisting in a distributed
                    ' transaction, do nothing and get a bare DONE, whereas SQL Server carries them
                    ' out.
                    evs = New List(Of EngineEvent)
            End Select
        Catch ex As BatchError
            evs = ex.Events
            err = ex.Err
        End Try
        WriteEvents(w, evs, False)
        If err IsNot Nothing Then w.ErrorToken(err.Number, err.Message, err.Severity)
        w.Done(If(err IsNot Nothing, &H2, 0), 0, 0)
        Send(w)
    End Sub

    ' ---- RPC: sp_executesql (and sp_prepexec-free simple procs) --------------------------------------
    Private Sub OnRpc(msg As Byte())
        Dim r As New TdsReader(msg, SkipAllHeaders(msg))
        Dim nameLen = r.U16()
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim id = r.U16()
            ' SQL Server maps the other procedure IDs to built-in procedures such as sp_prepare
            ' and sp_execute, but here they become a "#n" name and fall through to the EXEC path.
            procName = If(id = 10, "sp_executesql", "#" & id)
        Else
            procName = r.UnicodeString(nameLen)
        End If
        r.U16() ' option flags
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.Pos < msg.Length
            Dim pn = r.BVarChar()
            r.U8() ' status
            Dim v = r.TypedValue()
            values.Add(New KeyValuePair(Of String, Object)(pn, v))
        End While
        If procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim sql = CStr(values(0).Value)
            Dim ps As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Dim decl As String = If(values.Count > 1, TryCast(values(1).Value, String), Nothing)
            Dim declNames As New List(Of String)
            If decl IsNot Nothing Then
                For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(decl, "@[A-Za-z0-9_@#$]+")
                    declNames.Add(m.Value)
                Next
            End If
            For i = 2 To values.Count - 1
                Dim nm = values(i).Key
                If String.IsNullOrEmpty(nm) AndAlso i - 2 < declNames.Count Then nm = declNames(i - 2)
                If Not nm.StartsWith("@") Then nm = "@" & nm
                ps(nm) = values(i).Value
            Next
            RunAndSend(sql, ps, True)
        Else
            ' a stored procedure by name: run "EXEC name" so the engine answers with its error
            RunAndSend("EXEC " & procName, Nothing, True)
        End If
    End Sub
End Class

' ---------------------------------------------------------------------------------------------
Public Class TdsReader
    Private ReadOnly b As Byte()
    Public Pos As Integer
    Private Shared ReadOnly Cp1250 As Encoding = GetCp1250()

    Private Shared Function GetCp1250() As Encoding
        Try
            Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
            Return Encoding.GetEncoding(1250)
        Catch
            Return Encoding.Latin1
        End Try
    End Function

    Public Sub New(data As Byte(), start As Integer)
        b = data
        Pos = start
    End Sub

    Public Function U8() As Byte
        Pos += 1
        Return b(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(b, Pos - 2)
    End Function

    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(b, Pos - 4)
    End Function

    Public Function Take(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(b, Pos, r, 0, n)
        Pos += n
        Return r
    End Function

    Public Function UnicodeString(chars As Integer) As String
        Dim s = Encoding.Unicode.GetString(b, Pos, chars * 2)
        Pos += chars * 2
        Return s
    End Function

    Public Function BVarChar() As String
        Dim n = U8()
        Return UnicodeString(n)
    End Function

    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(b, Pos)
        Pos += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(b, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function

    Private Function LeInt(bytes As Byte()) As Long
        Dim v As Long = 0
        For i = bytes.Length - 1 To 0 Step -1
            v = (v << 8) Or bytes(i)
        Next
        Return v
    End Function

    ''' <summary>Reads TYPE_INFO and the value of an RPC parameter.</summary>
    Public Function TypedValue() As Object
        Dim t = U8()
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CLng(U8())
            Case &H32 : Return U8() <> 0
            Case &H34 : Return CLng(BitConverter.ToInt16(Take(2), 0))
            Case &H38 : Return CLng(I32())
            Case &H7F : Return BitConverter.ToInt64(Take(8), 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(Take(4), 0))
            Case &H3E : Return BitConverter.ToDouble(Take(8), 0)
            Case &H3C : Return MoneyFrom(Take(8))
            Case &H7A : Return CDec(BitConverter.ToInt32(Take(4), 0)) / 10000D
            Case &H3D : Return DateTimeFrom(Take(8))
            Case &H3A : Return SmallDateTimeFrom(Take(4))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                U8() ' max length
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Dim v = Take(n)
                Select Case t
                    Case &H26
                        Select Case n
                            Case 1 : Return CLng(v(0))
                            Case 2 : Return CLng(BitConverter.ToInt16(v, 0))
                            Case 4 : Return CLng(BitConverter.ToInt32(v, 0))
                            Case Else : Return BitConverter.ToInt64(v, 0)
                        End Select
                    Case &H68 : Return v(0) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
                    Case &H6E : Return If(n = 4, CDec(BitConverter.ToInt32(v, 0)) / 10000D, MoneyFrom(v))
                    Case &H6F : Return If(n = 4, SmallDateTimeFrom(v), DateTimeFrom(v))
                    Case Else : Return New Guid(v)
                End Select
            Case &H6A, &H6C
                U8() ' max len
                U8() ' precision
                Dim scale = U8()
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = U8()
                Dim mag = Take(n - 1)
                Dim bi = New Numerics.BigInteger(mag.Concat(New Byte() {0}).ToArray())
                Dim d = CDec(bi) / CDec(Math.Pow(10, scale))
                Return If(sign = 1, d, -d)
            Case &H28 ' DATE
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Dim v = Take(3)
                Return New DateTime(1, 1, 1).AddDays(v(0) Or (CInt(v(1)) << 8) Or (CInt(v(2)) << 16))
            Case &H29, &H2A, &H2B ' TIME, DATETIME2, DATETIMEOFFSET
                Dim scale = U8()
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Dim v = Take(n)
                Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim ticks = LeInt(v.Take(tlen).ToArray()) * CLng(Math.Pow(10, 7 - scale))
                If t = &H29 Then Return TimeSpan.FromTicks(ticks).ToString()
                Dim days = v(tlen) Or (CInt(v(tlen + 1)) << 8) Or (CInt(v(tlen + 2)) << 16)
                Dim dt = New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
                If t = &H2B Then
                    Dim offMin = BitConverter.ToInt16(v, tlen + 3)
                    dt = dt.AddMinutes(offMin)
                End If
                Return dt
            Case &HE7, &HEF, &HA7, &HAF
                Dim maxLen = U16()
                ' The collation sent with a character parameter is skipped, and non-Unicode text
                ' is decoded with the fixed code page, whereas SQL Server uses the collation the
                ' client gave.
                Take(5) ' collation
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = Plp()
                Else
                    Dim n = U16()
                    If n = &HFFFF Then Return DBNull.Value
                    data = Take(n)
                End If
                If data Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                Return Cp1250.GetString(data)
            Case &HA5, &HAD
                Dim maxLen = U16()
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = Plp()
                Else
                    Dim n = U16()
                    If n = &HFFFF Then Return DBNull.Value
                    data = Take(n)
                End If
                If data Is Nothing Then Return DBNull.Value
                Return data
            Case &H23, &H63, &H22 ' TEXT, NTEXT, IMAGE
                I32() ' max length
                If t <> &H22 Then Take(5)
                Dim n = I32()
                If n = -1 Then Return DBNull.Value
                Dim data = Take(n)
                If t = &H63 Then Return Encoding.Unicode.GetString(data)
                If t = &H23 Then Return Cp1250.GetString(data)
                Return data
            Case &HF1 ' XML
                U8() ' schema present
                Dim data = Plp()
                If data Is Nothing Then Return DBNull.Value
                Return Encoding.Unicode.GetString(data)
            Case &H62 ' SQL_VARIANT
                I32()
                Dim n = I32()
                If n = 0 Then Return DBNull.Value
                Dim start = Pos
                Dim baseType = U8()
                Dim propLen = U8()
                Dim props = Take(propLen)
                Dim valLen = n - 2 - propLen
                Dim v = Take(valLen)
                Select Case baseType
                    Case &H38 : Return CLng(BitConverter.ToInt32(v, 0))
                    Case &H7F : Return BitConverter.ToInt64(v, 0)
                    Case &HE7, &HEF : Return Encoding.Unicode.GetString(v)
                    Case &HA7, &HAF : Return Cp1250.GetString(v)
                    Case &H3E : Return BitConverter.ToDouble(v, 0)
                    Case &H32 : Return v(0) <> 0
                    Case &H3D : Return DateTimeFrom(v)
                    Case Else : Return v
                End Select
        End Select
        Throw New SqlError(8016, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Type 0x" & Hex(t) & " is not supported.")
    End Function

    Private Shared Function MoneyFrom(v As Byte()) As Decimal
        Dim hi = BitConverter.ToInt32(v, 0)
        Dim lo = BitConverter.ToUInt32(v, 4)
        Return CDec((CLng(hi) << 32) Or lo) / 10000D
    End Function

    Public Shared Function DateTimeFrom(v As Byte()) As DateTime
        Dim days = BitConverter.ToInt32(v, 0)
        Dim ticks = BitConverter.ToUInt32(v, 4)
        Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks * 10.0 / 3.0))
    End Function

    Private Shared Function SmallDateTimeFrom(v As Byte()) As DateTime
        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
    End Function
End Class

' ---------------------------------------------------------------------------------------------
Public Class TdsWriter
    Private ReadOnly ms As New MemoryStream

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    Public Sub U8(v As Byte)
        ms.WriteByte(v)
    End Sub

    Public Sub U16(v As Integer)
        ms.WriteByte(CByte(v And &HFF))
        ms.WriteByte(CByte((v >> 8) And &HFF))
    End Sub

    Public Sub U16BE(v As Integer)
        ms.WriteByte(CByte((v >> 8) And &HFF))
        ms.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub Bytes(b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub

    Public Sub BVarChar(s As String)
        If s Is Nothing Then s = ""
        U8(CByte(Math.Min(255, s.Length)))
        Bytes(Encoding.Unicode.GetBytes(Left(s, 255)))
    End Sub

    Public Sub USVarChar(s As String)
        U16(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChangeString(type As Byte, nw As String, old As String)
        U8(&HE3)
        U16(1 + 1 + nw.Length * 2 + 1 + old.Length * 2)
        U8(type)
        BVarChar(nw)
        BVarChar(old)
    End Sub

    Public Sub EnvChangeCollation(coll As Byte())
        U8(&HE3)
        U16(1 + 1 + coll.Length + 1)
        U8(7)
        U8(CByte(coll.Length))
        Bytes(coll)
        U8(0)
    End Sub

    Public Sub ErrorToken(number As Integer, msg As String, severity As Byte)
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        ' The server name is always "localhost" and the state and line number are always 1, unlike
        ' SQL Server, which reports its own name and the line that raised the error.
        Dim server = "localhost"
        U8(&HAA)
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + 4)
        I32(number)
        U8(1)
        U8(severity)
        USVarChar(msg)
        BVarChar(server)
        BVarChar("")
        I32(1)
    End Sub

    Public Sub Done(status As Integer, cmd As Integer, count As Long)
        DoneToken(&HFD, status, cmd, count)
    End Sub

    Public Sub DoneToken(tok As Byte, status As Integer, cmd As Integer, count As Long)
        U8(tok)
        U16(status)
        U16(cmd)
        I64(count)
    End Sub

    ''' <summary>TABNAME and COLINFO tokens (browse mode).</summary>
    Public Sub BrowseInfo(rs As ResultSetEvent)
        Dim tn As New TdsWriter
        For Each t In rs.TableNames
            tn.U8(1)
            tn.USVarChar(t)
        Next
        Dim tb = tn.ToArray()
        U8(&HA4)
        U16(tb.Length)
        Bytes(tb)
        Dim ci As New TdsWriter
        For i = 0 To rs.Columns.Count - 1
            ci.U8(CByte(i + 1))
            ci.U8(CByte(rs.ColTable(i)))
            Dim st As Byte = 0
            If rs.ColTable(i) = 0 Then st = st Or CByte(&H4)
            If rs.ColKey(i) Then st = st Or CByte(&H8)
            Dim diff = rs.ColBaseName(i) IsNot Nothing AndAlso Not String.Equals(rs.ColBaseName(i), rs.Columns(i).Name, StringComparison.Ordinal)
            If diff Then st = st Or CByte(&H20)
            ci.U8(st)
            If diff Then ci.BVarChar(rs.ColBaseName(i))
        Next
        Dim cb = ci.ToArray()
        U8(&HA5)
        U16(cb.Length)
        Bytes(cb)
    End Sub

    Public Sub ColMetadata(cols As List(Of ColInfo), coll As Byte())
        U8(&H81)
        U16(cols.Count)
        For Each c In cols
            I32(0)            ' user type
            ' Every column is flagged nullable and given user type 0 whatever its source, unlike
            ' SQL Server, which reports each column's actual nullability.
            U16(&H1 Or &H8)   ' nullable, updateable unknown
            Select Case c.Kind
                Case "int" : U8(&H26) : U8(CByte(c.Size))
                Case "bit" : U8(&H68) : U8(1)
                Case "float" : U8(&H6D) : U8(CByte(If(c.Size = 4, 4, 8)))
                Case "decimal" : U8(&H6A) : U8(17) : U8(c.Prec) : U8(c.Scale)
                Case "datetime" : U8(&H6F) : U8(8)
                Case "guid" : U8(&H24) : U8(16)
                Case "binary"
                    U8(&HA5)
                    U16(If(c.Size < 0, &HFFFF, c.Size))
                Case Else ' nstring
                    U8(&HE7)
                    U16(If(c.Size < 0, &HFFFF, c.Size * 2))
                    Bytes(coll)
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Private Shared Function ToDouble(v As Object) As Double
        If TypeOf v Is String Then
            Dim d As Double
            Double.TryParse(CStr(v), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
            Return d
        End If
        Return Convert.ToDouble(v)
    End Function

    Public Sub Row(cols As List(Of ColInfo), r As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i)
            Dim v = r(i)
            Dim isNull = v Is Nothing OrElse v Is DBNull.Value
            Select Case c.Kind
                Case "int"
                    If isNull Then
                        U8(0)
                    Else
                        Dim l As Long = If(TypeOf v Is Long, CLng(v), CLng(Math.Truncate(ToDouble(v))))
                        U8(CByte(c.Size))
                        Select Case c.Size
                            Case 1 : U8(CByte(l And &HFF))
                            Case 2 : Bytes(BitConverter.GetBytes(CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, l)))))
                            Case 4 : I32(CInt(Math.Max(Integer.MinValue, Math.Min(Integer.MaxValue, l))))
                            Case Else : I64(l)
                        End Select
                    End If
                Case "bit"
                    If isNull Then
                        U8(0)
                    Else
                        U8(1)
                        Dim bv As Boolean
                        If TypeOf v Is String Then
                            bv = CStr(v).Trim().Equals("true", StringComparison.OrdinalIgnoreCase) OrElse CStr(v).Trim() = "1"
                        Else
                            bv = ToDouble(v) <> 0
                        End If
                        U8(CByte(If(bv, 1, 0)))
                    End If
                Case "float"
                    If isNull Then
                        U8(0)
                    Else
                        If c.Size = 4 Then
                            U8(4)
                            Bytes(BitConverter.GetBytes(CSng(ToDouble(v))))
                        Else
                            U8(8)
                            Bytes(BitConverter.GetBytes(ToDouble(v)))
                        End If
                    End If
                Case "decimal"
                    If isNull Then
                        U8(0)
                    Else
                        Dim d As Decimal
                        Try
                            d = If(TypeOf v Is Long, CDec(CLng(v)), CDec(ToDouble(v)))
                        Catch
                            d = 0
                        End Try
                        d = Math.Round(d, c.Scale, MidpointRounding.AwayFromZero)
                        Dim bi = New Numerics.BigInteger(Math.Abs(d) * CDec(Math.Pow(10, c.Scale)))
                        Dim mag = bi.ToByteArray()
                        Dim buf(15) As Byte
                        Buffer.BlockCopy(mag, 0, buf, 0, Math.Min(16, mag.Length))
                        U8(17)
                        U8(CByte(If(d < 0, 0, 1)))
                        Bytes(buf)
                    End If
                Case "datetime"
                    Dim dt As DateTime? = Nothing
                    If Not isNull Then
                        Try
                            dt = SqlFunctions.AsDate(v)
                        Catch
                            dt = Nothing
                        End Try
                    End If
                    If Not dt.HasValue OrElse dt.Value < New DateTime(1753, 1, 1) Then
                        U8(0)
                    Else
                        Dim x = dt.Value
                        Dim days = CInt((x.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CUInt(Math.Round(x.TimeOfDay.TotalMilliseconds * 0.3))
                        U8(8)
                        I32(days)
                        Bytes(BitConverter.GetBytes(ticks))
                    End If
                Case "guid"
                    Dim g As Guid
                    Dim ok = False
                    If Not isNull Then
                        If TypeOf v Is Byte() AndAlso DirectCast(v, Byte()).Length = 16 Then
                            g = New Guid(DirectCast(v, Byte()))
                            ok = True
                        Else
                            ok = Guid.TryParse(Convert.ToString(v), g)
                        End If
                    End If
                    If Not ok Then
                        U8(0)
                    Else
                        U8(16)
                        Bytes(g.ToByteArray())
                    End If
                Case "binary"
                    Dim data As Byte() = Nothing
                    If Not isNull Then data = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                    If c.Size < 0 Then
                        PlpValue(data)
                    ElseIf data Is Nothing Then
                        U16(&HFFFF)
                    Else
                        U16(data.Length)
                        Bytes(data)
                    End If
                Case Else
                    Dim data As Byte() = Nothing
                    If Not isNull Then
                        Dim s As String
                        If TypeOf v Is Double Then
                            s = CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture)
                        ElseIf TypeOf v Is Byte() Then
                            s = Encoding.Unicode.GetString(DirectCast(v, Byte()))
                        Else
                            s = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                        End If
                        If c.Size > 0 AndAlso s.Length > c.Size Then s = s.Substring(0, c.Size)
                        data = Encoding.Unicode.GetBytes(s)
                    End If
                    If c.Size < 0 Then
                        PlpValue(data)
                    ElseIf data Is Nothing Then
                        U16(&HFFFF)
                    Else
                        U16(data.Length)
                        Bytes(data)
                    End If
            End Select
        Next
    End Sub

    Private Sub PlpValue(data As Byte())
        If data Is Nothing Then
            I64(-1)
            Return
        End If
        I64(data.Length)
        If data.Length > 0 Then
            I32(data.Length)
            Bytes(data)
        End If
        I32(0)
    End Sub
End Class
