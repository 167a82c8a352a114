' Stands in for Microsoft SQL Server: TDS 7.4 packets, the tokens it answers with and the type encodings.
Imports System.IO
Imports System.Numerics
Imports System.Text

Public Class TdsMessage
    Public Type As Byte
    Public Status As Byte       ' of the first packet: 0x08 asks to reset the connection
    Public Data As Byte()
End Class

Public Module PacketReader
    ' Reads packets until end of message; Nothing when the client has gone.
    Public Function ReadMessage(s As Stream) As TdsMessage
        Dim m As TdsMessage = Nothing, body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not Fill(s, header, 8) Then Return Nothing
            If m Is Nothing Then m = New TdsMessage With {.Type = header(0), .Status = header(1)}
            Dim len = (CInt(header(2)) << 8) Or header(3)
            Dim payload(len - 9) As Byte
            If len > 8 AndAlso Not Fill(s, payload, len - 8) Then Return Nothing
            body.Write(payload, 0, len - 8)
            If (header(1) And 1) <> 0 Then Exit Do
        Loop
        m.Data = body.ToArray()
        Return m
    End Function

    Private Function Fill(s As Stream, buf As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim k = s.Read(buf, got, n - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function
End Module

' A column or value as sent: the TDS type family with its size.
Public Enum TdsKind
    Int         ' Size 1, 2, 4, 8
    Bit
    Float       ' Size 4, 8
    [Decimal]   ' Precision, Scale
    DateTime
    Time
    NVarChar    ' Size in characters, -1 = max
    VarBinary   ' Size in bytes, -1 = max
End Enum

Public Class Column
    Public Name As String
    Public Kind As TdsKind
    Public Size As Integer
    Public Precision As Integer
    Public Scale As Integer
    Public Nullable As Boolean = True
    Public Identity As Boolean
    Public Key As Boolean
    Public BaseTable As String
    Public BaseColumn As String
End Class

' Buffers one response message and sends it in packets of the negotiated size.
Public Class TdsWriter
    ''' <summary>
    ''' TypeInfo tags every NVarChar column with this one fixed collation in this stub, unlike SQL
    ''' Server, which sends the collation of each column.
    ''' </summary>
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
    Private ReadOnly s As Stream
    Private buf As New MemoryStream()
    Private packetId As Byte = 1
    Public PacketSize As Integer = 4096

    Public Sub New(stream As Stream)
        s = stream
    End Sub

    Public Sub B(v As Integer)
        buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub Bytes(v As Byte())
        buf.Write(v, 0, v.Length)
        If buf.Length >= PacketSize Then Flush(False)
    End Sub
    Public Sub Ucs2(v As String)
        Bytes(Encoding.Unicode.GetBytes(v))
    End Sub
    Public Sub BVarChar(v As String)
        B(v.Length) : Ucs2(v)
    End Sub
    Public Sub UsVarChar(v As String)
        U16(v.Length) : Ucs2(v)
    End Sub

    ' Token with a u16 length: the body is written by the callback into a side buffer first.
    Public Sub Token(type As Integer, body As Action(Of TdsWriter))
        Dim inner As New TdsWriter(Nothing) With {.PacketSize = Integer.MaxValue}
        body(inner)
        Dim data = inner.buf.ToArray()
        B(type) : U16(data.Length) : Bytes(data)
    End Sub

    Public Sub EndMessage()
        Flush(True)
    End Sub

    Private Sub Flush(final As Boolean)
        Dim data = buf.ToArray()
        Dim pos = 0, room = PacketSize - 8
        Do
            Dim n = Math.Min(room, data.Length - pos)
            Dim last = pos + n >= data.Length
            If Not last OrElse final Then
                ' The SPID field (bytes 4 and 5) is fixed at 51 in this stub, unlike SQL Server,
                ' which puts the session's own SPID there.
                Dim header As Byte() = {4, CByte(If(last AndAlso final, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 51, packetId, 0}
                s.Write(header, 0, 8)
                s.Write(data, pos, n)
                packetId = CByte((packetId + 1) Mod 256)
                pos += n
            Else
                Exit Do
            End If
        Loop While pos < data.Length
        buf = New MemoryStream()
        buf.Write(data, pos, data.Length - pos)
        If final Then s.Flush()
    End Sub

    ' ---- tokens ----

    Public Sub Done(token As Integer, status As Integer, curcmd As Integer, count As Long)
        B(token) : U16(status) : U16(curcmd) : I64(count)
    End Sub

    Public Sub [Error](number As Integer, cls As Integer, msg As String)
        Token(If(cls > 10, &HAA, &HAB), Sub(t)
                                           ' This stub always sends state 1, the server name
                                           ' SQLSERVER, an empty procedure name and line number 1,
                                           ' unlike SQL Server, which reports its own server name
                                           ' and the actual state, procedure and line of the
                                           ' error.
                                           t.I32(number) : t.B(1) : t.B(cls) : t.UsVarChar(msg)
                                           t.BVarChar("SQLSERVER") : t.BVarChar("") : t.I32(1)
                                       End Sub)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As Byte(), oldValue As Byte())
        Token(&HE3, Sub(t)
                        t.B(type) : t.B(newValue.Length) : t.Bytes(newValue) : t.B(oldValue.Length) : t.Bytes(oldValue)
                    End Sub)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Token(&HE3, Sub(t)
                        t.B(type) : t.BVarChar(newValue) : t.BVarChar(oldValue)
                    End Sub)
    End Sub

    Public Sub ColMetadata(cols As List(Of Column))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0)
            U16(If(c.Nullable, 1, 0) Or &H8 Or If(c.Identity, &H10, 0))
            TypeInfo(c)
            BVarChar(c.Name)
        Next
    End Sub

    ' Browse-mode key metadata (TABNAME, COLINFO) that SqlCommandBuilder and FillSchema read.
    Public Sub BrowseInfo(cols As List(Of Column))
        Dim tables = cols.Select(Function(c) c.BaseTable).Where(Function(n) Not String.IsNullOrEmpty(n)).Distinct().ToList()
        Token(&HA4, Sub(t)
                        For Each n In tables
                            ' This stub always sends each table as a two-part name in schema dbo,
                            ' unlike SQL Server, which names the table's actual schema.
                            t.B(2) : t.UsVarChar("dbo") : t.UsVarChar(n)
                        Next
                    End Sub)
        Token(&HA5, Sub(t)
                        For i = 0 To cols.Count - 1
                            Dim c = cols(i), ix = tables.IndexOf(c.BaseTable) + 1
                            Dim renamed = ix > 0 AndAlso Not String.IsNullOrEmpty(c.BaseColumn) AndAlso c.BaseColumn <> c.Name
                            t.B(i + 1) : t.B(ix)
                            t.B(If(ix = 0, &H4, 0) Or If(c.Key, &H8, 0) Or If(renamed, &H20, 0))
                            If renamed Then t.BVarChar(c.BaseColumn)
                        Next
                    End Sub)
    End Sub

    Public Sub TypeInfo(c As Column)
        Select Case c.Kind
            Case TdsKind.Int : B(&H26) : B(c.Size)
            Case TdsKind.Bit : B(&H68) : B(1)
            Case TdsKind.Float : B(&H6D) : B(c.Size)
            Case TdsKind.Decimal : B(&H6A) : B(DecimalLength(c.Precision)) : B(c.Precision) : B(c.Scale)
            Case TdsKind.DateTime : B(&H6F) : B(8)
            Case TdsKind.Time : B(&H29) : B(7)
            Case TdsKind.NVarChar : B(&HE7) : U16(If(c.Size < 0, &HFFFF, c.Size * 2)) : Bytes(Collation)
            Case TdsKind.VarBinary : B(&HA5) : U16(If(c.Size < 0, &HFFFF, c.Size))
        End Select
    End Sub

    Private Shared Function DecimalLength(precision As Integer) As Integer
        Return If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
    End Function

    Public Sub Row(cols As List(Of Column), values As Object())
        If values.Any(Function(v) v Is DBNull.Value OrElse v Is Nothing) Then
            B(&HD2)
            Dim bitmap((cols.Count + 7) \ 8 - 1) As Byte
            For i = 0 To cols.Count - 1
                If values(i) Is DBNull.Value OrElse values(i) Is Nothing Then bitmap(i \ 8) = bitmap(i \ 8) Or CByte(1 << (i Mod 8))
            Next
            Bytes(bitmap)
        Else
            B(&HD1)
        End If
        For i = 0 To cols.Count - 1
            If values(i) IsNot DBNull.Value AndAlso values(i) IsNot Nothing Then Value(cols(i), values(i))
        Next
    End Sub

    ' One non-NULL value. Columns flagged NOT NULL carry no length byte for the fixed-size families.
    Public Sub Value(c As Column, v As Object)
        Dim prefix = c.Nullable
        Select Case c.Kind
            Case TdsKind.Int
                If prefix Then B(c.Size)
                Dim n = If(TypeOf v Is Boolean, If(CBool(v), 1L, 0L), Convert.ToInt64(v))
                Bytes(BitConverter.GetBytes(n).Take(c.Size).ToArray())
            Case TdsKind.Bit
                If prefix Then B(1)
                B(If(TypeOf v Is Boolean, If(CBool(v), 1, 0), If(Convert.ToInt64(v) <> 0, 1, 0)))
            Case TdsKind.Float
                If prefix Then B(c.Size)
                If c.Size = 4 Then Bytes(BitConverter.GetBytes(Convert.ToSingle(v))) Else Bytes(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case TdsKind.Decimal
                Dim len = DecimalLength(c.Precision)
                B(len)
                Dim d = Convert.ToDecimal(v)
                B(If(d < 0, 0, 1))
                Dim bits = Decimal.GetBits(Math.Abs(d))
                Dim m = (New BigInteger(CUInt(bits(2) And &HFFFFFFFFL)) << 64) Or (New BigInteger(CUInt(bits(1) And &HFFFFFFFFL)) << 32) Or New BigInteger(CUInt(bits(0) And &HFFFFFFFFL))
                Dim sc = (bits(3) >> 16) And &HFF
                If sc < c.Scale Then m *= BigInteger.Pow(10, c.Scale - sc)
                If sc > c.Scale Then m = BigInteger.Divide(m + BigInteger.Pow(10, sc - c.Scale) / 2, BigInteger.Pow(10, sc - c.Scale))
                Dim mag = m.ToByteArray()
                Dim outb(len - 2) As Byte
                Array.Copy(mag, outb, Math.Min(mag.Length, outb.Length))
                Bytes(outb)
            Case TdsKind.DateTime
                If prefix Then B(8)
                Dim d = Convert.ToDateTime(v)
                If d.Year < 1753 Then d = If(d = DateTime.MinValue, New DateTime(1900, 1, 1), New DateTime(1753, 1, 1))
                Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                If ticks >= 300L * 86400 Then days += 1 : ticks = 0
                I32(days) : I32(CInt(CUInt(ticks)))
            Case TdsKind.Time
                Dim ts = If(TypeOf v Is TimeSpan, CType(v, TimeSpan), Convert.ToDateTime(v).TimeOfDay)
                Dim t = ((ts.Ticks Mod TimeSpan.TicksPerDay) + TimeSpan.TicksPerDay) Mod TimeSpan.TicksPerDay
                B(5) : Bytes(BitConverter.GetBytes(t).Take(5).ToArray())
            Case TdsKind.NVarChar
                Dim data = Encoding.Unicode.GetBytes(If(TypeOf v Is Byte(), Encoding.UTF8.GetString(CType(v, Byte())), Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                If c.Size < 0 Then Plp(data) Else U16(data.Length) : Bytes(data)
            Case TdsKind.VarBinary
                Dim data = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.UTF8.GetBytes(Convert.ToString(v)))
                If c.Size < 0 Then Plp(data) Else U16(data.Length) : Bytes(data)
        End Select
    End Sub

    Private Sub Plp(data As Byte())
        I64(data.Length)
        If data.Length > 0 Then I32(data.Length) : Bytes(data)
        I32(0)
    End Sub
End Class
