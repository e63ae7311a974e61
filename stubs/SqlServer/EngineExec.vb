' Stand-in for Microsoft SQL Server (see Program.vb): running T-SQL statements (DDL, DML,
' variables, control flow, stored procedures) against SQLite.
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

''' <summary>What lasts for one client call: @@IDENTITY, @@ROWCOUNT.</summary>
Public Class SessionState
    Public LastIdentity As Object = DBNull.Value
    Public RowCount As Long
    ''' <summary>SET FMTONLY ON: result sets carry their columns only; nothing changes.</summary>
    Public FmtOnly As Boolean
End Class

''' <summary>One scope: a batch or a procedure body.</summary>
Public Class ExecContext
    Public ReadOnly Vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Outcomes As List(Of SqlOutcome)
    Public ReadOnly Session As SessionState
    Public NoCount As Boolean
    Public ScopeIdentity As Object = DBNull.Value
    Public Returned As Boolean
    Public ReturnValue As Integer
    Public Line As Integer = 1
    Public Sub New(outcomes As List(Of SqlOutcome), session As SessionState)
        Me.Outcomes = outcomes
        Me.Session = session
    End Sub
End Class

''' <summary>An argument of a procedure call: by name or position; a client value (RPC) or a stored value (EXEC).</summary>
Public Class ProcArg
    Public Name As String = ""
    Public ClientValue As Object = DBNull.Value
    Public StoredValue As Object
    Public Type As TsType
    Public IsOutput As Boolean
    Public IsDefault As Boolean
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
            Dim near = e.Message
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

    ''' <summary>A DEFAULT as SQL Server shows it in COLUMN_DEFAULT: ((0)), ('x'), (getdate()).</summary>
    Private Shared Function DefaultText(e As ScalarExpression, source As String) As String
        While TypeOf e Is ParenthesisExpression
            e = CType(e, ParenthesisExpression).Expression
        End While
        Dim text = FragmentText(e, source)
        If TypeOf e Is IntegerLiteral OrElse TypeOf e Is NumericLiteral OrElse TypeOf e Is RealLiteral OrElse TypeOf e Is MoneyLiteral OrElse
           TypeOf e Is UnaryExpression AndAlso TypeOf CType(e, UnaryExpression).Expression Is Literal Then
            Return "((" & text & "))"
        End If
        Return "(" & text & ")"
    End Function

    Private Sub RunStatement(s As TSqlStatement, ctx As ExecContext, source As String)
        ctx.Line = s.StartLine
        If ctx.Session.FmtOnly AndAlso (TypeOf s Is InsertStatement OrElse TypeOf s Is UpdateStatement OrElse TypeOf s Is DeleteStatement OrElse TypeOf s Is TruncateTableStatement) Then Return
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
                    ctx.Vars(d.VariableName.Value) = v
                Next
            Case TypeOf s Is SetVariableStatement
                Dim sv = CType(s, SetVariableStatement)
                Dim v = GetVar(sv.Variable.Name, ctx)
                Dim value = Evaluate(sv.Expression, v.Type, ctx)
                v.Value = Compound(sv.AssignmentKind, v, value, ctx)
            Case TypeOf s Is PredicateSetStatement
                Dim ps = CType(s, PredicateSetStatement)
                If (ps.Options And SetOptions.NoCount) = SetOptions.NoCount Then ctx.NoCount = ps.IsOn
                If (ps.Options And SetOptions.FmtOnly) = SetOptions.FmtOnly Then ctx.Session.FmtOnly = ps.IsOn
            Case TypeOf s Is ReturnStatement
                Dim r = CType(s, ReturnStatement)
                If r.Expression IsNot Nothing Then
                    Dim v = Evaluate(r.Expression, TsType.Int, ctx)
                    ctx.ReturnValue = If(IsNull(v), 0, CInt(CLng(v)))
                End If
                ctx.Returned = True
            Case TypeOf s Is IfStatement
                Dim i = CType(s, IfStatement)
                If Test(i.Predicate, ctx) Then
                    RunStatement(i.ThenStatement, ctx, source)
                ElseIf i.ElseStatement IsNot Nothing Then
                    RunStatement(i.ElseStatement, ctx, source)
                End If
            Case TypeOf s Is WhileStatement
                Dim w = CType(s, WhileStatement)
                While Not ctx.Returned AndAlso Test(w.Predicate, ctx)
                    RunStatement(w.Statement, ctx, source)
                End While
            Case TypeOf s Is BeginEndBlockStatement
                RunStatements(CType(s, BeginEndBlockStatement).StatementList, ctx, source)
            Case TypeOf s Is ExecuteStatement : RunExecute(CType(s, ExecuteStatement), ctx)
            Case TypeOf s Is CreateTableStatement : CreateTable(CType(s, CreateTableStatement), source)
            Case TypeOf s Is ProcedureStatementBody : CreateProcedure(CType(s, ProcedureStatementBody), source)
            Case TypeOf s Is DropTableStatement
                Dim d = CType(s, DropTableStatement)
                For Each o In d.Objects
                    Dim t = FindTable(o)
                    If t Is Nothing OrElse t.IsSystem Then
                        If d.IsIfExists Then Continue For
                        Throw New SqlServerError(3701, "Cannot drop the table '" & o.BaseIdentifier.Value & "', because it does not exist or you do not have permission.")
                    End If
                    NonQuery("DROP TABLE " & Q(t.SqliteName))
                    NonQuery("DELETE FROM __columns WHERE TABLE_NAME = @n", Prm("@n", t.Name))
                    NonQuery("DELETE FROM __objects WHERE name = @n", Prm("@n", t.Name))
                    Tables.Remove(t.Name)
                Next
            Case TypeOf s Is DropProcedureStatement
                Dim d = CType(s, DropProcedureStatement)
                For Each o In d.Objects
                    Dim n = o.BaseIdentifier.Value
                    If NonQuery("DELETE FROM __objects WHERE name = @n AND type = 'P'", Prm("@n", n)) = 0 AndAlso Not d.IsIfExists Then
                        Throw New SqlServerError(3701, "Cannot drop the procedure '" & n & "', because it does not exist or you do not have permission.")
                    End If
                    _procCache.Remove(n)
                Next
            Case TypeOf s Is RaiseErrorStatement
                Dim re = CType(s, RaiseErrorStatement)
                Dim text = Evaluate(re.FirstParameter, New TsType("nvarchar", 4000), ctx)
                Dim severity = CLng(Evaluate(re.SecondParameter, TsType.Int, ctx))
                Dim msg = If(IsNull(text), "", CStr(text))
                If IsNumeric(msg) AndAlso TypeOf re.FirstParameter IsNot StringLiteral Then msg = "Error " & msg
                For Each a In re.OptionalParameters
                    Dim v = Evaluate(a, New TsType("nvarchar", 4000), ctx)
                    Dim m = RegularExpressions.Regex.Match(msg, "%[-+ 0#]*\d*(?:\.\d+)?[hl]?[sdiuxXo]")
                    If m.Success Then msg = msg.Substring(0, m.Index) & If(IsNull(v), "(null)", CStr(v)) & msg.Substring(m.Index + m.Length)
                Next
                If severity > 10 Then Throw New SqlServerError(50000, msg)
            Case TypeOf s Is ThrowStatement
                Dim th = CType(s, ThrowStatement)
                If th.ErrorNumber Is Nothing Then Throw New SqlServerError(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block.")
                Dim n = CLng(Evaluate(th.ErrorNumber, TsType.Int, ctx))
                Throw New SqlServerError(CInt(n), CStr(Evaluate(th.Message, New TsType("nvarchar", 2048), ctx)))
            Case TypeOf s Is TruncateTableStatement
                Dim meta = TableOrError(CType(s, TruncateTableStatement).TableName)
                If meta.IsSystem Then Throw New SqlServerError(259, "Ad hoc updates to system catalogs are not allowed.")
                NonQuery("DELETE FROM " & Q(meta.SqliteName))
                ' TRUNCATE starts the identity again from its seed
                NonQuery("UPDATE __objects SET ident_current = NULL WHERE name = @n", Prm("@n", meta.Name))
            Case TypeOf s Is SetIdentityInsertStatement
                Dim si = CType(s, SetIdentityInsertStatement)
                Dim meta = TableOrError(si.Table)
                If si.IsOn Then _identityInsert.Add(meta.Name) Else _identityInsert.Remove(meta.Name)
            Case TypeOf s Is PrintStatement, TypeOf s Is UseStatement, TypeOf s Is BeginTransactionStatement,
                 TypeOf s Is CommitTransactionStatement, TypeOf s Is RollbackTransactionStatement,
                 TypeOf s Is SetOnOffStatement, TypeOf s Is CreateIndexStatement, TypeOf s Is SetCommandStatement,
                 TypeOf s Is SetTransactionIsolationLevelStatement, TypeOf s Is SetTextSizeStatement
                ' nothing to do for the stand-in
            Case Else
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

    ''' <summary>SET @x += value and the like.</summary>
    Private Function Compound(kind As AssignmentKind, v As Variable, value As Object, ctx As ExecContext) As Object
        If kind = AssignmentKind.Equals Then Return value
        If IsNull(v.Value) OrElse IsNull(value) Then Return DBNull.Value
        Dim op As String
        Select Case kind
            Case AssignmentKind.AddEquals : op = If(v.Type.IsString, "||", "+")
            Case AssignmentKind.SubtractEquals : op = "-"
            Case AssignmentKind.MultiplyEquals : op = "*"
            Case AssignmentKind.DivideEquals : op = "/"
            Case Else : op = "%"
        End Select
        Return ToStorage(Scalar("SELECT @a " & op & " @b", Prm("@a", v.Value, "@b", value)), v.Type, v.Type)
    End Function

    ''' <summary>The value of an expression (no FROM), converted to the given type.</summary>
    Friend Function Evaluate(e As ScalarExpression, target As TsType, ctx As ExecContext) As Object
        Dim tr As New Translator(Me, ctx)
        Dim x = tr.Expr(e, New Scope(Nothing))
        Dim v = Scalar("SELECT " & x.Sql, tr.Params)
        Return ToStorage(v, target, x.Type)
    End Function

    Private Function Test(b As BooleanExpression, ctx As ExecContext) As Boolean
        Dim tr As New Translator(Me, ctx)
        Dim sql = tr.Bool(b, New Scope(Nothing))
        Dim v = Scalar("SELECT CASE WHEN " & sql & " THEN 1 ELSE 0 END", tr.Params)
        Return CLng(v) = 1
    End Function

    ' ---------------------------------------------------------------- SELECT

    Private Sub RunSelect(s As SelectStatement, ctx As ExecContext)
        If s.Into IsNot Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support SELECT INTO.")
        Dim tr As New Translator(Me, ctx)
        Dim qr = tr.Query(s.QueryExpression, Nothing, False)
        Dim assigns = qr.Columns.Where(Function(c) c.AssignTo IsNot Nothing).ToList()
        If assigns.Count > 0 AndAlso assigns.Count <> qr.Columns.Count Then
            Throw New SqlServerError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
        End If
        Using cmd = Command(qr.Sql, tr.Params)
            Using r = RunSqlite(Function() cmd.ExecuteReader())
                If assigns.Count > 0 Then
                    Dim n As Long = 0
                    While RunSqlite(Function() r.Read())
                        n += 1
                        For i = 0 To assigns.Count - 1
                            Dim v = GetVar(assigns(i).AssignTo, ctx)
                            v.Value = ToStorage(r.GetValue(i), v.Type, assigns(i).Type)
                        Next
                    End While
                    ctx.Session.RowCount = n
                    Return
                End If
                Dim rs As New SqlResultSet
                For Each c In qr.Columns
                    rs.Columns.Add(c.Type.ToColumn(c.Name, c.Nullable))
                Next
                While Not ctx.Session.FmtOnly AndAlso RunSqlite(Function() r.Read())
                    Dim row(qr.Columns.Count - 1) As Object
                    For i = 0 To qr.Columns.Count - 1
                        row(i) = FromStorage(r.GetValue(i), qr.Columns(i).Type)
                    Next
                    rs.Rows.Add(row)
                End While
                ctx.Session.RowCount = rs.Rows.Count
                ctx.Outcomes.Add(New SqlOutcome With {.Kind = SqlOutcomeKind.ResultSet, .ResultSet = rs, .RowCount = rs.Rows.Count, .NoCount = ctx.NoCount})
            End Using
        End Using
    End Sub

    ' ---------------------------------------------------------------- INSERT / UPDATE / DELETE

    Private Function TargetTable(t As TableReference) As TableMeta
        Dim nt = TryCast(t, NamedTableReference)
        If nt Is Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in supports only named tables as targets.")
        Dim meta = TableOrError(nt.SchemaObject)
        If meta.IsSystem Then Throw New SqlServerError(259, "Ad hoc updates to system catalogs are not allowed.")
        Return meta
    End Function

    ''' <summary>A value expression converted for storage in a column.</summary>
    Private Shared Function StoreExpr(x As TExpr, c As ColumnMeta) As String
        Return "__cv(" & x.Sql & ", '" & c.Type.ToString() & "', '" & If(x.Type Is Nothing OrElse x.Type.Name = "null", "", x.Type.ToString()) & "', 0, 1, '" & (DatabaseName & ".dbo." & c.Table & "|" & c.Name).Replace("'", "''") & "')"
    End Function

    Private Sub AddCount(ctx As ExecContext, n As Long)
        ctx.Session.RowCount = n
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
                If cm.IsIdentity AndAlso Not _identityInsert.Contains(meta.Name) Then Throw New SqlServerError(544, "Cannot insert explicit value for identity column in table '" & meta.Name & "' when IDENTITY_INSERT is set to OFF.")
                If cm.Type.Name = "timestamp" Then Throw New SqlServerError(273, "Cannot insert an explicit value into a timestamp column. Use INSERT with a column list to exclude the timestamp column, or insert a DEFAULT into the timestamp column.")
                cols.Add(cm)
            Next
        ElseIf Not (TypeOf spec.InsertSource Is ValuesInsertSource AndAlso CType(spec.InsertSource, ValuesInsertSource).IsDefaultValues) Then
            cols.AddRange(meta.Columns.Where(Function(c) Not c.IsIdentity AndAlso c.Type.Name <> "timestamp"))
        End If
        ' the columns the statement leaves out that get a value anyway
        Dim extra = meta.Columns.Where(Function(c) Not cols.Contains(c) AndAlso Not c.IsIdentity AndAlso (c.DefaultSql IsNot Nothing OrElse c.Type.Name = "timestamp")).ToList()
        Dim ident = meta.Identity
        Dim explicitIdent = If(ident IsNot Nothing AndAlso cols.Contains(ident), ident, Nothing)
        If explicitIdent IsNot Nothing Then ident = Nothing
        If ident IsNot Nothing AndAlso _identityInsert.Contains(meta.Name) Then
            Throw New SqlServerError(545, "Explicit value must be specified for identity column in table '" & meta.Name & "' either when IDENTITY_INSERT is set to ON or when a replication user is inserting into a NOT FOR REPLICATION identity column.")
        End If
        Dim names = cols.Concat(extra).Select(Function(c) Q(c.Name)).ToList()
        If ident IsNot Nothing Then names.Add(Q(ident.Name))
        If names.Count = 0 Then Throw New SqlServerError(50000, "The SQL Server stand-in needs a column to insert DEFAULT VALUES.")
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
        Dim extraSql = extra.Select(Function(c) DefaultExpr(c, tr)).ToList()
        Dim lastIdent As Object = DBNull.Value
        Dim count As Long
        Select Case True
            Case TypeOf spec.InsertSource Is ValuesInsertSource
                Dim rows = CType(spec.InsertSource, ValuesInsertSource)
                If rows.IsDefaultValues Then rows.RowValues.Add(New RowValue())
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
                        Dim v = rv.ColumnValues(i)
                        If TypeOf v Is DefaultLiteral Then
                            vals.Add(DefaultExpr(cols(i), tr))
                        Else
                            vals.Add(StoreExpr(tr.Expr(v, emptyScope), cols(i)))
                        End If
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
            Case TypeOf spec.InsertSource Is SelectInsertSource
                Dim qr = tr.Query(CType(spec.InsertSource, SelectInsertSource).Select, Nothing, True)
                If qr.Columns.Count <> cols.Count Then
                    Throw New SqlServerError(120, "The select list for the INSERT statement contains " & If(qr.Columns.Count < cols.Count, "fewer", "more") & " items than the insert list. The number of SELECT values must match the number of INSERT columns.")
                End If
                Dim vals As New List(Of String)
                For i = 0 To cols.Count - 1
                    vals.Add(StoreExpr(New TExpr(Q("__s") & "." & Q("__c" & (i + 1)), qr.Columns(i).Type), cols(i)))
                Next
                vals.AddRange(extraSql)
                If ident IsNot Nothing Then vals.Add("(" & baseValue & " + (ROW_NUMBER() OVER ()) * " & incr & ")")
                sql.Append("SELECT " & String.Join(", ", vals) & " FROM (" & qr.Sql & ") AS " & Q("__s"))
                count = NonQuery(sql.ToString(), tr.Params)
                If ident IsNot Nothing AndAlso count > 0 Then
                    lastIdent = baseValue + count * incr
                    NonQuery("UPDATE __objects SET ident_current = @v WHERE name = @n", Prm("@v", lastIdent, "@n", meta.Name))
                End If
            Case Else
                Throw New SqlServerError(50000, "The SQL Server stand-in does not support INSERT ... EXEC.")
        End Select
        If explicitIdent IsNot Nothing AndAlso count > 0 Then
            ' an explicit identity value above the current one becomes the current one
            Dim mx = Scalar("SELECT max(" & Q(explicitIdent.Name) & ") FROM " & Q(meta.SqliteName))
            NonQuery("UPDATE __objects SET ident_current = @v WHERE name = @n AND (ident_current IS NULL OR ident_current < @v)", Prm("@v", mx, "@n", meta.Name))
        End If
        If ident IsNot Nothing AndAlso Not IsNull(lastIdent) AndAlso count > 0 Then
            ctx.ScopeIdentity = lastIdent
            ctx.Session.LastIdentity = lastIdent
        End If
        AddCount(ctx, count)
    End Sub

    Private Function DefaultExpr(c As ColumnMeta, tr As Translator) As String
        If c.Type.Name = "timestamp" Then Return tr.AddParam(NextRowVersion())
        If c.DefaultSql Is Nothing Then Return "NULL"
        Dim e = ParseExpression(c.DefaultSql)
        Return StoreExpr(tr.Expr(e, New Scope(Nothing)), c)
    End Function

    Friend Function ParseExpression(text As String) As ScalarExpression
        Dim errors As IList(Of ParseError) = Nothing
        Dim e = NewParser().ParseExpression(New StringReader(text), errors)
        If errors IsNot Nothing AndAlso errors.Count > 0 Then Throw New SqlServerError(102, "Incorrect syntax near '" & text & "'.")
        Return e
    End Function

    ''' <summary>Whether a FROM clause names the target (by alias or table name).</summary>
    Private Shared Function NamesTarget(t As TableReference, name As String) As Boolean
        Select Case True
            Case TypeOf t Is NamedTableReference
                Dim n = CType(t, NamedTableReference)
                Return String.Equals(If(n.Alias?.Value, n.SchemaObject.BaseIdentifier.Value), name, StringComparison.OrdinalIgnoreCase)
            Case TypeOf t Is QualifiedJoin
                Dim j = CType(t, QualifiedJoin)
                Return NamesTarget(j.FirstTableReference, name) OrElse NamesTarget(j.SecondTableReference, name)
            Case TypeOf t Is UnqualifiedJoin
                Dim j = CType(t, UnqualifiedJoin)
                Return NamesTarget(j.FirstTableReference, name) OrElse NamesTarget(j.SecondTableReference, name)
            Case TypeOf t Is JoinParenthesisTableReference
                Return NamesTarget(CType(t, JoinParenthesisTableReference).Join, name)
        End Select
        Return False
    End Function

    ''' <summary>UPDATE/DELETE … FROM: the FROM clause (with the target added when it does not name
    ''' it), the target table and the name the target goes by there.</summary>
    Private Function TargetOfFrom(target As TableReference, from As FromClause, tr As Translator, sc As Scope) As (Meta As TableMeta, Exposed As String, FromSql As String)
        Dim nt = TryCast(target, NamedTableReference)
        If nt Is Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in supports only named tables as targets.")
        Dim name = nt.SchemaObject.BaseIdentifier.Value
        Dim prefix = ""
        If Not from.TableReferences.Any(Function(t) NamesTarget(t, name)) Then
            Dim m = TargetTable(target)
            sc.Sources.Add(Source.FromTable(m, name))
            prefix = Q(m.SqliteName) & " AS " & Q(name) & ", "
        End If
        Dim fromText = prefix & tr.FromSql(from.TableReferences, sc)
        Dim src = sc.Sources.First(Function(x) String.Equals(x.Exposed, name, StringComparison.OrdinalIgnoreCase))
        If src.Table Is Nothing OrElse src.Table.IsSystem Then Throw New SqlServerError(50000, "The SQL Server stand-in supports only tables as targets.")
        If src.Table.PrimaryKey.Count = 0 Then Throw New SqlServerError(50000, "The SQL Server stand-in supports UPDATE/DELETE … FROM only on tables with a primary key.")
        Return (src.Table, src.Exposed, fromText)
    End Function

    Private Sub RunUpdateFrom(spec As UpdateSpecification, ctx As ExecContext)
        Dim tr As New Translator(Me, ctx)
        Dim sc As New Scope(Nothing)
        Dim t = TargetOfFrom(spec.Target, spec.FromClause, tr, sc)
        Dim meta = t.Meta
        Dim inner As New List(Of String)
        For i = 0 To meta.PrimaryKey.Count - 1
            inner.Add(Q(t.Exposed) & "." & Q(meta.PrimaryKey(i)) & " AS " & Q("__k" & i))
        Next
        Dim sets As New List(Of String)
        For Each c0 In spec.SetClauses
            Dim a = TryCast(c0, AssignmentSetClause)
            If a Is Nothing OrElse a.Column Is Nothing OrElse a.Variable IsNot Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support this SET clause in UPDATE … FROM.")
            Dim name = a.Column.MultiPartIdentifier.Identifiers.Last().Value
            Dim cm = meta.Column(name)
            If cm Is Nothing Then Throw New SqlServerError(207, "Invalid column name '" & name & "'.")
            If cm.IsIdentity Then Throw New SqlServerError(8102, "Cannot update identity column '" & cm.Name & "'.")
            Dim x = tr.Expr(a.NewValue, sc)
            If a.AssignmentKind <> AssignmentKind.Equals Then
                Dim op = If(a.AssignmentKind = AssignmentKind.AddEquals, If(cm.Type.IsString, "||", "+"), If(a.AssignmentKind = AssignmentKind.SubtractEquals, "-", If(a.AssignmentKind = AssignmentKind.MultiplyEquals, "*", "/")))
                x = New TExpr("(" & Q(t.Exposed) & "." & Q(cm.Name) & " " & op & " " & x.Sql & ")", x.Type)
            End If
            inner.Add(x.Sql & " AS " & Q("__v" & sets.Count))
            sets.Add(Q(cm.Name) & " = " & StoreExpr(New TExpr(Q("__u") & "." & Q("__v" & sets.Count), x.Type), cm))
        Next
        For Each ts In meta.Columns.Where(Function(c) c.Type.Name = "timestamp")
            sets.Add(Q(ts.Name) & " = " & tr.AddParam(NextRowVersion()))
        Next
        Dim innerSql = "SELECT " & String.Join(", ", inner) & " FROM " & t.FromSql
        If spec.WhereClause IsNot Nothing Then innerSql &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        Dim keys = meta.PrimaryKey.Select(Function(k, i) Q(meta.SqliteName) & "." & Q(k) & " = " & Q("__u") & "." & Q("__k" & i))
        Dim sql = "UPDATE " & Q(meta.SqliteName) & " SET " & String.Join(", ", sets) & " FROM (" & innerSql & ") AS " & Q("__u") & " WHERE " & String.Join(" AND ", keys)
        AddCount(ctx, NonQuery(sql, tr.Params))
    End Sub

    Private Sub RunUpdate(s As UpdateStatement, ctx As ExecContext)
        Dim spec = s.UpdateSpecification
        If spec.FromClause IsNot Nothing Then
            RunUpdateFrom(spec, ctx)
            Return
        End If
        Dim meta = TargetTable(spec.Target)
        Dim tr As New Translator(Me, ctx)
        Dim sc As New Scope(Nothing)
        sc.Sources.Add(Source.FromTable(meta, meta.SqliteName))
        Dim sets As New List(Of String)
        Dim varSets As New List(Of (Name As String, X As TExpr))
        For Each sc0 In spec.SetClauses
            Dim a = TryCast(sc0, AssignmentSetClause)
            If a Is Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support this SET clause.")
            Dim x = tr.Expr(a.NewValue, sc)
            If a.Column IsNot Nothing Then
                Dim name = a.Column.MultiPartIdentifier.Identifiers.Last().Value
                Dim cm = meta.Column(name)
                If cm Is Nothing Then Throw New SqlServerError(207, "Invalid column name '" & name & "'.")
                If cm.IsIdentity Then Throw New SqlServerError(8102, "Cannot update identity column '" & cm.Name & "'.")
                If a.AssignmentKind <> AssignmentKind.Equals Then
                    Dim op = If(a.AssignmentKind = AssignmentKind.AddEquals, If(cm.Type.IsString, "||", "+"), If(a.AssignmentKind = AssignmentKind.SubtractEquals, "-", If(a.AssignmentKind = AssignmentKind.MultiplyEquals, "*", "/")))
                    x = New TExpr("(" & Q(meta.SqliteName) & "." & Q(cm.Name) & " " & op & " " & x.Sql & ")", x.Type)
                End If
                sets.Add(Q(cm.Name) & " = " & StoreExpr(x, cm))
            End If
            If a.Variable IsNot Nothing Then varSets.Add((a.Variable.Name, x))
        Next
        For Each ts In meta.Columns.Where(Function(c) c.Type.Name = "timestamp")
            sets.Add(Q(ts.Name) & " = " & tr.AddParam(NextRowVersion()))
        Next
        Dim sql = "UPDATE " & Q(meta.SqliteName) & " SET " & String.Join(", ", sets)
        If spec.WhereClause IsNot Nothing Then sql &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        If varSets.Count > 0 Then
            ' SET @v = expr in an UPDATE: the value of the last row updated
            Dim qr = "SELECT " & String.Join(", ", varSets.Select(Function(v) v.X.Sql)) & " FROM " & Q(meta.SqliteName) & If(spec.WhereClause IsNot Nothing, sql.Substring(sql.IndexOf(" WHERE ", StringComparison.Ordinal)), "")
            Using cmd = Command(qr, tr.Params)
                Using r = RunSqlite(Function() cmd.ExecuteReader())
                    While r.Read()
                        For i = 0 To varSets.Count - 1
                            Dim v = GetVar(varSets(i).Name, ctx)
                            v.Value = ToStorage(r.GetValue(i), v.Type, varSets(i).X.Type)
                        Next
                    End While
                End Using
            End Using
        End If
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
        If spec.FromClause IsNot Nothing Then
            Dim tr0 As New Translator(Me, ctx)
            Dim sc0 As New Scope(Nothing)
            Dim t = TargetOfFrom(spec.Target, spec.FromClause, tr0, sc0)
            Dim inner = "SELECT " & String.Join(", ", t.Meta.PrimaryKey.Select(Function(k) Q(t.Exposed) & "." & Q(k))) & " FROM " & t.FromSql
            If spec.WhereClause IsNot Nothing Then inner &= " WHERE " & tr0.Bool(spec.WhereClause.SearchCondition, sc0)
            Dim keys = String.Join(", ", t.Meta.PrimaryKey.Select(Function(k) Q(t.Meta.SqliteName) & "." & Q(k)))
            AddCount(ctx, NonQuery("DELETE FROM " & Q(t.Meta.SqliteName) & " WHERE (" & keys & ") IN (" & inner & ")", tr0.Params))
            Return
        End If
        Dim meta = TargetTable(spec.Target)
        Dim tr As New Translator(Me, ctx)
        Dim sc As New Scope(Nothing)
        sc.Sources.Add(Source.FromTable(meta, meta.SqliteName))
        Dim sql = "DELETE FROM " & Q(meta.SqliteName)
        If spec.WhereClause IsNot Nothing Then sql &= " WHERE " & tr.Bool(spec.WhereClause.SearchCondition, sc)
        AddCount(ctx, NonQuery(sql, tr.Params))
    End Sub

    ' ---------------------------------------------------------------- DDL

    Private Sub CreateTable(s As CreateTableStatement, source As String)
        Dim name = s.SchemaObjectName.BaseIdentifier.Value
        If Tables.ContainsKey(name) OrElse CLng(Scalar("SELECT count(*) FROM __objects WHERE name = @n", Prm("@n", name))) > 0 Then
            Throw New SqlServerError(2714, "There is already an object named '" & name & "' in the database.")
        End If
        Dim meta As New TableMeta With {.Name = name, .SqliteName = name}
        Dim seed As Long = 1, incr As Long = 1
        Dim uniques As New List(Of List(Of String))
        For Each cd In s.Definition.ColumnDefinitions
            If cd.DataType Is Nothing Then Throw New SqlServerError(50000, "The SQL Server stand-in does not support computed columns.")
            Dim c As New ColumnMeta With {.Name = cd.ColumnIdentifier.Value, .Type = TsType.FromReference(cd.DataType), .Table = name}
            If cd.IdentityOptions IsNot Nothing Then
                c.IsIdentity = True
                c.Nullable = False
                If cd.IdentityOptions.IdentitySeed IsNot Nothing Then seed = CLng(Evaluate(cd.IdentityOptions.IdentitySeed, TsType.BigInt, New ExecContext(New List(Of SqlOutcome), New SessionState)))
                If cd.IdentityOptions.IdentityIncrement IsNot Nothing Then incr = CLng(Evaluate(cd.IdentityOptions.IdentityIncrement, TsType.BigInt, New ExecContext(New List(Of SqlOutcome), New SessionState)))
            End If
            If cd.DefaultConstraint IsNot Nothing Then c.DefaultSql = DefaultText(cd.DefaultConstraint.Expression, source)
            For Each con In cd.Constraints
                Select Case True
                    Case TypeOf con Is NullableConstraintDefinition
                        c.Nullable = CType(con, NullableConstraintDefinition).Nullable
                    Case TypeOf con Is UniqueConstraintDefinition
                        If CType(con, UniqueConstraintDefinition).IsPrimaryKey Then
                            meta.PrimaryKey.Clear()
                            meta.PrimaryKey.Add(c.Name)
                        Else
                            uniques.Add(New List(Of String) From {c.Name})
                        End If
                    Case TypeOf con Is DefaultConstraintDefinition
                        c.DefaultSql = DefaultText(CType(con, DefaultConstraintDefinition).Expression, source)
                End Select
            Next
            meta.Columns.Add(c)
        Next
        For Each con In s.Definition.TableConstraints
            Dim u = TryCast(con, UniqueConstraintDefinition)
            If u IsNot Nothing Then
                Dim names = u.Columns.Select(Function(x) x.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList()
                For Each n In names
                    If meta.Column(n) Is Nothing Then Throw New SqlServerError(1911, "Column name '" & n & "' does not exist in the target table or view.")
                Next
                If u.IsPrimaryKey Then
                    meta.PrimaryKey.Clear()
                    meta.PrimaryKey.AddRange(names.Select(Function(n) meta.Column(n).Name))
                Else
                    uniques.Add(names)
                End If
            End If
            Dim d = TryCast(con, DefaultConstraintDefinition)
            If d IsNot Nothing AndAlso d.Column IsNot Nothing Then
                Dim cm = meta.Column(d.Column.Value)
                If cm IsNot Nothing Then cm.DefaultSql = DefaultText(d.Expression, source)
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
        For Each u In uniques
            ddl.Append(", UNIQUE (" & String.Join(", ", u.Select(AddressOf Q)) & ")")
        Next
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
        If t.IsString AndAlso t.Name <> "uniqueidentifier" OrElse t.IsBinary AndAlso t.Name <> "timestamp" Then
            charMax = t.Length
            octet = If(t.Length < 0, -1, If(t.IsUnicode AndAlso t.Name <> "ntext", t.Length * 2, t.Length))
            If t.Name = "ntext" Then octet = Integer.MaxValue - 1
            If t.IsString Then
                charset = If(t.IsUnicode, "UNICODE", "iso_1")
                collation = "SQL_Latin1_General_CP1_CI_AS"
            End If
        ElseIf t.IsInteger AndAlso t.Name <> "bit" OrElse t.IsExact Then
            prec = t.Precision : radix = 10 : scale = t.Scale
        ElseIf t.IsApprox Then
            prec = t.Precision : radix = 2
        ElseIf t.IsDate Then
            dtPrec = If(t.Name = "datetime", 3, If(t.Name = "datetime2", 7, 0))
        End If
        NonQuery("INSERT INTO __columns VALUES (@t, @c, @o, @d, @n, @dt, @cm, @ol, @p, @r, @s, @dp, @cs, @co, @tt, @id, @dts)",
                 Prm("@t", table, "@c", c.Name, "@o", ordinal, "@d", If(c.DefaultSql Is Nothing, DBNull.Value, CObj(c.DefaultSql)),
                   "@n", If(c.Nullable, "YES", "NO"), "@dt", t.Name, "@cm", charMax, "@ol", octet, "@p", prec, "@r", radix, "@s", scale,
                   "@dp", dtPrec, "@cs", charset, "@co", collation, "@tt", t.ToString(), "@id", If(c.IsIdentity, 1, 0),
                   "@dts", If(c.DefaultSql Is Nothing, DBNull.Value, CObj(c.DefaultSql))))
    End Sub

    Private Sub CreateProcedure(s As ProcedureStatementBody, source As String)
        Dim name = s.ProcedureReference.Name.BaseIdentifier.Value
        Dim text = FragmentText(s, source)
        Dim exists = CLng(Scalar("SELECT count(*) FROM __objects WHERE name = @n", Prm("@n", name))) > 0
        If TypeOf s Is CreateProcedureStatement Then
            If exists Then Throw New SqlServerError(2714, "There is already an object named '" & name & "' in the database.")
            NonQuery("INSERT INTO __objects (name, type, definition) VALUES (@n, 'P', @d)", Prm("@n", name, "@d", text))
        Else
            If exists Then
                NonQuery("UPDATE __objects SET definition = @d WHERE name = @n AND type = 'P'", Prm("@n", name, "@d", text))
            ElseIf TypeOf s Is AlterProcedureStatement Then
                Throw New SqlServerError(208, "Invalid object name '" & name & "'.")
            Else
                NonQuery("INSERT INTO __objects (name, type, definition) VALUES (@n, 'P', @d)", Prm("@n", name, "@d", text))
            End If
        End If
        _procCache(name) = s
    End Sub

    ' ---------------------------------------------------------------- procedures

    Private Function GetProcedure(name As String) As ProcedureStatementBody
        Dim body As ProcedureStatementBody = Nothing
        If _procCache.TryGetValue(name, body) Then Return body
        If _systemProcs.TryGetValue(name, body) Then Return body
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
        Dim ctx As New ExecContext(caller.Outcomes, caller.Session) With {.NoCount = caller.NoCount}
        Dim used As New HashSet(Of ProcArg)
        Dim position = 0
        Dim bound As New List(Of (Param As ProcedureParameter, Arg As ProcArg))
        For Each dp In body.Parameters
            Dim pname = dp.VariableName.Value
            Dim t = TsType.FromReference(dp.DataType)
            Dim arg = args.FirstOrDefault(Function(a) a.Name <> "" AndAlso String.Equals(a.Name, pname, StringComparison.OrdinalIgnoreCase))
            If arg Is Nothing AndAlso position < args.Count AndAlso args(position).Name = "" Then arg = args(position)
            position += 1
            Dim v As New Variable With {.Type = t}
            If arg IsNot Nothing AndAlso arg.IsOutput AndAlso dp.Modifier <> ParameterModifier.Output Then
                Throw New SqlServerError(8162, "The formal parameter """ & pname & """ was not declared as an OUTPUT parameter, but the actual parameter passed in requested output.")
            End If
            If arg IsNot Nothing AndAlso Not arg.IsDefault Then
                used.Add(arg)
                v.Value = If(arg.StoredValue IsNot Nothing, ToStorage(arg.StoredValue, t, arg.Type), ToStorage(arg.ClientValue, t))
            ElseIf dp.Value IsNot Nothing Then
                If arg IsNot Nothing Then used.Add(arg)
                v.Value = Evaluate(dp.Value, t, ctx)
            Else
                Throw New SqlServerError(201, "Procedure or function '" & procName & "' expects parameter '" & pname & "', which was not supplied.")
            End If
            ctx.Vars(pname) = v
            If arg IsNot Nothing Then bound.Add((dp, arg))
        Next
        For Each a In args
            If Not used.Contains(a) AndAlso Not bound.Any(Function(b) b.Arg Is a) Then
                If a.Name <> "" Then Throw New SqlServerError(8145, a.Name & " is not a parameter for procedure " & procName & ".")
                Throw New SqlServerError(8144, "Procedure or function " & procName & " has too many arguments specified.")
            End If
        Next
        RunStatements(body.StatementList, ctx, "")
        For Each b In bound
            b.Arg.OutValue = ctx.Vars(b.Param.VariableName.Value).Value
        Next
        Return ctx.ReturnValue
    End Function

    Private Sub RunExecute(s As ExecuteStatement, ctx As ExecContext)
        Dim spec = s.ExecuteSpecification
        Dim proc = TryCast(spec.ExecutableEntity, ExecutableProcedureReference)
        If proc Is Nothing OrElse proc.ProcedureReference.ProcedureReference Is Nothing Then
            Throw New SqlServerError(50000, "The SQL Server stand-in supports EXEC of stored procedures only.")
        End If
        Dim name = proc.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            RunExecuteSql(proc, ctx)
            Return
        End If
        Dim args As New List(Of ProcArg)
        Dim tr As New Translator(Me, ctx)
        For Each p In proc.Parameters
            Dim a As New ProcArg With {.Name = If(p.Variable?.Name, ""), .IsOutput = p.IsOutput}
            If TypeOf p.ParameterValue Is DefaultLiteral Then
                a.IsDefault = True
            Else
                Dim x = tr.Expr(p.ParameterValue, New Scope(Nothing))
                a.StoredValue = If(Scalar("SELECT " & x.Sql, tr.Params), DBNull.Value)
                a.Type = x.Type
            End If
            args.Add(a)
        Next
        Dim ret = RunProcedure(name, args, ctx)
        For i = 0 To args.Count - 1
            Dim p = proc.Parameters(i)
            If p.IsOutput AndAlso TypeOf p.ParameterValue Is VariableReference Then
                Dim v = GetVar(CType(p.ParameterValue, VariableReference).Name, ctx)
                v.Value = ToStorage(args(i).OutValue, v.Type)
            End If
        Next
        If spec.Variable IsNot Nothing Then GetVar(spec.Variable.Name, ctx).Value = CLng(ret)
    End Sub

    ''' <summary>EXEC sp_executesql N'stmt', N'@a int, @b nvarchar(10) OUTPUT', @a = 1, @b = @x OUTPUT</summary>
    Private Sub RunExecuteSql(proc As ExecutableProcedureReference, ctx As ExecContext)
        Dim ps = proc.Parameters
        If ps.Count = 0 Then Throw New SqlServerError(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.")
        Dim stmt = CStr(Evaluate(ps(0).ParameterValue, New TsType("nvarchar", -1), ctx))
        Dim inner As New ExecContext(ctx.Outcomes, ctx.Session) With {.NoCount = ctx.NoCount}
        Dim outs As New List(Of (Inner As String, Outer As String))
        If ps.Count > 1 Then
            Dim decl = CStr(Evaluate(ps(1).ParameterValue, New TsType("nvarchar", -1), ctx))
            Dim declScript = ParseBatch("DECLARE " & decl.Replace(" OUTPUT", "").Replace(" output", "").Replace(" OUT", ""))
            Dim names As New List(Of String)
            For Each d In CType(declScript.Batches(0).Statements(0), DeclareVariableStatement).Declarations
                inner.Vars(d.VariableName.Value) = New Variable With {.Type = TsType.FromReference(d.DataType)}
                names.Add(d.VariableName.Value)
            Next
            For i = 2 To ps.Count - 1
                Dim target = If(ps(i).Variable?.Name, names(i - 2))
                Dim v = GetVar(target, inner)
                v.Value = Evaluate(ps(i).ParameterValue, v.Type, ctx)
                If ps(i).IsOutput AndAlso TypeOf ps(i).ParameterValue Is VariableReference Then outs.Add((target, CType(ps(i).ParameterValue, VariableReference).Name))
            Next
        End If
        RunBatchText(stmt, inner)
        For Each o In outs
            Dim v = GetVar(o.Outer, ctx)
            v.Value = ToStorage(inner.Vars(o.Inner).Value, v.Type, inner.Vars(o.Inner).Type)
        Next
    End Sub
End Class
