' Stand-in for Microsoft SQL Server (see Program.vb): reads the fields of a TDS request
' message (little-endian integers, UCS-2 strings) from the bytes of the whole message.
Imports System.Text

Friend Class TdsReader
    Private ReadOnly _data As Byte()
    Public Position As Integer

    Public Sub New(data As Byte(), Optional start As Integer = 0)
        _data = data
        Position = start
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Position >= _data.Length
        End Get
    End Property

    Public ReadOnly Property Data As Byte()
        Get
            Return _data
        End Get
    End Property

    Private Sub Need(count As Integer)
        If count < 0 OrElse Position + count > _data.Length Then
            Throw New InvalidOperationException("TDS message ends early")
        End If
    End Sub

    Public Function ReadByte() As Byte
        Need(1)
        Position += 1
        Return _data(Position - 1)
    End Function

    Public Function ReadBytes(count As Integer) As Byte()
        Need(count)
        Dim b(count - 1) As Byte
        Array.Copy(_data, Position, b, 0, count)
        Position += count
        Return b
    End Function

    Public Function ReadUInt16() As Integer
        Need(2)
        Dim v = BitConverter.ToUInt16(_data, Position)
        Position += 2
        Return v
    End Function

    Public Function ReadInt32() As Integer
        Need(4)
        Dim v = BitConverter.ToInt32(_data, Position)
        Position += 4
        Return v
    End Function

    Public Function ReadUInt64() As ULong
        Need(8)
        Dim v = BitConverter.ToUInt64(_data, Position)
        Position += 8
        Return v
    End Function

    Public Function ReadUnicode(chars As Integer) As String
        Need(chars * 2)
        Dim s = Encoding.Unicode.GetString(_data, Position, chars * 2)
        Position += chars * 2
        Return s
    End Function

    ''' <summary>B_VARCHAR: a byte of length in characters, then UCS-2.</summary>
    Public Function ReadBVarChar() As String
        Return ReadUnicode(ReadByte())
    End Function

    ''' <summary>Skips ALL_HEADERS (TDS 7.2 and later; its first four bytes give its whole length).</summary>
    Public Sub SkipAllHeaders()
        Dim total = ReadInt32()
        Position += total - 4
        Need(0)
    End Sub
End Class
