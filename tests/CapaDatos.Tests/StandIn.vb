' The fixture of every test: starts the SQL Server stand-in (stubs/SqlServer) on a free loopback
' port with a fresh SQLite file and db/CapaDatos.sql, and points MiConnectionString of the test
' host's configuration at it, as a calling program's App.config would.
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class StandIn
    Implements IDisposable

    Private ReadOnly _server As New Process()
    ''' <summary>
    ''' A new GUID file name in the temp folder keeps runs from sharing a database; Dispose deletes
    ''' it.
    ''' </summary>
    Private ReadOnly _dbFile As String = Path.Combine(Path.GetTempPath(), "capadatos-" & Guid.NewGuid().ToString("N") & ".db")
    Public ReadOnly ConnectionString As String

    Public Sub New()
        ' <root>/tests/CapaDatos.Tests/bin/<Configuration>/net10.0/
        Dim bin As New DirectoryInfo(AppContext.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar))
        Dim root As DirectoryInfo = bin
        ' If no folder up to the root holds CapaDatos.slnx, root becomes Nothing and reading
        ' FullName throws NullReferenceException.
        Do Until File.Exists(Path.Combine(root.FullName, "CapaDatos.slnx"))
            root = root.Parent
        Loop
        Dim dll = Path.Combine(root.FullName, "stubs", "SqlServer", "bin", bin.Parent.Name, "net10.0", "SqlServer.dll")

        ' Port 0 makes the system pick a free port; the listener stops at once so the server can
        ' bind it.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()

        ' Under dotnet the same executable starts the server; otherwise dotnet is found on the
        ' PATH.
        Dim host = If(Path.GetFileNameWithoutExtension(Environment.ProcessPath) = "dotnet", Environment.ProcessPath, "dotnet")
        Dim info As New ProcessStartInfo(host) With {.WorkingDirectory = root.FullName, .UseShellExecute = False,
            .RedirectStandardOutput = True, .RedirectStandardError = True}
        ' ArgumentList quotes each argument, so paths with spaces reach the server whole.
        For Each arg In {dll, port.ToString(), _dbFile, Path.Combine(root.FullName, "db", "CapaDatos.sql")}
            info.ArgumentList.Add(arg)
        Next
        Dim ready As New ManualResetEventSlim()
        Dim errors As New Text.StringBuilder()
        ' Only the line naming this port sets ready, so the wait ends when the server listens on
        ' it.
        AddHandler _server.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing AndAlso e.Data.Contains("listening on 127.0.0.1:" & port) Then ready.Set()
        AddHandler _server.ErrorDataReceived, Sub(s, e)
                                                  ' Error lines arrive on another thread; the lock
                                                  ' keeps appends apart from the read for the
                                                  ' exception text.
                                                  SyncLock errors
                                                      errors.AppendLine(e.Data)
                                                  End SyncLock
                                              End Sub
        _server.StartInfo = info
        _server.Start()
        _server.BeginOutputReadLine()
        _server.BeginErrorReadLine()
        Dim until = DateTime.UtcNow.AddSeconds(120)
        ' Polling every 100 ms notices an early exit without waiting the full 120 s.
        Do Until ready.Wait(100)
            If _server.HasExited OrElse DateTime.UtcNow > until Then
                Dim why = If(_server.HasExited, "exited with " & _server.ExitCode, "gave no listening line in 120 s")
                ' Kills the process and deletes the file before the exception leaves the
                ' constructor.
                Dispose()
                SyncLock errors
                    Throw New InvalidOperationException($"The SQL Server stand-in ({dll}) {why}. Its stderr:{vbLf}{errors}")
                End SyncLock
            End If
        Loop

        ' One pooled connection: a query that leaves its connection open fails the next open.
        ConnectionString = $"Data Source=127.0.0.1,{port};Initial Catalog=CapaDatos;User ID=sa;Password=x;Max Pool Size=1"
        ' Writing the test host's .config file and refreshing the section makes
        ' ConfigurationManager return the new string in this process.
        Dim config = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.ConnectionStrings.ConnectionStrings.Remove("MiConnectionString")
        config.ConnectionStrings.ConnectionStrings.Add(New ConnectionStringSettings("MiConnectionString", ConnectionString))
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("connectionStrings")
        ' Fails at once, naming the file written, if the refresh did not take effect.
        If ConfigurationManager.ConnectionStrings("MiConnectionString")?.ConnectionString <> ConnectionString Then
            Throw New InvalidOperationException("MiConnectionString did not reach ConfigurationManager (" & config.FilePath & ")")
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' Kill(True) ends the whole process tree; the catch covers a process that is already
            ' gone or never started.
            If Not _server.HasExited Then _server.Kill(True)
            _server.WaitForExit(5000)
        Catch ex As InvalidOperationException
        End Try
        ' Clearing the pools drops connections to the killed server.
        Data.SqlClient.SqlConnection.ClearAllPools()
        If File.Exists(_dbFile) Then File.Delete(_dbFile)
    End Sub
End Class

''' <summary>One stand-in for the whole run; the tests of this collection run one after another.</summary>
<CollectionDefinition("Base")>
Public Class BaseCollection
    Implements ICollectionFixture(Of StandIn)
End Class
