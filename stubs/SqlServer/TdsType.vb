' Stand-in for Microsoft SQL Server (see Program.vb): TDS TYPE_INFO and values. Maps the
' engine's T-SQL column types to the types on the wire (the nullable forms INTN, DECIMALN,
' DATETIMN, ...; INT4 and DATETIME for columns without NULLs), writes values in them, and reads
' the parameter types and values that System.Data.SqlClient sends in RPC calls. The types are
' those of the schema's columns and parameters and of the GetSchema query's result.
Imports System.Data.SqlTypes
Imports System.Globalization
Imports System.Numerics
Imports System.Text

Friend Enum TdsKind
    Int
    Dec
    DateTime
    Ansi
    Unicode
    Binary
End Enum

Friend Class TdsType
    Public Token As Byte
    Public Kind As TdsKind
    ''' <summary>Fixed types: bytes of the value. Character and binary types: the most bytes
    ''' (&amp;HFFFF for the (max) types sent as PLP). text: the four-byte maximum.</summary>
    Public Size As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public IsPlp As Boolean
    ''' <summary>text.</summary>
    Public IsLong As Boolean
    ''' <summary>Fixed-length token (INT4, DATETIME, ...): the value has no length byte.</summary>
    Public IsFixed As Boolean
    Public UserType As Integer
    Public TypeName As String = ""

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
            Case "decimal", "numeric"
                Dim t = Make(If(name = "decimal", CByte(&H6A), CByte(&H6C)), TdsKind.Dec, 0, name)
                t.Precision = If(col.Precision = 0, CByte(18), col.Precision)
                t.Scale = col.Scale
                If t.Scale > t.Precision Then t.Precision = t.Scale
                t.Size = DecimalLength(t.Precision)
                Return t
            Case "datetime" : Return Make(&H6F, TdsKind.DateTime, 8, name)
            Case "timestamp"
                Dim t = Make(&HAD, TdsKind.Binary, 8, "timestamp")
                t.UserType = 80
                Return t
            Case "text" : Return LongType(&H23, TdsKind.Ansi, name)
            Case "char", "varchar"
                If len <= 0 OrElse len > 8000 Then Return MaxType(&HA7, TdsKind.Ansi, "varchar")
                Return Make(If(name = "char", CByte(&HAF), CByte(&HA7)), TdsKind.Ansi, len, name)
            ' Any other type name, such as bit, float or date, becomes nvarchar here, whereas SQL
            ' Server sends each of those types in its own wire form.
            Case Else ' nvarchar, and anything else as text
                If len <= 0 OrElse len > 4000 Then Return MaxType(&HE7, TdsKind.Unicode, "nvarchar")
                Return Make(&HE7, TdsKind.Unicode, len * 2, "nvarchar")
        End Select
    End Function

    ''' <summary>The type for a column that holds no NULL: SqlClient reads a column whose
    ''' nullable flag is off in the fixed-length form (INT4, DATETIME, ...), as SQL
    ''' Server sends it; the other types stay as they are.</summary>
    Public Function NotNullable() As TdsType
        Dim fixedToken As Integer = 0
        Select Case Kind
            Case TdsKind.Int : fixedToken = If(Size = 1, &H30, If(Size = 2, &H34, If(Size = 4, &H38, &H7F)))
            Case TdsKind.DateTime : fixedToken = &H3D
        End Select
        If fixedToken <> 0 Then
            Token = CByte(fixedToken)
            IsFixed = True
        End If
        Return Me
    End Function

    Private Shared Function LongType(token As Byte, kind As TdsKind, name As String) As TdsType
        Dim t = Make(token, kind, &H7FFFFFFF, name)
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
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                t = Make(token, TdsKind.Dec, r.ReadByte(), "decimal")
                t.Precision = r.ReadByte()
                t.Scale = r.ReadByte()
            Case &H6F ' DATETIMN
                t = Make(token, TdsKind.DateTime, r.ReadByte(), "datetime")
            Case &HA7, &HAF, &HE7, &HAD ' BIGVARCHR, BIGCHAR, NVARCHAR, BIGBINARY
                Dim kind = If(token = &HA7 OrElse token = &HAF, TdsKind.Ansi, If(token = &HE7, TdsKind.Unicode, TdsKind.Binary))
                Dim name = If(token = &HA7, "varchar", If(token = &HAF, "char", If(token = &HE7, "nvarchar", "binary")))
                t = Make(token, kind, r.ReadUInt16(), name)
                t.IsPlp = (t.Size = &HFFFF)
                If t.HasCollation Then r.ReadBytes(5)
            Case &H23 ' TEXT
                t = Make(token, TdsKind.Ansi, r.ReadInt32(), "text")
                t.IsLong = True
                r.ReadBytes(5)
            Case Else
                ' Parameter types other than these raise NotSupportedException here, unlike SQL
                ' Server, which also accepts bit, float, money, date, datetime2, uniqueidentifier
                ' and the other types SqlClient can send.
                Throw New NotSupportedException("TDS parameter type 0x" & token.ToString("X2") & " is not supported")
        End Select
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

    ''' <summary>TYPE_INFO; text in COLMETADATA carries a table name.</summary>
    Public Sub WriteInfo(w As TdsWriter, inColMetadata As Boolean)
        w.WriteByte(Token)
        If IsFixed Then Return
        Select Case Kind
            Case TdsKind.Int, TdsKind.DateTime
                w.WriteByte(Size)
            Case TdsKind.Dec
                w.WriteByte(Size)
                w.WriteByte(Precision)
                w.WriteByte(Scale)
            Case Else ' character and binary
                If IsLong Then
                    w.WriteInt32(Size)
                Else
                    w.WriteUInt16(Size)
                End If
                ' Every character column and parameter carries the one fixed collation, whereas
                ' SQL Server sends the collation that each column actually has.
                If HasCollation Then w.WriteBytes(TdsWriter.Collation)
                If IsLong AndAlso inColMetadata Then
                    w.WriteByte(1)
                    ' text columns name a one-part table "t" here, whereas SQL Server sends the
                    ' real name of the column's table.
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
            Case TdsKind.Dec
                WriteDecimal(w, Convert.ToDecimal(value, CultureInfo.InvariantCulture))
            Case TdsKind.DateTime
                Dim d = ToDate(value)
                If Not IsFixed Then w.WriteByte(Size)
                Dim s As New SqlDateTime(d)
                w.WriteInt32(s.DayTicks)
                w.WriteInt32(s.TimeTicks)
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
                    ' The text pointer and timestamp are all zeros here, where SQL Server sends
                    ' the row's real text pointer and timestamp.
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
            If TypeOf value Is Long OrElse TypeOf value Is Integer Then
                Dim b = BitConverter.GetBytes(Convert.ToInt64(value))
                Array.Reverse(b)
                Return b
            End If
            Return TdsWriter.Ansi.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture))
        End If
        Dim s As String
        If TypeOf value Is Date Then
            s = FormatDate(DirectCast(value, Date))
        Else
            s = Convert.ToString(value, CultureInfo.InvariantCulture)
        End If
        Return If(Kind = TdsKind.Unicode, Encoding.Unicode.GetBytes(s), TdsWriter.Ansi.GetBytes(s))
    End Function

    Private Shared Function ToDate(value As Object) As Date
        If TypeOf value Is Date Then Return DirectCast(value, Date)
        If TypeOf value Is String Then Return Date.Parse(DirectCast(value, String), CultureInfo.InvariantCulture)
        Return Convert.ToDateTime(value, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Reads an RPC parameter's value: DBNull.Value for NULL, else the .NET value
    ''' (Byte, Short, Integer, Long, Decimal, DateTime, String, Byte()).</summary>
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
            Case TdsKind.Dec
                Dim positive = r.ReadByte() = 1
                Dim mag As New BigInteger(r.ReadBytes(n - 1), isUnsigned:=True, isBigEndian:=False)
                Return ToDecimal(mag, positive, Scale)
            Case TdsKind.DateTime
                Dim dayTicks = r.ReadInt32()
                Dim timeTicks = r.ReadInt32()
                Return New SqlDateTime(dayTicks, timeTicks).Value
        End Select
        Throw New NotSupportedException("TDS value of type " & TypeName)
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
