' Stands in for Microsoft SQL Server: one client connection, answered by a MariaDB session through MySqlConnector.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySqlConnector

''' <summary>
''' Serves one client connection. It answers PRELOGIN and LOGIN7, opens a MariaDB connection for the
''' requested database, and then starts a background reader thread that queues each incoming message
''' while Run dispatches them one at a time. Batches and RPC text go through Translator into
''' statements that run on MariaDB, and each result set, row count or error goes out as TDS tokens
''' through the shared TdsWriter. The last DONE token is held in pending until the next token shows
''' whether DONE_MORE must be set. An attention message sets a flag and cancels the current command,
''' so the statement and row loops stop early.
''' </summary>
Public Class Session
    Private Shared ReadOnly Latin As Encoding = Encoding.GetEncoding(1252)
    Private ReadOnly client As TcpClient
    Private ReadOnly ns As NetworkStream
    Private ReadOnly w As TdsWriter
    Private db As MySqlConnection
    Private loginDb As String
    Private flags As New SessionFlags
    Private tranId As Long, lastTranId As Long
    Private ReadOnly queue As New BlockingCollection(Of TdsMessage)
    Private current As MySqlCommand
    Private attention As Boolean
    Private ReadOnly prepared As New Dictionary(Of Integer, String)
    Private nextHandle As Integer = 1
    ' The DONE token waiting to learn whether more tokens follow it (DONE_MORE).
    Private pending As Long()

    Public Sub New(c As TcpClient)
        client = c
        ns = c.GetStream()
        w = New TdsWriter(ns)
    End Sub

    Public Sub Run()
        Try
            Dim m = ReadMessage(ns)
            If m Is Nothing OrElse m.Type <> &H12 Then Return
            ' PRELOGIN answer: version 15.0.2000, encryption not supported, no instance, no MARS.
            w.Bytes({0, 0, &H1A, 0, 6, 1, 0, &H20, 0, 1, 2, 0, &H21, 0, 1, 3, 0, &H22, 0, 0, 4, 0, &H22, 0, 1, &HFF,
                     &HF, 0, 7, &HD0, 0, 0, 2, 0, 0})
            w.EndMessage()
            m = ReadMessage(ns)
            If m Is Nothing OrElse m.Type <> &H10 OrElse Not Login(m.Data) Then Return
            Dim readerThread As New Thread(AddressOf ReadLoop) With {.IsBackground = True}
            readerThread.Start()
            For Each msg In queue.GetConsumingEnumerable()
                Dispatch(msg)
            Next
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ' Reads requests while one runs, so that an attention can stop the running statement.
    Private Sub ReadLoop()
        Try
            Do
                Dim m = ReadMessage(ns)
                If m Is Nothing Then Exit Do
                If m.Type = 6 Then
                    If Settings.Trace Then Console.Error.WriteLine("attention")
                    attention = True
                    Dim c = current
                    If c IsNot Nothing Then Try : c.Cancel() : Catch : End Try
                End If
                queue.Add(m)
            Loop
        Catch ex As Exception
        End Try
        queue.CompleteAdding()
    End Sub

    ''' <summary>
    ''' Only the database name (offset 68) and the packet size (offset 8) are read from LOGIN7. The
    ''' user name and password are never checked, so any login succeeds once the database opens,
    ''' unlike SQL Server, which authenticates the login.
    ''' </summary>
    Private Function Login(data As Byte()) As Boolean
        Dim str = Function(at As Integer) Encoding.Unicode.GetString(data, BitConverter.ToUInt16(data, at), 2 * BitConverter.ToUInt16(data, at + 2))
        Dim packetSize = BitConverter.ToInt32(data, 8)
        loginDb = str(68)
        If loginDb = "" Then loginDb = Settings.Database
        Try
            db = New MySqlConnection(Settings.MariaDb(loginDb))
            db.Open()
            Exec("SET sql_mode = '" & Settings.SqlMode & "'")
        Catch ex As MySqlException
            w.Error(4060, 14, ex.Message & " Cannot open database """ & loginDb & """ requested by the login. The login failed.")
            w.Done(&HFD, 2, 0, 0)
            w.EndMessage()
            Return False
        End Try
        w.EnvChange(1, loginDb, "master")
        w.EnvChange(7, TdsWriter.Collation, New Byte() {})
        ' The LOGINACK always reports TDS 7.4, whatever version the client asked for, while SQL
        ' Server answers with a version the client supports.
        w.Token(&HAD, Sub(t)
                          t.B(1) : t.Bytes({&H74, 0, 0, 4}) : t.BVarChar("Microsoft SQL Server") : t.Bytes({&HF, 0, 7, &HD0})
                      End Sub)
        If packetSize >= 512 AndAlso packetSize <= 32767 Then
            w.EnvChange(4, packetSize.ToString(), "4096")
        End If
        w.Done(&HFD, 0, 0, 0)
        w.EndMessage()
        If packetSize >= 512 AndAlso packetSize <= 32767 Then w.PacketSize = packetSize
        Return True
    End Function

    Private Sub Exec(sql As String)
        Using c As New MySqlCommand(sql, db)
            c.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub Dispatch(m As TdsMessage)
        If m.Type = 6 Then
            attention = False
            w.Done(&HFD, &H20, 0, 0)
            w.EndMessage()
            Return
        End If
        If (m.Status And 8) <> 0 Then ResetSession()
        Dim headers = If(m.Data.Length >= 4, BitConverter.ToInt32(m.Data, 0), 0)
        Try
            Select Case m.Type
                Case 1 : Batch(Encoding.Unicode.GetString(m.Data, headers, m.Data.Length - headers))
                Case 3 : Rpc(m.Data, headers)
                Case &HE : Transaction(m.Data, headers)
                Case Else
                    ' Only SQL batch, RPC and transaction manager requests are served. Other
                    ' types, such as bulk load, get error 50000 here, while SQL Server accepts
                    ' bulk load.
                    w.Error(50000, 16, "Unsupported request type " & m.Type)
                    Done(&HFD, 2, 0, 0)
            End Select
        Catch ex As Exception When Not (TypeOf ex Is IOException)
            Console.Error.WriteLine("request: " & ex.ToString())
            FlushPending(True)
            w.Error(50000, 16, ex.Message)
            Done(&HFD, 2, 0, 0)
        End Try
        FlushPending(False)
        w.EndMessage()
    End Sub

    ' A pooled connection handed to a new user: forget its transaction and session options.
    Private Sub ResetSession()
        If tranId <> 0 Then Exec("ROLLBACK") : tranId = 0
        flags = New SessionFlags
        prepared.Clear()
        If Not String.Equals(db.Database, loginDb, StringComparison.OrdinalIgnoreCase) Then db.ChangeDatabase(loginDb)
    End Sub

    Private Sub Done(token As Integer, status As Integer, curcmd As Integer, count As Long)
        FlushPending(True)
        pending = {token, status, curcmd, count}
    End Sub

    Private Sub FlushPending(more As Boolean)
        If pending Is Nothing Then
            If Not more Then w.Done(&HFD, 0, 0, 0)
        Else
            w.Done(CInt(pending(0)), CInt(pending(1)) Or If(more, 1, 0), CInt(pending(2)), pending(3))
        End If
        pending = Nothing
    End Sub

    Private Sub Batch(sql As String)
        If Settings.Trace Then Console.Error.WriteLine("batch: " & sql)
        For Each st In Translator.Translate(sql, flags, AddressOf ProcParams)
            If attention Then Exit For
            Run(st, Nothing, &HFD)
        Next
    End Sub

    ' Runs one statement and writes its result sets, row count or error.
    Private Sub Run(st As Statement, pars As List(Of MySqlParameter), doneToken As Integer)
        Dim curcmd = If(st.Verb = "SELECT", &HC1, If(st.Verb = "INSERT", &HC3, If(st.Verb = "DELETE", &HC4, If(st.Verb = "UPDATE", &HC5, If(st.Verb = "CALL", &HE0, 0)))))
        Dim countFlag = If(st.NoCount, 0, &H10)
        If Settings.Trace Then Console.Error.WriteLine(If(st.FmtOnly, "[fmtonly] ", "") & If(st.Browse, "[browse] ", "") & st.Sql)
        If st.FmtOnly AndAlso st.Verb <> "SELECT" Then Done(doneToken, 0, curcmd, 0) : Return
        Dim oldDb = db.Database
        Using cmd As New MySqlCommand(If(st.Verb = "INSERT", NameInsertColumns(st.Sql), st.Sql), db) With {.CommandTimeout = 0}
            If pars IsNot Nothing Then
                For Each p In pars : cmd.Parameters.Add(p.Clone()) : Next
            End If
            current = cmd
            Try
                Dim sets = 0
                Using r = cmd.ExecuteReader()
                    Do
                        If r.FieldCount > 0 Then
                            Dim cols = Describe(r)
                            FlushPending(True)
                            w.ColMetadata(cols)
                            If st.Browse Then w.BrowseInfo(cols)
                            Dim n = 0L
                            Dim values(cols.Count - 1) As Object
                            While r.Read()
                                If attention Then Exit While
                                If st.FmtOnly Then Continue While
                                For i = 0 To cols.Count - 1
                                    values(i) = ReadValue(r, i)
                                Next
                                w.Row(cols, values)
                                n += 1
                            End While
                            Done(doneToken, countFlag, &HC1, n)
                            sets += 1
                        End If
                    Loop While Not attention AndAlso r.NextResult()
                    If curcmd = &HC3 OrElse curcmd = &HC4 OrElse curcmd = &HC5 Then
                        Done(doneToken, countFlag, curcmd, Math.Max(r.RecordsAffected, 0))
                    ElseIf sets = 0 Then
                        Done(doneToken, 0, curcmd, 0)
                    End If
                End Using
                If st.Verb = "USE" Then
                    FlushPending(True)
                    w.EnvChange(1, db.Database, oldDb)
                End If
            Catch ex As MySqlException
                If attention Then Return
                FlushPending(True)
                w.Error(ex.Number, 16, ex.Message)
                Done(doneToken, 2, curcmd, 0)
            Finally
                current = Nothing
            End Try
        End Using
    End Sub

    Private Function ReadValue(r As MySqlDataReader, i As Integer) As Object
        Try
            Return r.GetValue(i)
        Catch ex As InvalidCastException
            Return r.GetString(i)
        End Try
    End Function

    ' The engine's column types as TDS columns.
    Private Function Describe(r As MySqlDataReader) As List(Of Column)
        Dim res As New List(Of Column)
        For Each dc In r.GetColumnSchema()
            Dim mc = CType(dc, MySqlDbColumn)
            Dim c As New Column With {.Name = mc.ColumnName, .Nullable = mc.AllowDBNull <> False, .Identity = mc.IsAutoIncrement = True,
                                      .Key = mc.IsKey = True, .BaseTable = mc.BaseTableName, .BaseColumn = mc.BaseColumnName}
            Dim size = If(mc.ColumnSize, 0)
            Select Case mc.ProviderType
                Case MySqlDbType.Bool : c.Kind = TdsKind.Bit
                Case MySqlDbType.Bit : c.Kind = If(size <= 1, TdsKind.Bit, TdsKind.Int) : c.Size = 8
                Case MySqlDbType.UByte : c.Kind = TdsKind.Int : c.Size = 1
                Case MySqlDbType.Byte, MySqlDbType.Int16, MySqlDbType.Year : c.Kind = TdsKind.Int : c.Size = 2
                Case MySqlDbType.UInt16, MySqlDbType.Int24, MySqlDbType.UInt24, MySqlDbType.Int32, MySqlDbType.Null : c.Kind = TdsKind.Int : c.Size = 4
                Case MySqlDbType.UInt32, MySqlDbType.Int64 : c.Kind = TdsKind.Int : c.Size = 8
                Case MySqlDbType.UInt64 : c.Kind = TdsKind.Decimal : c.Precision = 20 : c.Scale = 0
                Case MySqlDbType.Decimal, MySqlDbType.NewDecimal
                    c.Kind = TdsKind.Decimal
                    c.Scale = Math.Min(If(mc.NumericScale, 0), 28)
                    c.Precision = Math.Max(Math.Min(If(mc.NumericPrecision, 38), 38), Math.Max(c.Scale, 1))
                Case MySqlDbType.Float : c.Kind = TdsKind.Float : c.Size = 4
                Case MySqlDbType.Double : c.Kind = TdsKind.Float : c.Size = 8
                Case MySqlDbType.DateTime, MySqlDbType.Timestamp, MySqlDbType.Date, MySqlDbType.Newdate : c.Kind = TdsKind.DateTime
                Case MySqlDbType.Time : c.Kind = TdsKind.Time
                Case MySqlDbType.Binary, MySqlDbType.VarBinary, MySqlDbType.TinyBlob, MySqlDbType.Blob, MySqlDbType.MediumBlob,
                     MySqlDbType.LongBlob, MySqlDbType.Geometry
                    c.Kind = TdsKind.VarBinary : c.Size = If(size > 0 AndAlso size <= 8000, size, -1)
                Case Else
                    c.Kind = TdsKind.NVarChar : c.Size = If(size > 0 AndAlso size <= 4000, size, -1)
            End Select
            If c.Kind = TdsKind.Time OrElse c.Kind = TdsKind.Decimal Then c.Nullable = True
            res.Add(c)
        Next
        Return res
    End Function

    ' INSERT INTO t VALUES (...) without a column list: T-SQL skips identity and computed columns, so they are named.
    Private Function NameInsertColumns(sql As String) As String
        Dim m = RegularExpressions.Regex.Match(sql, "^INSERT\s+INTO\s+([\w`]+)\s+VALUES\b", RegularExpressions.RegexOptions.IgnoreCase)
        If Not m.Success Then Return sql
        Dim cols As New List(Of String), skipped = False
        Using c As New MySqlCommand("SELECT COLUMN_NAME, EXTRA FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @n ORDER BY ORDINAL_POSITION", db)
            c.Parameters.AddWithValue("@n", m.Groups(1).Value.Trim("`"c).ToLowerInvariant())
            Using r = c.ExecuteReader()
                While r.Read()
                    Dim extra = r.GetString(1).ToLowerInvariant()
                    If extra.Contains("auto_increment") OrElse extra.Contains("generated") Then skipped = True Else cols.Add("`" & r.GetString(0) & "`")
                End While
            End Using
        End Using
        If Not skipped Then Return sql
        Dim at = m.Groups(1).Index + m.Groups(1).Length
        Return sql.Substring(0, at) & " (" & String.Join(", ", cols) & ")" & sql.Substring(at)
    End Function

    ' Parameter names of a procedure in order, Nothing when the database has no such procedure.
    Private Function ProcParams(name As String) As List(Of String)
        name = name.Substring(name.LastIndexOf("."c) + 1).Trim("`"c)
        Using c As New MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() " &
                                    "AND SPECIFIC_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE' AND ORDINAL_POSITION > 0 ORDER BY ORDINAL_POSITION", db)
            c.Parameters.AddWithValue("@n", name)
            Dim res As New List(Of String)
            Using r = c.ExecuteReader()
                While r.Read() : res.Add(r.GetString(0)) : End While
            End Using
            If res.Count > 0 Then Return res
        End Using
        Using c As New MySqlCommand("SELECT COUNT(*) FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE'", db)
            c.Parameters.AddWithValue("@n", name)
            Return If(Convert.ToInt64(c.ExecuteScalar()) > 0, New List(Of String), Nothing)
        End Using
    End Function

    ' ---- RPC ----

    Private Class RpcParam
        Public Name As String
        Public Output As Boolean
        Public Value As Object
    End Class

    Private Sub Rpc(d As Byte(), pos As Integer)
        While pos < d.Length
            Dim nameLen = BitConverter.ToUInt16(d, pos) : pos += 2
            Dim name As String
            If nameLen = &HFFFF Then
                name = "#" & BitConverter.ToUInt16(d, pos) : pos += 2
            Else
                name = Encoding.Unicode.GetString(d, pos, nameLen * 2) : pos += nameLen * 2
            End If
            pos += 2  ' option flags
            Dim ps As New List(Of RpcParam)
            While pos < d.Length AndAlso d(pos) <> &HFF AndAlso d(pos) <> &HFE
                Dim p As New RpcParam
                Dim n = d(pos) : p.Name = Encoding.Unicode.GetString(d, pos + 1, n * 2) : pos += 1 + n * 2
                p.Output = (d(pos) And 1) <> 0 : pos += 1
                p.Value = ParamValue(d, pos)
                ps.Add(p)
            End While
            If attention Then Return
            RpcCall(name, ps)
            If pos < d.Length Then pos += 1
        End While
    End Sub

    Private Sub RpcCall(name As String, ps As List(Of RpcParam))
        If Settings.Trace Then Console.Error.WriteLine("rpc: " & name & " " & String.Join(", ", ps.Select(Function(p) p.Name & "=" & Convert.ToString(p.Value))))
        Dim toMy = Function(from As Integer) ps.Skip(from).Select(Function(p) New MySqlParameter(p.Name, p.Value)).ToList()
        Dim handleOut As Integer = -1
        Select Case name.ToLowerInvariant()
            Case "#10", "sp_executesql"
                RunText(CStr(ps(0).Value), toMy(2))
            Case "#13", "sp_prepexec"
                handleOut = nextHandle : nextHandle += 1
                prepared(handleOut) = CStr(ps(2).Value)
                RunText(prepared(handleOut), toMy(3))
            Case "#11", "sp_prepare"
                handleOut = nextHandle : nextHandle += 1
                prepared(handleOut) = CStr(ps(2).Value)
            Case "#12", "sp_execute"
                RunText(prepared(CInt(ps(0).Value)), toMy(1))
            Case "#15", "sp_unprepare"
                prepared.Remove(CInt(ps(0).Value))
            Case Else
                ' Only the five prepare and execute procedure ids above are served. Other ids,
                ' such as the sp_cursor family, raise an error here but run on SQL Server.
                If name.StartsWith("#") Then Throw New NotSupportedException("Procedure id " & name.Substring(1) & " is not supported")
                Dim sql = Translator.ProcCall(name, ps.Where(Function(p) p.Name <> "").Select(Function(p) p.Name).ToList(), AddressOf ProcParams)
                Run(New Statement With {.Sql = sql, .Verb = "CALL", .NoCount = flags.NoCount}, toMy(0), &HFF)
        End Select
        FlushPending(True)
        w.B(&H79) : w.I32(0)
        If handleOut >= 0 Then
            ' RETURNVALUE: the prepared handle in output parameter 0, as int.
            w.B(&HAC) : w.U16(0) : w.BVarChar(ps(0).Name) : w.B(1) : w.I32(0) : w.U16(1)
            w.B(&H26) : w.B(4) : w.B(4) : w.I32(handleOut)
        End If
        Done(&HFE, 0, &HE0, 0)
    End Sub

    Private Sub RunText(sql As String, pars As List(Of MySqlParameter))
        ' SET options inside sp_executesql last only for that call (SqlClient puts FMTONLY wrappers there).
        Dim scoped As New SessionFlags With {.FmtOnly = flags.FmtOnly, .Browse = flags.Browse, .NoCount = flags.NoCount}
        For Each st In Translator.Translate(sql, scoped, AddressOf ProcParams)
            If attention Then Exit For
            Run(st, pars, &HFF)
        Next
    End Sub

    ' Reads TYPE_INFO and the value of one RPC parameter.
    Private Function ParamValue(d As Byte(), ByRef pos As Integer) As Object
        Dim t = d(pos) : pos += 1
        Dim fixedLen = 0
        Select Case t
            Case &H30, &H32 : fixedLen = 1
            Case &H34 : fixedLen = 2
            Case &H38, &H3B, &H3A, &H7A : fixedLen = 4
            Case &H7F, &H3E, &H3D, &H3C : fixedLen = 8
        End Select
        Dim vlen As Integer
        If fixedLen > 0 Then
            vlen = fixedLen
        Else
            Select Case t
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : pos += 1 : vlen = d(pos) : pos += 1
                Case &H6A, &H6C
                    Dim scale = d(pos + 2) : pos += 3 : vlen = d(pos) : pos += 1
                    If vlen = 0 Then Return DBNull.Value
                    Dim mag(vlen - 1) As Byte
                    Array.Copy(d, pos + 1, mag, 0, vlen - 1)
                    Dim m As New Numerics.BigInteger(mag)
                    Dim v = CDec(m.ToString()) / CDec(Math.Pow(10, scale))
                    If d(pos) = 0 Then v = -v
                    pos += vlen
                    Return v
                Case &H28 : vlen = d(pos) : pos += 1
                Case &H29, &H2A, &H2B
                    Dim scale = d(pos) : pos += 1 : vlen = d(pos) : pos += 1
                    If vlen = 0 Then Return DBNull.Value
                    Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                    Dim units = 0L
                    For i = tl - 1 To 0 Step -1 : units = (units << 8) Or d(pos + i) : Next
                    Dim time = TimeSpan.FromTicks(units * CLng(Math.Pow(10, 7 - scale)))
                    If t = &H29 Then pos += vlen : Return time
                    Dim days = d(pos + tl) Or (CInt(d(pos + tl + 1)) << 8) Or (CInt(d(pos + tl + 2)) << 16)
                    Dim dt = New DateTime(1, 1, 1).AddDays(days).Add(time)
                    If t = &H2B Then dt = dt.AddMinutes(BitConverter.ToInt16(d, pos + tl + 3))
                    pos += vlen
                    Return dt
                Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                    Dim maxLen = BitConverter.ToUInt16(d, pos) : pos += 2
                    Dim isText = t <> &HA5 AndAlso t <> &HAD
                    If isText Then pos += 5
                    Dim raw As Byte()
                    If maxLen = &HFFFF Then
                        raw = ReadPlp(d, pos)
                    Else
                        Dim l = BitConverter.ToUInt16(d, pos) : pos += 2
                        If l = &HFFFF Then Return DBNull.Value
                        raw = d.Skip(pos).Take(l).ToArray() : pos += l
                    End If
                    If raw Is Nothing Then Return DBNull.Value
                    If Not isText Then Return raw
                    Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(raw), Latin.GetString(raw))
                Case &H23, &H63, &H22
                    pos += 4
                    If t <> &H22 Then pos += 5
                    Dim l = BitConverter.ToInt32(d, pos) : pos += 4
                    If l = -1 Then Return DBNull.Value
                    Dim raw = d.Skip(pos).Take(l).ToArray() : pos += l
                    Return If(t = &H22, CType(raw, Object), If(t = &H63, Encoding.Unicode.GetString(raw), Latin.GetString(raw)))
                Case Else
                    ' Types not listed above, such as sql_variant, xml, UDT or table-valued
                    ' parameters, fail the whole request here, while SQL Server accepts them.
                    Throw New NotSupportedException("Parameter type 0x" & t.ToString("X2") & " is not supported")
            End Select
        End If
        If vlen = 0 Then Return DBNull.Value
        Dim at = pos
        pos += vlen
        Select Case t
            Case &H30 : Return d(at)
            Case &H32 : Return d(at) <> 0
            Case &H34 : Return BitConverter.ToInt16(d, at)
            Case &H38 : Return BitConverter.ToInt32(d, at)
            Case &H7F : Return BitConverter.ToInt64(d, at)
            Case &H3B : Return BitConverter.ToSingle(d, at)
            Case &H3E : Return BitConverter.ToDouble(d, at)
            Case &H26
                Return If(vlen = 1, CObj(d(at)), If(vlen = 2, CObj(BitConverter.ToInt16(d, at)), If(vlen = 4, CObj(BitConverter.ToInt32(d, at)), CObj(BitConverter.ToInt64(d, at)))))
            Case &H68 : Return d(at) <> 0
            Case &H6D : Return If(vlen = 4, CDbl(BitConverter.ToSingle(d, at)), BitConverter.ToDouble(d, at))
            Case &H6E, &H3C, &H7A
                If vlen = 4 Then Return CDec(BitConverter.ToInt32(d, at)) / 10000D
                Return CDec((CLng(BitConverter.ToInt32(d, at)) << 32) Or BitConverter.ToUInt32(d, at + 4)) / 10000D
            Case &H6F, &H3D, &H3A
                If vlen = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, at)).AddMinutes(BitConverter.ToUInt16(d, at + 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, at)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, at + 4) / 0.3))
            Case &H24 : Return New Guid(d.Skip(at).Take(16).ToArray()).ToString()
            Case &H28 : Return New DateTime(1, 1, 1).AddDays(d(at) Or (CInt(d(at + 1)) << 8) Or (CInt(d(at + 2)) << 16))
        End Select
        Return DBNull.Value
    End Function

    Private Function ReadPlp(d As Byte(), ByRef pos As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(d, pos) : pos += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim l = BitConverter.ToInt32(d, pos) : pos += 4
            If l = 0 Then Exit Do
            ms.Write(d, pos, l) : pos += l
        Loop
        Return ms.ToArray()
    End Function

    ' ---- transaction manager requests ----

    Private Sub Transaction(d As Byte(), pos As Integer)
        Dim kind = BitConverter.ToUInt16(d, pos) : pos += 2
        Try
            Select Case kind
                Case 5
                    Dim iso = d(pos)
                    ' Level 5 is SNAPSHOT in TDS. It runs here as REPEATABLE READ, not as SQL
                    ' Server's snapshot isolation.
                    Dim level = {"", "READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE", "REPEATABLE READ"}
                    If iso > 0 AndAlso iso < level.Length Then Exec("SET TRANSACTION ISOLATION LEVEL " & level(iso))
                    BeginTran()
                Case 7, 8
                    Dim nameLen = d(pos) : pos += 1 + nameLen * 2
                    Dim again = pos < d.Length AndAlso (d(pos) And 1) <> 0
                    Exec(If(kind = 7, "COMMIT", "ROLLBACK"))
                    w.EnvChange(If(kind = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(tranId))
                    tranId = 0
                    If again Then BeginTran()
                Case Else
                    ' Only begin, commit and rollback are served. Save-point and distributed
                    ' transaction requests, which SQL Server handles, raise an error here.
                    Throw New NotSupportedException("Transaction request " & kind & " is not supported")
            End Select
            Done(&HFD, 0, 0, 0)
        Catch ex As MySqlException
            w.Error(ex.Number, 16, ex.Message)
            Done(&HFD, 2, 0, 0)
        End Try
    End Sub

    Private Sub BeginTran()
        Exec("START TRANSACTION")
        lastTranId += 1 : tranId = lastTranId
        w.EnvChange(8, BitConverter.GetBytes(tranId), New Byte() {})
    End Sub
End Class
