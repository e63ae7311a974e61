' Base data-access entity for the CotizacionesClientes table with four columns: Consecutivo
' (integer key), Fecha, Cliente and Aprobo. The constructor points the dOOdads base at the table,
' and the typed and s_ string properties read and write the current row by column name. The Where
' and Aggregate clauses are built lazily on first access, and reading a column property on either
' adds a parameter to the entity's Query. Loads call named stored procedures through LoadFromSql,
' and the insert, update and delete commands bind each SqlParameter to its source column so the
' base can push row changes back. FlushData discards both cached clauses, so the next query starts
' from new clause objects.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' MustInherit, so callers use a concrete subclass; row storage, null tracking and command
''' execution come from SqlClientEntity.
''' </summary>
Public MustInherit Class _CotizacionesClientes
    Inherits SqlClientEntity

    Public Sub New()
        ' QuerySource and MappingName are both set to the same table name before any load or query
        ' can run.
        Me.QuerySource = "CotizacionesClientes"
        Me.MappingName = "CotizacionesClientes"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Caches one WhereParameter per column, so Where.Cliente read twice returns the same object
    ''' and adds a single condition. Use TearOff when the same column needs more than one condition.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties, each getter here builds a new Equal parameter and adds it
        ''' to the query on every read, so reading TearOff.Fecha twice adds two conditions on Fecha.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    ' Parameters.Consecutivo returns a new SqlParameter on each call, so each
                    ' WhereParameter gets its own instance.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cliente() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cliente, Parameters.Cliente, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Aprobo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference used to reach the owning clause's private _entity, which is allowed
            ''' because this class is nested inside WhereClause.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region

        ''' <summary>
        ''' The first read goes through TearOff, which adds the parameter to the query. Later reads
        ''' return the cached object without adding it again.
        ''' </summary>
        Public ReadOnly Property Consecutivo() As WhereParameter
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
            End Get
        End Property

        Public ReadOnly Property Fecha() As WhereParameter
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Cliente() As WhereParameter
            Get
                If _Cliente_W Is Nothing Then
                    _Cliente_W = TearOff.Cliente
                End If
                Return _Cliente_W
            End Get
        End Property

        Public ReadOnly Property Aprobo() As WhereParameter
            Get
                If _Aprobo_W Is Nothing Then
                    _Aprobo_W = TearOff.Aprobo
                End If
                Return _Aprobo_W
            End Get
        End Property

        Private _Consecutivo_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Cliente_W As WhereParameter = Nothing
        Private _Aprobo_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both steps are needed. Clearing only the cache would leave old conditions in the query.
        ''' Flushing only the query would leave cached parameters that are no longer in it, and the
        ''' next read would return them without adding them back.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
            _Cliente_W = Nothing
            _Aprobo_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub

        ''' <summary>
        ''' The entity whose Query receives every parameter that this clause and its TearOff create.
        ''' </summary>
        Private _entity As BusinessEntity
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause on first use and kept until the clause itself is dropped.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Built on first access and then reused. FlushData sets it back to Nothing, so the next access
    ''' builds a clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    Private _whereClause As WhereClause = Nothing
#End Region

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Cached properties add one AggregateParameter per column,
    ''' and TearOff adds a new one on every read.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        Public ReadOnly Property Consecutivo() As AggregateParameter
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
            End Get
        End Property

        Public ReadOnly Property Fecha() As AggregateParameter
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Cliente() As AggregateParameter
            Get
                If _Cliente_W Is Nothing Then
                    _Cliente_W = TearOff.Cliente
                End If
                Return _Cliente_W
            End Get
        End Property

        Public ReadOnly Property Aprobo() As AggregateParameter
            Get
                If _Aprobo_W Is Nothing Then
                    _Aprobo_W = TearOff.Aprobo
                End If
                Return _Aprobo_W
            End Get
        End Property

        Private _Consecutivo_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Cliente_W As AggregateParameter = Nothing
        Private _Aprobo_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Same pairing as WhereClauseReset: it clears the cached parameters and flushes the
        ''' query's aggregate parameters together, so neither is left out of step with the other.
        ''' </summary>
        Public Sub AggregateClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
            _Cliente_W = Nothing
            _Aprobo_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property


