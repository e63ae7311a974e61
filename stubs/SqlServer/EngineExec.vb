' Stand-in for Microsoft SQL Server (see Program.vb): running T-SQL statements (DDL, DML,
' variables, RETURN, stored procedures) against SQLite.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Public Class Variable
    Public Type As TsType
    ''' <summary>The value as stored (see Conv.ToStorage).</summary>
    Public Value As Object = DBNull.Value
End Class

''' <summary>One scope: a batch or a procedure body.</summary>
Public Class ExecContext
    Public ReadOnly Vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Outcomes As List(Of SqlOutcome)
    Public NoCount As Boolean
    Public ScopeIdentity As Object = DBNull.Value
    Public Returned As Boolean
    Public ReturnValue As Integer
    Public Line As Integer = 1
    Public Sub New(outcomes As List(Of SqlOutcome))
        Me.Outcomes = outcomes
    End Sub
End Class

''' <summary>An argument of a procedure call (RPC): by name, with the client's value.</summary>
Public Class ProcArg
    Public Name As String = ""
    Public ClientValue As Object = DBNull.Value
    Public IsOutput As Boolean
    Public OutValue As Object = DBNull.Value
End Class

Partial Public Class Engine

    Private Shared Function NewParser() As TSql160Parser
        Return New TSql160Parser(True)
    End Function

    Private Function ParseBatch(sql As String) As TSqlScript
        Dim errors As IList(Of ParseError) = Nothing
        Dim fragment = NewParser().Parse(New StringReader(sql), errors)
        If errors IsNot Nothing AndAlso errors.Count > 0 Then
            Dim e = errors(0)
            Dim m = RegularExpressions.Regex.Match(e.Message, "near (.*)\.$")
            Throw New SqlServerError(102, If(m.Success, "Incorrect syntax near " & m.Groups(1).Value & ".", e.Message))
        End If
        Return CType(fragment, TSqlScript)
    End Function

    Private Function ParseProcedure(text As String) As ProcedureStatementBody
        Dim script = ParseBatch(text)
        For Each b In script.Batches
            For Each s In b.Statements
                If TypeOf s Is ProcedureStatementBody Then Return CType(s, ProcedureStatementBody)
            Next
        Next
        Throw New SqlServerError(50000, "Not a procedure definition.")
    End Function

    Friend Sub RunBatchText(sql As String, ctx As ExecContext)
        Dim script = ParseBatch(sql)
        For Each b In script.Batches
            For Each s In b.Statements
                RunStatement(s, ctx, sql)
                If ctx.Returned Then Return
            Next
        Next
    End Sub

    Private Sub RunStatements(list As StatementList, ctx As ExecContext, source As String)
        If list Is Nothing Then Return
        For Each s In list.Statements
            RunStatement(s, ctx, source)
            If ctx.Returned Then Return
        Next
    End Sub

    ''' <summary>The T-SQL text of a fragment, from the token stream it was parsed from.</summary>
    Private Shared Function FragmentText(f As TSqlFragment, source As String) As String
        If f.ScriptTokenStream IsNot Nothing AndAlso f.FirstTokenIndex >= 0 Then
            Dim sb As New StringBuilder
            For i = f.FirstTokenIndex To f.LastTokenIndex
                sb.Append(f.ScriptTokenStream(i).Text)
            Next
            Return sb.ToString()
        End If
        Return source.Substring(f.StartOffset, f.FragmentLength)
    End Function

    Private Sub RunStatement(s As TSqlStatement, ctx As ExecContext, source As String)
        ctx.Line = s.StartLine
        Select Case True
            Case TypeOf s Is SelectStatement : RunSelect(CType(s, SelectStatement), ctx)
            Case TypeOf s Is InsertStatement : RunInsert(CType(s, InsertStatement), ctx)
            Case TypeOf s Is UpdateStatement : RunUpdate(CType(s, UpdateStatement), ctx)
            Case TypeOf s Is DeleteStatement : RunDelete(CType(s, DeleteStatement), ctx)
            Case TypeOf s Is DeclareVariableStatement
                For Each d In CType(s, DeclareVariableStatement).Declarations
                    Dim t = TsType.FromReference(d.DataType)
                    Dim v As New Variable With {.Type = t}
                    If d.Value IsNot Nothing Then v.Value = Evaluate(d.Value, t, ctx)
                    ' Declaring a variable name that already exists in the scope silently replaces
                    ' it in this stub, unlike SQL Server, which rejects the batch with error 134.
                    ctx.Vars(d.VariableName.Value) = v
                Next
            Case TypeOf s Is SetVariableStatement
                Dim sv = CType(s, SetVariableStatement)
                Dim v = GetVar(sv.Variable.Name, ctx)
                ' Compound assignments such as SET @x += 1 are rejected in this stub, while SQL
                ' Server supports them.
                If sv.AssignmentKind <> AssignmentKind.Equals Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support compound assignment.")
                v.Value = Evaluate(sv.Expression, v.Type, ctx)
            Case TypeOf s Is PredicateSetStatement
                Dim ps = CType(s, PredicateSetStatement)
                ' Only NOCOUNT is acted on; any other SET option that arrives as this statement
                ' kind is accepted and ignored in this stub, whereas SQL Server applies it.
                If (ps.Options And SetOptions.NoCount) = SetOptions.NoCount Then ctx.NoCount = ps.IsOn
            Case TypeOf s Is ReturnStatement
                Dim r = CType(s, ReturnStatement)
                If r.Expression IsNot Nothing Then
                    Dim v = Evaluate(r.Expression, TsType.Int, ctx)
                    ctx.ReturnValue = If(IsNull(v), 0, CInt(CLng(v)))
                End If
                ctx.Returned = True
            Case TypeOf s Is BeginEndBlockStatement
                RunStatements(CType(s, BeginEndBlockStatement).StatementList, ctx, source)
            Case TypeOf s Is CreateTableStatement : CreateTable(CType(s, CreateTableStatement))
            Case TypeOf s Is CreateProcedureStatement : CreateProcedure(CType(s, CreateProcedureStatement), source)
            Case Else
                ' Control-of-flow statements such as IF, WHILE and TRY...CATCH, and every other
                ' statement kind not listed above, fail here with error 50000, while SQL Server
                ' runs them.
                Throw New SqlServerError(50000, "The SQL Server stand-in does not support " & s.GetType().Name & ".")
        End Select
    End Sub

    Friend Shared Function Prm(ParamArray kv As Object()) As Dictionary(Of String, Object)
        Dim d As New Dictionary(Of String, Object)
        For i = 0 To kv.Length - 1 Step 2
            d(CStr(kv(i))) = kv(i + 1)
        Next
        Return d
    End Function

    Friend Shared Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Friend Function GetVar(name As String, ctx As ExecContext) As Variable
        Dim v As Variable = Nothing
        If Not ctx.Vars.TryGetValue(name, v) Then Throw New SqlServerError(137, "Must declare the scalar variable """ & name & """.")
        Return v
    End Function

    ''' <summary>The value of an expression (no FROM), converted to the given type.</summary>
    Friend Function Evaluate(e As ScalarExpression, target As TsType, ctx As ExecContext) As Object
        Dim tr As New Translator(Me, ctx)
        Dim x = tr.Expr(e, New Scope(Nothing))
        Dim v = Scalar("SELECT " & x.Sql, tr.Params)
        Return ToStorage(v, target, x.Type)
    End Function

    ' ---------------------------------------------------------------- SELECT

    Private Sub RunSelect(s As SelectStatement, ctx As ExecContext)
        If s.Into IsNot Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support SELECT INTO.")
        Dim tr As New Translator(Me, ctx)
        Dim qr = tr.Query(s.QueryExpression, Nothing)
        Using cmd = Command(qr.Sql, tr.Params)
            Using r = RunSqlite(Function() cmd.ExecuteReader())
                Dim rs As New SqlResultSet
                For Each c In qr.Columns
                    rs.Columns.Add(c.Type.ToColumn(c.Name, c.Nullable))
                Next
                While RunSqlite(Function() r.Read())
                    Dim row(qr.Columns.Count - 1) As Object
                    For i = 0 To qr.Columns.Count - 1
                        row(i) = FromStorage(r.GetValue(i), qr.Columns(i).Type)
                    Next
                    rs.Rows.Add(row)
                End While
                ctx.Outcomes.Add(New SqlOutcome With {.Kind = SqlOutcomeKind.ResultSet, .ResultSet = rs, .RowCount = rs.Rows.Count, .NoCount = ctx.NoCount})
            End Using
        End Using
    End Sub

    ' ---------------------------------------------------------------- INSERT / UPDATE / DELETE

    Private Function TargetTable(t As TableReference) As TableMeta
        Dim nt = TryCast(t, NamedTableReference)
        If nt Is Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in supports only named tables as targets.")
        Return TableOrError(nt.SchemaObject)
    End Function

    ''' <summary>A value expression converted for storage in a column.</summary>
    Private Shared Function StoreExpr(x As TExpr, c As ColumnMeta) As String
        Return "__cv(" & x.Sql & ", '" & c.Type.ToString() & "', '" & If(x.Type Is Nothing OrElse x.Type.Name = "null", "", x.Type.ToString()) & "', 1, '" & (DatabaseName & ".dbo." & c.Table & "|" & c.Name).Replace("'", "''") & "')"
    End Function

    Private Sub AddCount(ctx As ExecContext, n As Long)
        ctx.Outcomes.Add(New SqlOutcome With {.Kind = SqlOutcomeKind.RowCount, .RowCount = n, .NoCount = ctx.NoCount})
    End Sub

    Private Sub RunInsert(s As InsertStatement, ctx As ExecContext)
        Dim spec = s.InsertSpecification
        Dim meta = TargetTable(spec.Target)
        Dim tr As New Translator(Me, ctx)
        Dim cols As New List(Of ColumnMeta)
        If spec.Columns.Count > 0 Then
            For Each c In spec.Columns
                Dim name = c.MultiPartIdentifier.Identifiers.Last().Value
                Dim cm = meta.Column(name)
                If cm Is Nothing Then Throw New SqlServerError(207, "Invalid column name '" & name & "'.")
                ' SET IDENTITY_INSERT falls to the unsupported-statement branch of RunStatement,
                ' so in this stub an explicit identity value always fails, unlike SQL Server,
                ' where IDENTITY_INSERT ON permits it.
                If cm.IsIdentity Then Throw New SqlServerError(544, "Cannot insert explicit value for identity column in table '" & meta.Name & "' when IDENTITY_INSERT is set to OFF.")
                If cm.Type.Name = "timestamp" Then Throw New SqlServerError(273, "Cannot insert an explicit value into a timestamp column. Use INSERT with a column list to exclude the timestamp column, or insert a DEFAULT into the timestamp column.")
                cols.Add(cm)
            Next
        Else
            cols.AddRange(meta.Columns.Where(Function(c) Not c.IsIdentity AndAlso c.Type.Name <> "timestamp"))
        End If
        ' the columns the statement leaves out that get a value anyway
        Dim extra = meta.Columns.Where(Function(c) Not cols.Contains(c) AndAlso c.Type.Name = "timestamp").ToList()
        Dim ident = meta.Identity
        Dim names = cols.Concat(extra).Select(Function(c) Q(c.Name)).ToList()
        If ident IsNot Nothing Then names.Add(Q(ident.Name))
        Dim emptyScope As New Scope(Nothing)
        Dim cur As Object = Nothing, seed As Long = 1, incr As Long = 1
        If ident IsNot Nothing Then
            Using cmd = Command("SELECT ident_current, ident_seed, ident_incr FROM __objects WHERE name = @n", Prm("@n", meta.Name))
                Using r = cmd.ExecuteReader()
                    r.Read()
                    cur = r.GetValue(0) : seed = r.GetInt64(1) : incr = r.GetInt64(2)
                End Using
            End Using
        End If
        Dim baseValue As Long = If(IsNull(cur), seed - incr, CLng(cur))
        Dim sql As New StringBuilder("INSERT INTO " & Q(meta.SqliteName) & " (" & String.Join(", ", names) & ") ")
        Dim extraSql = extra.Select(Function(c) tr.AddParam(NextRowVersion())).ToList()
        Dim lastIdent As Object = DBNull.Value
        Dim count As Long
        Select Case True
            Case TypeOf spec.InsertSource Is ValuesInsertSource
                Dim rows = CType(spec.InsertSource, ValuesInsertSource)
                sql.Append("VALUES ")
                Dim first = True
                Dim k As Long = 0
                For Each rv In rows.RowValues
                    If rv.ColumnValues.Count <> cols.Count Then
                        Throw New SqlServerError(If(rv.ColumnValues.Count < cols.Count, 109, 110),
                            If(rv.ColumnValues.Count < cols.Count, "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.",
                               "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement."))
                    End If
                    Dim vals As New List(Of String)
                    For i = 0 To cols.Count - 1
                        vals.Add(StoreExpr(tr.Expr(rv.ColumnValues(i), emptyScope), cols(i)))
                    Next
                    vals.AddRange(extraSql)
                    If ident IsNot Nothing Then
                        k += 1
                        lastIdent = baseValue + k * incr
                        vals.Add(CLng(lastIdent).ToString(CultureInfo.InvariantCulture))
                    End If
                    sql.Append(If(first, "", ", ")).Append("(").Append(String.Join(", ", vals)).Append(")")
                    first = False
                Next
                If ident IsNot Nothing Then
                    ' SQL Server uses up identity values even when the insert then fails
                    NonQuery("UPDATE __objects SET ident_current = @v WHERE name = @n", Prm("@v", lastIdent, "@n", meta.Name))
                End If
                count = NonQuery(sql.ToString(), tr.Params)
            Case Else
                ' Only the VALUES form runs in this stub; SQL Server also accepts INSERT ...
                ' SELECT, INSERT ... EXEC and DEFAULT VALUES.
                Throw New SqlServerError(50000, "The SQL Server stand-in supports INSERT ... VALUES only.")
        End Select
        If ident IsNot Nothing AndAlso Not IsNull(lastIdent) AndAlso count > 0 Then
            ctx.ScopeIdentity = lastIdent
        End If
        AddCount(ctx, count)
    End Sub

    Private Sub RunUpdate(s As UpdateStatement, ctx As ExecContext)
        Dim spec = s.UpdateSpecification
        If spec.FromClause IsNot Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support UPDATE ... FROM.")
        Dim meta = TargetTable(spec.Target)
        Dim tr As New Translator(Me, ctx)
        Dim sc As New Scope(Nothing)
        sc.Sources.Add(Source.FromTable(meta, meta.SqliteName))
        Dim sets As New List(Of String)
        For Each clause In spec.SetClauses
            Dim a = TryCast(clause, AssignmentSetClause)
            If a Is Nothing OrElse a.Column Is Nothing OrElse a.AssignmentKind <> AssignmentKind.Equals Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support this SET clause.")
            Dim x = tr.Expr(a.NewValue, sc)
            Dim name = a.Column.MultiPartIdentifier.Identifiers.Last().Value
            Dim cm = meta.Column(name)
            If cm Is Nothing Then Throw New SqlServerError(207, "Invalid column name '" & name & "'.")
            If cm.IsIdentity Then Throw New SqlServerError(8102, "Cannot update identity column '" & cm.Name & "'.")
            sets.Add(Q(cm.Name) & " = " & StoreExpr(x, cm))
        Next
        For Each ts In meta.Columns.Where(Function(c) c.Type.Name = "timestamp")
            sets.Add(Q(ts.Name) & " = " & tr.AddParam(NextRowVersion()))
        Next
        Dim sql = "UPDATE " & Q(meta.SqliteName) & " SET " & String.Join(", ", sets)
        If spec.WhereClause IsNot Nothing Then sql &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        Dim n As Integer
        Try
            n = If(sets.Count > 0, NonQuery(sql, tr.Params), 0)
        Catch ex As SqlServerError When ex.Number = 515
            Throw New SqlServerError(515, ex.Message.Replace("INSERT fails.", "UPDATE fails."))
        End Try
        AddCount(ctx, n)
    End Sub

    Private Sub RunDelete(s As DeleteStatement, ctx As ExecContext)
        Dim spec = s.DeleteSpecification
        If spec.FromClause IsNot Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support DELETE ... FROM.")
        Dim meta = TargetTable(spec.Target)
        Dim tr As New Translator(Me, ctx)
        Dim sc As New Scope(Nothing)
        sc.Sources.Add(Source.FromTable(meta, meta.SqliteName))
        Dim sql = "DELETE FROM " & Q(meta.SqliteName)
        If spec.WhereClause IsNot Nothing Then sql &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        AddCount(ctx, NonQuery(sql, tr.Params))
    End Sub

    ' ---------------------------------------------------------------- DDL

    Private Sub CreateTable(s As CreateTableStatement)
        ' Only the base name is kept, so dbo.T and other.T name the same table in this stub,
        ' whereas SQL Server keeps objects in different schemas apart.
        Dim name = s.SchemaObjectName.BaseIdentifier.Value
        If Tables.ContainsKey(name) OrElse CLng(Scalar("SELECT count(*) FROM __objects WHERE name = @n", Prm("@n", name))) > 0 Then
            Throw New SqlServerError(2714, "There is already an object named '" & name & "' in the database.")
        End If
        Dim meta As New TableMeta With {.Name = name, .SqliteName = name}
        Dim seed As Long = 1, incr As Long = 1
        For Each cd In s.Definition.ColumnDefinitions
            If cd.DataType Is Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support computed columns.")
            Dim c As New ColumnMeta With {.Name = cd.ColumnIdentifier.Value, .Type = TsType.FromReference(cd.DataType), .Table = name}
            If cd.IdentityOptions IsNot Nothing Then
                c.IsIdentity = True
                c.Nullable = False
                If cd.IdentityOptions.IdentitySeed IsNot Nothing Then seed = CLng(Evaluate(cd.IdentityOptions.IdentitySeed, TsType.BigInt, New ExecContext(New List(Of SqlOutcome))))
                If cd.IdentityOptions.IdentityIncrement IsNot Nothing Then incr = CLng(Evaluate(cd.IdentityOptions.IdentityIncrement, TsType.BigInt, New ExecContext(New List(Of SqlOutcome))))
            End If
            ' Only NULL, NOT NULL and PRIMARY KEY are taken from a column definition in this stub;
            ' a column's DEFAULT and its UNIQUE, CHECK and FOREIGN KEY constraints are accepted
            ' but never enforced, unlike in SQL Server.
            For Each con In cd.Constraints
                Select Case True
                    Case TypeOf con Is NullableConstraintDefinition
                        c.Nullable = CType(con, NullableConstraintDefinition).Nullable
                    Case TypeOf con Is UniqueConstraintDefinition AndAlso CType(con, UniqueConstraintDefinition).IsPrimaryKey
                        meta.PrimaryKey.Clear()
                        meta.PrimaryKey.Add(c.Name)
                End Select
            Next
            meta.Columns.Add(c)
        Next
        ' Table-level UNIQUE, CHECK and FOREIGN KEY constraints are likewise ignored here; only
        ' PRIMARY KEY is applied.
        For Each con In s.Definition.TableConstraints
            Dim u = TryCast(con, UniqueConstraintDefinition)
            If u IsNot Nothing AndAlso u.IsPrimaryKey Then
                Dim names = u.Columns.Select(Function(x) x.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList()
                For Each n In names
                    If meta.Column(n) Is Nothing Then Throw New SqlServerError(1911, "Column name '" & n & "' does not exist in the target table or view.")
                Next
                meta.PrimaryKey.Clear()
                meta.PrimaryKey.AddRange(names.Select(Function(n) meta.Column(n).Name))
            End If
        Next
        For Each k In meta.PrimaryKey
            meta.Column(k).Nullable = False
        Next
        If meta.Columns.Where(Function(c) c.IsIdentity).Count > 1 Then
            Throw New SqlServerError(2744, "Multiple identity columns specified for table '" & name & "'. Only one identity column per table is allowed.")
        End If
        Dim ddl As New StringBuilder("CREATE TABLE " & Q(name) & " (")
        ddl.Append(String.Join(", ", meta.Columns.Select(Function(c) Q(c.Name) & " " & c.Type.SqliteDecl() & If(c.Nullable, "", " NOT NULL"))))
        If meta.PrimaryKey.Count > 0 Then ddl.Append(", PRIMARY KEY (" & String.Join(", ", meta.PrimaryKey.Select(AddressOf Q)) & ")")
        ddl.Append(")")
        If meta.PrimaryKey.Count > 0 Then ddl.Append(" WITHOUT ROWID")
        Using tx = _db.BeginTransaction()
            NonQuery(ddl.ToString())
            Dim ident = meta.Identity
            NonQuery("INSERT INTO __objects (name, type, ident_col, ident_seed, ident_incr, pk) VALUES (@n, 'U', @c, @s, @i, @pk)",
                     Prm("@n", name, "@c", If(ident Is Nothing, DBNull.Value, CObj(ident.Name)), "@s", If(ident Is Nothing, DBNull.Value, CObj(seed)),
                       "@i", If(ident Is Nothing, DBNull.Value, CObj(incr)), "@pk", String.Join(",", meta.PrimaryKey)))
            Dim ordinal = 0
            For Each c In meta.Columns
                ordinal += 1
                InsertColumnRow(name, ordinal, c)
            Next
            tx.Commit()
        End Using
        Tables(name) = meta
    End Sub

    ''' <summary>The INFORMATION_SCHEMA.COLUMNS row of a column, as SQL Server fills it.</summary>
    Private Sub InsertColumnRow(table As String, ordinal As Integer, c As ColumnMeta)
        Dim t = c.Type
        Dim charMax As Object = DBNull.Value, octet As Object = DBNull.Value, prec As Object = DBNull.Value
        Dim radix As Object = DBNull.Value, scale As Object = DBNull.Value, dtPrec As Object = DBNull.Value
        Dim charset As Object = DBNull.Value, collation As Object = DBNull.Value
        If t.IsString OrElse t.IsBinary AndAlso t.Name <> "timestamp" Then
            charMax = t.Length
            octet = If(t.Length < 0, -1, If(t.IsUnicode, t.Length * 2, t.Length))
            If t.IsString Then
                charset = If(t.IsUnicode, "UNICODE", "iso_1")
                collation = "SQL_Latin1_General_CP1_CI_AS"
            End If
        ElseIf t.IsInteger OrElse t.IsExact Then
            prec = t.Precision : radix = 10 : scale = t.Scale
        ElseIf t.IsDate Then
            dtPrec = 3
        End If
        NonQuery("INSERT INTO __columns VALUES (@t, @c, @o, NULL, @n, @dt, @cm, @ol, @p, @r, @s, @dp, @cs, @co, @tt, @id)",
                 Prm("@t", table, "@c", c.Name, "@o", ordinal,
                   "@n", If(c.Nullable, "YES", "NO"), "@dt", t.Name, "@cm", charMax, "@ol", octet, "@p", prec, "@r", radix, "@s", scale,
                   "@dp", dtPrec, "@cs", charset, "@co", collation, "@tt", t.ToString(), "@id", If(c.IsIdentity, 1, 0)))
    End Sub

    Private Sub CreateProcedure(s As CreateProcedureStatement, source As String)
        Dim name = s.ProcedureReference.Name.BaseIdentifier.Value
        Dim text = FragmentText(s, source)
        Dim exists = CLng(Scalar("SELECT count(*) FROM __objects WHERE name = @n", Prm("@n", name))) > 0
        If exists Then Throw New SqlServerError(2714, "There is already an object named '" & name & "' in the database.")
        NonQuery("INSERT INTO __objects (name, type, definition) VALUES (@n, 'P', @d)", Prm("@n", name, "@d", text))
        _procCache(name) = s
    End Sub

    ' ---------------------------------------------------------------- procedures

    Private Function GetProcedure(name As String) As ProcedureStatementBody
        Dim body As ProcedureStatementBody = Nothing
        If _procCache.TryGetValue(name, body) Then Return body
        Dim text = Scalar("SELECT definition FROM __objects WHERE name = @n AND type = 'P'", Prm("@n", name))
        If IsNull(text) Then Throw New SqlServerError(2812, "Could not find stored procedure '" & name & "'.")
        body = ParseProcedure(CStr(text))
        _procCache(name) = body
        Return body
    End Function

    ''' <summary>Runs a procedure; fills each argument's OutValue (stored form) and returns the RETURN value.</summary>
    Friend Function RunProcedure(name As String, args As List(Of ProcArg), caller As ExecContext) As Integer
        Dim body = GetProcedure(name)
        Dim procName = body.ProcedureReference.Name.BaseIdentifier.Value
        Dim ctx As New ExecContext(caller.Outcomes) With {.NoCount = caller.NoCount}
        Dim bound As New List(Of (Param As ProcedureParameter, Arg As ProcArg))
        For Each dp In body.Parameters
            Dim pname = dp.VariableName.Value
            Dim t = TsType.FromReference(dp.DataType)
            ' Arguments are matched by name only, so an argument without a name binds to no
            ' parameter and the call ends in an error, whereas SQL Server also binds arguments by
            ' position.
            Dim arg = args.FirstOrDefault(Function(a) String.Equals(a.Name, pname, StringComparison.OrdinalIgnoreCase))
            Dim v As New Variable With {.Type = t}
            If arg IsNot Nothing AndAlso arg.IsOutput AndAlso dp.Modifier <> ParameterModifier.Output Then
                Throw New SqlServerError(8162, "The formal parameter """ & pname & """ was not declared as an OUTPUT parameter, but the actual parameter passed in requested output.")
            End If
            If arg IsNot Nothing Then
                v.Value = ToStorage(arg.ClientValue, t)
            Else
                ' A parameter declared with a default value still raises error 201 in this stub
                ' when the call leaves it out, whereas SQL Server uses the declared default.
                Throw New SqlServerError(201, "Procedure or function '" & procName & "' expects parameter '" & pname & "', which was not supplied.")
            End If
            ctx.Vars(pname) = v
            bound.Add((dp, arg))
        Next
        For Each a In args
            If Not bound.Any(Function(b) b.Arg Is a) Then
                Throw New SqlServerError(8145, a.Name & " is not a parameter for procedure " & procName & ".")
            End If
        Next
        RunStatements(body.StatementList, ctx, "")
        For Each b In bound
            b.Arg.OutValue = ctx.Vars(b.Param.VariableName.Value).Value
        Next
        Return ctx.ReturnValue
    End Function
End Class
