' Stand-in for Microsoft SQL Server (see Program.vb): the T-SQL engine over SQLite.
' It parses T-SQL with ScriptDom, translates each statement to SQLite and runs it there.
' Declared column types, identity columns and procedure texts are kept in the SQLite file
' (tables __objects and __columns), so a restart on the same file works.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Public Class ColumnMeta
    Public Name As String
    Public Type As TsType
    Public Nullable As Boolean = True
    Public IsIdentity As Boolean
    ''' <summary>The table the column belongs to (for error messages).</summary>
    Public Table As String
End Class

Public Class TableMeta
    Public Name As String
    ''' <summary>The table or view in SQLite.</summary>
    Public SqliteName As String
    Public Columns As New List(Of ColumnMeta)
    Public PrimaryKey As New List(Of String)

    Public Function Column(name As String) As ColumnMeta
        Return Columns.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function
    Public ReadOnly Property Identity As ColumnMeta
        Get
            Return Columns.FirstOrDefault(Function(c) c.IsIdentity)
        End Get
    End Property
End Class

Partial Public Class Engine
    Public Const DatabaseName As String = "CapaDatos"

    Private ReadOnly _lock As New Object
    Private ReadOnly _db As SqliteConnection
    Friend ReadOnly Tables As New Dictionary(Of String, TableMeta)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _procCache As New Dictionary(Of String, ProcedureStatementBody)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' The rowversion counter lives only in memory. It is seeded from the clock when the engine
    ''' starts and is never stored in the SQLite file. In SQL Server, rowversion values come from a
    ''' database-wide counter that is kept with the database.
    ''' </summary>
    Private _rowVersion As Long = Date.UtcNow.Ticks

    ''' <summary>Opens (or creates) the SQLite file; on a new database runs the schema script
    ''' (T-SQL, batches separated by GO lines) when one is given.</summary>
    Public Sub New(databaseFile As String, schemaScriptFile As String)
        _db = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = databaseFile, .Pooling = False}.ToString())
        _db.Open()
        RegisterFunctions()
        Dim isNew = CLng(Scalar("SELECT count(*) FROM sqlite_master WHERE name = '__objects'")) = 0
        If isNew Then
            NonQuery("CREATE TABLE __objects (id INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT NOT NULL COLLATE NOCASE UNIQUE, type TEXT NOT NULL, " &
                     "ident_col TEXT, ident_seed INTEGER, ident_incr INTEGER, ident_current INTEGER, definition TEXT, pk TEXT)")
            NonQuery("CREATE TABLE __columns (TABLE_NAME TEXT COLLATE SQLSRV, COLUMN_NAME TEXT COLLATE SQLSRV, ORDINAL_POSITION INT, COLUMN_DEFAULT TEXT, " &
                     "IS_NULLABLE TEXT, DATA_TYPE TEXT COLLATE SQLSRV, CHARACTER_MAXIMUM_LENGTH INT, CHARACTER_OCTET_LENGTH INT, NUMERIC_PRECISION INT, " &
                     "NUMERIC_PRECISION_RADIX INT, NUMERIC_SCALE INT, DATETIME_PRECISION INT, CHARACTER_SET_NAME TEXT, COLLATION_NAME TEXT, " &
                     "type_text TEXT, is_identity INT)")
        End If
        CreateSystemViews()
        LoadMetadata()
        If isNew AndAlso Not String.IsNullOrEmpty(schemaScriptFile) Then RunScript(File.ReadAllText(schemaScriptFile))
    End Sub

    ''' <summary>A SQL batch, or the statement of sp_executesql with its parameters
    ''' (params may be Nothing or empty). Thread-safe: calls are serialised.</summary>
    Public Function ExecuteSql(sql As String, params As List(Of SqlParam)) As SqlExecution
        SyncLock _lock
            Dim result As New SqlExecution
            Dim ctx As New ExecContext(result.Outcomes)
            Try
                If params IsNot Nothing Then
                    For Each p In params
                        Dim t = TsType.FromColumn(p.Type)
                        ctx.Vars(p.Name) = New Variable With {.Type = t, .Value = ToStorage(p.Value, t)}
                    Next
                End If
                RunBatchText(sql, ctx)
                If params IsNot Nothing Then
                    For Each p In params.Where(Function(x) x.IsOutput)
                        Dim v = ctx.Vars(p.Name)
                        result.OutputParams.Add(New SqlParam With {.Name = p.Name, .Type = p.Type, .IsOutput = True,
                                                .Value = FromStorage(v.Value, TsType.FromColumn(p.Type))})
                    Next
                End If
            Catch ex As SqlServerError
                AddError(ctx, ex)
            End Try
            Return result
        End SyncLock
    End Function

    ''' <summary>A stored procedure called by RPC. name is as the client sent it:
    ''' "[proc_TBLBANCOSInsert]", "dbo.proc_X", "[dbo].[proc_X]". Thread-safe.</summary>
    Public Function ExecuteProcedure(name As String, params As List(Of SqlParam)) As SqlExecution
        SyncLock _lock
            Dim result As New SqlExecution
            Dim ctx As New ExecContext(result.Outcomes)
            Try
                Dim args As New List(Of ProcArg)
                If params IsNot Nothing Then
                    For Each p In params
                        args.Add(New ProcArg With {.Name = p.Name, .ClientValue = p.Value, .IsOutput = p.IsOutput})
                    Next
                End If
                Dim ret = RunProcedure(ProcName(name), args, ctx)
                result.ReturnStatus = ret
                If params IsNot Nothing Then
                    For i = 0 To params.Count - 1
                        Dim p = params(i)
                        If Not p.IsOutput Then Continue For
                        result.OutputParams.Add(New SqlParam With {.Name = p.Name, .Type = p.Type, .IsOutput = True,
                                                .Value = FromStorage(args(i).OutValue, TsType.FromColumn(p.Type))})
                    Next
                End If
            Catch ex As SqlServerError
                AddError(ctx, ex)
            End Try
            Return result
        End SyncLock
    End Function

    ''' <summary>The bare object name: brackets, quotes and schema removed.</summary>
    Friend Shared Function ProcName(name As String) As String
        Dim parts As New List(Of String)
        ' Any schema part is dropped, and so is a ";n" group-number suffix on the last part. As a
        ' result, "a.proc_X", "b.proc_X" and "proc_X;2" all resolve to the same procedure here,
        ' whereas SQL Server keeps schemas and numbered procedures apart.
        For Each m As Match In Regex.Matches(name.Trim(), "\[((?:[^\]]|\]\])*)\]|""((?:[^""]|"""")*)""|([^.\[\]""]+)")
            If m.Groups(1).Success Then
                parts.Add(m.Groups(1).Value.Replace("]]", "]"))
            ElseIf m.Groups(2).Success Then
                parts.Add(m.Groups(2).Value.Replace("""""", """"))
            Else
                parts.Add(m.Groups(3).Value.Trim())
            End If
        Next
        If parts.Count = 0 Then Return name
        Dim last = parts(parts.Count - 1)
        Dim semi = last.IndexOf(";"c)
        If semi > 0 Then last = last.Substring(0, semi)
        Return last
    End Function

    Private Sub AddError(ctx As ExecContext, ex As SqlServerError)
        ' Every error is reported at severity 16 and state 1. SQL Server uses a different level
        ' for some errors, for example 14 for the primary-key violation 2627 and 15 for the syntax
        ' error 102.
        ctx.Outcomes.Add(New SqlOutcome With {.Kind = SqlOutcomeKind.Error, .ErrorNumber = ex.Number, .ErrorMessage = ex.Message,
                         .ErrorSeverity = 16,
                         .ErrorState = 1, .ErrorLine = ctx.Line, .NoCount = ctx.NoCount})
    End Sub

    ''' <summary>Runs a script of batches separated by GO lines; errors are written to stderr.</summary>
    Private Sub RunScript(script As String)
        For Each batch In Regex.Split(script, "^\s*GO\s*;?\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If batch.Trim() = "" Then Continue For
            Dim r = ExecuteSql(batch, Nothing)
            For Each o In r.Outcomes.Where(Function(x) x.Kind = SqlOutcomeKind.Error)
                Console.Error.WriteLine("schema: error " & o.ErrorNumber & ": " & o.ErrorMessage)
            Next
        Next
    End Sub

    ' ---------------------------------------------------------------- SQLite helpers

    Friend Function Command(sql As String, Optional params As Dictionary(Of String, Object) = Nothing) As SqliteCommand
        Dim cmd = _db.CreateCommand()
        cmd.CommandText = sql
        If params IsNot Nothing Then
            For Each kv In params
                cmd.Parameters.AddWithValue(kv.Key, If(kv.Value, DBNull.Value))
            Next
        End If
        Return cmd
    End Function

    Friend Function Scalar(sql As String, Optional params As Dictionary(Of String, Object) = Nothing) As Object
        Using cmd = Command(sql, params)
            Return RunSqlite(Function() cmd.ExecuteScalar())
        End Using
    End Function

    Friend Function NonQuery(sql As String, Optional params As Dictionary(Of String, Object) = Nothing) As Integer
        Using cmd = Command(sql, params)
            Return RunSqlite(Function() cmd.ExecuteNonQuery())
        End Using
    End Function

    ''' <summary>Runs a SQLite call, turning its errors into SQL Server's.</summary>
    Friend Function RunSqlite(Of T)(f As Func(Of T)) As T
        Try
            Return f()
        Catch ex As SqliteException
            Throw MapSqliteError(ex)
        End Try
    End Function

    Private Function MapSqliteError(ex As SqliteException) As SqlServerError
        Dim msg = ex.Message
        ' errors raised by the engine's own SQLite functions carry SQL Server's number
        Dim m = Regex.Match(msg, "\[SQLSRV (\d+)\] (.*)", RegexOptions.Singleline)
        If m.Success Then
            Dim text = m.Groups(2).Value
            If text.EndsWith("'.") Then text = text.Substring(0, text.Length - 2)
            Return New SqlServerError(Integer.Parse(m.Groups(1).Value), text)
        End If
        m = Regex.Match(msg, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then
            ' This message always ends with "INSERT fails." even when an UPDATE set the column to
            ' NULL. SQL Server ends the same error 515 with "UPDATE fails." for an update.
            Return New SqlServerError(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & DatabaseName & ".dbo." & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        End If
        m = Regex.Match(msg, "UNIQUE constraint failed: (\w+)\.")
        If m.Success Then
            Dim t = m.Groups(1).Value
            ' Any SQLite uniqueness failure becomes error 2627 on a primary key named PK_ plus the
            ' table name, whatever the constraint is actually called. SQL Server names the real
            ' constraint, reports a UNIQUE KEY constraint as such, and raises 2601 for a unique
            ' index.
            Return New SqlServerError(2627, "Violation of PRIMARY KEY constraint 'PK_" & t & "'. Cannot insert duplicate key in object 'dbo." & t & "'.")
        End If
        m = Regex.Match(msg, "no such table: (\S+)")
        If m.Success Then Return New SqlServerError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "no such column: (\S+)")
        If m.Success Then Return New SqlServerError(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        ' Any SQLite error that none of the patterns above match becomes error 50000 carrying
        ' SQLite's own message text, not the number and wording SQL Server would use.
        Return New SqlServerError(50000, msg)
    End Function

    ' ---------------------------------------------------------------- metadata

    Private Sub LoadMetadata()
        Tables.Clear()
        For Each sys In SystemViews()
            Tables(sys.SqliteName) = sys
        Next
        Using cmd = Command("SELECT name, pk FROM __objects WHERE type = 'U'")
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim t As New TableMeta With {.Name = r.GetString(0), .SqliteName = r.GetString(0)}
                    If Not r.IsDBNull(1) AndAlso r.GetString(1) <> "" Then t.PrimaryKey.AddRange(r.GetString(1).Split(","c))
                    Tables(t.Name) = t
                End While
            End Using
        End Using
        Using cmd = Command("SELECT TABLE_NAME, COLUMN_NAME, IS_NULLABLE, type_text, is_identity FROM __columns ORDER BY TABLE_NAME, ORDINAL_POSITION")
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim t As TableMeta = Nothing
                    If Not Tables.TryGetValue(r.GetString(0), t) Then Continue While
                    t.Columns.Add(New ColumnMeta With {.Name = r.GetString(1), .Table = t.Name, .Nullable = r.GetString(2) = "YES", .Type = TsType.Parse(r.GetString(3)),
                                  .IsIdentity = r.GetInt64(4) <> 0})
                End While
            End Using
        End Using
    End Sub

    ''' <summary>The table (or INFORMATION_SCHEMA view) a schema object name names, or Nothing.</summary>
    Friend Function FindTable(name As SchemaObjectName) As TableMeta
        Dim schema = name.SchemaIdentifier?.Value
        Dim key = name.BaseIdentifier.Value
        If schema IsNot Nothing AndAlso schema.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) Then
            key = schema.ToUpperInvariant() & "." & key.ToUpperInvariant()
        End If
        Dim t As TableMeta = Nothing
        If Tables.TryGetValue(key, t) Then Return t
        Return Nothing
    End Function

    Friend Function TableOrError(name As SchemaObjectName) As TableMeta
        Dim t = FindTable(name)
        If t Is Nothing Then
            Dim written = String.Join(".", name.Identifiers.Select(Function(i) i.Value))
            Throw New SqlServerError(208, "Invalid object name '" & written & "'.")
        End If
        Return t
    End Function

    ''' <summary>The INFORMATION_SCHEMA view the engine answers (for GetSchema("Columns")), as a SQLite view.</summary>
    Private Sub CreateSystemViews()
        NonQuery("CREATE VIEW IF NOT EXISTS ""INFORMATION_SCHEMA.COLUMNS"" AS SELECT '" & DatabaseName & "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, " &
                 "TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION, COLUMN_DEFAULT, IS_NULLABLE, DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, CHARACTER_OCTET_LENGTH, " &
                 "NUMERIC_PRECISION, NUMERIC_PRECISION_RADIX, NUMERIC_SCALE, DATETIME_PRECISION, NULL AS CHARACTER_SET_CATALOG, NULL AS CHARACTER_SET_SCHEMA, " &
                 "CHARACTER_SET_NAME, NULL AS COLLATION_CATALOG, NULL AS COLLATION_SCHEMA, COLLATION_NAME, NULL AS DOMAIN_CATALOG, NULL AS DOMAIN_SCHEMA, " &
                 "NULL AS DOMAIN_NAME FROM __columns")
    End Sub

    ''' <summary>
    ''' COLUMNS is the only INFORMATION_SCHEMA view defined here. Other views such as
    ''' INFORMATION_SCHEMA.TABLES are not in Tables, so FindTable returns Nothing and TableOrError
    ''' raises 208, where SQL Server would return rows. The view also always reports the catalog
    ''' CapaDatos and the schema dbo.
    ''' </summary>
    Private Function SystemViews() As List(Of TableMeta)
        Dim s128 = New TsType("nvarchar", 128)
        Dim cols As New TableMeta With {.Name = "COLUMNS", .SqliteName = "INFORMATION_SCHEMA.COLUMNS"}
        For Each c In {("TABLE_CATALOG", s128), ("TABLE_SCHEMA", s128), ("TABLE_NAME", s128), ("COLUMN_NAME", s128),
                       ("ORDINAL_POSITION", TsType.Int), ("COLUMN_DEFAULT", New TsType("nvarchar", 4000)), ("IS_NULLABLE", New TsType("varchar", 3)),
                       ("DATA_TYPE", s128), ("CHARACTER_MAXIMUM_LENGTH", TsType.Int), ("CHARACTER_OCTET_LENGTH", TsType.Int),
                       ("NUMERIC_PRECISION", TsType.Make("tinyint", 0, 0, False)), ("NUMERIC_PRECISION_RADIX", TsType.Make("smallint", 0, 0, False)),
                       ("NUMERIC_SCALE", TsType.Int), ("DATETIME_PRECISION", TsType.Make("smallint", 0, 0, False)),
                       ("CHARACTER_SET_CATALOG", s128), ("CHARACTER_SET_SCHEMA", s128), ("CHARACTER_SET_NAME", s128),
                       ("COLLATION_CATALOG", s128), ("COLLATION_SCHEMA", s128), ("COLLATION_NAME", s128),
                       ("DOMAIN_CATALOG", s128), ("DOMAIN_SCHEMA", s128), ("DOMAIN_NAME", s128)}
            cols.Columns.Add(New ColumnMeta With {.Name = c.Item1, .Type = c.Item2,
                             .Nullable = Not {"TABLE_NAME", "COLUMN_NAME", "ORDINAL_POSITION", "DATA_TYPE"}.Contains(c.Item1)})
        Next
        Return New List(Of TableMeta) From {cols}
    End Function

    ' ---------------------------------------------------------------- SQLite functions

    Private Shared Function Fail(ex As SqlServerError) As Exception
        Return New InvalidOperationException("[SQLSRV " & ex.Number & "] " & ex.Message)
    End Function

    Private Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Private Shared Function AsText(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        Return ValueToText(v, Nothing)
    End Function

    Private Shared Function AsDate(v As Object) As Date
        Return CDate(FromStorage(v, TsType.DateTime))
    End Function

    Private Sub RegisterFunctions()
        _db.CreateCollation("SQLSRV", Function(a As String, b As String) CompareText(a, b))
        _db.CreateFunction("__like", Function(v As Object, p As Object) As Object
                                         If IsNull(v) OrElse IsNull(p) Then Return DBNull.Value
                                         Return If(LikeMatch(AsText(v), AsText(p), Nothing), 1L, 0L)
                                     End Function, True)
        _db.CreateFunction("__like", Function(v As Object, p As Object, e As Object) As Object
                                         If IsNull(v) OrElse IsNull(p) Then Return DBNull.Value
                                         Return If(LikeMatch(AsText(v), AsText(p), If(IsNull(e), Nothing, AsText(e))), 1L, 0L)
                                     End Function, True)
        _db.CreateFunction("__cv", Function(v As Object, target As String, src As String, store As Long, col As Object) As Object
                                       Try
                                           Return ToStorage(v, TsType.Parse(target), If(src = "", Nothing, TsType.Parse(src)), store <> 0, If(IsNull(col), Nothing, CStr(col)))
                                       Catch ex As SqlServerError
                                           Throw Fail(ex)
                                       End Try
                                   End Function, True)
        _db.CreateFunction("__getdate", Function() FormatDate(Date.Now), False)
        _db.CreateFunction("__dateadd", Function(part As String, n As Object, d As Object) As Object
                                            If IsNull(n) OrElse IsNull(d) Then Return DBNull.Value
                                            Try
                                                Return FormatDate(DateAdd(part, Convert.ToInt64(n), AsDate(d)))
                                            Catch ex As SqlServerError
                                                Throw Fail(ex)
                                            End Try
                                        End Function, True)
        _db.CreateFunction("__space", Function(n As Object) As Object
                                          If IsNull(n) OrElse Convert.ToInt64(n) < 0 Then Return DBNull.Value
                                          Return New String(" "c, CInt(Convert.ToInt64(n)))
                                      End Function, True)
        _db.CreateFunction("__objname", Function(s As Object) As Object
                                            If IsNull(s) Then Return DBNull.Value
                                            Return ProcName(AsText(s))
                                        End Function, True)
        _db.CreateFunction("__div0", Function(x As Object) As Object
                                         If Not IsNull(x) AndAlso Convert.ToDouble(x) = 0 Then Throw Fail(New SqlServerError(8134, "Divide by zero error encountered."))
                                         Return x
                                     End Function, True)
    End Sub

    Private Shared Function DatePartName(part As String) As String
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "dayofyear", "dy", "y" : Return "dayofyear"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "weekday", "dw", "w" : Return "weekday"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "millisecond", "ms" : Return "millisecond"
        End Select
        Throw New SqlServerError(155, "'" & part & "' is not a recognized datepart option.")
    End Function

    Private Shared Function DateAdd(part As String, n As Long, d As Date) As Date
        Select Case DatePartName(part)
            Case "year" : Return d.AddYears(CInt(n))
            Case "quarter" : Return d.AddMonths(CInt(n * 3))
            Case "month" : Return d.AddMonths(CInt(n))
            Case "dayofyear", "day", "weekday" : Return d.AddDays(n)
            Case "week" : Return d.AddDays(n * 7)
            Case "hour" : Return d.AddHours(n)
            Case "minute" : Return d.AddMinutes(n)
            Case "second" : Return d.AddSeconds(n)
            Case Else : Return d.AddMilliseconds(n)
        End Select
    End Function

    Friend Function NextRowVersion() As Byte()
        _rowVersion += 1
        Dim b = BitConverter.GetBytes(_rowVersion)
        Array.Reverse(b)
        Return b
    End Function
End Class
