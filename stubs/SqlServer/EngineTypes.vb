' Stand-in for Microsoft SQL Server (see Program.vb): T-SQL data types as the engine keeps them
' in SQLite, and the conversions between client values, stored values and result values.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>An error as SQL Server reports it; stops the batch.</summary>
Public Class SqlServerError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>A T-SQL type: lower-case name, length (characters or bytes, -1 for max), precision, scale.</summary>
Public Class TsType
    Public Name As String
    Public Length As Integer
    Public Precision As Integer
    Public Scale As Integer

    Public Sub New(name As String, Optional length As Integer = 0, Optional precision As Integer = 0, Optional scale As Integer = 0)
        Me.Name = name
        Me.Length = length
        Me.Precision = precision
        Me.Scale = scale
    End Sub

    Public Shared ReadOnly Int As New TsType("int", 4, 10, 0)
    Public Shared ReadOnly BigInt As New TsType("bigint", 8, 19, 0)
    Public Shared ReadOnly DateTime As New TsType("datetime", 8, 23, 3)
    Public Shared ReadOnly Numeric380 As New TsType("numeric", 17, 38, 0)
    Public Shared ReadOnly NullType As New TsType("null", 4, 10, 0)

    Public ReadOnly Property IsString As Boolean
        Get
            Select Case Name
                Case "char", "varchar", "nvarchar", "text"
                    Return True
            End Select
            Return False
        End Get
    End Property
    Public ReadOnly Property IsUnicode As Boolean
        Get
            Return Name = "nvarchar"
        End Get
    End Property
    Public ReadOnly Property IsFixedChar As Boolean
        Get
            Return Name = "char"
        End Get
    End Property
    Public ReadOnly Property IsInteger As Boolean
        Get
            Select Case Name
                Case "int", "bigint", "smallint", "tinyint"
                    Return True
            End Select
            Return False
        End Get
    End Property
    Public ReadOnly Property IsExact As Boolean
        Get
            Return Name = "decimal" OrElse Name = "numeric"
        End Get
    End Property
    Public ReadOnly Property IsNumeric As Boolean
        Get
            Return IsInteger OrElse IsExact OrElse Name = "null"
        End Get
    End Property
    Public ReadOnly Property IsDate As Boolean
        Get
            Return Name = "datetime"
        End Get
    End Property
    Public ReadOnly Property IsBinary As Boolean
        Get
            Return Name = "binary" OrElse Name = "timestamp"
        End Get
    End Property

    ''' <summary>Precision and scale when the type takes part in decimal arithmetic.</summary>
    Public Function AsDecimal() As (P As Integer, S As Integer)
        Select Case Name
            Case "int" : Return (10, 0)
            Case "bigint" : Return (19, 0)
            Case "smallint" : Return (5, 0)
            Case "tinyint" : Return (3, 0)
            Case "decimal", "numeric" : Return (Precision, Scale)
            Case Else : Return (18, 0)
        End Select
    End Function

    ''' <summary>The SQLite column declaration (affinity and collation).</summary>
    Public Function SqliteDecl() As String
        If IsInteger Then Return "INT"
        ' Decimal and numeric values are kept as SQLite REAL, a double with about 15 to 17
        ' significant digits. SQL Server stores them exactly up to 38 digits, so long values lose
        ' their last digits here.
        If IsExact Then Return "REAL"
        If IsBinary Then Return "BLOB"
        If IsDate Then Return "TEXT"
        If IsString Then Return "TEXT COLLATE SQLSRV"
        Return "TEXT"
    End Function

    Public Overrides Function ToString() As String
        Select Case Name
            Case "char", "varchar", "nvarchar", "binary"
                Return Name & "(" & If(Length < 0, "max", Length.ToString(CultureInfo.InvariantCulture)) & ")"
            Case "decimal", "numeric"
                Return Name & "(" & Precision & "," & Scale & ")"
        End Select
        Return Name
    End Function

    Private Shared ReadOnly _parsed As New Dictionary(Of String, TsType)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>Reads the form ToString writes ("decimal(18,2)", "varchar(max)", "int").</summary>
    Public Shared Function Parse(text As String) As TsType
        SyncLock _parsed
            Dim t As TsType = Nothing
            If _parsed.TryGetValue(text, t) Then Return t
            Dim m = Regex.Match(text.Trim(), "^(\w+)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?$")
            Dim name = m.Groups(1).Value.ToLowerInvariant()
            Dim a = m.Groups(2).Value
            Dim b = m.Groups(3).Value
            Dim n As Integer = 0
            If a <> "" Then n = If(a.Equals("max", StringComparison.OrdinalIgnoreCase), -1, Integer.Parse(a, CultureInfo.InvariantCulture))
            Dim s As Integer = If(b <> "", Integer.Parse(b, CultureInfo.InvariantCulture), 0)
            t = Make(name, n, s, a <> "")
            _parsed(text) = t
            Return t
        End SyncLock
    End Function

    ''' <summary>A type from its name and the numbers written after it (given = whether any were).</summary>
    Public Shared Function Make(name As String, n As Integer, s As Integer, given As Boolean, Optional inCast As Boolean = False) As TsType
        name = name.ToLowerInvariant()
        Select Case name
            Case "int", "integer" : Return New TsType("int", 4, 10, 0)
            Case "bigint" : Return New TsType("bigint", 8, 19, 0)
            Case "smallint" : Return New TsType("smallint", 2, 5, 0)
            Case "tinyint" : Return New TsType("tinyint", 1, 3, 0)
            Case "decimal", "numeric", "dec"
                If name = "dec" Then name = "decimal"
                ' Every decimal gets length 17 here, and ToColumn reports that as its size. SQL
                ' Server's storage follows the precision: 5 bytes up to precision 9, and 17 only
                ' from 29 to 38.
                Return New TsType(name, 17, If(given, n, 18), If(given, s, 0))
            Case "datetime" : Return New TsType("datetime", 8, 23, 3)
            Case "char", "varchar", "nvarchar"
                ' no length: 30 in CAST, 1 in declarations
                Return New TsType(name, If(given, n, If(inCast, 30, 1)))
            Case "text" : Return New TsType("text", Integer.MaxValue)
            Case "timestamp" : Return New TsType("timestamp", 8)
            Case Else
                ' Types not listed here, such as bit, float, money, date, varbinary and also
                ' binary, give error 2715, though SQL Server knows them.
                Throw New SqlServerError(2715, "Column, parameter, or variable: Cannot find data type " & name & ".")
        End Select
    End Function

    ''' <summary>A ScriptDom data type reference as a TsType.</summary>
    Public Shared Function FromReference(r As DataTypeReference, Optional inCast As Boolean = False) As TsType
        Dim name = r.Name.BaseIdentifier.Value
        Dim n As Integer = 0, s As Integer = 0, given As Boolean = False
        Dim p = TryCast(r, ParameterizedDataTypeReference)
        If p IsNot Nothing AndAlso p.Parameters.Count > 0 Then
            given = True
            If TypeOf p.Parameters(0) Is MaxLiteral Then
                n = -1
            Else
                n = Integer.Parse(p.Parameters(0).Value, CultureInfo.InvariantCulture)
            End If
            If p.Parameters.Count > 1 Then s = Integer.Parse(p.Parameters(1).Value, CultureInfo.InvariantCulture)
        End If
        Return Make(name, n, s, given, inCast)
    End Function

    ''' <summary>The contract's column description of this type.</summary>
    Public Function ToColumn(colName As String, nullable As Boolean) As SqlColumn
        Dim c As New SqlColumn With {.Name = colName, .Nullable = nullable}
        Dim t = If(Name = "null", Int, Me)
        c.TypeName = t.Name
        c.MaxLength = t.Length
        c.Precision = CByte(Math.Min(t.Precision, 38))
        c.Scale = CByte(Math.Min(t.Scale, 38))
        Return c
    End Function

    ''' <summary>A client-side declared type (SqlColumn of a parameter) as a TsType.</summary>
    Public Shared Function FromColumn(c As SqlColumn) As TsType
        Dim name = If(c.TypeName, "nvarchar").ToLowerInvariant()
        Select Case name
            Case "decimal", "numeric"
                Return New TsType(name, 17, If(c.Precision = 0, 38, CInt(c.Precision)), c.Scale)
            Case "char", "varchar", "nvarchar", "binary"
                Return New TsType(name, If(c.MaxLength = 0, 4000, c.MaxLength))
            Case Else
                Return Make(name, 0, 0, False)
        End Select
    End Function
