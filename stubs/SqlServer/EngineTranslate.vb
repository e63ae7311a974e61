' Stand-in for Microsoft SQL Server (see Program.vb): translation of T-SQL expressions and
' queries (ScriptDom AST) to SQLite SQL, with the T-SQL type of every expression.
Imports System.Globalization
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>A translated expression: SQLite text and T-SQL type.</summary>
Public Class TExpr
    Public Sql As String
    Public Type As TsType
    Public Nullable As Boolean = True
    Public Sub New(sql As String, type As TsType, Optional nullable As Boolean = True)
        Me.Sql = sql
        Me.Type = type
        Me.Nullable = nullable
    End Sub
End Class

Public Class SourceColumn
    Public Name As String
    Public Type As TsType
    Public Nullable As Boolean = True
End Class

''' <summary>A table, view or derived table in a FROM clause, under the name the query uses for it.</summary>
Public Class Source
    Public Exposed As String
    Public Table As TableMeta
    Public Columns As New List(Of SourceColumn)
    Public Shared Function FromTable(t As TableMeta, exposed As String) As Source
        Dim s As New Source With {.Exposed = exposed, .Table = t}
        For Each c In t.Columns
            s.Columns.Add(New SourceColumn With {.Name = c.Name, .Type = c.Type, .Nullable = c.Nullable})
        Next
        Return s
    End Function
End Class

Public Class Scope
    Public ReadOnly Sources As New List(Of Source)
    Public ReadOnly Parent As Scope
    Public Sub New(parent As Scope)
        Me.Parent = parent
    End Sub
End Class

Public Class OutCol
    Public Name As String
    Public Type As TsType
    Public Nullable As Boolean = True
    Public Sql As String
    Public Alias_ As String
End Class

Public Class QueryResult
    Public Sql As String
    Public Columns As New List(Of OutCol)
End Class

Public Class Translator
    Private ReadOnly Eng As Engine
    Private ReadOnly Ctx As ExecContext
    Public ReadOnly Params As New Dictionary(Of String, Object)

    Public Sub New(engine As Engine, ctx As ExecContext)
        Eng = engine
        Me.Ctx = ctx
    End Sub

    Public Function AddParam(value As Object) As String
        Dim name = "@p" & Params.Count.ToString(CultureInfo.InvariantCulture)
        Params(name) = If(value, DBNull.Value)
        Return name
    End Function

    Private Shared Function Q(name As String) As String
        Return Engine.Q(name)
    End Function

    Private Shared Function Lit(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Private Shared Function Err(n As Integer, msg As String) As SqlServerError
        Return New SqlServerError(n, msg)
    End Function

    ' ================================================================ queries

    ''' <summary>A query.</summary>
    Public Function Query(qe As QueryExpression, parent As Scope) As QueryResult
        Select Case True
            Case TypeOf qe Is QuerySpecification
                Return Spec(CType(qe, QuerySpecification), parent)
            Case Else
                ' Set operations such as UNION, EXCEPT and INTERSECT, and parenthesized query
                ' expressions, are rejected in this stub, while SQL Server runs them.
                Throw Err(50000, "The SQL Server stand-in does not support " & qe.GetType().Name & ".")
        End Select
    End Function

    Private Function Spec(qs As QuerySpecification, parent As Scope) As QueryResult
        Dim sc As New Scope(parent)
        Dim r As New QueryResult
        Dim sb As New StringBuilder("SELECT ")
        If qs.UniqueRowFilter = UniqueRowFilter.Distinct Then sb.Append("DISTINCT ")
        Dim fromSql As String = Nothing
        If qs.FromClause IsNot Nothing Then
            fromSql = String.Join(", ", qs.FromClause.TableReferences.Select(Function(t) TableRef(t, sc)))
        End If
        Dim n = 0
        For Each el In qs.SelectElements
            Select Case True
                Case TypeOf el Is SelectStarExpression
                    Dim st = CType(el, SelectStarExpression)
                    Dim srcs As IEnumerable(Of Source) = sc.Sources
                    If st.Qualifier IsNot Nothing Then
                        Dim qn = st.Qualifier.Identifiers.Last().Value
                        srcs = sc.Sources.Where(Function(s) String.Equals(s.Exposed, qn, StringComparison.OrdinalIgnoreCase)).ToList()
                        If Not srcs.Any() Then Throw Err(4104, "The multi-part identifier """ & String.Join(".", st.Qualifier.Identifiers.Select(Function(i) i.Value)) & """ could not be bound.")
                    ElseIf sc.Sources.Count = 0 Then
                        Throw Err(263, "Must specify table to select from.")
                    End If
                    For Each s In srcs
                        For Each c In s.Columns
                            r.Columns.Add(New OutCol With {.Name = c.Name, .Type = c.Type, .Nullable = c.Nullable, .Sql = Q(s.Exposed) & "." & Q(c.Name)})
                        Next
                    Next
                Case TypeOf el Is SelectScalarExpression
                    Dim se = CType(el, SelectScalarExpression)
                    Dim x = Expr(se.Expression, sc)
                    Dim name = ""
                    If se.ColumnName IsNot Nothing Then
                        name = se.ColumnName.Value
                    ElseIf TypeOf se.Expression Is ColumnReferenceExpression Then
                        name = CType(se.Expression, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value
                    End If
                    r.Columns.Add(New OutCol With {.Name = name, .Type = x.Type, .Nullable = x.Nullable, .Sql = x.Sql})
                Case Else
                    Throw Err(50000, "The SQL Server stand-in does not support " & el.GetType().Name & ".")
            End Select
        Next
        For Each c In r.Columns
            n += 1
            c.Alias_ = If(c.Name = "", "__c" & n, c.Name)
        Next
        sb.Append(String.Join(", ", r.Columns.Select(Function(c) c.Sql & " AS " & Q(c.Alias_))))
        If fromSql IsNot Nothing Then sb.Append(" FROM ").Append(fromSql)
        If qs.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(Bool(qs.WhereClause.SearchCondition, sc))
        If qs.GroupByClause IsNot Nothing Then
            Dim g As New List(Of String)
            For Each gs In qs.GroupByClause.GroupingSpecifications
                Dim eg = TryCast(gs, ExpressionGroupingSpecification)
                ' GROUP BY ROLLUP, CUBE and GROUPING SETS are rejected in this stub; SQL Server
                ' supports them.
                If eg Is Nothing Then Throw Err(50000, "The SQL Server stand-in does not support this GROUP BY.")
                Dim x = Expr(eg.Expression, sc)
                g.Add(x.Sql & If(x.Type.IsString, " COLLATE SQLSRV", ""))
            Next
            sb.Append(" GROUP BY ").Append(String.Join(", ", g))
        End If
        If qs.HavingClause IsNot Nothing Then sb.Append(" HAVING ").Append(Bool(qs.HavingClause.SearchCondition, sc))
        If qs.OrderByClause IsNot Nothing Then
            Dim parts As New List(Of String)
            For Each o In qs.OrderByClause.OrderByElements
                Dim part As String
                Dim isString As Boolean
                Dim oc = OutputColumn(o.Expression, r.Columns)
                If oc IsNot Nothing Then
                    part = Q(oc.Alias_) : isString = oc.Type.IsString
                ElseIf TypeOf o.Expression Is IntegerLiteral Then
                    Dim k = Integer.Parse(CType(o.Expression, IntegerLiteral).Value)
                    If k < 1 OrElse k > r.Columns.Count Then Throw Err(108, "The ORDER BY position number " & k & " is out of range of the number of items in the select list.")
                    part = Q(r.Columns(k - 1).Alias_) : isString = r.Columns(k - 1).Type.IsString
                Else
                    Dim x = Expr(o.Expression, sc)
                    part = x.Sql : isString = x.Type.IsString
                End If
                parts.Add(part & If(isString, " COLLATE SQLSRV", "") & If(o.SortOrder = SortOrder.Descending, " DESC", ""))
            Next
            sb.Append(" ORDER BY ").Append(String.Join(", ", parts))
        End If
        If qs.TopRowFilter IsNot Nothing Then
            ' TOP becomes a LIMIT built from its expression alone, so PERCENT and WITH TIES are
            ' ignored in this stub, unlike SQL Server; for example TOP 10 PERCENT over 500 rows
            ' returns 10 rows here instead of 50.
            sb.Append(" LIMIT ").Append(Expr(qs.TopRowFilter.Expression, New Scope(Nothing)).Sql)
        End If
        r.Sql = sb.ToString()
        Return r
    End Function

    ''' <summary>ORDER BY naming a select-list alias (one-part name that is not a source column).</summary>
    Private Function OutputColumn(e As ScalarExpression, cols As List(Of OutCol)) As OutCol
        Dim cr = TryCast(e, ColumnReferenceExpression)
        If cr Is Nothing OrElse cr.MultiPartIdentifier Is Nothing OrElse cr.MultiPartIdentifier.Count <> 1 Then Return Nothing
        Dim n = cr.MultiPartIdentifier.Identifiers(0).Value
        Return cols.FirstOrDefault(Function(c) c.Sql <> Nothing AndAlso String.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase) AndAlso Not c.Sql.EndsWith("." & Q(c.Name)))
    End Function

    Private Function TableRef(t As TableReference, sc As Scope) As String
        Select Case True
            Case TypeOf t Is NamedTableReference
                Dim nt = CType(t, NamedTableReference)
                Dim meta = Eng.TableOrError(nt.SchemaObject)
                Dim exposed = If(nt.Alias IsNot Nothing, nt.Alias.Value, nt.SchemaObject.BaseIdentifier.Value)
                If sc.Sources.Any(Function(s) String.Equals(s.Exposed, exposed, StringComparison.OrdinalIgnoreCase)) Then
                    Throw Err(1013, "The objects """ & exposed & """ and """ & exposed & """ in the FROM clause have the same exposed names. Use correlation names to distinguish them.")
                End If
                sc.Sources.Add(Source.FromTable(meta, exposed))
                Return Q(meta.SqliteName) & " AS " & Q(exposed)
            Case TypeOf t Is QualifiedJoin
                Dim j = CType(t, QualifiedJoin)
                Dim before = sc.Sources.Count
                Dim a = TableRef(j.FirstTableReference, sc)
                Dim middle = sc.Sources.Count
                Dim b = TableRef(j.SecondTableReference, sc)
                ' the outer side of an outer join may give NULL in any of its columns
                Dim nullFirst = j.QualifiedJoinType = QualifiedJoinType.RightOuter OrElse j.QualifiedJoinType = QualifiedJoinType.FullOuter
                Dim nullSecond = j.QualifiedJoinType = QualifiedJoinType.LeftOuter OrElse j.QualifiedJoinType = QualifiedJoinType.FullOuter
                For i = before To sc.Sources.Count - 1
                    If (i < middle AndAlso nullFirst) OrElse (i >= middle AndAlso nullSecond) Then
                        For Each c In sc.Sources(i).Columns
                            c.Nullable = True
                        Next
                    End If
                Next
                Dim kind As String
                Select Case j.QualifiedJoinType
                    Case QualifiedJoinType.Inner : kind = " INNER JOIN "
                    Case QualifiedJoinType.LeftOuter : kind = " LEFT JOIN "
                    Case QualifiedJoinType.RightOuter : kind = " RIGHT JOIN "
                    Case Else : kind = " FULL JOIN "
                End Select
                Return a & kind & b & " ON " & Bool(j.SearchCondition, sc)
            Case TypeOf t Is UnqualifiedJoin
                Dim j = CType(t, UnqualifiedJoin)
                ' CROSS APPLY and OUTER APPLY are rejected in this stub, though SQL Server
                ' supports them.
                If j.UnqualifiedJoinType <> UnqualifiedJoinType.CrossJoin Then Throw Err(50000, "The SQL Server stand-in does not support APPLY.")
                Return TableRef(j.FirstTableReference, sc) & " CROSS JOIN " & TableRef(j.SecondTableReference, sc)
            Case TypeOf t Is JoinParenthesisTableReference
                Return "(" & TableRef(CType(t, JoinParenthesisTableReference).Join, sc) & ")"
            Case TypeOf t Is QueryDerivedTable
                Dim d = CType(t, QueryDerivedTable)
                Dim qr = Query(d.QueryExpression, sc.Parent)
                Dim s As New Source With {.Exposed = d.Alias.Value}
                For i = 0 To qr.Columns.Count - 1
                    Dim c = qr.Columns(i)
                    If c.Name = "" Then Throw Err(8155, "No column name was specified for column " & (i + 1) & " of '" & d.Alias.Value & "'.")
                    s.Columns.Add(New SourceColumn With {.Name = c.Alias_, .Type = c.Type, .Nullable = c.Nullable})
                Next
                sc.Sources.Add(s)
                Return "(" & qr.Sql & ") AS " & Q(d.Alias.Value)
            Case Else
                ' Table-valued functions, table variables, VALUES row constructors and any other
                ' table source not listed above are rejected in this stub, while SQL Server
                ' accepts them.
                Throw Err(50000, "The SQL Server stand-in does not support " & t.GetType().Name & ".")
        End Select
    End Function

    Private Function ResolveColumn(ids As IList(Of Identifier), sc As Scope) As TExpr
        Dim colName = ids.Last().Value
        Dim qualifier = If(ids.Count >= 2, ids(ids.Count - 2).Value, Nothing)
        Dim s = sc
        Dim qualifierSeen = False
        While s IsNot Nothing
            Dim matches As New List(Of (Src As Source, Col As SourceColumn))
            For Each src In s.Sources
                If qualifier IsNot Nothing Then
                    If Not String.Equals(src.Exposed, qualifier, StringComparison.OrdinalIgnoreCase) Then Continue For
                    qualifierSeen = True
                End If
                Dim col = src.Columns.FirstOrDefault(Function(c) String.Equals(c.Name, colName, StringComparison.OrdinalIgnoreCase))
                If col IsNot Nothing Then matches.Add((src, col))
            Next
            If matches.Count = 1 Then Return New TExpr(Q(matches(0).Src.Exposed) & "." & Q(matches(0).Col.Name), matches(0).Col.Type, matches(0).Col.Nullable)
            If matches.Count > 1 Then Throw Err(209, "Ambiguous column name '" & colName & "'.")
            s = s.Parent
        End While
        If qualifier IsNot Nothing AndAlso Not qualifierSeen Then
            Throw Err(4104, "The multi-part identifier """ & String.Join(".", ids.Select(Function(i) i.Value)) & """ could not be bound.")
        End If
        Throw Err(207, "Invalid column name '" & colName & "'.")
    End Function

    ' ================================================================ types

    Private Shared Function Rank(t As TsType) As Integer
        Select Case t.Name
            Case "datetime" : Return 29
            Case "decimal", "numeric" : Return 24
            Case "bigint" : Return 21
            Case "int" : Return 20
            Case "smallint" : Return 19
            Case "tinyint" : Return 18
            Case "text" : Return 15
            Case "timestamp" : Return 13
            Case "nvarchar" : Return 11
            Case "varchar" : Return 9
            Case "char" : Return 8
            Case "binary" : Return 6
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>The type of a CASE or an IN list over values of two types (SQL Server's precedence).</summary>
    Public Shared Function Dominant(a As TsType, b As TsType) As TsType
        If a.Name = "null" Then Return b
        If b.Name = "null" Then Return a
        If a.IsString AndAlso b.IsString Then
            Dim uni = a.IsUnicode OrElse b.IsUnicode
            Dim len = If(a.Length < 0 OrElse b.Length < 0, -1, Math.Max(a.Length, b.Length))
            Return New TsType(If(uni, "nvarchar", "varchar"), len)
        End If
        If a.IsExact AndAlso b.IsExact OrElse a.IsExact AndAlso b.IsInteger OrElse a.IsInteger AndAlso b.IsExact Then
            Dim x = a.AsDecimal(), y = b.AsDecimal()
            Dim s = Math.Max(x.S, y.S)
            Dim p = Math.Min(38, Math.Max(x.P - x.S, y.P - y.S) + s)
            Return New TsType("decimal", 17, p, s)
        End If
        Return If(Rank(a) >= Rank(b), a, b)
    End Function

    Private Shared Function DecimalType(p As Integer, s As Integer) As TsType
        If p > 38 Then
            ' SQL Server keeps at least 6 digits of scale when precision overflows
            Dim intDigits = p - s
            s = Math.Max(Math.Min(s, 6), 38 - intDigits)
            s = Math.Min(s, p - intDigits)
            If s < 0 Then s = 0
            p = 38
        End If
        Return New TsType("decimal", 17, p, s)
    End Function

    ''' <summary>The type of a + - * / % b on numbers.</summary>
    Private Shared Function ArithType(op As BinaryExpressionType, a As TsType, b As TsType) As TsType
        If a.Name = "null" Then a = TsType.Int
        If b.Name = "null" Then b = TsType.Int
        If a.IsInteger AndAlso b.IsInteger Then
            Dim w = If(Rank(a) >= Rank(b), a, b)
            If w.Name = "tinyint" OrElse w.Name = "smallint" Then Return TsType.Int
            Return w
        End If
        Dim x = a.AsDecimal(), y = b.AsDecimal()
        Select Case op
            Case BinaryExpressionType.Add, BinaryExpressionType.Subtract
                Dim s = Math.Max(x.S, y.S)
                Return DecimalType(Math.Max(x.P - x.S, y.P - y.S) + s + 1, s)
            Case BinaryExpressionType.Multiply
                Return DecimalType(x.P + y.P + 1, x.S + y.S)
            Case BinaryExpressionType.Divide
                Dim s = Math.Max(6, x.S + y.P + 1)
                Return DecimalType(x.P - x.S + y.S + s, s)
            Case Else
                Dim s = Math.Max(x.S, y.S)
                Return DecimalType(Math.Min(x.P - x.S, y.P - y.S) + s, s)
        End Select
    End Function

    ''' <summary>Converts x to type t in SQLite when their kinds differ (string vs number vs date).</summary>
    Private Shared Function ConvertTo(x As TExpr, t As TsType) As TExpr
        If x.Type.Name = "null" OrElse t.Name = "null" Then Return x
        If x.Type.IsString = t.IsString AndAlso x.Type.IsDate = t.IsDate AndAlso x.Type.IsNumeric = t.IsNumeric Then Return x
        Return New TExpr(CvSql(x, t), t, x.Nullable)
    End Function

    Private Shared Function CvSql(x As TExpr, t As TsType) As String
        Return "__cv(" & x.Sql & ", '" & t.ToString() & "', '" & If(x.Type.Name = "null", "", x.Type.ToString()) & "', 0, NULL)"
    End Function

    ''' <summary>Both sides of a comparison brought to a common kind, with the collation for strings.</summary>
    Private Function Comparable(a As TExpr, b As TExpr) As (A As String, B As String, IsString As Boolean)
        Dim ta = a.Type, tb = b.Type
        If ta.IsString AndAlso tb.IsString Then Return ("(" & a.Sql & ") COLLATE SQLSRV", b.Sql, True)
        If ta.IsString AndAlso tb.Name <> "null" Then a = ConvertTo(a, tb)
        If tb.IsString AndAlso ta.Name <> "null" Then b = ConvertTo(b, ta)
        If ta.IsString AndAlso tb.Name = "null" Then Return ("(" & a.Sql & ") COLLATE SQLSRV", b.Sql, True)
        Return (a.Sql, b.Sql, False)
    End Function

    ' ================================================================ boolean expressions

    Public Function Bool(b As BooleanExpression, sc As Scope) As String
        Select Case True
            Case TypeOf b Is BooleanComparisonExpression
                Dim c = CType(b, BooleanComparisonExpression)
                Dim x = Comparable(Expr(c.FirstExpression, sc), Expr(c.SecondExpression, sc))
                Dim op As String
                Select Case c.ComparisonType
                    Case BooleanComparisonType.Equals : op = "="
                    Case BooleanComparisonType.GreaterThan : op = ">"
                    Case BooleanComparisonType.LessThan : op = "<"
                    Case BooleanComparisonType.GreaterThanOrEqualTo, BooleanComparisonType.NotLessThan : op = ">="
                    Case BooleanComparisonType.LessThanOrEqualTo, BooleanComparisonType.NotGreaterThan : op = "<="
                    Case BooleanComparisonType.NotEqualToBrackets, BooleanComparisonType.NotEqualToExclamation : op = "<>"
                    Case Else : Throw Err(50000, "The SQL Server stand-in does not support this comparison.")
                End Select
                Return "(" & x.A & " " & op & " " & x.B & ")"
            Case TypeOf b Is BooleanBinaryExpression
                Dim bb = CType(b, BooleanBinaryExpression)
                Return "(" & Bool(bb.FirstExpression, sc) & If(bb.BinaryExpressionType = BooleanBinaryExpressionType.And, " AND ", " OR ") & Bool(bb.SecondExpression, sc) & ")"
            Case TypeOf b Is BooleanNotExpression
                Return "(NOT " & Bool(CType(b, BooleanNotExpression).Expression, sc) & ")"
            Case TypeOf b Is BooleanParenthesisExpression
                Return "(" & Bool(CType(b, BooleanParenthesisExpression).Expression, sc) & ")"
            Case TypeOf b Is BooleanIsNullExpression
                Dim n = CType(b, BooleanIsNullExpression)
                Return "(" & Expr(n.Expression, sc).Sql & If(n.IsNot, " IS NOT NULL)", " IS NULL)")
            Case TypeOf b Is LikePredicate
                Dim l = CType(b, LikePredicate)
                Dim v = AsText(Expr(l.FirstExpression, sc))
                Dim p = AsText(Expr(l.SecondExpression, sc))
                Dim call_ = "__like(" & v & ", " & p & If(l.EscapeExpression IsNot Nothing, ", " & AsText(Expr(l.EscapeExpression, sc)), "") & ")"
                Return If(l.NotDefined, "(NOT " & call_ & ")", call_)
            Case TypeOf b Is InPredicate
                Dim ip = CType(b, InPredicate)
                Dim x = Expr(ip.Expression, sc)
                Dim list As String
                Dim otherType As TsType
                If ip.Subquery IsNot Nothing Then
                    Dim qr = Query(ip.Subquery.QueryExpression, sc)
                    If qr.Columns.Count <> 1 Then Throw Err(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.")
                    otherType = qr.Columns(0).Type
                    list = "(" & qr.Sql & ")"
                Else
                    Dim vals = ip.Values.Select(Function(v) Expr(v, sc)).ToList()
                    otherType = vals.Select(Function(v) v.Type).Aggregate(AddressOf Dominant)
                    If x.Type.IsString Then
                        list = "(" & String.Join(", ", vals.Select(Function(v) ConvertTo(v, x.Type).Sql)) & ")"
                    Else
                        list = "(" & String.Join(", ", vals.Select(Function(v) If(v.Type.IsString, ConvertTo(v, x.Type).Sql, v.Sql))) & ")"
                    End If
                End If
                Dim lhs = x.Sql
                If x.Type.IsString AndAlso (otherType.IsString OrElse otherType.Name = "null") Then
                    lhs = "(" & lhs & ") COLLATE SQLSRV"
                ElseIf x.Type.IsString AndAlso Not otherType.IsString Then
                    lhs = ConvertTo(x, otherType).Sql
                End If
                Return "(" & lhs & If(ip.NotDefined, " NOT IN ", " IN ") & list & ")"
            Case TypeOf b Is ExistsPredicate
                Return "(EXISTS (" & Query(CType(b, ExistsPredicate).Subquery.QueryExpression, sc).Sql & "))"
            Case TypeOf b Is BooleanTernaryExpression
                Dim t = CType(b, BooleanTernaryExpression)
                Dim x = Expr(t.FirstExpression, sc)
                Dim lo = Comparable(x, Expr(t.SecondExpression, sc))
                Dim hi = Comparable(x, Expr(t.ThirdExpression, sc))
                Return "(" & lo.A & If(t.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, " NOT BETWEEN ", " BETWEEN ") & lo.B & " AND " & hi.B & ")"
            Case Else
                Throw Err(50000, "The SQL Server stand-in does not support " & b.GetType().Name & ".")
        End Select
    End Function

    Private Shared Function AsText(x As TExpr) As String
        If x.Type.IsString OrElse x.Type.Name = "null" Then Return x.Sql
        Return CvSql(x, New TsType("varchar", 8000))
    End Function

    ' ================================================================ scalar expressions

    Public Function Expr(e As ScalarExpression, sc As Scope) As TExpr
        Select Case True
            Case TypeOf e Is ColumnReferenceExpression
                Dim c = CType(e, ColumnReferenceExpression)
                If c.ColumnType = ColumnType.Wildcard Then Throw Err(102, "Incorrect syntax near '*'.")
                If c.MultiPartIdentifier Is Nothing Then Throw Err(50000, "The SQL Server stand-in does not support " & c.ColumnType.ToString() & ".")
                Return ResolveColumn(c.MultiPartIdentifier.Identifiers, sc)
            Case TypeOf e Is IntegerLiteral
                Dim v = CType(e, IntegerLiteral).Value
                Dim l As Long
                If Long.TryParse(v, NumberStyles.None, CultureInfo.InvariantCulture, l) AndAlso l <= Integer.MaxValue Then Return New TExpr(v, TsType.Int, False)
                If Long.TryParse(v, NumberStyles.None, CultureInfo.InvariantCulture, l) Then Return New TExpr(v, TsType.BigInt, False)
                Return New TExpr(v, New TsType("numeric", 17, v.Length, 0), False)
            Case TypeOf e Is NumericLiteral
                Dim v = CType(e, NumericLiteral).Value
                Dim dot = v.IndexOf("."c)
                Dim s = If(dot < 0, 0, v.Length - dot - 1)
                Dim digits = v.Replace(".", "").TrimStart("0"c).Length
                Return New TExpr(If(dot = v.Length - 1, v & "0", If(dot = 0, "0" & v, v)), New TsType("numeric", 17, Math.Max(digits, s) + If(digits <= s, 1, 0), s), False)
            Case TypeOf e Is StringLiteral
                Dim s = CType(e, StringLiteral)
                Return New TExpr(Lit(s.Value), New TsType(If(s.IsNational, "nvarchar", "varchar"), Math.Max(1, s.Value.Length)), False)
            Case TypeOf e Is NullLiteral
                Return New TExpr("NULL", TsType.NullType)
            Case TypeOf e Is VariableReference
                Dim name = CType(e, VariableReference).Name
                Dim v = Eng.GetVar(name, Ctx)
                Return New TExpr(AddParam(v.Value), v.Type)
            Case TypeOf e Is ParenthesisExpression
                Dim x = Expr(CType(e, ParenthesisExpression).Expression, sc)
                Return New TExpr("(" & x.Sql & ")", x.Type, x.Nullable)
            Case TypeOf e Is UnaryExpression
                Dim u = CType(e, UnaryExpression)
                Dim x = Expr(u.Expression, sc)
                Select Case u.UnaryExpressionType
                    Case UnaryExpressionType.Negative : Return New TExpr("(-" & x.Sql & ")", x.Type, x.Nullable)
                    ' Unary plus and bitwise NOT (~) both fall here and return the operand
                    ' unchanged in this stub, so ~5 gives 5, whereas SQL Server gives -6.
                    Case Else : Return x
                End Select
            Case TypeOf e Is BinaryExpression
                Return Binary(CType(e, BinaryExpression), sc)
            Case TypeOf e Is CastCall
                Dim c = CType(e, CastCall)
                Dim t = TsType.FromReference(c.DataType, True)
                Return Cast(Expr(c.Parameter, sc), t)
            Case TypeOf e Is FunctionCall
                Return FunctionCall(CType(e, FunctionCall), sc)
            Case TypeOf e Is SearchedCaseExpression
                Dim c = CType(e, SearchedCaseExpression)
                Dim results = c.WhenClauses.Select(Function(w) Expr(w.ThenExpression, sc)).ToList()
                Dim elseX = If(c.ElseExpression IsNot Nothing, Expr(c.ElseExpression, sc), Nothing)
                Dim t = CaseType(results, elseX)
                Dim sb As New StringBuilder("(CASE")
                For i = 0 To c.WhenClauses.Count - 1
                    sb.Append(" WHEN ").Append(Bool(c.WhenClauses(i).WhenExpression, sc)).Append(" THEN ").Append(ConvertTo(results(i), t).Sql)
                Next
                If elseX IsNot Nothing Then sb.Append(" ELSE ").Append(ConvertTo(elseX, t).Sql)
                sb.Append(" END)")
                Return New TExpr(sb.ToString(), t)
            Case TypeOf e Is SimpleCaseExpression
                Dim c = CType(e, SimpleCaseExpression)
                Dim input = Expr(c.InputExpression, sc)
                Dim results = c.WhenClauses.Select(Function(w) Expr(w.ThenExpression, sc)).ToList()
                Dim elseX = If(c.ElseExpression IsNot Nothing, Expr(c.ElseExpression, sc), Nothing)
                Dim t = CaseType(results, elseX)
                Dim sb As New StringBuilder("(CASE")
                For i = 0 To c.WhenClauses.Count - 1
                    Dim cmp = Comparable(input, Expr(c.WhenClauses(i).WhenExpression, sc))
                    sb.Append(" WHEN ").Append(cmp.A).Append(" = ").Append(cmp.B).Append(" THEN ").Append(ConvertTo(results(i), t).Sql)
                Next
                If elseX IsNot Nothing Then sb.Append(" ELSE ").Append(ConvertTo(elseX, t).Sql)
                sb.Append(" END)")
                Return New TExpr(sb.ToString(), t)
            Case TypeOf e Is ScalarSubquery
                Dim qr = Query(CType(e, ScalarSubquery).QueryExpression, sc)
                If qr.Columns.Count <> 1 Then Throw Err(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.")
                Return New TExpr("(" & qr.Sql & ")", qr.Columns(0).Type)
            Case Else
                ' Expressions such as COALESCE, NULLIF, IIF and CONVERT are rejected here with
                ' error 50000, while SQL Server evaluates them.
                Throw Err(50000, "The SQL Server stand-in does not support " & e.GetType().Name & ".")
        End Select
    End Function

    Private Shared Function CaseType(results As List(Of TExpr), elseX As TExpr) As TsType
        Dim t = results.Select(Function(x) x.Type).Aggregate(AddressOf Dominant)
        If elseX IsNot Nothing Then t = Dominant(t, elseX.Type)
        Return t
    End Function

    Private Function Cast(x As TExpr, t As TsType) As TExpr
        Return New TExpr(CvSql(x, t), t, x.Nullable)
    End Function

    Private Function Binary(b As BinaryExpression, sc As Scope) As TExpr
        Dim a = Expr(b.FirstExpression, sc)
        Dim c = Expr(b.SecondExpression, sc)
        Dim nullable = a.Nullable OrElse c.Nullable
        Dim ta = a.Type, tc = c.Type
        If b.BinaryExpressionType = BinaryExpressionType.Add Then
            Dim aIsStr = ta.IsString OrElse ta.Name = "null" AndAlso tc.IsString
            Dim cIsStr = tc.IsString OrElse tc.Name = "null" AndAlso ta.IsString
            If aIsStr AndAlso cIsStr Then
                Dim uni = ta.IsUnicode OrElse tc.IsUnicode
                Dim la = If(ta.IsString, ta.Length, 0), lc = If(tc.IsString, tc.Length, 0)
                Dim len = If(la < 0 OrElse lc < 0, -1, la + lc)
                Dim cap = If(uni, 4000, 8000)
                If len > cap Then len = cap
                Return New TExpr("(" & a.Sql & " || " & c.Sql & ")", New TsType(If(uni, "nvarchar", "varchar"), Math.Max(1, len)), nullable)
            End If
            If ta.IsDate AndAlso tc.IsNumeric Then Return New TExpr("__dateadd('day', " & c.Sql & ", " & a.Sql & ")", ta, nullable)
            If tc.IsDate AndAlso ta.IsNumeric Then Return New TExpr("__dateadd('day', " & a.Sql & ", " & c.Sql & ")", tc, nullable)
        End If
        If b.BinaryExpressionType = BinaryExpressionType.Subtract AndAlso ta.IsDate AndAlso tc.IsNumeric Then
            Return New TExpr("__dateadd('day', -(" & c.Sql & "), " & a.Sql & ")", ta, nullable)
        End If
        ' a string on one side of arithmetic converts to the other side's number type
        If ta.IsString AndAlso Not tc.IsString Then a = ConvertTo(a, If(tc.Name = "null", TsType.Int, tc)) : ta = a.Type
        If tc.IsString AndAlso Not ta.IsString Then c = ConvertTo(c, If(ta.Name = "null", TsType.Int, ta)) : tc = c.Type
        If ta.IsString AndAlso tc.IsString Then
            Throw Err(8117, "Operand data type " & ta.Name & " is invalid for " & b.BinaryExpressionType.ToString().ToLowerInvariant() & " operator.")
        End If
        Dim op As String
        Select Case b.BinaryExpressionType
            Case BinaryExpressionType.Add : op = "+"
            Case BinaryExpressionType.Subtract : op = "-"
            Case BinaryExpressionType.Multiply : op = "*"
            Case BinaryExpressionType.Divide : op = "/"
            Case BinaryExpressionType.Modulo : op = "%"
            Case BinaryExpressionType.BitwiseAnd : op = "&"
            Case BinaryExpressionType.BitwiseOr : op = "|"
            Case Else
                Return New TExpr("((" & a.Sql & " | " & c.Sql & ") - (" & a.Sql & " & " & c.Sql & "))", ArithType(b.BinaryExpressionType, ta, tc), nullable)
        End Select
        Dim t = ArithType(b.BinaryExpressionType, ta, tc)
        If op = "/" Then
            ' division by zero is an error in SQL Server (SQLite gives NULL)
            Dim divisor = "__div0(" & c.Sql & ")"
            If t.IsInteger Then Return New TExpr("(" & a.Sql & " / " & divisor & ")", t, nullable)
            Return New TExpr("(CAST(" & a.Sql & " AS REAL) / " & divisor & ")", t, nullable)
        End If
        Return New TExpr("(" & a.Sql & " " & op & " " & c.Sql & ")", t, nullable)
    End Function

    Private Function FunctionCall(f As FunctionCall, sc As Scope) As TExpr
        Dim name = f.FunctionName.Value.ToLowerInvariant()
        Dim ps = f.Parameters
        If f.CallTarget IsNot Nothing Then Throw Err(50000, "The SQL Server stand-in does not support " & f.FunctionName.Value & " with a call target.")
        Dim distinct = If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "")
        Dim arg = Function(i As Integer) Expr(ps(i), sc)
        Dim need = Sub(n As Integer)
                       If ps.Count < n Then Throw Err(174, "The " & name & " function requires " & n & " argument(s).")
                   End Sub
        Dim partName = Function(i As Integer) As String
                           Dim cr = TryCast(ps(i), ColumnReferenceExpression)
                           If cr IsNot Nothing AndAlso cr.MultiPartIdentifier IsNot Nothing Then Return Lit(cr.MultiPartIdentifier.Identifiers.Last().Value)
                           Dim il = TryCast(ps(i), IdentifierLiteral)
                           If il IsNot Nothing Then Return Lit(il.Value)
                           Dim sl = TryCast(ps(i), StringLiteral)
                           If sl IsNot Nothing Then Return Lit(sl.Value)
                           Throw Err(155, "Invalid datepart.")
                       End Function
        Select Case name
            Case "count"
                Dim t = TsType.Int
                Dim cr = If(ps.Count > 0, TryCast(ps(0), ColumnReferenceExpression), Nothing)
                If cr IsNot Nothing AndAlso cr.ColumnType = ColumnType.Wildcard Then Return New TExpr("count(*)", t, False)
                need(1)
                Dim x = arg(0)
                Return New TExpr("count(" & distinct & x.Sql & If(x.Type.IsString AndAlso distinct <> "", " COLLATE SQLSRV", "") & ")", t, False)
            Case "sum"
                need(1)
                Dim x = arg(0)
                Dim t As TsType
                Select Case True
                    Case x.Type.Name = "bigint" : t = TsType.BigInt
                    Case x.Type.IsInteger, x.Type.Name = "null" : t = TsType.Int
                    Case x.Type.IsExact : t = New TsType("decimal", 17, 38, x.Type.Scale)
                    Case Else : Throw Err(8117, "Operand data type " & x.Type.Name & " is invalid for sum operator.")
                End Select
                Return New TExpr("sum(" & distinct & x.Sql & ")", t)
            Case "avg"
                need(1)
                Dim x = arg(0)
                Select Case True
                    Case x.Type.IsInteger
                        Return New TExpr("(sum(" & distinct & x.Sql & ") / count(" & distinct & x.Sql & "))", If(x.Type.Name = "bigint", TsType.BigInt, TsType.Int))
                    Case x.Type.IsExact
                        Return New TExpr("avg(" & distinct & x.Sql & ")", New TsType("decimal", 17, 38, Math.Max(6, x.Type.Scale)))
                    Case Else : Throw Err(8117, "Operand data type " & x.Type.Name & " is invalid for avg operator.")
                End Select
            Case "min", "max"
                need(1)
                Dim x = arg(0)
                Return New TExpr(name & "(" & x.Sql & If(x.Type.IsString, " COLLATE SQLSRV", "") & ")", x.Type)
            Case "getdate"
                Return New TExpr("__getdate()", TsType.DateTime, False)
            Case "dateadd"
                need(3)
                Dim d = arg(2)
                Dim t = If(d.Type.IsDate, d.Type, TsType.DateTime)
                Return New TExpr("__dateadd(" & partName(0) & ", " & arg(1).Sql & ", " & ConvertTo(d, t).Sql & ")", t)
            Case "space"
                need(1)
                Dim x = arg(0)
                Dim len = 8000
                If TypeOf ps(0) Is IntegerLiteral Then len = Math.Max(1, Integer.Parse(CType(ps(0), IntegerLiteral).Value))
                Return New TExpr("__space(" & x.Sql & ")", New TsType("varchar", len))
            Case "ident_current"
                need(1)
                Return New TExpr("(SELECT CASE WHEN ident_col IS NULL THEN NULL ELSE COALESCE(ident_current, ident_seed) END FROM __objects WHERE type = 'U' AND name = __objname(" & AsText(arg(0)) & "))", TsType.Numeric380)
            Case "scope_identity"
                Return New TExpr(AddParam(Ctx.ScopeIdentity), TsType.Numeric380)
            Case Else
                ' Built-in functions not listed above, such as LEN, UPPER or SUBSTRING, raise
                ' error 195 in this stub, while SQL Server recognizes them.
                Throw Err(195, "'" & f.FunctionName.Value & "' is not a recognized built-in function name.")
        End Select
    End Function
End Class
