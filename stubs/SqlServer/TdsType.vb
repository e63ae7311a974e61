' Stand-in for Microsoft SQL Server (see Program.vb): TDS TYPE_INFO and values. Maps the
' engine's T-SQL column types to the types on the wire (always the nullable forms: INTN,
' BITN, DECIMALN, FLTN, MONEYN, DATETIMN, ...), writes values in them, and reads the
' parameter types and values that System.Data.SqlClient sends in RPC calls.
Imports System.Data.SqlTypes
Imports System.Globalization
Imports System.Numerics
Imports System.Text

Friend Enum TdsKind
    Int
    Bit
    Dec
    Flt
    Money
    DateTime
    [Date]
    Time
    DateTime2
    DateTimeOffset
    Ansi
    Unicode
    Binary
    Guid
End Enum

Friend Class TdsType
    Public Token As Byte
    Public Kind As TdsKind
    ''' <summary>Fixed types: bytes of the value. Character and binary types: the most bytes
    ''' (&amp;HFFFF for the (max) types sent as PLP). text/ntext/image: the four-byte maximum.</summary>
    Public Size As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public IsPlp As Boolean
    ''' <summary>text, ntext, image.</summary>
    Public IsLong As Boolean
    ''' <summary>Fixed-length token (INT4, FLT8, ...): the value has no length byte.</summary>
    Public IsFixed As Boolean
    Public UserType As Integer
    Public TypeName As String = ""

    Private Shared ReadOnly SqlBaseDate As New Date(1900, 1, 1)

    Private Shared Function Make(token As Byte, kind As TdsKind, size As Integer, typeName As String) As TdsType
        Return New TdsType With {.Token = token, .Kind = kind, .Size = size, .TypeName = typeName}
    End Function

    ''' <summary>The wire type for a column (or parameter) the engine declared.</summary>
    Public Shared Function FromColumn(col As SqlColumn) As TdsType
        Dim name = If(col.TypeName, "").Trim().ToLowerInvariant()
        Dim len = col.MaxLength
        Select Case name
            Case "int" : Return Make(&H26, TdsKind.Int, 4, name)
            Case "bigint" : Return Make(&H26, TdsKind.Int, 8, name)
            Case "smallint" : Return Make(&H26, TdsKind.Int, 2, name)
            Case "tinyint" : Return Make(&H26, TdsKind.Int, 1, name)
            Case "bit" : Return Make(&H68, TdsKind.Bit, 1, name)
            Case "decimal", "numeric"
                Dim t = Make(If(name = "decimal", CByte(&H6A), CByte(&H6C)), TdsKind.Dec, 0, name)
                t.Precision = If(col.Precision = 0, CByte(18), col.Precision)
                t.Scale = col.Scale
                If t.Scale > t.Precision Then t.Precision = t.Scale
                t.Size = DecimalLength(t.Precision)
                Return t
            Case "float" : Return Make(&H6D, TdsKind.Flt, 8, name)
            Case "real" : Return Make(&H6D, TdsKind.Flt, 4, name)
            Case "money" : Return Make(&H6E, TdsKind.Money, 8, name)
            Case "smallmoney" : Return Make(&H6E, TdsKind.Money, 4, name)
            Case "datetime" : Return Make(&H6F, TdsKind.DateTime, 8, name)
            Case "smalldatetime" : Return Make(&H6F, TdsKind.DateTime, 4, name)
            Case "date" : Return Make(&H28, TdsKind.Date, 3, name)
            Case "time"
                Dim t = Make(&H29, TdsKind.Time, 5, name)
                t.Scale = 7
                Return t
            Case "datetime2"
                Dim t = Make(&H2A, TdsKind.DateTime2, 8, name)
                t.Scale = 7
                Return t
            Case "uniqueidentifier" : Return Make(&H24, TdsKind.Guid, 16, name)
            Case "timestamp", "rowversion"
                Dim t = Make(&HAD, TdsKind.Binary, 8, "timestamp")
                t.UserType = 80
                Return t
            Case "text" : Return LongType(&H23, TdsKind.Ansi, name)
            Case "ntext" : Return LongType(&H63, TdsKind.Unicode, name)
            Case "image" : Return LongType(&H22, TdsKind.Binary, name)
            Case "char", "varchar"
                If len <= 0 OrElse len > 8000 Then Return MaxType(&HA7, TdsKind.Ansi, "varchar")
                Return Make(If(name = "char", CByte(&HAF), CByte(&HA7)), TdsKind.Ansi, len, name)
            Case "binary", "varbinary"
                If len <= 0 OrElse len > 8000 Then Return MaxType(&HA5, TdsKind.Binary, "varbinary")
                Return Make(If(name = "binary", CByte(&HAD), CByte(&HA5)), TdsKind.Binary, len, name)
            Case "nchar"
                If len <= 0 OrElse len > 4000 Then Return MaxType(&HE7, TdsKind.Unicode, "nvarchar")
                Return Make(&HEF, TdsKind.Unicode, len * 2, name)
            Case Else ' nvarchar, and anything else as text
                If len <= 0 OrElse len > 4000 Then Return MaxType(&HE7, TdsKind.Unicode, "nvarchar")
                Return Make(&HE7, TdsKind.Unicode, len * 2, "nvarchar")
        End Select
    End Function

    ''' <summary>The type for a column that holds no NULL: SqlClient reads a column whose
    ''' nullable flag is off in the fixed-length form (INT4, FLT8, DATETIME, ...), as SQL
    ''' Server sends it; the other types stay as they are.</summary>
    Public Function NotNullable() As TdsType
        Dim fixedToken As Integer = 0
        Select Case Kind
            Case TdsKind.Int : fixedToken = If(Size = 1, &H30, If(Size = 2, &H34, If(Size = 4, &H38, &H7F)))
            Case TdsKind.Bit : fixedToken = &H32
            Case TdsKind.Flt : fixedToken = If(Size = 4, &H3B, &H3E)
            Case TdsKind.Money : fixedToken = If(Size = 4, &H7A, &H3C)
            Case TdsKind.DateTime : fixedToken = If(Size = 4, &H3A, &H3D)
        End Select
        If fixedToken <> 0 Then
            Token = CByte(fixedToken)
            IsFixed = True
        End If
        Return Me
    End Function

    Private Shared Function LongType(token As Byte, kind As TdsKind, name As String) As TdsType
        Dim t = Make(token, kind, If(token = &H63, &H7FFFFFFE, &H7FFFFFFF), name)
        t.IsLong = True
        Return t
    End Function

    Private Shared Function MaxType(token As Byte, kind As TdsKind, name As String) As TdsType
        Dim t = Make(token, kind, &HFFFF, name)
        t.IsPlp = True
        Return t
    End Function

    Private Shared Function DecimalLength(precision As Integer) As Integer
        If precision <= 9 Then Return 5
        If precision <= 19 Then Return 9
        If precision <= 28 Then Return 13
        Return 17
    End Function

    Private ReadOnly Property HasCollation As Boolean
        Get
            Return Kind = TdsKind.Ansi OrElse Kind = TdsKind.Unicode
        End Get
    End Property

    ''' <summary>Reads a TYPE_INFO as SqlClient sends it for an RPC parameter.</summary>
    Public Shared Function Read(r As TdsReader) As TdsType
        Dim token = r.ReadByte()
        Dim t As TdsType
        Select Case token
            Case &H26 ' INTN
                Dim len = r.ReadByte()
                t = Make(token, TdsKind.Int, len, If(len = 1, "tinyint", If(len = 2, "smallint", If(len = 8, "bigint", "int"))))
            Case &H30 : t = Fixed(token, TdsKind.Int, 1, "tinyint")
            Case &H34 : t = Fixed(token, TdsKind.Int, 2, "smallint")
            Case &H38 : t = Fixed(token, TdsKind.Int, 4, "int")
            Case &H7F : t = Fixed(token, TdsKind.Int, 8, "bigint")
            Case &H68 ' BITN
                t = Make(token, TdsKind.Bit, r.ReadByte(), "bit")
            Case &H32 : t = Fixed(token, TdsKind.Bit, 1, "bit")
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                t = Make(token, TdsKind.Dec, r.ReadByte(), "decimal")
                t.Precision = r.ReadByte()
                t.Scale = r.ReadByte()
            Case &H6D ' FLTN
                Dim len = r.ReadByte()
                t = Make(token, TdsKind.Flt, len, If(len = 4, "real", "float"))
            Case &H3B : t = Fixed(token, TdsKind.Flt, 4, "real")
            Case &H3E : t = Fixed(token, TdsKind.Flt, 8, "float")
            Case &H6E ' MONEYN
                Dim len = r.ReadByte()
                t = Make(token, TdsKind.Money, len, If(len = 4, "smallmoney", "money"))
            Case &H3C : t = Fixed(token, TdsKind.Money, 8, "money")
            Case &H7A : t = Fixed(token, TdsKind.Money, 4, "smallmoney")
            Case &H6F ' DATETIMN
                Dim len = r.ReadByte()
                t = Make(token, TdsKind.DateTime, len, If(len = 4, "smalldatetime", "datetime"))
            Case &H3D : t = Fixed(token, TdsKind.DateTime, 8, "datetime")
            Case &H3A : t = Fixed(token, TdsKind.DateTime, 4, "smalldatetime")
            Case &H28 : t = Make(token, TdsKind.Date, 3, "date")
            Case &H29, &H2A, &H2B ' TIMEN, DATETIME2N, DATETIMEOFFSETN
                Dim kind = If(token = &H29, TdsKind.Time, If(token = &H2A, TdsKind.DateTime2, TdsKind.DateTimeOffset))
                t = Make(token, kind, 0, If(token = &H29, "time", If(token = &H2A, "datetime2", "datetimeoffset")))
                t.Scale = r.ReadByte()
            Case &H24 ' GUID
                t = Make(token, TdsKind.Guid, r.ReadByte(), "uniqueidentifier")
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD ' BIGVARCHR, BIGCHAR, NVARCHAR, NCHAR, BIGVARBIN, BIGBINARY
                Dim kind = If(token = &HA7 OrElse token = &HAF, TdsKind.Ansi, If(token = &HE7 OrElse token = &HEF, TdsKind.Unicode, TdsKind.Binary))
                Dim name = If(token = &HA7, "varchar", If(token = &HAF, "char", If(token = &HE7, "nvarchar", If(token = &HEF, "nchar", If(token = &HA5, "varbinary", "binary")))))
                t = Make(token, kind, r.ReadUInt16(), name)
                t.IsPlp = (t.Size = &HFFFF)
                If t.HasCollation Then r.ReadBytes(5)
            Case &H23, &H63, &H22 ' TEXT, NTEXT, IMAGE
                t = Make(token, If(token = &H23, TdsKind.Ansi, If(token = &H63, TdsKind.Unicode, TdsKind.Binary)), r.ReadInt32(),
                         If(token = &H23, "text", If(token = &H63, "ntext", "image")))
                t.IsLong = True
                If t.HasCollation Then r.ReadBytes(5)
            Case Else
                Throw New NotSupportedException("TDS parameter type 0x" & token.ToString("X2") & " is not supported")
        End Select
        Return t
    End Function

    Private Shared Function Fixed(token As Byte, kind As TdsKind, size As Integer, name As String) As TdsType
        Dim t = Make(token, kind, size, name)
        t.IsFixed = True
        Return t
    End Function

    ''' <summary>The declared type as the engine's SqlColumn.</summary>
    Public Function ToColumn() As SqlColumn
        Dim c As New SqlColumn With {.TypeName = TypeName, .Precision = Precision, .Scale = Scale}
        Select Case Kind
            Case TdsKind.Ansi, TdsKind.Binary
                c.MaxLength = If(IsPlp OrElse IsLong, -1, Size)
            Case TdsKind.Unicode
                c.MaxLength = If(IsPlp OrElse IsLong, -1, Size \ 2)
            Case Else
                c.MaxLength = Size
        End Select
        Return c
    End Function

    ''' <summary>TYPE_INFO; text/ntext/image in COLMETADATA carry a table name.</summary>
    Public Sub WriteInfo(w As TdsWriter, inColMetadata As Boolean)
        w.WriteByte(Token)
        If IsFixed Then Return
        Select Case Kind
            Case TdsKind.Int, TdsKind.Bit, TdsKind.Flt, TdsKind.Money, TdsKind.DateTime, TdsKind.Guid
                w.WriteByte(Size)
            Case TdsKind.Dec
                w.WriteByte(Size)
                w.WriteByte(Precision)
                w.WriteByte(Scale)
            Case TdsKind.Date
            Case TdsKind.Time, TdsKind.DateTime2, TdsKind.DateTimeOffset
                w.WriteByte(Scale)
            Case Else ' character and binary
                If IsLong Then
                    w.WriteInt32(Size)
                Else
                    w.WriteUInt16(Size)
                End If
                If HasCollation Then w.WriteBytes(TdsWriter.Collation)
                If IsLong AndAlso inColMetadata Then
                    w.WriteByte(1)
                    w.WriteUSVarChar("t")
                End If
        End Select
    End Sub

    ''' <summary>Writes a value (DBNull.Value or Nothing for NULL) as a ROW or RETURNVALUE holds it.</summary>
    Public Sub WriteValue(w As TdsWriter, value As Object)
        If value Is Nothing OrElse TypeOf value Is DBNull Then
            If IsPlp Then
                w.WriteUInt64(&HFFFFFFFFFFFFFFFFUL)
            ElseIf IsLong Then
                w.WriteByte(0)
            ElseIf Kind = TdsKind.Ansi OrElse Kind = TdsKind.Unicode OrElse Kind = TdsKind.Binary Then
                w.WriteUInt16(&HFFFF)
            Else
                w.WriteByte(0)
            End If
            Return
        End If
        Select Case Kind
            Case TdsKind.Int
                Dim b = BitConverter.GetBytes(Convert.ToInt64(value, CultureInfo.InvariantCulture))
                If Not IsFixed Then w.WriteByte(Size)
                For i = 0 To Size - 1
                    w.WriteByte(b(i))
                Next
            Case TdsKind.Bit
                If Not IsFixed Then w.WriteByte(1)
                w.WriteByte(If(ToBool(value), 1, 0))
            Case TdsKind.Dec
                WriteDecimal(w, Convert.ToDecimal(value, CultureInfo.InvariantCulture))
            Case TdsKind.Flt
                If Not IsFixed Then w.WriteByte(Size)
                If Size = 4 Then
                    w.WriteBytes(BitConverter.GetBytes(Convert.ToSingle(value, CultureInfo.InvariantCulture)))
                Else
                    w.WriteBytes(BitConverter.GetBytes(Convert.ToDouble(value, CultureInfo.InvariantCulture)))
                End If
            Case TdsKind.Money
                Dim m = CLng(Decimal.Round(Convert.ToDecimal(value, CultureInfo.InvariantCulture) * 10000D, MidpointRounding.AwayFromZero))
                If Not IsFixed Then w.WriteByte(Size)
                If Size = 4 Then
                    w.WriteInt32(CInt(m))
                Else
                    w.WriteInt32(CInt(m >> 32))
                    w.WriteUInt32(CUInt(m And &HFFFFFFFFL))
                End If
            Case TdsKind.DateTime
                Dim d = ToDate(value)
                If Not IsFixed Then w.WriteByte(Size)
                If Size = 4 Then
                    Dim minutes = CInt(Math.Round(d.TimeOfDay.TotalSeconds / 60.0, MidpointRounding.AwayFromZero))
                    Dim days = CInt((d.Date - SqlBaseDate).TotalDays)
                    If minutes >= 1440 Then
                        minutes -= 1440
                        days += 1
                    End If
                    w.WriteUInt16(days)
                    w.WriteUInt16(minutes)
                Else
                    Dim s As New SqlDateTime(d)
                    w.WriteInt32(s.DayTicks)
                    w.WriteInt32(s.TimeTicks)
                End If
            Case TdsKind.Date
                w.WriteByte(3)
                w.WriteUnsigned(CULng(ToDate(value).Date.Ticks \ TimeSpan.TicksPerDay), 3)
            Case TdsKind.Time
                Dim ts = If(TypeOf value Is TimeSpan, DirectCast(value, TimeSpan), ToDate(value).TimeOfDay)
                w.WriteByte(5)
                w.WriteUnsigned(CULng(ts.Ticks), 5)
            Case TdsKind.DateTime2
                Dim d = ToDate(value)
                w.WriteByte(8)
                w.WriteUnsigned(CULng(d.TimeOfDay.Ticks), 5)
                w.WriteUnsigned(CULng(d.Date.Ticks \ TimeSpan.TicksPerDay), 3)
            Case TdsKind.Guid
                w.WriteByte(16)
                w.WriteBytes(ToGuid(value).ToByteArray())
            Case Else
                Dim bytes = ToBytes(value)
                If IsPlp Then
                    w.WriteUInt64(CULng(bytes.Length))
                    If bytes.Length > 0 Then
                        w.WriteInt32(bytes.Length)
                        w.WriteBytes(bytes)
                    End If
                    w.WriteInt32(0)
                ElseIf IsLong Then
                    w.WriteByte(16)
                    w.WriteBytes(New Byte(15) {})   ' text pointer
                    w.WriteBytes(New Byte(7) {})    ' timestamp
                    w.WriteInt32(bytes.Length)
                    w.WriteBytes(bytes)
                Else
                    If bytes.Length > 8000 Then Array.Resize(bytes, 8000)
                    w.WriteUInt16(bytes.Length)
                    w.WriteBytes(bytes)
                End If
        End Select
    End Sub

    ''' <summary>DECIMALN/NUMERICN value rescaled to this type's scale.</summary>
    Private Sub WriteDecimal(w As TdsWriter, d As Decimal)
        If Scale <= 28 Then d = Decimal.Round(d, Scale, MidpointRounding.AwayFromZero)
        Dim bits = Decimal.GetBits(d)
        Dim mag = (New BigInteger(CUInt(bits(2))) << 64) Or (New BigInteger(CUInt(bits(1))) << 32) Or New BigInteger(CUInt(bits(0)))
        Dim s = (bits(3) >> 16) And &HFF
        If Scale > s Then mag *= BigInteger.Pow(10, Scale - s)
        Dim magBytes = mag.ToByteArray(isUnsigned:=True, isBigEndian:=False)
        Dim len = Size
        If magBytes.Length > len - 1 Then len = 17
        w.WriteByte(len)
        w.WriteByte(If(bits(3) < 0 AndAlso Not mag.IsZero, 0, 1))
        Dim body(len - 2) As Byte
        Array.Copy(magBytes, body, Math.Min(magBytes.Length, body.Length))
        w.WriteBytes(body)
    End Sub

    Private Function ToBytes(value As Object) As Byte()
        If TypeOf value Is Byte() Then
            Dim b = DirectCast(value, Byte())
            If Kind = TdsKind.Binary Then Return b
            value = If(Kind = TdsKind.Unicode, Encoding.Unicode.GetString(b), TdsWriter.Ansi.GetString(b))
        End If
        If Kind = TdsKind.Binary Then
            If TypeOf value Is Guid Then Return DirectCast(value, Guid).ToByteArray()
            If TypeOf value Is Long OrElse TypeOf value Is Integer Then
                Dim b = BitConverter.GetBytes(Convert.ToInt64(value))
                Array.Reverse(b)
                Return b
            End If
            Return TdsWriter.Ansi.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture))
        End If
        Dim s As String
        If TypeOf value Is Date Then
            s = DirectCast(value, Date).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        Else
            s = Convert.ToString(value, CultureInfo.InvariantCulture)
        End If
        Return If(Kind = TdsKind.Unicode, Encoding.Unicode.GetBytes(s), TdsWriter.Ansi.GetBytes(s))
    End Function

    Private Shared Function ToBool(value As Object) As Boolean
        If TypeOf value Is Boolean Then Return DirectCast(value, Boolean)
        If TypeOf value Is String Then
            Dim s = DirectCast(value, String).Trim()
            Return Not (s = "" OrElse s = "0" OrElse s.Equals("false", StringComparison.OrdinalIgnoreCase))
        End If
        Return Convert.ToDecimal(value, CultureInfo.InvariantCulture) <> 0D
    End Function

    Private Shared Function ToDate(value As Object) As Date
        If TypeOf value Is Date Then Return DirectCast(value, Date)
        If TypeOf value Is DateTimeOffset Then Return DirectCast(value, DateTimeOffset).DateTime
        If TypeOf value Is String Then Return Date.Parse(DirectCast(value, String), CultureInfo.InvariantCulture)
        Return Convert.ToDateTime(value, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ToGuid(value As Object) As Guid
        If TypeOf value Is Guid Then Return DirectCast(value, Guid)
        If TypeOf value Is Byte() Then Return New Guid(DirectCast(value, Byte()))
        Return Guid.Parse(Convert.ToString(value, CultureInfo.InvariantCulture))
    End Function

    ''' <summary>Reads an RPC parameter's value: DBNull.Value for NULL, else the .NET value
    ''' (Byte, Short, Integer, Long, Boolean, Decimal, Single, Double, DateTime, TimeSpan,
    ''' DateTimeOffset, String, Byte(), Guid).</summary>
    Public Function ReadValue(r As TdsReader) As Object
        If IsPlp Then
            Dim total = r.ReadUInt64()
            If total = &HFFFFFFFFFFFFFFFFUL Then Return DBNull.Value
            Dim ms As New IO.MemoryStream()
            Do
                Dim chunk = r.ReadInt32()
                If chunk = 0 Then Exit Do
                ms.Write(r.ReadBytes(chunk), 0, chunk)
            Loop
            Return FromBytes(ms.ToArray())
        End If
        If IsLong Then
            Dim len = r.ReadInt32()
            If len = -1 Then Return DBNull.Value
            Return FromBytes(r.ReadBytes(len))
        End If
        If Kind = TdsKind.Ansi OrElse Kind = TdsKind.Unicode OrElse Kind = TdsKind.Binary Then
            Dim len = r.ReadUInt16()
            If len = &HFFFF Then Return DBNull.Value
            Return FromBytes(r.ReadBytes(len))
        End If
        Dim n = If(IsFixed, Size, CInt(r.ReadByte()))
        If n = 0 Then Return DBNull.Value
        Select Case Kind
            Case TdsKind.Int
                Dim b = r.ReadBytes(n)
                Select Case n
                    Case 1 : Return b(0)
                    Case 2 : Return BitConverter.ToInt16(b, 0)
                    Case 4 : Return BitConverter.ToInt32(b, 0)
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case TdsKind.Bit
                Return r.ReadUnsigned(n) <> 0UL
            Case TdsKind.Dec
                Dim positive = r.ReadByte() = 1
                Dim mag As New BigInteger(r.ReadBytes(n - 1), isUnsigned:=True, isBigEndian:=False)
                Return ToDecimal(mag, positive, Scale)
            Case TdsKind.Flt
                Dim b = r.ReadBytes(n)
                If n = 4 Then Return BitConverter.ToSingle(b, 0)
                Return BitConverter.ToDouble(b, 0)
            Case TdsKind.Money
                If n = 4 Then Return CDec(r.ReadInt32()) / 10000D
                Dim hi = CLng(r.ReadInt32())
                Dim lo = CLng(r.ReadUInt32())
                Return CDec((hi << 32) Or lo) / 10000D
            Case TdsKind.DateTime
                If n = 4 Then
                    Dim days = r.ReadUInt16()
                    Dim minutes = r.ReadUInt16()
                    Return SqlBaseDate.AddDays(days).AddMinutes(minutes)
                End If
                Dim dayTicks = r.ReadInt32()
                Dim timeTicks = r.ReadInt32()
                Return New SqlDateTime(dayTicks, timeTicks).Value
            Case TdsKind.Date
                Return New Date(CLng(r.ReadUnsigned(3)) * TimeSpan.TicksPerDay)
            Case TdsKind.Time
                Return New TimeSpan(TimeTicks(r.ReadUnsigned(n), Scale))
            Case TdsKind.DateTime2
                Dim time = TimeTicks(r.ReadUnsigned(n - 3), Scale)
                Return New Date(CLng(r.ReadUnsigned(3)) * TimeSpan.TicksPerDay + time)
            Case TdsKind.DateTimeOffset
                Dim time = TimeTicks(r.ReadUnsigned(n - 5), Scale)
                Dim utc = New Date(CLng(r.ReadUnsigned(3)) * TimeSpan.TicksPerDay + time)
                Dim offset = TimeSpan.FromMinutes(BitConverter.ToInt16(r.ReadBytes(2), 0))
                Return New DateTimeOffset(utc.Add(offset), offset)
            Case TdsKind.Guid
                Return New Guid(r.ReadBytes(n))
        End Select
        Throw New NotSupportedException("TDS value of type " & TypeName)
    End Function

    Private Shared Function TimeTicks(units As ULong, scale As Integer) As Long
        Return CLng(units) * CLng(Math.Pow(10, 7 - scale))
    End Function

    Private Function FromBytes(b As Byte()) As Object
        Select Case Kind
            Case TdsKind.Ansi : Return TdsWriter.Ansi.GetString(b)
            Case TdsKind.Unicode : Return Encoding.Unicode.GetString(b)
            Case Else : Return b
        End Select
    End Function

    Private Shared Function ToDecimal(mag As BigInteger, positive As Boolean, scale As Integer) As Decimal
        Dim digits = mag.ToString(CultureInfo.InvariantCulture).PadLeft(scale + 1, "0"c)
        Dim text = If(scale > 0, digits.Substring(0, digits.Length - scale) & "." & digits.Substring(digits.Length - scale), digits)
        Dim d = Decimal.Parse(text, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
        Return If(positive, d, -d)
    End Function
End Class
