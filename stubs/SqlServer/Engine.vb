' Stand-in for Microsoft SQL Server (see Program.vb): the T-SQL engine over SQLite.
' Placeholder signatures; the engine work fills this file and its neighbours.
Public Class Engine
    ''' <summary>Opens (or creates) the SQLite file; on a new database runs the schema script
    ''' (T-SQL, batches separated by GO lines) when one is given.</summary>
    Public Sub New(databaseFile As String, schemaScriptFile As String)
        Throw New NotImplementedException()
    End Sub

    ''' <summary>A SQL batch, or the statement of sp_executesql with its parameters
    ''' (params may be Nothing or empty). Thread-safe: calls are serialised.</summary>
    Public Function ExecuteSql(sql As String, params As List(Of SqlParam)) As SqlExecution
        Throw New NotImplementedException()
    End Function

    ''' <summary>A stored procedure called by RPC. name is as the client sent it:
    ''' "[proc_TBLBANCOSInsert]", "dbo.proc_X", "[dbo].[proc_X]". Thread-safe.</summary>
    Public Function ExecuteProcedure(name As String, params As List(Of SqlParam)) As SqlExecution
        Throw New NotImplementedException()
    End Function
End Class
