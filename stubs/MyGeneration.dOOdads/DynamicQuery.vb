' Replaces the dOOdads library that the entity classes of CapaDatos import (namespace
' MyGeneration.dOOdads). Written from those classes and their comments: only the members they
' call and those that loading and saving through them need.

Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports System.Text

Namespace MyGeneration.dOOdads

    ''' <summary>
    ''' The entity's dynamic query: the where conditions and aggregates that the generated Where and
    ''' Aggregate clauses register, turned by Load into a parameterised SELECT on QuerySource.
    ''' </summary>
    Public Class DynamicQuery

        Private ReadOnly _entity As BusinessEntity
        Private ReadOnly _where As New List(Of WhereParameter)
        Private ReadOnly _aggregates As New List(Of AggregateParameter)

        Public Sub New(ByVal entity As BusinessEntity)
            _entity = entity
        End Sub

        Public Sub AddWhereParemeter(ByVal wp As WhereParameter)
            _where.Add(wp)
        End Sub

        Public Sub AddAggregateParameter(ByVal ap As AggregateParameter)
            _aggregates.Add(ap)
        End Sub

        Public Sub FlushWhereParameters()
            _where.Clear()
        End Sub

        Public Sub FlushAggregateParameters()
            _aggregates.Clear()
        End Sub

        ''' <summary>
        ''' Loads the entity with SELECT * (or the aggregates whose Function is set, each named after
        ''' its column) FROM QuerySource WHERE all conditions hold. Values go as parameters; a second
        ''' condition on one column gets its own parameter name (@A, @A2, ...).
        ''' </summary>
        Public Function Load() As Boolean
            Dim sql As New StringBuilder("SELECT ")
            Dim columns As New List(Of String)
            For Each ap As AggregateParameter In _aggregates
                If ap.IsSet Then
                    columns.Add(AggregateText(ap.Function) & "(" & Quote(ap.Column) & ") AS " & Quote(ap.Column))
                End If
            Next
            If columns.Count = 0 Then
                sql.Append("*")
            Else
                sql.Append(String.Join(", ", columns))
            End If
            sql.Append(" FROM ").Append(Quote(_entity.QuerySource))

            Dim parameters As New ListDictionary()
            Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim conditions As New List(Of String)
            For Each wp As WhereParameter In _where
                Dim baseName As String = wp.Parameter.ParameterName
                If Not baseName.StartsWith("@") Then baseName = "@" & baseName
                Dim name As String = baseName
                Dim n As Integer = 1
                While names.Contains(name)
                    n += 1
                    name = baseName & n.ToString()
                End While
                names.Add(name)

                Dim type As SqlDbType = wp.Parameter.SqlDbType
                ' A fixed-width pattern would be padded with blanks, which LIKE does not ignore.
                If wp.Operator = WhereParameter.Operand.Like AndAlso type = SqlDbType.Char Then type = SqlDbType.VarChar
                If wp.Operator = WhereParameter.Operand.Like AndAlso type = SqlDbType.NChar Then type = SqlDbType.NVarChar
                Dim p As New SqlParameter(name, type, wp.Parameter.Size)
                p.Precision = wp.Parameter.Precision
                p.Scale = wp.Parameter.Scale
                ' The value is never cut to the column's width, so a longer value cannot match a
                ' shorter stored one.
                Dim text As String = TryCast(wp.Value, String)
                If text IsNot Nothing AndAlso text.Length > p.Size Then p.Size = text.Length
                parameters.Add(p, wp.Value)
                conditions.Add(Quote(wp.Column) & " " & OperandText(wp.Operator) & " " & name)
            Next
            If conditions.Count > 0 Then
                sql.Append(" WHERE ").Append(String.Join(" AND ", conditions))
            End If

            Return _entity.LoadFromSql(sql.ToString(), parameters, CommandType.Text)
        End Function

        Private Shared Function Quote(ByVal name As String) As String
            Return "[" & name.Replace("]", "]]") & "]"
        End Function

        Private Shared Function OperandText(ByVal op As WhereParameter.Operand) As String
            Select Case op
                Case WhereParameter.Operand.NotEqual : Return "<>"
                Case WhereParameter.Operand.GreaterThan : Return ">"
                Case WhereParameter.Operand.GreaterThanOrEqual : Return ">="
                Case WhereParameter.Operand.LessThan : Return "<"
                Case WhereParameter.Operand.LessThanOrEqual : Return "<="
                Case WhereParameter.Operand.Like : Return "LIKE"
                Case Else : Return "="
            End Select
        End Function

        Private Shared Function AggregateText(ByVal func As AggregateParameter.Func) As String
            Select Case func
                Case AggregateParameter.Func.Avg : Return "AVG"
                Case AggregateParameter.Func.Count : Return "COUNT"
                Case AggregateParameter.Func.Min : Return "MIN"
                Case AggregateParameter.Func.Max : Return "MAX"
                Case Else : Return "SUM"
            End Select
        End Function

    End Class

    ''' <summary>A condition on one column: Column Operator Value.</summary>
    Public Class WhereParameter

        Public Enum Operand
            Equal
            NotEqual
            GreaterThan
            GreaterThanOrEqual
            LessThan
            LessThanOrEqual
            [Like]
        End Enum

        Private ReadOnly _column As String
        Private ReadOnly _parameter As SqlParameter
        Private _value As Object
        Private _operator As Operand = Operand.Equal

        Public Sub New(ByVal column As String, ByVal param As SqlParameter)
            _column = column
            _parameter = param
        End Sub

        Public Sub New(ByVal column As String, ByVal param As SqlParameter, ByVal op As Operand)
            Me.New(column, param)
            _operator = op
        End Sub

        Public ReadOnly Property Column() As String
            Get
                Return _column
            End Get
        End Property

        ''' <summary>The column's parameter definition (name, type and size).</summary>
        Public ReadOnly Property Parameter() As SqlParameter
            Get
                Return _parameter
            End Get
        End Property

        ''' <summary>The value compared with; Nothing is sent as NULL.</summary>
        Public Property Value() As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                _value = value
            End Set
        End Property

        Public Property [Operator]() As Operand
            Get
                Return _operator
            End Get
            Set(ByVal value As Operand)
                _operator = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' An aggregate over one column. It takes part in the query only once its Function is set; the
    ''' result column keeps the column's name.
    ''' </summary>
    Public Class AggregateParameter

        Public Enum Func
            Sum
            Avg
            Count
            Min
            Max
        End Enum

        Private ReadOnly _column As String
        Private ReadOnly _parameter As SqlParameter
        Private _function As Func
        Private _isSet As Boolean

        Public Sub New(ByVal column As String, ByVal param As SqlParameter)
            _column = column
            _parameter = param
        End Sub

        Public ReadOnly Property Column() As String
            Get
                Return _column
            End Get
        End Property

        Public ReadOnly Property Parameter() As SqlParameter
            Get
                Return _parameter
            End Get
        End Property

        Public Property [Function]() As Func
            Get
                Return _function
            End Get
            Set(ByVal value As Func)
                _function = value
                _isSet = True
            End Set
        End Property

        ''' <summary>True once Function has been set.</summary>
        Public ReadOnly Property IsSet() As Boolean
            Get
                Return _isSet
            End Get
        End Property

    End Class

End Namespace