#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Each getter creates an AggregateParameter without an operand and registers it with the
        ''' entity's query before returning it.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Consecutivo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cliente() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cliente, Parameters.Cliente)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Aprobo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Aprobo, Parameters.Aprobo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            Private _clause As AggregateClause
        End Class
#End Region

    End Class

    ''' <summary>
    ''' Lazily built like Where, and dropped by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _aggregateClause As AggregateClause = Nothing
#End Region

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' The clause objects are cleared before the base flush, so cached parameter objects from an
    ''' earlier query are not reused after the data is flushed.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


    ''' <summary>
    ''' No parameters are passed. The brackets enclose the prefix and the procedure name together;
    ''' for example, a SchemaStoredProcedure of "dbo." gives
    ''' "[dbo.proc_CotizacionesClientesLoadAll]".
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim parameters As ListDictionary = Nothing

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CotizacionesClientesLoadAll]", parameters, CommandType.StoredProcedure)
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_CotizacionesClientes.Parameters.Consecutivo, Consecutivo)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CotizacionesClientesLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function


#Region "Columns Enum"
    ''' <summary>
    ''' Constants for the database column names; the typed properties, the command parameter
    ''' bindings and the clause parameters all use them.
    ''' </summary>
    Public Class ColumnNames

        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Cliente As String = "Cliente"
        Public Const Aprobo As String = "Aprobo"

        ''' <summary>
        ''' The lookup table is filled on the first call and shared afterwards. An unknown name
        ''' finds no Hashtable entry, and CStr(Nothing) returns Nothing.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ' Column and property names are identical here, so the mapping is an identity for
                ' these four, for example "Fecha" maps to "Fecha".
                ht(Consecutivo) = _CotizacionesClientes.PropertyNames.Consecutivo
                ht(Fecha) = _CotizacionesClientes.PropertyNames.Fecha
                ht(Cliente) = _CotizacionesClientes.PropertyNames.Cliente
                ht(Aprobo) = _CotizacionesClientes.PropertyNames.Aprobo

            End If

            Return CStr(ht(columnName))

        End Function

        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "PropertyNames Enum"
    Public Class PropertyNames

        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Cliente As String = "Cliente"
        Public Const Aprobo As String = "Aprobo"

        ''' <summary>
        ''' Reverse of ColumnNames.ToPropertyName, with the same lazy fill and the same Nothing
        ''' result for an unknown name.
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Consecutivo) = _CotizacionesClientes.ColumnNames.Consecutivo
                ht(Fecha) = _CotizacionesClientes.ColumnNames.Fecha
                ht(Cliente) = _CotizacionesClientes.ColumnNames.Cliente
                ht(Aprobo) = _CotizacionesClientes.ColumnNames.Aprobo

            End If

            Return CStr(ht(propertyName))

        End Function

        Private Shared ht As Hashtable = Nothing

    End Class
#End Region