End Class

''' <summary>Conversions: client (.NET) values and SQLite stored values.</summary>
Public Module Conv
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"

    Public Function FormatDate(d As Date) As String
        Return d.ToString(DateFormat, Inv)
    End Function

    Private ReadOnly DateFormats As String() = {
        DateFormat, "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
        "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.fff",
        "MM/dd/yyyy", "M/d/yyyy", "MM/dd/yyyy HH:mm:ss", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt", "MMM d yyyy h:mmtt", "MMM d yyyy"}

    Public Function ParseDate(s As String, ByRef d As Date) As Boolean
        Dim t = Regex.Replace(s.Trim(), "\s+", " ")
        If Date.TryParseExact(t, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
        ' This falls back to any form the invariant culture reads. SET DATEFORMAT and the session
        ' language, which decide how SQL Server reads a form like 01/02/2024, are not consulted.
        Return Date.TryParse(t, Inv, DateTimeStyles.AllowWhiteSpaces, d)
    End Function

    Private Function ConversionError(value As Object, target As TsType) As SqlServerError
        Dim src = If(TypeOf value Is String, "varchar", "numeric")
        If target.IsDate Then
            Return New SqlServerError(241, "Conversion failed when converting date and/or time from character string.")
        ElseIf target.IsExact Then
            Return New SqlServerError(8114, "Error converting data type " & src & " to numeric.")
        Else
            Return New SqlServerError(245, "Conversion failed when converting the " & src & " value '" & Convert.ToString(value, Inv) & "' to data type " & target.Name & ".")
        End If
    End Function

    ''' <summary>
    ''' A value (client .NET value or stored SQLite value) converted to how the engine stores the
    ''' target type: Long for integer types, Double for decimal, String for character and
    ''' date types, Byte() for binary. src is the value's T-SQL type when known (for formatting a
    ''' decimal's scale or a date); store = the value goes into a column (too long a string is an
    ''' error there, CAST truncates).
    ''' </summary>
    Public Function ToStorage(value As Object, target As TsType, Optional src As TsType = Nothing, Optional store As Boolean = False, Optional tableAndColumn As String = Nothing) As Object
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
        If target.Name = "null" Then Return value
        If target.IsInteger Then
            Dim d As Decimal
            Select Case True
                Case TypeOf value Is String
                    Dim s = CStr(value).Trim()
                    If s = "" Then
                        d = 0D
                    ElseIf Not Decimal.TryParse(s, NumberStyles.AllowLeadingSign, Inv, d) Then
                        Throw ConversionError(value, target)
                    End If
                ' A datetime becomes its day count since 1900-01-01 and is then cut down to whole
                ' days. SQL Server rounds instead, so there a time from noon on gives the next
                ' day.
                Case TypeOf value Is Date : d = CDec(CDate(value).ToOADate() - 2)
                Case TypeOf value Is Byte() : Return BytesToLong(CType(value, Byte()))
                Case Else
                    Try
                        d = Convert.ToDecimal(value, Inv)
                    Catch ex As Exception
                        Throw ConversionError(value, target)
                    End Try
            End Select
            d = Decimal.Truncate(d)
            Dim min As Decimal, max As Decimal
            Select Case target.Name
                Case "int" : min = Integer.MinValue : max = Integer.MaxValue
                Case "smallint" : min = Short.MinValue : max = Short.MaxValue
                Case "tinyint" : min = 0 : max = 255
                Case Else : min = Long.MinValue : max = Long.MaxValue
            End Select
            If d < min OrElse d > max Then Throw New SqlServerError(8115, "Arithmetic overflow error converting expression to data type " & target.Name & ".")
            Return CLng(d)
        End If
        If target.IsExact Then
            Dim d As Decimal
            Select Case True
                Case TypeOf value Is String
                    Dim s = CStr(value).Trim()
                    ' NumberStyles.Float also accepts an exponent such as 1e5, which SQL Server
                    ' refuses when converting character data to decimal.
                    If Not Decimal.TryParse(s, NumberStyles.Float, Inv, d) Then Throw ConversionError(value, target)
                Case TypeOf value Is Double, TypeOf value Is Single
                    Dim f = Convert.ToDouble(value, Inv)
                    If Double.IsNaN(f) OrElse Double.IsInfinity(f) Then Throw ConversionError(value, target)
                    d = CDec(f)
                Case Else
                    Try
                        d = Convert.ToDecimal(value, Inv)
                    Catch ex As Exception
                        Throw ConversionError(value, target)
                    End Try
            End Select
            d = Math.Round(d, Math.Min(target.Scale, 28), MidpointRounding.AwayFromZero)
            ' Precision 29 to 38 is not checked here because Decimal holds only about 28 digits.
            ' SQL Server raises 8115 there too, once the integer digits exceed precision minus
            ' scale.
            If target.Precision > 0 AndAlso target.Precision < 29 Then
                Dim limit = CDec(Math.Pow(10, target.Precision - target.Scale))
                If Math.Abs(d) >= limit Then Throw New SqlServerError(8115, "Arithmetic overflow error converting numeric to data type numeric.")
            End If
            Return CDbl(d)
        End If
        ' No range check is made for datetime, so dates before 1753 are accepted here, where SQL
        ' Server rejects them with an out-of-range error.
        If target.IsDate Then
            Dim d As Date
            Select Case True
                Case TypeOf value Is Date : d = CDate(value)
                Case TypeOf value Is String
                    If Not ParseDate(CStr(value), d) Then Throw ConversionError(value, target)
                Case TypeOf value Is Long, TypeOf value Is Integer, TypeOf value Is Double, TypeOf value Is Decimal
                    d = New Date(1900, 1, 1).AddDays(Convert.ToDouble(value, Inv))
                Case Else : Throw ConversionError(value, target)
            End Select
            ' datetime keeps 1/300 s; milliseconds are enough here
            Return FormatDate(New Date(d.Ticks - d.Ticks Mod TimeSpan.TicksPerMillisecond))
        End If
        If target.IsBinary Then
            Select Case True
                ' Bytes keep their own length here. SQL Server pads a binary(n) value with zero
                ' bytes or truncates it to n.
                Case TypeOf value Is Byte() : Return value
                ' Text becomes its UTF-8 bytes here. SQL Server gives the bytes of the string's
                ' own encoding: code-page bytes for varchar and UTF-16 for nvarchar.
                Case TypeOf value Is String : Return Encoding.UTF8.GetBytes(CStr(value))
                Case TypeOf value Is Long : Return BitConverter.GetBytes(CLng(value)).Reverse().ToArray()
                Case Else : Return Encoding.UTF8.GetBytes(Convert.ToString(value, Inv))
            End Select
        End If
        ' character types
        Dim text As String = ValueToText(value, src)
        If target.Length > 0 AndAlso text.Length > target.Length Then
            If store Then
                If text.TrimEnd(" "c).Length > target.Length Then
                    Dim where = If(tableAndColumn, "|").Split("|"c)
                    Throw New SqlServerError(2628, "String or binary data would be truncated in table '" & where(0) & "', column '" & where(1) & "'. Truncated value: '" & text.Substring(0, target.Length) & "'.")
                End If
            End If
            text = text.Substring(0, target.Length)
        End If
        If target.IsFixedChar AndAlso target.Length > 0 AndAlso text.Length < target.Length Then text = text.PadRight(target.Length)
        Return text
    End Function

    Private Function BytesToLong(b As Byte()) As Long
        Dim r As Long = 0
        For Each x In b
            r = (r << 8) Or x
        Next
        Return r
    End Function

    ''' <summary>A value as text, as CAST to a character type writes it.</summary>
    Public Function ValueToText(value As Object, src As TsType) As String
        Select Case True
            Case TypeOf value Is String
                Dim s = CStr(value)
                If src IsNot Nothing AndAlso src.IsDate Then
                    Dim d As Date
                    If ParseDate(s, d) Then Return DateToText(d)
                End If
                Return s
            Case TypeOf value Is Date
                Return DateToText(CDate(value))
            Case TypeOf value Is Double, TypeOf value Is Single, TypeOf value Is Decimal
                If src IsNot Nothing AndAlso src.IsExact Then
                    Dim d = Math.Round(Convert.ToDecimal(value, Inv), Math.Min(src.Scale, 28), MidpointRounding.AwayFromZero)
                    Return d.ToString("F" & src.Scale.ToString(Inv), Inv)
                End If
                If TypeOf value Is Decimal Then Return CDec(value).ToString(Inv)
                Dim f = Convert.ToDouble(value, Inv)
                If src IsNot Nothing AndAlso src.IsInteger Then Return Math.Truncate(f).ToString(Inv)
                ' Floating values get up to 15 significant digits here. SQL Server's default CAST
                ' of a float to text writes at most 6 and switches to scientific notation when
                ' needed.
                Return f.ToString("G15", Inv)
            Case TypeOf value Is Byte()
                Return Encoding.UTF8.GetString(CType(value, Byte()))
            Case Else
                Return Convert.ToString(value, Inv)
        End Select
    End Function

    ''' <summary>A datetime as CAST to a character type writes it: "Jan  5 2024 12:00AM".</summary>
    Public Function DateToText(d As Date) As String
        Dim h = d.Hour Mod 12
        If h = 0 Then h = 12
        Return d.ToString("MMM", Inv) & " " & d.Day.ToString(Inv).PadLeft(2) & " " & d.Year.ToString(Inv) & " " &
            h.ToString(Inv).PadLeft(2) & ":" & d.Minute.ToString("00", Inv) & If(d.Hour < 12, "AM", "PM")
    End Function

    ''' <summary>A stored value read back from SQLite as the .NET value of its T-SQL type.</summary>
    Public Function FromStorage(value As Object, t As TsType) As Object
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
        Select Case t.Name
            Case "int", "null" : Return CInt(ToStorage(value, TsType.Int))
            Case "bigint" : Return CLng(ToStorage(value, TsType.BigInt))
            Case "smallint" : Return CShort(CLng(ToStorage(value, t)))
            Case "tinyint" : Return CByte(CLng(ToStorage(value, t)))
            Case "decimal", "numeric"
                Dim d As Decimal
                If TypeOf value Is String Then
                    If Not Decimal.TryParse(CStr(value), NumberStyles.Float, Inv, d) Then Throw ConversionError(value, t)
                Else
                    d = Convert.ToDecimal(value, Inv)
                End If
                Return WithScale(d, Math.Min(t.Scale, 28))
            Case "datetime"
                Dim d As Date
                If TypeOf value Is String AndAlso ParseDate(CStr(value), d) Then Return d
                Return Date.Parse(CStr(ToStorage(value, t)), Inv)
            Case "binary", "timestamp"
                Return CType(ToStorage(value, t), Byte())
            Case Else
                If TypeOf value Is String Then Return value
                Return ValueToText(value, Nothing)
        End Select
    End Function

    ''' <summary>d rounded to exactly scale digits after the point (20.5 → 20.50 for scale 2).</summary>
    Public Function WithScale(d As Decimal, scale As Integer) As Decimal
        d = Math.Round(d, scale, MidpointRounding.AwayFromZero)
        Dim current = (Decimal.GetBits(d)(3) >> 16) And &HFF
        If current < scale Then d += New Decimal(0, 0, 0, False, CByte(scale))
        Return d
    End Function

    ''' <summary>SQL Server's comparison of character data (case-insensitive, trailing spaces ignored).</summary>
    Public Function CompareText(a As String, b As String) As Integer
        Return CultureInfo.InvariantCulture.CompareInfo.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), CompareOptions.IgnoreCase)
    End Function

    Private ReadOnly LikeCache As New Dictionary(Of String, Regex)

    ''' <summary>T-SQL LIKE: %, _, [set], [^set], an optional escape character; case-insensitive.</summary>
    Public Function LikeMatch(value As String, pattern As String, escape As String) As Boolean
        Dim key = pattern & ChrW(0) & If(escape, "")
        Dim re As Regex = Nothing
        SyncLock LikeCache
            If Not LikeCache.TryGetValue(key, re) Then
                Dim sb As New StringBuilder("^")
                Dim i = 0
                While i < pattern.Length
                    Dim c = pattern(i)
                    If escape IsNot Nothing AndAlso escape.Length > 0 AndAlso c = escape(0) AndAlso i + 1 < pattern.Length Then
                        sb.Append(Regex.Escape(pattern(i + 1).ToString()))
                        i += 2
                        Continue While
                    End If
                    Select Case c
                        Case "%"c : sb.Append(".*")
                        Case "_"c : sb.Append(".")
                        Case "["c
                            Dim j = pattern.IndexOf("]"c, i + 1)
                            If j < 0 Then
                                sb.Append("\[")
                            Else
                                Dim body = pattern.Substring(i + 1, j - i - 1)
                                Dim neg = body.StartsWith("^")
                                If neg Then body = body.Substring(1)
                                sb.Append("[").Append(If(neg, "^", "")).Append(body.Replace("\", "\\").Replace("[", "\[")).Append("]")
                                i = j
                            End If
                        Case Else : sb.Append(Regex.Escape(c.ToString()))
                    End Select
                    i += 1
                End While
                sb.Append("$")
                re = New Regex(sb.ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
                LikeCache(key) = re
            End If
        End SyncLock
        Return re.IsMatch(value) OrElse re.IsMatch(value.TrimEnd(" "c))
    End Function
End Module
