' Stand-in for Microsoft SQL Server, which cannot be had on these machines: the work is handed to
' MariaDB. This file holds the TDS 7.4 framing: packets, the tokens sent back, and the values of
' RPC (sp_executesql) parameters.
Imports System.Numerics

Friend Class TdsMessage
    Public Type As Byte
    Public Status As Byte
    Public Data As Byte()
End Class

Friend Module Tds
    Public Const DONE_MORE As UShort = &H1, DONE_ERROR As UShort = &H2, DONE_COUNT As UShort = &H10, DONE_ATTN As UShort = &H20
    Public ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    ''' <summary>One message: packets joined until the EOM bit. Nothing at end of stream.</summary>
    Function ReadMessage(s As Stream) As TdsMessage
        Dim m As TdsMessage = Nothing, data As New MemoryStream
        Do
            Dim h = ReadExact(s, 8)
            If h Is Nothing Then Return Nothing
            If m Is Nothing Then m = New TdsMessage With {.Type = h(0), .Status = h(1)}
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim body = ReadExact(s, len - 8)
            If body Is Nothing Then Return Nothing
            data.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        m.Data = data.ToArray()
        Return m
    End Function

    Private Function ReadExact(s As Stream, n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim r = s.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    Sub Send(s As Stream, type As Byte, data As Byte(), packetSize As Integer)
        Dim chunk = packetSize - 8, off = 0, id As Byte = 1
        Do
            Dim n = Math.Min(chunk, data.Length - off)
            Dim last = off + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = type : p(1) = If(last, CByte(1), CByte(0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            p(6) = id : id = CByte((id + 1) And &HFF)
            Buffer.BlockCopy(data, off, p, 8, n)
            s.Write(p, 0, p.Length)
            off += n
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub

    ''' <summary>PRELOGIN answer: version 16.0, ENCRYPTION = NOT_SUP (no TLS), no MARS.</summary>
    Function PreloginReply() As Byte()
        Return {&H0, &H0, &H1A, &H0, &H6, &H1, &H0, &H20, &H0, &H1, &H2, &H0, &H21, &H0, &H1, &H3, &H0, &H22, &H0, &H0,
                &H4, &H0, &H22, &H0, &H1, &HFF, &H10, &H0, &H10, &H0, &H0, &H0, &H2, &H0, &H0}
    End Function

    ''' <summary>Database and packet size asked for in LOGIN7.</summary>
    Function ParseLogin(d As Byte()) As (Database As String, PacketSize As Integer)
        Dim ps = BitConverter.ToInt32(d, 8)
        Dim off = BitConverter.ToUInt16(d, 68), cch = BitConverter.ToUInt16(d, 70)
        Return (Encoding.Unicode.GetString(d, off, cch * 2), ps)
    End Function

    ' ------------------------------------------------------------ RPC parameters
    Friend Class Reader
        Public D As Byte(), P As Integer
        Sub New(d As Byte(), p As Integer)
            Me.D = d : Me.P = p
        End Sub
        Function U8() As Byte
            P += 1 : Return D(P - 1)
        End Function
        Function U16() As Integer
            P += 2 : Return BitConverter.ToUInt16(D, P - 2)
        End Function
        Function I32() As Integer
            P += 4 : Return BitConverter.ToInt32(D, P - 4)
        End Function
        Function Bytes(n As Integer) As Byte()
            Dim b(n - 1) As Byte
            Buffer.BlockCopy(D, P, b, 0, n) : P += n
            Return b
        End Function
        Function Uni(chars As Integer) As String
            P += chars * 2 : Return Encoding.Unicode.GetString(D, P - chars * 2, chars * 2)
        End Function
        ReadOnly Property AtEnd As Boolean
            Get
                Return P >= D.Length
            End Get
        End Property
        Function Plp() As Byte()
            Dim total = BitConverter.ToUInt64(D, P) : P += 8
            If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
            Dim ms As New MemoryStream
            Do
                Dim n = I32()
                If n = 0 Then Exit Do
                ms.Write(D, P, n) : P += n
            Loop
            Return ms.ToArray()
        End Function
    End Class

    ''' <summary>Statement text and named parameter values of an sp_executesql RPC request.</summary>
    Function ParseRpc(d As Byte()) As (Sql As String, Params As Dictionary(Of String, Object))
        Dim r As New Reader(d, BitConverter.ToInt32(d, 0))
        Dim nameLen = r.U16()
        If nameLen = &HFFFF Then
            Dim procId = r.U16()
            If procId <> 10 Then Throw New NotSupportedException("Only sp_executesql is supported (ProcID " & procId & ").")
        Else
            Throw New NotSupportedException("Stored procedure " & r.Uni(nameLen) & " is not supported.")
        End If
        r.U16() ' option flags
        Dim sql As String = Nothing, ps As New Dictionary(Of String, Object), k = 0
        While Not r.AtEnd
            Dim nm = r.Uni(r.U8())
            r.U8() ' status
            Dim v = ReadValue(r)
            If k = 0 Then
                sql = CStr(v)
            ElseIf k > 1 Then
                ps(nm.ToLowerInvariant()) = v
            End If
            k += 1
        End While
        Return (sql, ps)
    End Function

    Private Function ReadValue(r As Reader) As Object
        Dim type = r.U8()
        Select Case type
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' (n)varchar, (n)char, varbinary, binary
                Dim max = r.U16()
                Dim isText = type <> &HA5 AndAlso type <> &HAD
                If isText Then r.Bytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = r.Plp()
                Else
                    Dim n = r.U16()
                    b = If(n = &HFFFF, Nothing, r.Bytes(n))
                End If
                If b Is Nothing Then Return Nothing
                If Not isText Then Return b
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b))
            Case &H23, &H63, &H22 ' text, ntext, image
                r.I32()
                If type <> &H22 Then r.Bytes(5)
                Dim n = r.I32()
                If n = -1 Then Return Nothing
                Dim b = r.Bytes(n)
                Return If(type = &H22, CObj(b), If(type = &H63, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b)))
            Case &H26, &H68, &H6D, &H6F, &H6E, &H24 ' intn, bitn, fltn, datetimn, moneyn, guid
                r.U8()
                Dim n = r.U8()
                If n = 0 Then Return Nothing
                Dim b = r.Bytes(n)
                Select Case type
                    Case &H26
                        Select Case n
                            Case 1 : Return CLng(b(0))
                            Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                            Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                            Case Else : Return BitConverter.ToInt64(b, 0)
                        End Select
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6F
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddTicks(CLng(Math.Round(BitConverter.ToUInt32(b, 4) * 10000000.0 / 300)))
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                        Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
                    Case Else : Return New Guid(b).ToString()
                End Select
            Case &H6A, &H6C ' decimal, numeric
                r.U8() : r.U8()
                Dim scale = r.U8(), n = r.U8()
                If n = 0 Then Return Nothing
                Dim sign = r.U8(), mag = New BigInteger(r.Bytes(n - 1).Concat({CByte(0)}).ToArray())
                Dim v = CDec(mag) / CDec(BigInteger.Pow(10, scale))
                Return If(sign = 0, -v, v)
            Case &H28 ' date
                Dim n = r.U8()
                If n = 0 Then Return Nothing
                Dim b = r.Bytes(3)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &H29, &H2A, &H2B ' time, datetime2, datetimeoffset
                Dim scale = r.U8(), n = r.U8()
                If n = 0 Then Return Nothing
                Dim b = r.Bytes(n)
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim units As Long = 0
                For j = tl - 1 To 0 Step -1 : units = (units << 8) Or b(j) : Next
                Dim ticks = units * CLng(Math.Pow(10, 7 - scale))
                If type = &H29 Then Return TimeSpan.FromTicks(ticks)
                Dim days = b(tl) Or (CInt(b(tl + 1)) << 8) Or (CInt(b(tl + 2)) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
            Case Else
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function
End Module

''' <summary>How a result column goes out in TDS.</summary>
Friend Enum ColType
    NVarChar
    VarBinary
    Int
    Bit
    Float
    Dec
    DateTime
    Time
End Enum

Friend Class ColInfo
    Public Name As String
    Public Type As ColType
    Public Size As Integer      ' Int: 1/2/4/8; Float: 4/8; NVarChar: max bytes, -1 = MAX (PLP)
    Public Precision As Byte
    Public Scale As Byte
End Class

''' <summary>Builds the tokens of one response message.</summary>
Friend Class TdsWriter
    Public ReadOnly Buf As New MemoryStream
    Private lastDone As Long = -1
    Public HadError As Boolean
    Public ErrorText As String

    Sub U8(b As Integer)
        Buf.WriteByte(CByte(b And &HFF))
    End Sub
    Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Sub I32(v As Integer)
        Buf.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Sub I64(v As Long)
        Buf.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Sub Raw(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Sub BVarChar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        U8(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVarChar(s As String)
        If s.Length > 32000 Then s = s.Substring(0, 32000)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub LoginAck()
        Dim name = Encoding.Unicode.GetBytes("Microsoft SQL Server")
        U8(&HAD) : U16(1 + 4 + 1 + name.Length + 4)
        U8(1) : Raw({&H74, 0, 0, 4}) : U8(name.Length \ 2) : Raw(name) : Raw({&H10, 0, &H10, 0})
    End Sub

    Sub EnvDatabase(newDb As String, oldDb As String)
        Dim body As New TdsWriter
        body.U8(1) : body.BVarChar(newDb) : body.BVarChar(oldDb)
        U8(&HE3) : U16(CInt(body.Buf.Length)) : Raw(body.Buf.ToArray())
    End Sub

    Sub EnvCollation()
        U8(&HE3) : U16(8) : U8(7) : U8(5) : Raw(Tds.Collation) : U8(0)
    End Sub

    Sub EnvPacketSize(size As Integer)
        Dim body As New TdsWriter
        body.U8(4) : body.BVarChar(size.ToString()) : body.BVarChar("4096")
        U8(&HE3) : U16(CInt(body.Buf.Length)) : Raw(body.Buf.ToArray())
    End Sub

    Sub Done(status As Integer, curCmd As Integer, count As Long)
        U8(&HFD)
        lastDone = Buf.Position
        U16(status Or Tds.DONE_MORE) : U16(curCmd) : I64(count)
    End Sub

    ''' <summary>Clears the MORE bit of the last DONE; called once the message is complete.</summary>
    Function Finish() As Byte()
        If lastDone < 0 Then Done(0, 0, 0)
        Dim b = Buf.ToArray()
        b(CInt(lastDone)) = CByte(b(CInt(lastDone)) And Not Tds.DONE_MORE)
        Return b
    End Function

    Sub ErrorToken(number As Integer, msg As String)
        HadError = True : ErrorText = msg
        Dim body As New TdsWriter
        body.I32(number) : body.U8(1) : body.U8(16) : body.UsVarChar(msg) : body.BVarChar("STANDIN") : body.BVarChar("") : body.I32(1)
        U8(&HAA) : U16(CInt(body.Buf.Length)) : Raw(body.Buf.ToArray())
    End Sub

    Sub ColMetadata(cols As IList(Of ColInfo))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0) : U16(&H9)
            Select Case c.Type
                Case ColType.NVarChar : U8(&HE7) : U16(If(c.Size < 0, &HFFFF, c.Size)) : Raw(Tds.Collation)
                Case ColType.VarBinary : U8(&HA5) : U16(&HFFFF)
                Case ColType.Int : U8(&H26) : U8(c.Size)
                Case ColType.Bit : U8(&H68) : U8(1)
                Case ColType.Float : U8(&H6D) : U8(c.Size)
                Case ColType.Dec : U8(&H6A) : U8(DecLen(c.Precision)) : U8(c.Precision) : U8(c.Scale)
                Case ColType.DateTime : U8(&H6F) : U8(8)
                Case ColType.Time : U8(&H29) : U8(7)
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Private Shared Function DecLen(p As Integer) As Integer
        Return If(p <= 9, 5, If(p <= 19, 9, If(p <= 28, 13, 17)))
    End Function

    Sub Row(cols As IList(Of ColInfo), vals As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i), v = vals(i)
            Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
            Select Case c.Type
                Case ColType.NVarChar
                    If c.Size < 0 Then
                        Plp(If(isNull, Nothing, Encoding.Unicode.GetBytes(Text(v))))
                    ElseIf isNull Then
                        U16(&HFFFF)
                    Else
                        Dim b = Encoding.Unicode.GetBytes(Text(v))
                        U16(b.Length) : Raw(b)
                    End If
                Case ColType.VarBinary
                    Plp(If(isNull, Nothing, If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(Text(v)))))
                Case ColType.Int
                    If isNull Then U8(0) Else U8(c.Size) : Raw(BitConverter.GetBytes(Convert.ToInt64(v)).Take(c.Size).ToArray())
                Case ColType.Bit
                    If isNull Then U8(0) Else U8(1) : U8(If(Convert.ToBoolean(v), 1, 0))
                Case ColType.Float
                    If isNull Then
                        U8(0)
                    ElseIf c.Size = 4 Then
                        U8(4) : Raw(BitConverter.GetBytes(Convert.ToSingle(v)))
                    Else
                        U8(8) : Raw(BitConverter.GetBytes(Convert.ToDouble(v)))
                    End If
                Case ColType.Dec
                    If isNull Then U8(0) Else DecValue(c, Convert.ToDecimal(v))
                Case ColType.DateTime
                    If isNull Then
                        U8(0)
                    Else
                        Dim d = CDate(v)
                        Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / 10000000))
                        If ticks >= 300L * 86400 Then days += 1 : ticks = 0
                        U8(8) : I32(days) : I32(CInt(CUInt(ticks)))
                    End If
                Case ColType.Time
                    If isNull Then
                        U8(0)
                    Else
                        Dim ts = DirectCast(v, TimeSpan).Ticks Mod TimeSpan.TicksPerDay
                        If ts < 0 Then ts += TimeSpan.TicksPerDay
                        U8(5) : Raw(BitConverter.GetBytes(ts).Take(5).ToArray())
                    End If
            End Select
        Next
    End Sub

    Private Shared Function Text(v As Object) As String
        If TypeOf v Is String Then Return DirectCast(v, String)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(v, Byte()))
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
        Return v.ToString()
    End Function

    Private Sub Plp(b As Byte())
        If b Is Nothing Then I64(-1) : Return
        I64(b.Length)
        If b.Length > 0 Then I32(b.Length) : Raw(b)
        I32(0)
    End Sub

    Private Sub DecValue(c As ColInfo, v As Decimal)
        Dim bits = Decimal.GetBits(v)
        Dim vscale = (bits(3) >> 16) And &HFF, neg = bits(3) < 0
        Dim mag = New BigInteger(BitConverter.GetBytes(bits(0)).Concat(BitConverter.GetBytes(bits(1))).Concat(BitConverter.GetBytes(bits(2))).Concat({CByte(0)}).ToArray())
        If vscale < c.Scale Then
            mag *= BigInteger.Pow(10, c.Scale - vscale)
        ElseIf vscale > c.Scale Then
            Dim div = BigInteger.Pow(10, vscale - c.Scale)
            Dim remainder As BigInteger
            mag = BigInteger.DivRem(mag, div, remainder)
            If remainder * 2 >= div Then mag += 1
        End If
        Dim len = DecLen(c.Precision)
        Dim mb = mag.ToByteArray()
        Dim outb(len - 2) As Byte
        Buffer.BlockCopy(mb, 0, outb, 0, Math.Min(mb.Length, outb.Length))
        U8(len) : U8(If(neg AndAlso Not mag.IsZero, 0, 1)) : Raw(outb)
    End Sub
End Class