#Region "StringPropertyNames Enum"
    ''' <summary>
    ''' Names of the s_ string-typed properties, each being the column name prefixed with "s_".
    ''' </summary>
    Public Class StringPropertyNames

        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Fecha As String = "s_Fecha"
        Public Const Cliente As String = "s_Cliente"
        Public Const Aprobo As String = "s_Aprobo"

    End Class
#End Region

#Region "Column Properties"
    ''' <summary>
    ''' Typed accessors delegate to the base getters and setters, keyed by the column constant,
    ''' against the current row.
    ''' </summary>
    Public Overridable Property Consecutivo As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Consecutivo)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Consecutivo, Value)
        End Set
    End Property

    Public Overridable Property Fecha As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property

    Public Overridable Property Cliente As String
        Get
            Return MyBase.GetString(ColumnNames.Cliente)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Cliente, Value)
        End Set
    End Property

    Public Overridable Property Aprobo As String
        Get
            Return MyBase.GetString(ColumnNames.Aprobo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Aprobo, Value)
        End Set
    End Property


#End Region

#Region "String Properties"

    ''' <summary>
    ''' A null column reads as String.Empty, and assigning String.Empty stores null. For example,
    ''' s_Consecutivo = "" nulls the column, while "42" is converted by SetIntegerAsString and
    ''' written through the typed Consecutivo property.
    ''' </summary>
    Public Overridable Property s_Consecutivo As String
        Get
            If Me.IsColumnNull(ColumnNames.Consecutivo) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
            End If
        End Get
        Set(ByVal Value As String)
            ' VB's = treats Nothing as equal to an empty string, so assigning Nothing also makes
            ' the column null.
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Consecutivo)
            Else
                ' Assigning through Me.Consecutivo rather than the base setter means an override
                ' of the typed property in a subclass also runs.
                Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule as s_Consecutivo, with DateTime conversion through the base
    ''' string helpers.
    ''' </summary>
    Public Overridable Property s_Fecha As String
        Get
            If Me.IsColumnNull(ColumnNames.Fecha) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Fecha)
            Else
                Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Cliente is stored as a string, so the conversion helpers pass text through. Only the
    ''' empty-string-to-null rule changes the value.
    ''' </summary>
    Public Overridable Property s_Cliente As String
        Get
            If Me.IsColumnNull(ColumnNames.Cliente) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Cliente)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Cliente)
            Else
                Me.Cliente = MyBase.SetStringAsString(ColumnNames.Cliente, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as s_Cliente, applied to the Aprobo column.
    ''' </summary>
    Public Overridable Property s_Aprobo As String
        Get
            If Me.IsColumnNull(ColumnNames.Aprobo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Aprobo)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Aprobo)
            Else
                Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
            End If
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Adds all four parameters, then turns Consecutivo into an output parameter. Because it is
    ''' bound to the Consecutivo source column, the value set by the insert procedure can flow back
    ''' into the new row.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CotizacionesClientesInsert]"
        CreateParameters(cmd)

        Dim p As SqlParameter
        ' The lookup is by the name "@Consecutivo", so CreateParameters must have run first or the
        ' parameter would not be in the collection.
        p = cmd.Parameters(_CotizacionesClientes.Parameters.Consecutivo.ParameterName)
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function

    ''' <summary>
    ''' Every column is sent as an input parameter taken from the row's current values, including
    ''' the key.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CotizacionesClientesUpdate]"
        CreateParameters(cmd)
        Return cmd
    End Function

    ''' <summary>
    ''' Only the key is sent, bound to the Current version of the Consecutivo column.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CotizacionesClientesDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(_CotizacionesClientes.Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    End Function

    ''' <summary>
    ''' Binds each parameter to its column and to the Current row version, so a data adapter can
    ''' fill the parameter values from each changed row.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
        p = cmd.Parameters.Add(_CotizacionesClientes.Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(_CotizacionesClientes.Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(_CotizacionesClientes.Parameters.Cliente)
        p.SourceColumn = ColumnNames.Cliente
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(_CotizacionesClientes.Parameters.Aprobo)
        p.SourceColumn = ColumnNames.Aprobo
        p.SourceVersion = DataRowVersion.Current

    End Sub

    ''' <summary>
    ''' Each property returns a new SqlParameter because ADO.NET lets a parameter belong to only one
    ''' command's collection. Int and DateTime have fixed sizes, so they pass 0, while Cliente and
    ''' Aprobo are VarChar limited to 20.
    ''' </summary>
    Protected Class Parameters

        Public Shared ReadOnly Property Consecutivo As SqlParameter
            Get
                Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Fecha As SqlParameter
            Get
                Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cliente As SqlParameter
            Get
                Return New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Aprobo As SqlParameter
            Get
                Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
            End Get
        End Property

    End Class

End Class
