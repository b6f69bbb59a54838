' Stand-in for Microsoft SQL Server used for running and testing mirivo; not a database server.
' One client connection speaking TDS, the SQL Server protocol, as far as Mono's System.Data.SqlClient
' uses it: PRELOGIN (answered "encryption not supported", so there is no TLS), LOGIN7, SQL batches,
' RPC sp_executesql with parameters, attention; replies with COLMETADATA/ROW/DONE/ERROR tokens.

Friend Class Session

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly engine As Engine
    Private ReadOnly spid As Integer
    Private packetSize As Integer = 4096
    ''' <summary>The last identity this connection inserted: SCOPE_IDENTITY() and @@IDENTITY.</summary>
    Public LastIdentity As Object

    ' Chinese_PRC_CI_AS: LCID 0x0804 (code page 936), ignore case, kana and width; sort id 0
    Private Shared ReadOnly Collation As Byte() = {&H4, &H8, &HD0, &H0, &H0}

    Sub New(client As TcpClient, engine As Engine, spid As Integer)
        Me.client = client
        Me.stream = client.GetStream()
        Me.engine = engine
        Me.spid = spid
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(PreloginReply())
                    Case &H10 : Login(message)
                    Case &H1 : Send(Reply(engine.Run(Encoding.Unicode.GetString(message, HeadersLength(message), message.Length - HeadersLength(message)), Nothing, Me), False))
                    Case &H3 : Send(Reply(Rpc(message), True))
                    Case &H6 : Send(Done(&HFD, &H20, 0, 0)) ' attention: each request is answered whole, so only acknowledge
                    Case Else : Send(Reply(ErrorResult(50000, "The SQL Server stand-in does not take TDS requests of type " & type & "."), False))
                End Select
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("sqlserver: connection " & spid & ": " & ex.ToString())
        Finally
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadExact(buffer As Byte(), count As Integer) As Boolean
        Dim offset = 0
        While offset < count
            Dim n = stream.Read(buffer, offset, count - offset)
            If n <= 0 Then Return False
            offset += n
        End While
        Return True
    End Function

    ''' <summary>One request: the packets up to the one marked end of message, without their headers.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadExact(header, 8) Then Return Nothing
            type = header(0)
            Dim length = CInt(header(2)) * 256 + header(3) - 8
            Dim data(length - 1) As Byte
            If length > 0 AndAlso Not ReadExact(data, length) Then Return Nothing
            body.Write(data, 0, length)
            If (header(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    ''' <summary>Sends a reply (packet type 4) split into packets of the agreed size.</summary>
    Private Sub Send(payload As Byte())
        Dim offset = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, payload.Length - offset)
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = CByte(If(offset + n >= payload.Length, 1, 0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And 255)
            packet(4) = CByte((spid >> 8) And 255)
            packet(5) = CByte(spid And 255)
            packet(6) = CByte(id And 255)
            Array.Copy(payload, offset, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            offset += n
            id += 1
        Loop While offset < payload.Length
    End Sub

    ''' <summary>Length of the ALL_HEADERS block (transaction descriptor) that starts a batch or RPC.</summary>
    Private Shared Function HeadersLength(m As Byte()) As Integer
        If m.Length < 4 Then Return 0
        Dim total = BitConverter.ToUInt32(m, 0)
        Return If(total >= 4 AndAlso total <= m.Length AndAlso m(2) = 0 AndAlso m(3) = 0, CInt(total), 0)
    End Function

    ' ---------------------------------------------------------------- login

    Private Function PreloginReply() As Byte()
        Dim w As New TdsWriter()
        ' options: token, offset, length; then the data: VERSION 11.0.2100, ENCRYPTION 2 (not supported), INSTOPT 0, MARS 0
        Dim options = {New Byte() {0, 6}, New Byte() {1, 1}, New Byte() {2, 1}, New Byte() {4, 1}}
        Dim offset = options.Length * 5 + 1
        For Each o In options
            w.B(o(0)) : w.B(CByte(offset >> 8)) : w.B(CByte(offset And 255)) : w.B(0) : w.B(o(1))
            offset += o(1)
        Next
        w.B(&HFF)
        w.Bytes({11, 0, 8, &H34, 0, 0})
        w.B(2) : w.B(0) : w.B(0)
        Return w.ToArray()
    End Function

    Private Shared Function LoginText(m As Byte(), at As Integer) As String
        Dim offset = BitConverter.ToUInt16(m, at), count = BitConverter.ToUInt16(m, at + 2)
        Return Encoding.Unicode.GetString(m, offset, count * 2)
    End Function

    ''' <summary>LOGIN7: any user and password is let in, to the database it names.</summary>
    Private Sub Login(m As Byte())
        Dim version = BitConverter.ToUInt32(m, 4)
        Dim requested = BitConverter.ToInt32(m, 8)
        Dim database = LoginText(m, 68)
        If database = "" Then database = engine.DatabaseName
        Dim size = If(requested >= 512 AndAlso requested <= 32767, requested, 4096)
        Dim w As New TdsWriter()
        w.EnvChange(1, database, "master")
        w.B(&HE3) : w.U16(8) : w.B(7) : w.B(5) : w.Bytes(Collation) : w.B(0)
        Dim progName = "mirivo sqlserver stand-in"
        w.B(&HAD) : w.U16(CUShort(1 + 4 + 1 + progName.Length * 2 + 4)) : w.B(1)
        w.B(CByte(version >> 24)) : w.B(CByte((version >> 16) And 255)) : w.B(CByte((version >> 8) And 255)) : w.B(CByte(version And 255))
        w.BVarChar(progName)
        w.Bytes({11, 0, 8, &H34})
        w.EnvChange(4, size.ToString(CultureInfo.InvariantCulture), packetSize.ToString(CultureInfo.InvariantCulture))
        w.Done(&HFD, 0, 0, 0)
        Send(w.ToArray())
        packetSize = size
    End Sub

    ' ---------------------------------------------------------------- RPC

    ''' <summary>RPC: sp_executesql (procedure id 10 or by name) with @stmt, @params and the values.</summary>
    Private Function Rpc(m As Byte()) As List(Of StmtResult)
        Dim r As New PayloadReader(m, HeadersLength(m))
        Dim proc As String
        Try
            Dim nameLength = r.U16()
            proc = If(nameLength = &HFFFF, "#" & r.U16(), r.Text(nameLength))
            r.U16() ' option flags
            Dim stmt As String = Nothing
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Dim index = 0
            While r.Position < m.Length
                Dim length = r.B()
                If length = &H80 OrElse length = &HFF Then Exit While ' a further RPC in the same request: not used
                Dim name = r.Text(length)
                r.B() ' status flags
                Dim value = r.Value()
                If index = 0 Then
                    stmt = Convert.ToString(value)
                ElseIf index > 1 Then
                    values(If(name.StartsWith("@"), name, "@" & name)) = value
                End If
                index += 1
            End While
            If proc = "#10" OrElse proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Return engine.Run(stmt, values, Me)
            End If
            Return ErrorResult(2812, "Could not find stored procedure '" & proc & "'.")
        Catch ex As SqlError
            Return ErrorResult(ex.Number, ex.Message)
        Catch ex As Exception
            Return ErrorResult(50000, "The SQL Server stand-in could not read the RPC request: " & ex.Message)
        End Try
    End Function

    Private Shared Function ErrorResult(number As Integer, text As String) As List(Of StmtResult)
        Return New List(Of StmtResult) From {New StmtResult With {.ErrorNumber = number, .ErrorText = text}}
    End Function

    ' ---------------------------------------------------------------- replies

    Private Shared Function Done(token As Byte, status As Integer, command As Integer, count As Long) As Byte()
        Dim w As New TdsWriter()
        w.Done(token, status, command, count)
        Return w.ToArray()
    End Function

    ''' <summary>Tokens for a batch's results: result sets, DONE with row counts (DONE_MORE between
    ''' statements), an ERROR token where a statement failed; inside an RPC, DONEINPROC then
    ''' RETURNSTATUS and DONEPROC.</summary>
    Private Function Reply(results As List(Of StmtResult), inProc As Boolean) As Byte()
        Dim w As New TdsWriter()
        Dim token As Byte = If(inProc, &HFF, &HFD)
        Dim failed = False
        For i = 0 To results.Count - 1
            Dim r = results(i)
            Dim more = If(inProc OrElse i < results.Count - 1, 1, 0)
            If r.ErrorText Is Nothing AndAlso r.Rows IsNot Nothing Then
                Try
                    Dim rs As New TdsWriter()
                    WriteResultSet(rs, r)
                    w.Bytes(rs.ToArray())
                Catch ex As SqlError
                    r.ErrorNumber = ex.Number
                    r.ErrorText = ex.Message
                End Try
            End If
            If r.ErrorText IsNot Nothing Then
                w.ErrorToken(r.ErrorNumber, r.ErrorText)
                w.Done(token, 2 Or If(inProc, 1, 0), r.Command, 0)
                failed = True
                Exit For
            ElseIf r.Rows IsNot Nothing Then
                w.Done(token, &H10 Or more, &HC1, r.Rows.Count)
            ElseIf r.Count >= 0 Then
                w.Done(token, &H10 Or more, r.Command, r.Count)
            Else
                w.Done(token, more, r.Command, 0)
            End If
        Next
        If inProc Then
            w.B(&H79) : w.I32(If(failed, -6, 0))
            w.Done(&HFE, If(failed, 2, 0), &HE0, 0)
        ElseIf results.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        End If
        Return w.ToArray()
    End Function

    ''' <summary>COLMETADATA and ROW tokens. Column types follow the declared type: int -> INTN 4,
    ''' bigint -> INTN 8, bit -> BITN, float/real -> FLTN 8, decimal/numeric/money -> DECIMALN with the
    ''' declared precision and scale, datetime/date -> DATETIMN 8, varbinary/image -> BIGVARBINARY, all
    ''' text -> NVARCHAR (4000, or max when a value is longer). An expression's type comes from its
    ''' values: integers -> INTN 4 (8 when one does not fit), reals -> FLTN 8, text in the stored date
    ''' form -> DATETIMN, other text or only NULLs -> NVARCHAR.</summary>
    Private Sub WriteResultSet(w As TdsWriter, r As StmtResult)
        Dim n = r.Names.Count
        Dim kinds(n - 1) As String
        Dim long_(n - 1) As Boolean
        For c = 0 To n - 1
            Dim kind = TypeKind(r.Types(c))
            Dim declared = kind <> ""
            If Not declared Then kind = Infer(r.Rows, c)
            For Each row In r.Rows
                row(c) = ToKind(kind, r.Types(c), row(c))
                If row(c) Is Nothing Then Continue For
                If kind = "int" AndAlso (CLng(row(c)) > Integer.MaxValue OrElse CLng(row(c)) < Integer.MinValue) Then
                    If declared Then Throw New SqlError(8115, "Arithmetic overflow error converting expression to data type int.")
                    kind = "int8"
                End If
                If kind = "text" AndAlso CStr(row(c)).Length > 4000 Then long_(c) = True
                If kind = "binary" AndAlso CType(row(c), Byte()).Length > 8000 Then long_(c) = True
            Next
            kinds(c) = kind
        Next
        w.B(&H81) : w.U16(CUShort(n))
        For c = 0 To n - 1
            w.U32(0) : w.U16(1) ' user type; flags: nullable
            Select Case kinds(c)
                Case "int" : w.B(&H26) : w.B(4)
                Case "int8" : w.B(&H26) : w.B(8)
                Case "bit" : w.B(&H68) : w.B(1)
                Case "float" : w.B(&H6D) : w.B(8)
                Case "decimal"
                    Dim p, s As Integer
                    DecimalSpec(r.Types(c), p, s)
                    w.B(&H6A) : w.B(DecimalLength(p)) : w.B(CByte(p)) : w.B(CByte(s))
                Case "date" : w.B(&H6F) : w.B(8)
                Case "binary" : w.B(&HA5) : w.U16(If(long_(c), &HFFFFUS, 8000US))
                Case Else : w.B(&HE7) : w.U16(If(long_(c), &HFFFFUS, 8000US)) : w.Bytes(Collation)
            End Select
            Dim name = r.Names(c)
            w.BVarChar(If(name.Length > 128, name.Substring(0, 128), name))
        Next
        For Each row In r.Rows
            w.B(&HD1)
            For c = 0 To n - 1
                WriteValue(w, kinds(c), long_(c), r.Types(c), row(c))
            Next
        Next
    End Sub

    Private Shared Function Infer(rows As List(Of Object()), c As Integer) As String
        Dim sawInt = False, sawFloat = False, sawText = False, allDates = True
        For Each row In rows
            Dim v = row(c)
            If v Is Nothing Then Continue For
            If TypeOf v Is Byte() Then Return "binary"
            If TypeOf v Is Long Then sawInt = True
            If TypeOf v Is Double Then sawFloat = True
            If TypeOf v Is String Then
                sawText = True
                If Not Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$") Then allDates = False
            End If
        Next
        If sawText Then Return If(allDates AndAlso Not sawInt AndAlso Not sawFloat, "date", "text")
        If sawFloat Then Return "float"
        If sawInt Then Return "int"
        Return "text"
    End Function

    Private Shared Function DecimalLength(precision As Integer) As Byte
        Return CByte(If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17))))
    End Function

    Private Shared Sub WriteValue(w As TdsWriter, kind As String, isLong As Boolean, decl As String, v As Object)
        Select Case kind
            Case "int", "int8"
                If v Is Nothing Then w.B(0) : Return
                If kind = "int" Then
                    w.B(4) : w.I32(CInt(v))
                Else
                    w.B(8) : w.I64(CLng(v))
                End If
            Case "bit"
                If v Is Nothing Then w.B(0) : Return
                w.B(1) : w.B(CByte(If(CLng(v) <> 0, 1, 0)))
            Case "float"
                If v Is Nothing Then w.B(0) : Return
                w.B(8) : w.F64(CDbl(v))
            Case "decimal"
                If v Is Nothing Then w.B(0) : Return
                Dim p, s As Integer
                DecimalSpec(decl, p, s)
                Dim d = CDec(v)
                Dim bits = Decimal.GetBits(d)
                Dim mantissa = (New BigInteger(CUInt(bits(2))) << 64) Or (New BigInteger(CUInt(bits(1))) << 32) Or New BigInteger(CUInt(bits(0)))
                Dim scaled = mantissa * BigInteger.Pow(10, s - ((bits(3) >> 16) And 255))
                If scaled >= BigInteger.Pow(10, p) Then Throw New SqlError(8115, "Arithmetic overflow error converting numeric to data type numeric.")
                Dim size = DecimalLength(p) - 1
                Dim magnitude(size - 1) As Byte
                Dim raw = scaled.ToByteArray()
                Array.Copy(raw, magnitude, Math.Min(raw.Length, size))
                w.B(CByte(size + 1)) : w.B(CByte(If(d < 0, 0, 1))) : w.Bytes(magnitude)
            Case "date"
                If v Is Nothing Then w.B(0) : Return
                Dim d = CType(v, DateTime)
                Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                w.B(8) : w.I32(CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)) : w.U32(CUInt(Math.Min(ticks, 25919999)))
            Case Else
                Dim bytes As Byte() = If(v Is Nothing, Nothing, If(kind = "binary", CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v))))
                If isLong Then
                    ' PLP: total length, one chunk, terminator
                    If bytes Is Nothing Then w.U64(ULong.MaxValue) : Return
                    w.U64(CULng(bytes.Length))
                    If bytes.Length > 0 Then w.U32(CUInt(bytes.Length)) : w.Bytes(bytes)
                    w.U32(0)
                Else
                    If bytes Is Nothing Then w.U16(&HFFFFUS) : Return
                    w.U16(CUShort(bytes.Length)) : w.Bytes(bytes)
                End If
        End Select
    End Sub

End Class

''' <summary>Writes TDS tokens (little-endian).</summary>
Friend Class TdsWriter
    Private ReadOnly ms As New MemoryStream()
    Private ReadOnly bw As New BinaryWriter(ms)

    Sub B(v As Byte)
        bw.Write(v)
    End Sub
    Sub U16(v As UShort)
        bw.Write(v)
    End Sub
    Sub I32(v As Integer)
        bw.Write(v)
    End Sub
    Sub U32(v As UInteger)
        bw.Write(v)
    End Sub
    Sub I64(v As Long)
        bw.Write(v)
    End Sub
    Sub U64(v As ULong)
        bw.Write(v)
    End Sub
    Sub F64(v As Double)
        bw.Write(v)
    End Sub
    Sub Bytes(v As Byte())
        bw.Write(v)
    End Sub

    ''' <summary>B_VARCHAR: length in characters (one byte), then UTF-16.</summary>
    Sub BVarChar(s As String)
        B(CByte(s.Length)) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        B(&HE3) : U16(CUShort(3 + 2 * (newValue.Length + oldValue.Length))) : B(type)
        BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Sub Done(token As Byte, status As Integer, command As Integer, count As Long)
        B(token) : U16(CUShort(status)) : U16(CUShort(command)) : I64(count)
    End Sub

    ''' <summary>ERROR token, class 16: the client raises SqlException.</summary>
    Sub ErrorToken(number As Integer, message As String)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        Dim server = "127.0.0.1"
        B(&HAA) : U16(CUShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        I32(number) : B(1) : B(16)
        U16(CUShort(message.Length)) : Bytes(Encoding.Unicode.GetBytes(message))
        BVarChar(server) : BVarChar("") : I32(1)
    End Sub

    Function ToArray() As Byte()
        bw.Flush()
        Return ms.ToArray()
    End Function
End Class

''' <summary>Reads a request's payload: RPC parameter types and values.</summary>
Friend Class PayloadReader
    Private ReadOnly m As Byte()
    Public Position As Integer

    Sub New(m As Byte(), start As Integer)
        Me.m = m
        Position = start
    End Sub

    Function B() As Byte
        Position += 1
        Return m(Position - 1)
    End Function

    Function Take(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(m, Position, r, 0, n)
        Position += n
        Return r
    End Function

    Function U16() As Integer
        Position += 2
        Return BitConverter.ToUInt16(m, Position - 2)
    End Function

    Function I32() As Integer
        Position += 4
        Return BitConverter.ToInt32(m, Position - 4)
    End Function

    Function Text(chars As Integer) As String
        Return Encoding.Unicode.GetString(Take(chars * 2))
    End Function

    ''' <summary>Little-endian unsigned integer of n bytes.</summary>
    Private Function UInt(n As Integer) As Long
        Dim v As Long = 0
        For i = n - 1 To 0 Step -1
            v = (v << 8) Or m(Position + i)
        Next
        Position += n
        Return v
    End Function

    ''' <summary>A PLP value (max types): chunks up to a zero-length one; Nothing for NULL.</summary>
    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(m, Position)
        Position += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim chunk = I32()
            If chunk = 0 Then Exit Do
            ms.Write(Take(chunk), 0, chunk)
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>Code page of a collation that the client sends with a varchar parameter.</summary>
    Private Shared Function CollationEncoding(c As Byte()) As Encoding
        Dim lcid = c(0) Or (CInt(c(1)) << 8) Or ((CInt(c(2)) And &HF) << 16)
        Select Case lcid
            Case &H804, &H1004 : Return Encoding.GetEncoding(936)
            Case &H404, &HC04, &H1404 : Return Encoding.GetEncoding(950)
            Case Else : Return Encoding.GetEncoding(1252)
        End Select
    End Function

    ''' <summary>TYPE_INFO and value of an RPC parameter; Nothing for NULL.</summary>
    Function Value() As Object
        Dim type = B()
        Select Case type
            Case &H1F : Return Nothing                                  ' NULL
            Case &H30 : Return B()                                      ' tinyint
            Case &H32 : Return B() <> 0                                 ' bit
            Case &H34 : Return BitConverter.ToInt16(Take(2), 0)         ' smallint
            Case &H38 : Return I32()                                    ' int
            Case &H7F : Return BitConverter.ToInt64(Take(8), 0)         ' bigint
            Case &H3B : Return CDbl(BitConverter.ToSingle(Take(4), 0))  ' real
            Case &H3E : Return BitConverter.ToDouble(Take(8), 0)        ' float
            Case &H3D : Return Fixed(&H6F, 8)                           ' datetime
            Case &H3A : Return Fixed(&H6F, 4)                           ' smalldatetime
            Case &H3C : Return Fixed(&H6E, 8)                           ' money
            Case &H7A : Return Fixed(&H6E, 4)                           ' smallmoney
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24                     ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                B() ' maximum length
                Dim length = B()
                If length = 0 Then Return Nothing
                Return Fixed(type, length)
            Case &H6A, &H6C, &H37, &H3F                                 ' decimal, numeric
                B()
                B() ' precision
                Dim scale = B()
                Dim length = B()
                If length = 0 Then Return Nothing
                Dim positive = B() = 1
                Dim mag = Take(length - 1)
                Dim ints(3) As Integer
                For i = 0 To Math.Min(3, (length - 1) \ 4 - 1)
                    ints(i) = BitConverter.ToInt32(mag, i * 4)
                Next
                If ints(3) <> 0 Then Throw New SqlError(8115, "Arithmetic overflow error converting numeric to data type decimal.")
                Return New Decimal(ints(0), ints(1), ints(2), Not positive, scale)
            Case &H28                                                    ' date
                Dim length = B()
                If length = 0 Then Return Nothing
                Return New DateTime(1, 1, 1).AddDays(UInt(3))
            Case &H29, &H2A, &H2B                                       ' time, datetime2, datetimeoffset
                Dim scale = B()
                Dim length = B()
                If length = 0 Then Return Nothing
                Dim timeLength = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim time = TimeSpan.FromTicks(UInt(timeLength) * CLng(10 ^ (7 - scale)))
                If type = &H29 Then Return time.ToString()
                Dim d = New DateTime(1, 1, 1).AddDays(UInt(3)).Add(time)
                If type = &H2B Then d = d.AddMinutes(BitConverter.ToInt16(Take(2), 0)) ' stored as UTC: back to the client's local time
                Return d
            Case &HA7, &HAF, &HE7, &HEF                                 ' varchar, char, nvarchar, nchar
                Dim max = U16()
                Dim coll = Take(5)
                Dim bytes As Byte()
                If max = &HFFFF Then
                    bytes = Plp()
                Else
                    Dim length = U16()
                    bytes = If(length = &HFFFF, Nothing, Take(length))
                End If
                If bytes Is Nothing Then Return Nothing
                Return If(type >= &HE7, Encoding.Unicode.GetString(bytes), CollationEncoding(coll).GetString(bytes))
            Case &H23, &H63, &H22                                       ' text, ntext, image
                I32()
                Dim coll = If(type = &H22, Nothing, Take(5))
                Dim length = I32()
                If length = -1 Then Return Nothing
                Dim bytes = Take(length)
                If type = &H63 Then Return Encoding.Unicode.GetString(bytes)
                If type = &H23 Then Return CollationEncoding(coll).GetString(bytes)
                Return bytes
            Case &HA5, &HAD                                             ' varbinary, binary
                Dim max = U16()
                If max = &HFFFF Then Return Plp()
                Dim length = U16()
                Return If(length = &HFFFF, Nothing, Take(length))
            Case Else
                Throw New SqlError(50000, "The SQL Server stand-in does not take parameters of TDS type 0x" & type.ToString("X2") & ".")
        End Select
    End Function

    ''' <summary>The value of a fixed-size type (as its nullable form names it) of the given length.</summary>
    Private Function Fixed(type As Byte, length As Integer) As Object
        Select Case type
            Case &H26
                Select Case length
                    Case 1 : Return B()
                    Case 2 : Return BitConverter.ToInt16(Take(2), 0)
                    Case 4 : Return I32()
                    Case Else : Return BitConverter.ToInt64(Take(8), 0)
                End Select
            Case &H68 : Return B() <> 0
            Case &H6D : Return If(length = 4, CDbl(BitConverter.ToSingle(Take(4), 0)), BitConverter.ToDouble(Take(8), 0))
            Case &H6E
                If length = 4 Then Return CDec(I32()) / 10000D
                Dim high As Long = I32()
                Dim low = CLng(CUInt(I32() And &HFFFFFFFFL))
                Return CDec((high << 32) Or low) / 10000D
            Case &H6F
                If length = 4 Then
                    Dim days = UInt(2)
                    Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(UInt(2))
                End If
                Dim d = I32()
                Dim ticks = CLng(CUInt(I32() And &HFFFFFFFFL))
                Return New DateTime(1900, 1, 1).AddDays(d).AddTicks(CLng(Math.Round(ticks * TimeSpan.TicksPerSecond / 300.0 / TimeSpan.TicksPerMillisecond)) * TimeSpan.TicksPerMillisecond)
            Case Else ' &H24 uniqueidentifier
                Return New Guid(Take(16))
        End Select
    End Function

End Class
