' Stand-in for Microsoft SQL Server: the TDS packets, the client's values and the tokens of the replies (MS-TDS 7.4).
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>One client message (all its packets up to end-of-message), read front to back.</summary>
Class TdsMessage
    Inherits BinaryReader
    Public ReadOnly Kind As Byte, Status As Byte, Data As Byte()

    Sub New(kind As Byte, status As Byte, data As Byte())
        MyBase.New(New MemoryStream(data))
        Me.Kind = kind : Me.Status = status : Me.Data = data
    End Sub

    Function Chars(n As Integer) As String
        Return Encoding.Unicode.GetString(ReadBytes(2 * n))
    End Function
    Function Rest() As String
        Return Chars(CInt(BaseStream.Length - BaseStream.Position) \ 2)
    End Function
    ''' <summary>The next byte without reading it, -1 at the end.</summary>
    Function Peek() As Integer
        Return If(BaseStream.Position < Data.Length, Data(CInt(BaseStream.Position)), -1)
    End Function
    ''' <summary>Skips ALL_HEADERS (transaction descriptor etc.), whose first 4 bytes count the whole.</summary>
    Sub SkipAllHeaders()
        Dim total = ReadInt32()
        BaseStream.Position += total - 4
    End Sub

    ''' <summary>Reads one RPC parameter value: its TYPE_INFO, then the value, as a .NET value or DBNull.</summary>
    Function Value() As Object
        Dim type = ReadByte()
        Select Case type
            Case &H26, &H68, &H6D, &H6F, &H24 ' INTN BITN FLTN DATETIMN GUID
                ReadByte()
                Dim n = ReadByte()
                If n = 0 Then Return DBNull.Value
                Select Case type
                    Case &H68 : Return ReadByte() <> 0
                    Case &H6D : Return If(n = 4, ReadSingle(), ReadDouble())
                    Case &H24 : Return New Guid(ReadBytes(16))
                    Case &H6F
                        If n = 4 Then Return New Date(1900, 1, 1).AddDays(ReadUInt16()).AddMinutes(ReadUInt16())
                        Return New Date(1900, 1, 1).AddDays(ReadInt32()).AddMilliseconds(Math.Round(ReadUInt32() / 0.3))
                End Select
                Return If(n = 1, ReadByte(), If(n = 2, ReadInt16(), If(n = 4, CLng(ReadInt32()), ReadInt64())))
            Case &H6A, &H6C ' DECIMALN NUMERICN: precision, scale, then sign and a little-endian magnitude
                ReadBytes(2)
                Dim scale = ReadByte(), n = ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim negative = ReadByte() = 0, m(15) As Byte
                Array.Copy(ReadBytes(n - 1), m, n - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), negative, scale)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR NCHAR VARCHAR CHAR VARBINARY BINARY
                Dim max = ReadUInt16()
                If type <> &HA5 AndAlso type <> &HAD Then ReadBytes(5) ' collation
                Dim raw As Byte() = Nothing
                If max = &HFFFF Then ' MAX types come as PLP: total length, then chunks up to an empty one
                    If ReadInt64() <> -1 Then
                        Dim ms As New MemoryStream, chunk = ReadInt32()
                        While chunk > 0
                            ms.Write(ReadBytes(chunk), 0, chunk) : chunk = ReadInt32()
                        End While
                        raw = ms.ToArray()
                    End If
                Else
                    Dim n = ReadUInt16()
                    If n <> &HFFFF Then raw = ReadBytes(n)
                End If
                If raw Is Nothing Then Return DBNull.Value
                If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(raw)
                If type = &HA7 OrElse type = &HAF Then Return Encoding.GetEncoding(1252).GetString(raw)
                Return raw
        End Select
        Throw New SqlError(8016, $"The incoming TDS RPC protocol stream is incorrect: data type 0x{type:X2} is not supported by the stand-in.")
    End Function
End Class

''' <summary>Reads whole messages from the client and sends replies cut into packets.</summary>
Class TdsChannel
    Private ReadOnly S As Stream
    Private PacketId As Byte
    Public PacketSize As Integer = 4096

    Sub New(stream As Stream)
        S = stream
    End Sub

    ''' <summary>The next message, or Nothing when the client has closed the connection.</summary>
    Function Receive() As TdsMessage
        Dim body As New MemoryStream, h(7) As Byte, kind, status As Byte, first = True
        Do
            If Not Fill(h, 8) Then Return Nothing
            Dim n = h(2) * 256 + h(3) - 8, b(Math.Max(n, 0) - 1) As Byte
            If Not Fill(b, n) Then Return Nothing
            If first Then kind = h(0) : status = h(1) : first = False
            body.Write(b, 0, n)
        Loop Until (h(1) And 1) <> 0 ' end of message
        Return New TdsMessage(kind, status, body.ToArray())
    End Function

    Private Function Fill(b As Byte(), n As Integer) As Boolean
        Dim got = 0, r = 1
        While got < n AndAlso r > 0
            r = S.Read(b, got, n - got) : got += r
        End While
        Return got >= n
    End Function

    ''' <summary>Sends a reply (packet type 4, tabular result) in packets of the negotiated size.</summary>
    Sub Send(t As Tokens)
        Dim data = DirectCast(t.BaseStream, MemoryStream).ToArray(), off = 0
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - off), p(n + 7) As Byte
            p(0) = 4 : p(1) = CByte(If(off + n >= data.Length, 1, 0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And 255) : p(5) = 51 : p(6) = PacketId
            PacketId = CByte((PacketId + 1) And 255)
            Array.Copy(data, off, p, 8, n)
            S.Write(p, 0, p.Length)
            off += n
        Loop While off < data.Length
        S.Flush()
    End Sub
End Class

Enum SqlKind
    Int
    BigInt
    Bit
    Dec
    Float
    DateTime
    NVarChar ' from here on the types have a 2-byte length (or are PLP)
    VarBinary
End Enum

''' <summary>A result column as SQL Server describes it: its type comes from the declared column type in the schema.</summary>
Class Column
    Public Name As String, Kind As SqlKind, Size As Integer = -1, Prec As Integer = 18, Scale As Integer

    ''' <summary>Size -1 means a MAX type (nvarchar(max), varbinary(max)), sent as PLP.</summary>
    ReadOnly Property IsMax As Boolean
        Get
            Return Size < 0
        End Get
    End Property

    ''' <summary>Describes a column from its declared SQLite type (the T-SQL type of the schema); an expression
    ''' column without one is typed from the values it holds.</summary>
    Shared Function Describe(name As String, declared As String, rows As List(Of Object()), i As Integer) As Column
        Dim c As New Column With {.Name = name}
        Dim m = Regex.Match(If(declared, "").ToLowerInvariant(), "^\s*(\w+)\s*(?:\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\))?")
        Dim n1 = If(m.Groups(2).Success, CLng(m.Groups(2).Value), 0), n2 = If(m.Groups(3).Success, CInt(m.Groups(3).Value), 0)
        Select Case m.Groups(1).Value
            Case "int", "integer", "smallint", "tinyint" : c.Kind = SqlKind.Int
            Case "bigint" : c.Kind = SqlKind.BigInt
            Case "bit" : c.Kind = SqlKind.Bit
            Case "decimal", "numeric" : c.Kind = SqlKind.Dec : c.Prec = CInt(If(n1 > 0, Math.Min(n1, 38), 18)) : c.Scale = n2
            Case "money", "smallmoney" : c.Kind = SqlKind.Dec : c.Prec = 19 : c.Scale = 4
            Case "float", "real", "double" : c.Kind = SqlKind.Float
            Case "datetime", "smalldatetime", "date", "datetime2" : c.Kind = SqlKind.DateTime
            Case "nvarchar", "varchar", "nchar", "char", "sysname" : c.Kind = SqlKind.NVarChar : c.Size = CInt(If(n1 > 0 AndAlso n1 <= 4000, n1, -1))
            Case "ntext", "text" : c.Kind = SqlKind.NVarChar
            Case "varbinary", "binary", "image", "blob" : c.Kind = SqlKind.VarBinary : c.Size = CInt(If(n1 > 0 AndAlso n1 <= 8000, n1, -1))
            Case Else
                Dim values = rows.Select(Function(r) r(i)).Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList()
                If values.Any(Function(v) TypeOf v Is String) Then
                    c.Kind = SqlKind.NVarChar : c.Size = If(values.Any(Function(v) v.ToString().Length > 4000), -1, 4000)
                ElseIf values.Any(Function(v) TypeOf v Is Byte()) Then
                    c.Kind = SqlKind.VarBinary
                ElseIf values.Any(Function(v) TypeOf v Is Double) Then ' real values only come from decimal columns here
                    c.Kind = SqlKind.Dec : c.Prec = 38
                    c.Scale = Math.Min(10, Math.Max(2, values.Max(Function(v) (Decimal.GetBits(CDec(v))(3) >> 16) And 255)))
                Else
                    c.Kind = If(values.All(Function(v) Math.Abs(CLng(v)) <= Integer.MaxValue), SqlKind.Int, SqlKind.BigInt)
                End If
        End Select
        Return c
    End Function
End Class

''' <summary>Builds the token stream of one reply.</summary>
Class Tokens
    Inherits BinaryWriter
    ' SQL_Latin1_General_CP1_CI_AS
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private LenPos As Long

    Sub New()
        MyBase.New(New MemoryStream)
    End Sub
    Sub U8(v As Integer)
        Write(CByte(v And 255))
    End Sub
    Sub U16(v As Integer)
        Write(CUShort(v And &HFFFF))
    End Sub
    Sub BStr(s As String)
        U8(s.Length) : Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token with a 2-byte length after its type: the caller writes the body between BeginLen and EndLen.
    Private Sub BeginLen(token As Integer)
        U8(token) : LenPos = BaseStream.Position : U16(0)
    End Sub
    Private Sub EndLen()
        Dim p = BaseStream.Position
        BaseStream.Position = LenPos : U16(CInt(p - LenPos - 2)) : BaseStream.Position = p
    End Sub

    Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        BeginLen(&HE3) : U8(type) : BStr(newValue) : BStr(oldValue) : EndLen()
    End Sub
    Sub EnvChange(type As Integer, newValue As Byte(), oldValue As Byte())
        BeginLen(&HE3) : U8(type) : U8(newValue.Length) : Write(newValue) : U8(oldValue.Length) : Write(oldValue) : EndLen()
    End Sub
    Sub LoginAck(tdsVersion As Integer)
        BeginLen(&HAD) : U8(1) : Write(BitConverter.GetBytes(tdsVersion).Reverse().ToArray())
        BStr("Microsoft SQL Server") : Write(New Byte() {15, 0, 7, &HD0}) : EndLen()
    End Sub
    ''' <summary>DONE (FD), DONEPROC (FE) or DONEINPROC (FF). Status: 1 more, 2 error, &amp;H10 count valid, &amp;H20 attention.</summary>
    Sub Done(token As Integer, status As Integer, command As Integer, count As Long)
        U8(token) : U16(status) : U16(command) : Write(count)
    End Sub
    Sub ReturnStatus(value As Integer)
        U8(&H79) : Write(value)
    End Sub
    Sub ErrorToken(number As Integer, severity As Integer, message As String)
        BeginLen(&HAA) : Write(number) : U8(1) : U8(severity)
        U16(message.Length) : Write(Encoding.Unicode.GetBytes(message))
        BStr("RENRIREN") : BStr("") : Write(1) : EndLen()
    End Sub

    Sub ColMetadata(cols As Column())
        U8(&H81) : U16(cols.Length)
        For Each c In cols
            Write(0) : U16(1) ' user type; flags: nullable
            Select Case c.Kind
                Case SqlKind.Int, SqlKind.BigInt : U8(&H26) : U8(If(c.Kind = SqlKind.Int, 4, 8))
                Case SqlKind.Bit : U8(&H68) : U8(1)
                Case SqlKind.Float : U8(&H6D) : U8(8)
                Case SqlKind.DateTime : U8(&H6F) : U8(8)
                Case SqlKind.Dec : U8(&H6A) : U8(DecLength(c.Prec)) : U8(c.Prec) : U8(c.Scale)
                Case SqlKind.NVarChar : U8(&HE7) : U16(If(c.IsMax, &HFFFF, c.Size * 2)) : Write(Collation)
                Case SqlKind.VarBinary : U8(&HA5) : U16(If(c.IsMax, &HFFFF, c.Size))
            End Select
            BStr(c.Name)
        Next
    End Sub

    Private Shared Function DecLength(precision As Integer) As Integer
        Return If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
    End Function

    Sub Row(cols As Column(), values As Object())
        U8(&HD1)
        For i = 0 To cols.Length - 1
            Value(cols(i), values(i))
        Next
    End Sub

    Private Sub Value(c As Column, v As Object)
        Dim inv = CultureInfo.InvariantCulture
        If v Is Nothing OrElse TypeOf v Is DBNull Then
            If c.Kind < SqlKind.NVarChar Then U8(0) Else If c.IsMax Then Write(-1L) Else U16(&HFFFF)
            Return
        End If
        Select Case c.Kind
            Case SqlKind.Int : U8(4) : Write(Convert.ToInt32(v, inv))
            Case SqlKind.BigInt : U8(8) : Write(Convert.ToInt64(v, inv))
            Case SqlKind.Bit : U8(1) : U8(If(Convert.ToBoolean(v, inv), 1, 0))
            Case SqlKind.Float : U8(8) : Write(Convert.ToDouble(v, inv))
            Case SqlKind.DateTime ' days since 1900-01-01, then 1/300 seconds
                Dim d = Convert.ToDateTime(v, inv)
                Dim days = CInt((d.Date - New Date(1900, 1, 1)).TotalDays), ticks = CInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                U8(8) : Write(days) : Write(ticks)
            Case SqlKind.Dec ' sign, then the value times 10^scale as a little-endian integer
                Dim d = Math.Round(Convert.ToDecimal(v, inv), c.Scale, MidpointRounding.AwayFromZero)
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, c.Scale))))
                Dim n = DecLength(c.Prec)
                U8(n) : U8(If(d < 0, 0, 1))
                For k = 0 To (n - 1) \ 4 - 1
                    Write(If(k < 3, bits(k), 0))
                Next
            Case Else
                Dim b = If(c.Kind = SqlKind.VarBinary, DirectCast(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, inv)))
                If Not c.IsMax Then
                    U16(b.Length) : Write(b)
                Else ' PLP: total length, one chunk, terminator
                    Write(CLng(b.Length))
                    If b.Length > 0 Then Write(b.Length) : Write(b)
                    Write(0)
                End If
        End Select
    End Sub
