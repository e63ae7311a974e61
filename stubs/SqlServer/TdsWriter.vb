' Stand-in for Microsoft SQL Server (see Program.vb): builds the bytes of a TDS answer
' message, token by token (LOGINACK, ENVCHANGE, COLMETADATA, ROW, DONE, ERROR, ...).
Imports System.IO
Imports System.Text

Friend Class TdsWriter
    ''' <summary>SQL_Latin1_General_CP1_CI_AS: LCID 0x0409, flags, sort id 52; code page 1252.</summary>
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Public Shared ReadOnly Ansi As Encoding = GetAnsi()

    Public Const DoneFinal As Integer = &H0
    Public Const DoneMore As Integer = &H1
    Public Const DoneError As Integer = &H2
    Public Const DoneCount As Integer = &H10
    Public Const DoneAttention As Integer = &H20

    Public Const TokenDone As Byte = &HFD
    Public Const TokenDoneProc As Byte = &HFE
    Public Const TokenDoneInProc As Byte = &HFF

    Public Const CmdSelect As Integer = &HC1
    Public Const CmdUpdate As Integer = &HC5
    Public Const CmdExecute As Integer = &HE0

    Private ReadOnly _ms As New MemoryStream()
    Private _lastDoneEnd As Long = -1

    Private Shared Function GetAnsi() As Encoding
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Return Encoding.GetEncoding(1252)
    End Function

    Public Function ToArray() As Byte()
        Return _ms.ToArray()
    End Function

    Public Sub WriteByte(b As Integer)
        _ms.WriteByte(CByte(b And &HFF))
    End Sub

    Public Sub WriteBytes(b As Byte())
        _ms.Write(b, 0, b.Length)
    End Sub

    Public Sub WriteUInt16(v As Integer)
        WriteByte(v And &HFF)
        WriteByte((v >> 8) And &HFF)
    End Sub

    Public Sub WriteInt32(v As Integer)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteUInt32(v As UInteger)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteInt64(v As Long)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteUInt64(v As ULong)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    ''' <summary>B_VARCHAR: a byte of length in characters, then UCS-2.</summary>
    Public Sub WriteBVarChar(s As String)
        If s Is Nothing Then s = ""
        If s.Length > 255 Then s = s.Substring(0, 255)
        WriteByte(s.Length)
        WriteBytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>US_VARCHAR: two bytes of length in characters, then UCS-2.</summary>
    Public Sub WriteUSVarChar(s As String)
        If s Is Nothing Then s = ""
        If s.Length > 65535 Then s = s.Substring(0, 65535)
        WriteUInt16(s.Length)
        WriteBytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Starts a token whose length (two bytes) follows its type; returns where the length goes.</summary>
    Private Function BeginToken(token As Byte) As Long
        WriteByte(token)
        Dim at = _ms.Position
        WriteUInt16(0)
        Return at
    End Function

    Private Sub EndToken(at As Long)
        Dim len = CInt(_ms.Position - at - 2)
        _ms.Position = at
        WriteUInt16(len)
        _ms.Position = _ms.Length
    End Sub

    ''' <summary>ENVCHANGE with string values: 1 database, 2 language, 4 packet size.</summary>
    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Dim at = BeginToken(&HE3)
        WriteByte(type)
        WriteBVarChar(newValue)
        WriteBVarChar(oldValue)
        EndToken(at)
    End Sub

    ''' <summary>ENVCHANGE 7: the SQL collation.</summary>
    Public Sub EnvChangeCollation()
        Dim at = BeginToken(&HE3)
        WriteByte(7)
        WriteByte(Collation.Length)
        WriteBytes(Collation)
        WriteByte(0)
        EndToken(at)
    End Sub

    ''' <summary>LOGINACK for TDS 7.4.</summary>
    Public Sub LoginAck(progName As String, major As Integer, minor As Integer, build As Integer)
        Dim at = BeginToken(&HAD)
        WriteByte(1)                       ' SQL_TSQL
        WriteBytes({&H74, &H0, &H0, &H4})  ' TDS 7.4, high byte first
        WriteBVarChar(progName)
        WriteByte(major)
        WriteByte(minor)
        WriteByte((build >> 8) And &HFF)
        WriteByte(build And &HFF)
        EndToken(at)
    End Sub

    ''' <summary>ERROR (&amp;HAA) or INFO (&amp;HAB).</summary>
    Public Sub Message(isError As Boolean, number As Integer, state As Byte, severity As Byte,
                       text As String, serverName As String, procName As String, line As Integer)
        Dim at = BeginToken(If(isError, CByte(&HAA), CByte(&HAB)))
        WriteInt32(number)
        WriteByte(state)
        WriteByte(severity)
        WriteUSVarChar(text)
        WriteBVarChar(serverName)
        WriteBVarChar(procName)
        WriteInt32(line)
        EndToken(at)
    End Sub

    ''' <summary>DONE, DONEPROC or DONEINPROC.</summary>
    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        WriteByte(token)
        WriteUInt16(status)
        WriteUInt16(curCmd)
        WriteInt64(count)
        _lastDoneEnd = _ms.Length
    End Sub

    ''' <summary>When the last thing written is a DONE token, clears its "more" bit and returns
    ''' True; else returns False (the caller then ends the answer with its own DONE).</summary>
    Public Function MakeLastDoneFinal() As Boolean
        If _lastDoneEnd <> _ms.Length OrElse _lastDoneEnd < 12 Then Return False
        Dim statusAt = _lastDoneEnd - 12
        _ms.Position = statusAt
        Dim lo = _ms.ReadByte()
        _ms.Position = statusAt
        _ms.WriteByte(CByte(lo And Not DoneMore))
        _ms.Position = _ms.Length
        Return True
    End Function

    Public Sub ReturnStatus(value As Integer)
        WriteByte(&H79)
        WriteInt32(value)
    End Sub

    Public Sub ColMetadata(columns As List(Of SqlColumn), types As List(Of TdsType))
        WriteByte(&H81)
        WriteUInt16(columns.Count)
        For i = 0 To columns.Count - 1
            Dim t = types(i)
            WriteUInt32(CUInt(t.UserType))
            WriteUInt16(If(columns(i).Nullable, &H1, &H0) Or &H8) ' nullable; updateable unknown
            t.WriteInfo(Me, True)
            WriteBVarChar(columns(i).Name)
        Next
    End Sub

    Public Sub Row(types As List(Of TdsType), values As Object())
        WriteByte(&HD1)
        For i = 0 To types.Count - 1
            types(i).WriteValue(Me, If(i < values.Length, values(i), DBNull.Value))
        Next
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, type As TdsType, value As Object)
        WriteByte(&HAC)
        WriteUInt16(ordinal)
        WriteBVarChar(name)
        WriteByte(1)                       ' output parameter
        WriteUInt32(CUInt(type.UserType))
        WriteUInt16(&H1)                   ' nullable
        type.WriteInfo(Me, False)
        type.WriteValue(Me, value)
    End Sub
End Class
