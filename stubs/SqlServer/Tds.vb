' SQL Server stand-in: the TDS 7.4 wire format (packets, the tokens the server sends, the
' parameter values the client sends) as far as System.Data.SqlClient uses it.
Imports System.Numerics

' A type as TDS describes it (TYPE_INFO).
Public Class TdsType
    Public Tag As Byte
    Public Len As Integer          ' declared length (bytes), 0xFFFF for (max)
    Public Prec As Byte, Scale As Byte
    Public ReadOnly Property Plp As Boolean
        Get
            Return Tag = &HF1 OrElse (Tag = &HE7 OrElse Tag = &HA5 OrElse Tag = &HA7 OrElse Tag = &HAD OrElse Tag = &HAF OrElse Tag = &HEF) AndAlso Len = &HFFFF
        End Get
    End Property
End Class

' A column (or output value) the server sends: name and TDS type.
Public Class TdsColumn
    Public Name As String
    Public Type As New TdsType
End Class

' Reads and writes whole TDS messages on one client socket; once MARS is agreed, inside SMP
' (session multiplexing) frames, answering each request on the session that sent it.
Public Class TdsStream
    Private ReadOnly s As Stream
    Public PacketSize As Integer = 4096
    Public Mars As Boolean
    Private sid As Integer, sendSeq As New Dictionary(Of Integer, UInteger), recvSeq As New Dictionary(Of Integer, UInteger)
    Private ReadOnly parts As New Dictionary(Of Integer, MemoryStream)
    Public Sub New(st As Stream)
        s = st
    End Sub

    ' Reads one message (all packets to end-of-message); returns Nothing when the client is gone.
    Public Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Do
            Dim pkt = If(Mars, ReadFrame(), ReadPacket())
            If pkt Is Nothing Then Return Nothing
            Dim ms As MemoryStream = Nothing
            If Not parts.TryGetValue(sid, ms) Then
                ms = New MemoryStream : parts(sid) = ms : type = pkt(0) : status = pkt(1)
            End If
            ms.Write(pkt, 8, pkt.Length - 8)
            If (pkt(1) And 1) = 1 Then parts.Remove(sid) : Return ms.ToArray()
            If Mars Then Frame(2, Array.Empty(Of Byte)()) ' ACK: room for more packets
        Loop
    End Function

    Private Function ReadPacket() As Byte()
        Dim hdr(7) As Byte
        If Not Fill(hdr, 8) Then Return Nothing
        Dim n = CInt(hdr(2)) << 8 Or hdr(3)
        Dim pkt(Math.Max(n, 8) - 1) As Byte
        Array.Copy(hdr, pkt, 8)
        If n > 8 AndAlso Not FillAt(pkt, 8, n - 8) Then Return Nothing
        Return pkt
    End Function

    ' The next SMP DATA frame's TDS packet (SYN, ACK and FIN frames only update the sessions).
    Private Function ReadFrame() As Byte()
        Do
            Dim h(15) As Byte
            If Not Fill(h, 16) Then Return Nothing
            Dim len = BitConverter.ToInt32(h, 4) - 16
            Dim body(Math.Max(len, 0) - 1) As Byte
            If len > 0 AndAlso Not Fill(body, len) Then Return Nothing
            sid = BitConverter.ToUInt16(h, 2)
            If (h(1) And 1) <> 0 Then sendSeq(sid) = 0 : recvSeq(sid) = 0
            If (h(1) And 8) <> 0 Then recvSeq(sid) = BitConverter.ToUInt32(h, 8) : Return body
        Loop
    End Function

    Private Sub Frame(flags As Byte, data As Byte())
        Dim seq As UInteger = 0
        sendSeq.TryGetValue(sid, seq)
        If flags = 8 Then seq += 1UI : sendSeq(sid) = seq
        Dim rs As UInteger = 0
        recvSeq.TryGetValue(sid, rs)
        Dim h As New MemoryStream
        h.WriteByte(&H53) : h.WriteByte(flags)
        h.Write(BitConverter.GetBytes(CUShort(sid)), 0, 2)
        h.Write(BitConverter.GetBytes(data.Length + 16), 0, 4)
        h.Write(BitConverter.GetBytes(seq), 0, 4)
        h.Write(BitConverter.GetBytes(rs + 4UI), 0, 4)
        h.Write(data, 0, data.Length)
        s.Write(h.ToArray(), 0, CInt(h.Length))
    End Sub

    Private Function Fill(buf As Byte(), n As Integer) As Boolean
        Return FillAt(buf, 0, n)
    End Function
    Private Function FillAt(buf As Byte(), off As Integer, n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim k = s.Read(buf, off + got, n - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    ' Sends a message as packets of the negotiated size.
    Public Sub Send(type As Byte, data As Byte())
        Dim max = PacketSize - 8, off = 0, id As Byte = 1
        Do
            Dim n = Math.Min(max, data.Length - off)
            Dim last = off + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = type : pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
            pkt(6) = id : id = CByte((id + 1) And &HFF)
            Array.Copy(data, off, pkt, 8, n)
            If Mars Then Frame(8, pkt) Else s.Write(pkt, 0, pkt.Length)
            off += n
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub
End Class

' Builds the token stream of one response.
Public Class TokenWriter
    Public ReadOnly B As New MemoryStream
    Private lastDone As Long = -1
    ''' <summary>
    ''' Every column and collation ENVCHANGE carries this one fixed collation, whereas SQL Server
    ''' sends the collation of the database or column concerned.
    ''' </summary>
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Public Sub U8(v As Integer)
        B.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        B.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub I64(v As Long)
        B.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Public Sub Bytes(v As Byte())
        B.Write(v, 0, v.Length)
    End Sub
    Public Sub BVarChar(v As String)
        U8(v.Length) : Bytes(Encoding.Unicode.GetBytes(v))
    End Sub
    Public Sub USVarChar(v As String)
        U16(v.Length) : Bytes(Encoding.Unicode.GetBytes(v))
    End Sub

    ' Writes a token whose body has a 2-byte length in front.
    Public Sub Sized(token As Byte, body As Action(Of TokenWriter))
        Dim w As New TokenWriter
        body(w)
        U8(token) : U16(CInt(w.B.Length)) : Bytes(w.B.ToArray())
    End Sub

    Public Sub EnvChange(type As Integer, newV As String, oldV As String)
        Sized(&HE3, Sub(w)
                        w.U8(type) : w.BVarChar(newV) : w.BVarChar(oldV)
                    End Sub)
    End Sub
    Public Sub EnvChangeBin(type As Integer, newV As Byte(), oldV As Byte())
        Sized(&HE3, Sub(w)
                        w.U8(type) : w.U8(newV.Length) : w.Bytes(newV) : w.U8(oldV.Length) : w.Bytes(oldV)
                    End Sub)
    End Sub
    Public Sub CollationChange()
        EnvChangeBin(7, Collation, Array.Empty(Of Byte)())
    End Sub

    Public Sub LoginAck()
        Sized(&HAD, Sub(w)
                        ' The acknowledged TDS version and the server version are fixed values
                        ' here, whereas SQL Server reports its own version and agrees a TDS
                        ' version from the one the login requested.
                        w.U8(1) : w.U8(&H74) : w.U8(0) : w.U8(0) : w.U8(4)
                        w.BVarChar("Microsoft SQL Server") : w.U8(15) : w.U8(0) : w.U8(&H7) : w.U8(&HD0)
                    End Sub)
    End Sub

    Public Sub Message(token As Byte, number As Integer, cls As Integer, text As String)
        Sized(token, Sub(w)
                         w.I32(number) : w.U8(1) : w.U8(cls) : w.USVarChar(text)
                         ' Server name, procedure name and line number are fixed here, whereas SQL
                         ' Server fills them from the server instance and the batch or procedure
                         ' that raised the message.
                         w.BVarChar("elravia") : w.BVarChar("") : w.I32(1)
                     End Sub)
    End Sub
    Public Sub [Error](number As Integer, text As String)
        Message(&HAA, number, 16, text)
    End Sub

    ' DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF). MORE is set on every one and cleared on
    ' the last by Finish.
    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        lastDone = B.Position
        U8(token) : U16(status Or 1) : U16(curCmd) : I64(count)
    End Sub
    Public Function Finish() As Byte()
        If lastDone < 0 Then Done(&HFD, 0, 0, 0)
        Dim a = B.ToArray()
        a(CInt(lastDone) + 1) = CByte(a(CInt(lastDone) + 1) And &HFE)
        Return a
    End Function

    Public Sub ColMetadata(cols As List(Of TdsColumn))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column gets user type 0 and the same flags, so it is always reported nullable,
            ' whereas SQL Server sends each column's real nullability, identity and updatability
            ' flags.
            I32(0) : U16(&H9) ' nullable, updatable unknown
            TypeInfo(c.Type)
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub TypeInfo(t As TdsType)
        U8(t.Tag)
        Select Case t.Tag
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : U8(t.Len)
            ' The decimal length is always 17 bytes here, whereas SQL Server sizes it from the
            ' precision (5, 9, 13 or 17 bytes).
            Case &H6C, &H6A : U8(17) : U8(t.Prec) : U8(t.Scale)
            Case &HE7, &HEF, &HA7, &HAF : U16(t.Len) : Bytes(Collation)
            Case &HA5, &HAD : U16(t.Len)
        End Select
    End Sub

    Public Sub Row(cols As List(Of TdsColumn), vals As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            Value(cols(i).Type, vals(i))
        Next
    End Sub

    ' One value of type t; v is Nothing or DBNull for NULL.
    Public Sub Value(t As TdsType, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case t.Tag
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                If isNull Then U8(0) : Return
                U8(t.Len)
                Select Case t.Tag
                    Case &H26
                        Dim n = Convert.ToInt64(v)
                        Select Case t.Len
                            Case 1 : U8(CInt(n))
                            Case 2 : U16(CInt(n))
                            Case 4 : I32(CInt(n))
                            Case Else : I64(n)
                        End Select
                    Case &H68 : U8(If(Convert.ToBoolean(v), 1, 0))
                    Case &H6D : B.Write(BitConverter.GetBytes(Convert.ToDouble(v)), 0, 8)
                    Case &H6E
                        Dim m = CLng(Math.Round(Convert.ToDecimal(v) * 10000D))
                        I32(CInt(m >> 32)) : Bytes(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
                    Case &H6F
                        Dim d As DateTime
                        If TypeOf v Is TimeSpan Then
                            d = Epoch.Add(CType(v, TimeSpan))
                        ElseIf TypeOf v Is TimeOnly Then
                            d = Epoch.Add(CType(v, TimeOnly).ToTimeSpan())
                        ElseIf TypeOf v Is DateOnly Then
                            d = CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
                        Else
                            d = Convert.ToDateTime(v)
                        End If
                        Dim days = CInt(Math.Floor((d.Date - Epoch).TotalDays))
                        I32(days) : I32(CInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                    Case &H24 : Bytes(CType(v, Guid).ToByteArray())
                End Select
            Case &H6C, &H6A
                If isNull Then U8(0) : Return
                Dim d = Convert.ToDecimal(v), bits = Decimal.GetBits(d)
                Dim sc = (bits(3) >> 16) And &HFF
                Dim mant = (New BigInteger(bits(2) And &HFFFFFFFFL) << 64) + (New BigInteger(bits(1) And &HFFFFFFFFL) << 32) + New BigInteger(bits(0) And &HFFFFFFFFL)
                If t.Scale >= sc Then mant *= BigInteger.Pow(10, t.Scale - sc) Else mant /= BigInteger.Pow(10, sc - t.Scale)
                Dim mb = mant.ToByteArray()
                U8(17) : U8(If(d < 0, 0, 1))
                For i = 0 To 15
                    U8(If(i < mb.Length, mb(i), 0))
                Next
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim data As Byte() = Nothing
                If Not isNull Then data = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                If t.Plp Then
                    If isNull Then I64(-1) : Return
                    I64(data.Length)
                    If data.Length > 0 Then I32(data.Length) : Bytes(data)
                    I32(0)
                Else
                    If isNull Then U16(&HFFFF) : Return
                    U16(data.Length) : Bytes(data)
                End If
        End Select
    End Sub

    ' The TDS column type for a .NET value type read from PostgreSQL.
    Public Shared Function ForClr(ft As Type, pgType As String, size As Integer) As TdsType
        Dim t As New TdsType
        Select Case Type.GetTypeCode(ft)
            Case TypeCode.Int16, TypeCode.Byte, TypeCode.SByte : t.Tag = &H26 : t.Len = 2
            Case TypeCode.Int32 : t.Tag = &H26 : t.Len = 4
            Case TypeCode.Int64, TypeCode.UInt32, TypeCode.UInt64 : t.Tag = &H26 : t.Len = 8
            Case TypeCode.Boolean : t.Tag = &H68 : t.Len = 1
            Case TypeCode.Single, TypeCode.Double : t.Tag = &H6D : t.Len = 8
            Case TypeCode.Decimal
                If pgType = "money" Then t.Tag = &H6E : t.Len = 8 Else t.Tag = &H6C : t.Prec = 38
            Case TypeCode.DateTime : t.Tag = &H6F : t.Len = 8
            Case Else
                If ft Is GetType(Byte()) Then
                    t.Tag = &HA5 : t.Len = &HFFFF
                ElseIf ft Is GetType(Guid) Then
                    t.Tag = &H24 : t.Len = 16
                ElseIf (ft Is GetType(TimeSpan) AndAlso pgType.StartsWith("time")) OrElse ft Is GetType(DateOnly) OrElse ft Is GetType(TimeOnly) Then
                    t.Tag = &H6F : t.Len = 8
                Else
                    t.Tag = &HE7 : t.Len = If(size > 0 AndAlso size <= 4000, size * 2, &HFFFF)
                End If
        End Select
        Return t
    End Function
End Class

' Reads the request bodies the client sends.
Public Class TdsReader
    Public ReadOnly D As Byte()
    Public P As Integer
    Public Sub New(data As Byte(), Optional pos As Integer = 0)
        D = data : P = pos
    End Sub
    Public ReadOnly Property AtEnd As Boolean
        Get
            Return P >= D.Length
        End Get
    End Property
    Public Function U8() As Integer
        P += 1 : Return D(P - 1)
    End Function
    Public Function U16() As Integer
        P += 2 : Return D(P - 2) Or (CInt(D(P - 1)) << 8)
    End Function
    Public Function I32() As Integer
        P += 4 : Return BitConverter.ToInt32(D, P - 4)
    End Function
    Public Function Take(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(D, P, r, 0, n) : P += n
        Return r
    End Function
    Public Function Uni(chars As Integer) As String
        P += chars * 2 : Return Encoding.Unicode.GetString(D, P - chars * 2, chars * 2)
    End Function
    Public Function BVarChar() As String
        Return Uni(U8())
    End Function
    ' ALL_HEADERS: returns the transaction descriptor (0 when none).
    Public Function AllHeaders() As Long
        Dim start = P, total = I32(), desc As Long = 0
        While P < start + total
            Dim hs = P, hl = I32(), ht = U16()
            If ht = 2 Then desc = BitConverter.ToInt64(D, P)
            P = hs + hl
        End While
        P = start + total
        Return desc
    End Function

    Public Function TypeInfo() As TdsType
        Dim t As New TdsType With {.Tag = CByte(U8())}
        Select Case t.Tag
            Case &H30 : t.Len = 1
            Case &H32 : t.Len = 1
            Case &H34 : t.Len = 2
            Case &H38, &H3A, &H3B, &H7A : t.Len = 4
            Case &H7F, &H3C, &H3D, &H3E : t.Len = 8
            Case &H24, &H26, &H68, &H6D, &H6E, &H6F : t.Len = U8()
            Case &H6A, &H6C : t.Len = U8() : t.Prec = CByte(U8()) : t.Scale = CByte(U8())
            Case &H28 : t.Len = 3
            Case &H29, &H2A, &H2B : t.Scale = CByte(U8())
            ' The collation after the length is skipped unread, and the character value is decoded
            ' as Latin-1 below whatever that collation says, whereas SQL Server converts narrow
            ' character data using the collation's code page.
            Case &HA7, &HAF, &HE7, &HEF : t.Len = U16() : P += 5
            Case &HA5, &HAD : t.Len = U16()
            Case &H22 : t.Len = I32()
            Case &H23, &H63 : t.Len = I32() : P += 5
            Case &HF3 : BVarChar() : BVarChar() : BVarChar()
            Case &HF1 : If U8() <> 0 Then BVarChar() : BVarChar() : Uni(U16()) ' xml: schema collection
            Case Else : Throw New NotSupportedException("TDS type 0x" & t.Tag.ToString("X2"))
        End Select
        Return t
    End Function

    Private Function Plp() As Byte()
        Dim total = BitConverter.ToInt64(D, P) : P += 8
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(D, P, n) : P += n
        Loop
        Return ms.ToArray()
    End Function

    ' Reads one value of type t as a .NET value (DBNull for NULL).
    Public Function Value(t As TdsType) As Object
        Select Case t.Tag
            Case &H30 : Return CByte(U8())
            Case &H32 : Return U8() <> 0
            Case &H34 : Return CShort(U16() << 16 >> 16)
            Case &H38 : Return I32()
            Case &H7F : P += 8 : Return BitConverter.ToInt64(D, P - 8)
            Case &H3B : P += 4 : Return BitConverter.ToSingle(D, P - 4)
            Case &H3E : P += 8 : Return BitConverter.ToDouble(D, P - 8)
            Case &H3C, &H7A, &H3D, &H3A : Return Fixed(t.Tag, t.Len)
            Case &H24, &H26, &H68, &H6D, &H6E, &H6F, &H6A, &H6C, &H28, &H29, &H2A, &H2B
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Select Case t.Tag
                    Case &H24 : Return New Guid(Take(16))
                    Case &H26
                        Select Case n
                            Case 1 : Return CByte(U8())
                            Case 2 : Return CShort(U16() << 16 >> 16)
                            Case 4 : Return I32()
                            Case Else : P += 8 : Return BitConverter.ToInt64(D, P - 8)
                        End Select
                    Case &H68 : Return U8() <> 0
                    Case &H6D
                        If n = 4 Then P += 4 : Return CDbl(BitConverter.ToSingle(D, P - 4))
                        P += 8 : Return BitConverter.ToDouble(D, P - 8)
                    Case &H6E, &H6F : Return Fixed(If(t.Tag = &H6E, If(n = 4, &H7A, &H3C), If(n = 4, &H3A, &H3D)), n)
                    Case &H6A, &H6C
                        Dim sign = U8(), mag = Take(n - 1)
                        Dim m = New BigInteger(mag.Concat({CByte(0)}).ToArray())
                        Dim r = CDec(m) / CDec(Math.Pow(10, t.Scale))
                        Return If(sign = 0, -r, r)
                    Case &H28 : Return DateOf(Take(3))
                    Case Else
                        Dim tb = Take(n - If(t.Tag = &H29, 0, If(t.Tag = &H2A, 3, 5)))
                        Dim ticks As Long = 0
                        For i = tb.Length - 1 To 0 Step -1
                            ticks = ticks * 256 + tb(i)
                        Next
                        ticks *= CLng(Math.Pow(10, 7 - t.Scale))
                        If t.Tag = &H29 Then Return New TimeSpan(ticks)
                        Dim dt = DateOf(Take(3)).AddTicks(ticks)
                        If t.Tag = &H2B Then P += 2 : Return dt.AddMinutes(BitConverter.ToInt16(D, P - 2))
                        Return dt
                End Select
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD, &H22, &H23, &H63, &HF1
                Dim raw As Byte()
                If t.Plp Then
                    raw = Plp()
                ElseIf t.Tag = &H22 OrElse t.Tag = &H23 OrElse t.Tag = &H63 Then
                    Dim n = I32() : raw = If(n = -1, Nothing, Take(n))
                Else
                    Dim n = U16() : raw = If(n = &HFFFF, Nothing, Take(n))
                End If
                If raw Is Nothing Then Return DBNull.Value
                Select Case t.Tag
                    Case &HE7, &HEF, &H63, &HF1 : Return Encoding.Unicode.GetString(raw)
                    Case &HA7, &HAF, &H23 : Return Encoding.Latin1.GetString(raw)
                    Case Else : Return raw
                End Select
            Case &HF3 : Return Tvp()
        End Select
        Throw New NotSupportedException("TDS type 0x" & t.Tag.ToString("X2"))
    End Function

    Private Shared Function DateOf(b As Byte()) As DateTime
        Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
    End Function
    Private Function Fixed(tag As Integer, n As Integer) As Object
        Select Case tag
            Case &H3C : Dim hi = I32(), lo = I32() And &HFFFFFFFFL : Return CDec((CLng(hi) << 32) Or lo) / 10000D
            Case &H7A : Return CDec(I32()) / 10000D
            Case &H3D : Dim days = I32(), ticks = I32() : Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
            Case Else : Dim days = U16(), mins = U16() : Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins)
        End Select
    End Function

    ' A table-valued parameter: its rows, each an array of column values.
    Private Function Tvp() As Object
        Dim rows As New List(Of Object()), cols As New List(Of TdsType), dflt As New List(Of Boolean)
        Dim n = U16()
        If n <> &HFFFF Then
            For i = 1 To n
                I32() : Dim flags = U16() : cols.Add(TypeInfo()) : BVarChar() : dflt.Add((flags And &H200) <> 0)
            Next
        End If
        Do ' optional ordering metadata, then the end token
            Dim tok = U8()
            If tok = 0 Then Exit Do
            Dim k = U16() : P += k * If(tok = &H10, 3, 2)
        Loop
        While U8() = 1
            Dim r(cols.Count - 1) As Object
            For i = 0 To cols.Count - 1
                ' A column whose flags mark it as default gets DBNull here, whereas SQL Server
                ' applies the default defined on the table type's column.
                r(i) = If(dflt(i), DBNull.Value, Value(cols(i)))
            Next
            rows.Add(r)
        End While
        Return rows
    End Function
End Class
