' Stand-in for Microsoft SQL Server (see Program.vb): one client connection. Reads TDS
' messages (PRELOGIN, LOGIN7, SQL_BATCH, RPC, ATTENTION), hands the SQL to the engine and
' writes its outcomes back as tokens, in packets of the size agreed at login.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Friend Class TdsSession
    Private Const PacketSqlBatch As Integer = 1
    Private Const PacketRpc As Integer = 3
    Private Const PacketReply As Integer = 4
    Private Const PacketAttention As Integer = 6
    Private Const PacketLogin7 As Integer = 16
    Private Const PacketPreLogin As Integer = 18

    ' The version the server reports. With 9.00 (the 2005 release) SqlClient's
    ' GetSchema("Columns") asks INFORMATION_SCHEMA.COLUMNS; from 10.00 on it would call
    ' sys.sp_columns_managed instead. The protocol spoken is TDS 7.4 all the same.
    Private Const ServerMajor As Integer = 9
    Private Const ServerMinor As Integer = 0
    Private Const ServerBuild As Integer = 5000
    Private Const ProcIdExecuteSql As Integer = 10

    Private ReadOnly _client As TcpClient
    Private ReadOnly _stream As NetworkStream
    Private ReadOnly _engine As Engine
    Private ReadOnly _spid As Integer
    Private ReadOnly _serverName As String = Environment.MachineName
    Private _packetSize As Integer = 4096

    Public Sub New(client As TcpClient, engine As Engine, spid As Integer)
        _client = client
        _client.NoDelay = True
        _stream = client.GetStream()
        _engine = engine
        _spid = spid
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Integer
                Dim message = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case PacketPreLogin
                        Send(PreLoginAnswer())
                    Case PacketLogin7
                        Dim newSize As Integer
                        Send(LoginAnswer(message, newSize))
                        _packetSize = newSize
                    Case PacketAttention
                        Dim w As New TdsWriter()
                        w.Done(TdsWriter.TokenDone, TdsWriter.DoneAttention, 0, 0)
                        Send(w.ToArray())
                    Case PacketSqlBatch, PacketRpc
                        Dim answer As Byte()
                        Try
                            answer = If(type = PacketSqlBatch, BatchAnswer(message), RpcAnswer(message))
                        Catch ex As Exception When Not (TypeOf ex Is IOException OrElse TypeOf ex Is SocketException)
                            answer = ErrorAnswer(50000, ex.Message)
                        End Try
                        Send(answer)
                    Case Else
                        ' Other message types, such as bulk load or transaction manager requests,
                        ' get only an error here, where SQL Server carries them out.
                        Send(ErrorAnswer(50000, "TDS message type " & type & " is not supported"))
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As InvalidOperationException ' a malformed PRELOGIN or LOGIN7
        Finally
            _client.Close()
        End Try
    End Sub

    ' ---- packets ----

    ''' <summary>Reads exactly count bytes; False when the client closed before the first byte
    ''' (and allowEnd), an exception when it closed in the middle.</summary>
    Private Function ReadExact(buffer As Byte(), count As Integer, allowEnd As Boolean) As Boolean
        Dim done = 0
        While done < count
            Dim n = _stream.Read(buffer, done, count - done)
            If n = 0 Then
                If done = 0 AndAlso allowEnd Then Return False
                Throw New EndOfStreamException()
            End If
            done += n
        End While
        Return True
    End Function

    ''' <summary>The payload of one whole message (its packets up to the one with EOM), or
    ''' Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Integer) As Byte()
        Dim header(7) As Byte
        Dim body As New MemoryStream()
        Dim first = True
        Do
            If Not ReadExact(header, 8, first) Then Return Nothing
            Dim status = header(1)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            If first Then type = header(0)
            first = False
            If length > 8 Then
                Dim payload(length - 9) As Byte
                ReadExact(payload, payload.Length, False)
                body.Write(payload, 0, payload.Length)
            End If
            If (status And &H1) <> 0 Then
                If (status And &H2) = 0 Then Return body.ToArray()
                ' the client dropped this message ("ignore" bit): read the next one
                body.SetLength(0)
                first = True
            End If
        Loop
    End Function

    ''' <summary>Sends an answer message, split into packets of the agreed size.</summary>
    Private Sub Send(data As Byte())
        Dim room = _packetSize - 8
        Dim offset = 0
        Dim packetId = 1
        Do
            Dim chunk = Math.Min(room, data.Length - offset)
            Dim last = offset + chunk >= data.Length
            Dim packet(chunk + 7) As Byte
            packet(0) = PacketReply
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((chunk + 8) >> 8)
            packet(3) = CByte((chunk + 8) And &HFF)
            packet(4) = CByte((_spid >> 8) And &HFF)
            packet(5) = CByte(_spid And &HFF)
            packet(6) = CByte(packetId And &HFF)
            Array.Copy(data, offset, packet, 8, chunk)
            _stream.Write(packet, 0, packet.Length)
            offset += chunk
            packetId += 1
            If last Then Exit Do
        Loop
        _stream.Flush()
    End Sub

    ' ---- login ----

    Private Function PreLoginAnswer() As Byte()
        ' options: token, offset and length (big-endian); then their data
        Dim options As New List(Of KeyValuePair(Of Byte, Byte()))
        options.Add(New KeyValuePair(Of Byte, Byte())(0, {CByte(ServerMajor), CByte(ServerMinor), CByte(ServerBuild >> 8), CByte(ServerBuild And &HFF), 0, 0})) ' VERSION
        ' No TLS is offered, unlike SQL Server, which can encrypt the login or the whole
        ' connection. A client set to require encryption cannot connect.
        options.Add(New KeyValuePair(Of Byte, Byte())(1, {2}))          ' ENCRYPTION = ENCRYPT_NOT_SUP
        options.Add(New KeyValuePair(Of Byte, Byte())(2, {0}))          ' INSTOPT
        options.Add(New KeyValuePair(Of Byte, Byte())(3, BitConverter.GetBytes(_spid))) ' THREADID
        options.Add(New KeyValuePair(Of Byte, Byte())(4, {0}))          ' MARS off
        Dim w As New TdsWriter()
        Dim offset = options.Count * 5 + 1
        For Each o In options
            w.WriteByte(o.Key)
            w.WriteByte(offset >> 8)
            w.WriteByte(offset And &HFF)
            w.WriteByte(o.Value.Length >> 8)
            w.WriteByte(o.Value.Length And &HFF)
            offset += o.Value.Length
        Next
        w.WriteByte(&HFF)
        For Each o In options
            w.WriteBytes(o.Value)
        Next
        Return w.ToArray()
    End Function

    ''' <summary>Accepts any user and password: the database of the login (default CapaDatos),
    ''' the collation, LOGINACK for TDS 7.4 and the packet size the client asked for.</summary>
    Private Function LoginAnswer(login As Byte(), ByRef newPacketSize As Integer) As Byte()
        Dim r As New TdsReader(login, 8)
        Dim requested = r.ReadInt32()
        newPacketSize = If(requested < 512, 4096, Math.Min(requested, 32767))
        r.Position = 68
        Dim dbOffset = r.ReadUInt16()
        Dim dbChars = r.ReadUInt16()
        Dim database = Engine.DatabaseName
        If dbChars > 0 Then
            r.Position = dbOffset
            ' The database name is accepted without any check. SQL Server refuses a login to a
            ' database that does not exist or that the login may not open.
            database = r.ReadUnicode(dbChars)
        End If

        Dim w As New TdsWriter()
        w.EnvChange(1, database, "master")
        w.EnvChangeCollation()
        w.LoginAck("Microsoft SQL Server", ServerMajor, ServerMinor, ServerBuild)
        w.EnvChange(4, newPacketSize.ToString(), _packetSize.ToString())
        w.Done(TdsWriter.TokenDone, TdsWriter.DoneFinal, 0, 0)
        Return w.ToArray()
    End Function

    ' ---- requests ----

    Private Function BatchAnswer(message As Byte()) As Byte()
        Dim r As New TdsReader(message)
        r.SkipAllHeaders()
        Dim sql = Encoding.Unicode.GetString(message, r.Position, message.Length - r.Position)
        Dim w As New TdsWriter()
        WriteOutcomes(w, Execute(Function() _engine.ExecuteSql(sql, Nothing)), TdsWriter.TokenDone, "")
        If Not w.MakeLastDoneFinal() Then w.Done(TdsWriter.TokenDone, TdsWriter.DoneFinal, 0, 0)
        Return w.ToArray()
    End Function

    ''' <summary>One or more RPC calls: sp_executesql (by id 10) or a stored procedure.</summary>
    Private Function RpcAnswer(message As Byte()) As Byte()
        Dim r As New TdsReader(message)
        r.SkipAllHeaders()
        Dim w As New TdsWriter()
        Do While Not r.AtEnd
            Dim nameLength = r.ReadUInt16()
            Dim procName = ""
            Dim procId = 0
            If nameLength = &HFFFF Then
                procId = r.ReadUInt16()
            Else
                procName = r.ReadUnicode(nameLength)
            End If
            r.ReadUInt16() ' option flags
            Dim params As New List(Of SqlParam)
            Dim types As New List(Of TdsType)
            Do While Not r.AtEnd
                Dim b = r.Data(r.Position)
                If b = &H80 OrElse b = &HFF OrElse b = &HFE Then ' another RPC follows
                    r.Position += 1
                    Exit Do
                End If
                Dim name = r.ReadBVarChar()
                Dim status = r.ReadByte()
                Dim t = TdsType.Read(r)
                Dim value = t.ReadValue(r)
                params.Add(New SqlParam With {.Name = name, .Type = t.ToColumn(), .Value = value, .IsOutput = (status And &H1) <> 0})
                types.Add(t)
            Loop

            Dim execution As SqlExecution
            If procId = ProcIdExecuteSql Then
                procName = "sp_executesql"
                Dim stmt = If(params.Count > 0, Convert.ToString(params(0).Value), "")
                ' The second parameter, the declaration string, is dropped, so nothing checks the
                ' sent values against it as SQL Server does.
                Dim rest = If(params.Count > 2, params.GetRange(2, params.Count - 2), New List(Of SqlParam))
                execution = Execute(Function() _engine.ExecuteSql(stmt, rest))
            ElseIf procId <> 0 Then
                ' Only sp_executesql is known by id. Other ids, such as those of sp_prepare,
                ' sp_execute or sp_prepexec, fail here, though SQL Server runs them.
                execution = Failed(2812, "Could not find stored procedure with id " & procId & ".")
            Else
                execution = Execute(Function() _engine.ExecuteProcedure(procName, params))
            End If

            Dim failedAt = execution.Outcomes.FindIndex(Function(o) o.Kind = SqlOutcomeKind.Error)
            WriteOutcomes(w, execution, TdsWriter.TokenDoneInProc, procName)
            w.ReturnStatus(If(execution.ReturnStatus, 0))
            For Each output In execution.OutputParams
                Dim i = params.FindIndex(Function(p) String.Equals(p.Name, output.Name, StringComparison.OrdinalIgnoreCase))
                If i >= 0 AndAlso Not params(i).IsOutput Then Continue For
                Dim t = If(i >= 0, types(i), TdsType.FromColumn(output.Type))
                w.ReturnValue(Math.Max(i, 0), If(i >= 0, params(i).Name, output.Name), t, output.Value)
            Next
            Dim doneStatus = TdsWriter.DoneMore
            If failedAt >= 0 Then doneStatus = doneStatus Or TdsWriter.DoneError
            w.Done(TdsWriter.TokenDoneProc, doneStatus, TdsWriter.CmdExecute, 0)
        Loop
        If Not w.MakeLastDoneFinal() Then w.Done(TdsWriter.TokenDone, TdsWriter.DoneFinal, 0, 0)
        Return w.ToArray()
    End Function

    ''' <summary>Runs an engine call; an exception from it becomes an error outcome.</summary>
    Private Shared Function Execute(work As Func(Of SqlExecution)) As SqlExecution
        Try
            Return work()
        Catch ex As Exception
            Return Failed(50000, ex.Message)
        End Try
    End Function

    Private Shared Function Failed(number As Integer, text As String) As SqlExecution
        Dim e As New SqlExecution()
        e.Outcomes.Add(New SqlOutcome With {.Kind = SqlOutcomeKind.Error, .ErrorNumber = number, .ErrorMessage = text})
        Return e
    End Function

    ''' <summary>Writes the outcomes in order: result sets (COLMETADATA, ROW..., DONE), row counts
    ''' (DONE with the count unless NOCOUNT) and an error (ERROR, DONE with the error bit), every
    ''' DONE with the "more" bit.</summary>
    Private Sub WriteOutcomes(w As TdsWriter, execution As SqlExecution, doneToken As Byte, procName As String)
        For Each o In execution.Outcomes
            Select Case o.Kind
                Case SqlOutcomeKind.ResultSet
                    Dim rs = o.ResultSet
                    If rs Is Nothing OrElse rs.Columns.Count = 0 Then Continue For
                    Dim types As New List(Of TdsType)
                    For i = 0 To rs.Columns.Count - 1
                        Dim t = TdsType.FromColumn(rs.Columns(i))
                        Dim at = i
                        If Not rs.Columns(i).Nullable AndAlso Not rs.Rows.Any(Function(row) at >= row.Length OrElse row(at) Is Nothing OrElse TypeOf row(at) Is DBNull) Then
                            t = t.NotNullable()
                        End If
                        types.Add(t)
                    Next
                    w.ColMetadata(rs.Columns, types)
                    For Each row In rs.Rows
                        w.Row(types, row)
                    Next
                    w.Done(doneToken, TdsWriter.DoneMore Or If(o.NoCount, 0, TdsWriter.DoneCount), TdsWriter.CmdSelect, rs.Rows.Count)
                Case SqlOutcomeKind.RowCount
                    w.Done(doneToken, TdsWriter.DoneMore Or If(o.NoCount, 0, TdsWriter.DoneCount), TdsWriter.CmdUpdate, If(o.NoCount, 0, o.RowCount))
                Case SqlOutcomeKind.Error
                    w.Message(True, o.ErrorNumber, o.ErrorState, o.ErrorSeverity, o.ErrorMessage, _serverName, procName, o.ErrorLine)
                    w.Done(doneToken, TdsWriter.DoneMore Or TdsWriter.DoneError, 0, 0)
                    Exit For
            End Select
        Next
    End Sub

    Private Function ErrorAnswer(number As Integer, text As String) As Byte()
        Dim w As New TdsWriter()
        w.Message(True, number, 1, 16, text, _serverName, "", 1)
        w.Done(TdsWriter.TokenDone, TdsWriter.DoneError, 0, 0)
        Return w.ToArray()
    End Function
End Class