End Class

''' <summary>An error as SQL Server reports it, with its message number.</summary>
Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer

    Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub

    Private Shared ReadOnly Known As String()() = {
        ({"^no such column: (?:\w+\.)*(.+)$", "207", "Invalid column name '$1'."}),
        ({"^(?:no such table|unknown database): (?:main\.)?(.+)$", "208", "Invalid object name '$1'."}),
        ({"^near ""(.*)"": syntax error$", "102", "Incorrect syntax near '$1'."}),
        ({"^NOT NULL constraint failed: (\w+)\.(\w+)$", "515", "Cannot insert the value NULL into column '$2', table '$1'; column does not allow nulls."}),
        ({"^UNIQUE constraint failed: (.+)$", "2627", "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key ($1)."}),
        ({"^database is locked", "1222", "Lock request time out period exceeded."}),
        ({"^Conversion failed when converting date.*", "241", "$0"}),
        ({"^Conversion failed.*", "245", "$0"}),
        ({"^Error converting.*", "8114", "$0"}),
        ({"^String or binary data.*", "8152", "$0"})}

    ''' <summary>Turns a SQLite failure into the SQL Server error that the same mistake would give.</summary>
    Shared Function From(ex As Exception) As SqlError
        If TypeOf ex Is SqlError Then Return DirectCast(ex, SqlError)
        Dim msg = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last().Trim() ' Mono: "SQLite error\n<message>"
        For Each k In Known
            Dim m = Regex.Match(msg, k(0))
            If m.Success Then Return New SqlError(CInt(k(1)), m.Result(k(2)))
        Next
        Return New SqlError(50000, msg)
    End Function
End Class
