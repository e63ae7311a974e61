' Maps one SQL Server table to an entity object built on the SqlClientEntity base, with typed and
' string-typed column properties, helpers for building queries, and the stored-procedure commands
' used to load and save rows. Rows are read through LoadAll or LoadByPrimaryKey, which pass a
' procedure name and a parameter list to the base LoadFromSql. Rows are saved through the three
' Get*Command overrides, which use CreateParameters to bind per-column SqlParameters to row
' columns. The Where and Aggregate clause objects are created lazily, each keeps a back reference
' to this entity, and every condition or aggregate they hand out is also registered on the
' entity's Query object. ColumnNames, PropertyNames, StringPropertyNames and Parameters are
' parallel per-column tables, so a renamed or added column has to change in each of them.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public MustInherit Class _TBLCONSECUTIVOS
    Inherits SqlClientEntity

    Public Sub New()
        ' The query source and the mapping name are both set to the same table name, so reads and
        ' mapping refer to one table.
        Me.QuerySource = "TBLCONSECUTIVOS"
        Me.MappingName = "TBLCONSECUTIVOS"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions on this entity's Query. Each per-column property returns one cached
    ''' WhereParameter, so reading Where.Fecha twice yields the same condition. The TearOff object
    ''' returns a fresh condition on every access, for when one column needs two conditions.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Uncached side of the clause: every property read builds a new WhereParameter and appends
        ''' it to the entity's Query. Reading Codigo three times therefore leaves three Codigo
        ''' conditions registered.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Codigo() As WhereParameter
                Get
                    ' The condition is built from the column name, a freshly built parameter
                    ' template from Parameters and the Equal operand. Every condition created here
                    ' starts out as an equality test.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Codigo, Parameters.Codigo, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter, so even a read whose result is
                    ' discarded adds a condition to the query.
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Documento() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Documento, Parameters.Documento, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Prefijo() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Prefijo, Parameters.Prefijo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Inicial() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Inicial, Parameters.Inicial, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Resolucion() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Resolucion, Parameters.Resolucion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Desde() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Desde, Parameters.Desde, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Hasta() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Hasta, Parameters.Hasta, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Post() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Post, Parameters.Post, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Sql() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Sql, Parameters.Sql, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Timestamp_column() As WhereParameter
                Get
                    ' This condition carries the Timestamp-typed template, so it works on the
                    ' 8-byte value that SQL Server's timestamp type holds.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Timestamp_column, Parameters.Timestamp_column, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Bandera() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Bandera, Parameters.Bandera, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Formatoimpresion() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Formatoimpresion, Parameters.Formatoimpresion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            ''' <summary>
            ''' Set once in the constructor. Every property reaches the entity's Query through it,
            ''' which ties a tear-off to the clause that created it.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region

        ''' <summary>
        ''' Created on first use and reused afterwards. The tear-off keeps no per-column state, so
        ''' sharing one instance only saves allocations.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' Caches the first condition made for this column. The first read registers one parameter
        ''' through TearOff. Later reads return that same object without registering again, until
        ''' WhereClauseReset clears the cache.
        ''' </summary>
        Public ReadOnly Property Codigo() As WhereParameter
            Get
                If _Codigo_W Is Nothing Then
                    _Codigo_W = TearOff.Codigo
                End If
                Return _Codigo_W
            End Get
        End Property

        Public ReadOnly Property Documento() As WhereParameter
            Get
                If _Documento_W Is Nothing Then
                    _Documento_W = TearOff.Documento
                End If
                Return _Documento_W
            End Get
        End Property

        Public ReadOnly Property Descripcion() As WhereParameter
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
            End Get
        End Property

        Public ReadOnly Property Prefijo() As WhereParameter
            Get
                If _Prefijo_W Is Nothing Then
                    _Prefijo_W = TearOff.Prefijo
                End If
                Return _Prefijo_W
            End Get
        End Property

        Public ReadOnly Property Inicial() As WhereParameter
            Get
                If _Inicial_W Is Nothing Then
                    _Inicial_W = TearOff.Inicial
                End If
                Return _Inicial_W
            End Get
        End Property

        Public ReadOnly Property Resolucion() As WhereParameter
            Get
                If _Resolucion_W Is Nothing Then
                    _Resolucion_W = TearOff.Resolucion
                End If
                Return _Resolucion_W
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

        Public ReadOnly Property Desde() As WhereParameter
            Get
                If _Desde_W Is Nothing Then
                    _Desde_W = TearOff.Desde
                End If
                Return _Desde_W
            End Get
        End Property

        Public ReadOnly Property Hasta() As WhereParameter
            Get
                If _Hasta_W Is Nothing Then
                    _Hasta_W = TearOff.Hasta
                End If
                Return _Hasta_W
            End Get
        End Property

        Public ReadOnly Property Post() As WhereParameter
            Get
                If _Post_W Is Nothing Then
                    _Post_W = TearOff.Post
                End If
                Return _Post_W
            End Get
        End Property

        Public ReadOnly Property Sql() As WhereParameter
            Get
                If _Sql_W Is Nothing Then
                    _Sql_W = TearOff.Sql
                End If
                Return _Sql_W
            End Get
        End Property

        Public ReadOnly Property Timestamp_column() As WhereParameter
            Get
                If _Timestamp_column_W Is Nothing Then
                    _Timestamp_column_W = TearOff.Timestamp_column
                End If
                Return _Timestamp_column_W
            End Get
        End Property

        Public ReadOnly Property Bandera() As WhereParameter
            Get
                If _Bandera_W Is Nothing Then
                    _Bandera_W = TearOff.Bandera
                End If
                Return _Bandera_W
            End Get
        End Property

        Public ReadOnly Property Formatoimpresion() As WhereParameter
            Get
                If _Formatoimpresion_W Is Nothing Then
                    _Formatoimpresion_W = TearOff.Formatoimpresion
                End If
                Return _Formatoimpresion_W
            End Get
        End Property

        ''' <summary>
        ''' Clears both halves of the filter state, which must stay in step: the cached fields and
        ''' the conditions registered on the Query.
        ''' </summary>
        Public Sub WhereClauseReset()

        ' Emptying the caches means the next read of a column property builds and registers a new
        ' condition. Otherwise it would return one that the flush below has removed from the
        ' query.
        _Codigo_W = Nothing
        _Documento_W = Nothing
        _Descripcion_W = Nothing
        _Prefijo_W = Nothing
        _Inicial_W = Nothing
        _Resolucion_W = Nothing
        _Fecha_W = Nothing
        _Desde_W = Nothing
        _Hasta_W = Nothing
        _Post_W = Nothing
        _Sql_W = Nothing
        _Timestamp_column_W = Nothing
        _Bandera_W = Nothing
        _Formatoimpresion_W = Nothing
            ' Without this flush, the old conditions would stay registered on the Query. That
            ' includes tear-off conditions, which were never cached in the fields above.
            Me._entity.Query.FlushWhereParameters()

        End Sub

        ''' <summary>
        ''' One cache slot per column, filled lazily by the matching property. Nothing means no
        ''' condition for that column has been handed out since construction or the last reset.
        ''' </summary>
        Private _Codigo_W As WhereParameter = Nothing
        Private _Documento_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Prefijo_W As WhereParameter = Nothing
        Private _Inicial_W As WhereParameter = Nothing
        Private _Resolucion_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Desde_W As WhereParameter = Nothing
        Private _Hasta_W As WhereParameter = Nothing
        Private _Post_W As WhereParameter = Nothing
        Private _Sql_W As WhereParameter = Nothing
        Private _Timestamp_column_W As WhereParameter = Nothing
        Private _Bandera_W As WhereParameter = Nothing
        Private _Formatoimpresion_W As WhereParameter = Nothing

	''' <summary>
	''' The tear-off properties reach through this entity to register parameters, so a clause serves
	''' exactly one entity for its whole life.
	''' </summary>
	Public Sub New(ByVal entity As BusinessEntity)
		Me._entity = entity
	End Sub

	Private _entity As BusinessEntity
	''' <summary>
	''' Created lazily by TearOff. WhereClauseReset leaves it in place, because it holds no
	''' per-column state.
	''' </summary>
	Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Lazily creates the single WhereClause bound to this entity. FlushData drops it, so the first
    ''' access after a flush starts with empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    ''' <summary>
    ''' Stays Nothing until Where is first read or after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same structure as WhereClause, but for aggregates: the column properties return cached
    ''' AggregateParameters, TearOff returns uncached ones, and each is registered on the Query
    ''' through AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Every read creates and registers a new AggregateParameter, so two reads of Post add two
        ''' aggregates over that column.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

        Public ReadOnly Property Codigo() As AggregateParameter
            Get
                ' Unlike a where condition, no operand is passed. The aggregate is built from the
                ' column name and a fresh parameter template only.
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Codigo, Parameters.Codigo)
                ' The parameter is registered before it is returned, so the aggregate is part of
                ' the query even if the caller never uses the result.
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Documento() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Documento, Parameters.Documento)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Descripcion() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Prefijo() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Prefijo, Parameters.Prefijo)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Inicial() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Inicial, Parameters.Inicial)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Resolucion() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Resolucion, Parameters.Resolucion)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Fecha() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Desde() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Desde, Parameters.Desde)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Hasta() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Hasta, Parameters.Hasta)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Post() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Post, Parameters.Post)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Sql() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Sql, Parameters.Sql)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Timestamp_column() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Timestamp_column, Parameters.Timestamp_column)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Bandera() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Bandera, Parameters.Bandera)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        Public ReadOnly Property Formatoimpresion() As AggregateParameter
            Get
                Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Formatoimpresion, Parameters.Formatoimpresion)
                Me._clause._entity.Query.AddAggregateParameter(aggParam)
                Return aggParam
            End Get
        End Property

        ''' <summary>
        ''' Back reference to the owning clause, through which each property reaches the entity's
        ''' Query.
        ''' </summary>
        Private _clause As AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' Created on first access and reused for the life of this clause.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' Returns the cached aggregate for this column. It is created and registered through
        ''' TearOff only on the first read after construction or after AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property Codigo() As AggregateParameter
            Get
                If _Codigo_W Is Nothing Then
                    _Codigo_W = TearOff.Codigo
                End If
                Return _Codigo_W
            End Get
        End Property

        Public ReadOnly Property Documento() As AggregateParameter
            Get
                If _Documento_W Is Nothing Then
                    _Documento_W = TearOff.Documento
                End If
                Return _Documento_W
            End Get
        End Property

        Public ReadOnly Property Descripcion() As AggregateParameter
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
            End Get
        End Property

        Public ReadOnly Property Prefijo() As AggregateParameter
            Get
                If _Prefijo_W Is Nothing Then
                    _Prefijo_W = TearOff.Prefijo
                End If
                Return _Prefijo_W
            End Get
        End Property

        Public ReadOnly Property Inicial() As AggregateParameter
            Get
                If _Inicial_W Is Nothing Then
                    _Inicial_W = TearOff.Inicial
                End If
                Return _Inicial_W
            End Get
        End Property

        Public ReadOnly Property Resolucion() As AggregateParameter
            Get
                If _Resolucion_W Is Nothing Then
                    _Resolucion_W = TearOff.Resolucion
                End If
                Return _Resolucion_W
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

        Public ReadOnly Property Desde() As AggregateParameter
            Get
                If _Desde_W Is Nothing Then
                    _Desde_W = TearOff.Desde
                End If
                Return _Desde_W
            End Get
        End Property

        Public ReadOnly Property Hasta() As AggregateParameter
            Get
                If _Hasta_W Is Nothing Then
                    _Hasta_W = TearOff.Hasta
                End If
                Return _Hasta_W
            End Get
        End Property

        Public ReadOnly Property Post() As AggregateParameter
            Get
                If _Post_W Is Nothing Then
                    _Post_W = TearOff.Post
                End If
                Return _Post_W
            End Get
        End Property

        Public ReadOnly Property Sql() As AggregateParameter
            Get
                If _Sql_W Is Nothing Then
                    _Sql_W = TearOff.Sql
                End If
                Return _Sql_W
            End Get
        End Property

        Public ReadOnly Property Timestamp_column() As AggregateParameter
            Get
                If _Timestamp_column_W Is Nothing Then
                    _Timestamp_column_W = TearOff.Timestamp_column
                End If
                Return _Timestamp_column_W
            End Get
        End Property

        Public ReadOnly Property Bandera() As AggregateParameter
            Get
                If _Bandera_W Is Nothing Then
                    _Bandera_W = TearOff.Bandera
                End If
                Return _Bandera_W
            End Get
        End Property

        Public ReadOnly Property Formatoimpresion() As AggregateParameter
            Get
                If _Formatoimpresion_W Is Nothing Then
                    _Formatoimpresion_W = TearOff.Formatoimpresion
                End If
                Return _Formatoimpresion_W
            End Get
        End Property

        ''' <summary>
        ''' Clears the cached aggregates and the Query's registered aggregate list together, so the
        ''' cache never points at a parameter the query no longer holds.
        ''' </summary>
        Public Sub AggregateClauseReset()

        ' With the slots emptied, the next read of a column property registers a new aggregate
        ' instead of reusing one that the flush below removed.
        _Codigo_W = Nothing
        _Documento_W = Nothing
        _Descripcion_W = Nothing
        _Prefijo_W = Nothing
        _Inicial_W = Nothing
        _Resolucion_W = Nothing
        _Fecha_W = Nothing
        _Desde_W = Nothing
        _Hasta_W = Nothing
        _Post_W = Nothing
        _Sql_W = Nothing
        _Timestamp_column_W = Nothing
        _Bandera_W = Nothing
        _Formatoimpresion_W = Nothing
            ' Removes every registered aggregate, including tear-off ones that were never stored
            ' in the fields above.
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        ''' <summary>
        ''' These fields keep the _W suffix used in the where clause but hold AggregateParameter
        ''' objects, one per column. Each is Nothing until its column's property is first read.
        ''' </summary>
        Private _Codigo_W As AggregateParameter = Nothing
        Private _Documento_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Prefijo_W As AggregateParameter = Nothing
        Private _Inicial_W As AggregateParameter = Nothing
        Private _Resolucion_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Desde_W As AggregateParameter = Nothing
        Private _Hasta_W As AggregateParameter = Nothing
        Private _Post_W As AggregateParameter = Nothing
        Private _Sql_W As AggregateParameter = Nothing
        Private _Timestamp_column_W As AggregateParameter = Nothing
        Private _Bandera_W As AggregateParameter = Nothing
        Private _Formatoimpresion_W As AggregateParameter = Nothing

	''' <summary>
	''' Stores the entity whose Query receives every aggregate parameter created through this
	''' clause.
	''' </summary>
	Public Sub New(ByVal entity As BusinessEntity)
		Me._entity = entity
	End Sub

	Private _entity As BusinessEntity
	Private _tearOff As TearOffAggregateParameter
    End Class

    ''' <summary>
    ''' Lazily creates the single AggregateClause for this entity. FlushData clears it, so the next
    ''' read starts with empty caches.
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

    ''' <summary>
    ''' Only forwards to the base AddNew. Because it is declared Overrides, a derived class can
    ''' still override it again.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub

    ''' <summary>
    ''' Drops both clause objects before the base flush, so the cached conditions and aggregates
    ''' they hold are not carried over. The next Where or Aggregate read builds a new clause.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


		#Region "LoadAll Method"
		''' <summary>
		''' Loads every row through the LoadAll procedure and returns the Boolean result of the base
		''' LoadFromSql.
		''' </summary>
		Public Function LoadAll() As Boolean

		    ' The procedure takes no parameters, so the list is passed as Nothing rather than as
		    ' an empty list.
		    Dim paramList As ListDictionary = Nothing

		    ' The schema prefix is concatenated inside the brackets, so the prefix and the
		    ' procedure name are quoted together as one bracketed name.
		    Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCONSECUTIVOSLoadAll]", paramList, CommandType.StoredProcedure)

		End Function
		#End Region

		#Region "LoadByPrimaryKey Method"
		''' <summary>
		''' Loads the row whose key column matches Codigo through the LoadByPrimaryKey procedure and
		''' returns the base LoadFromSql result. It is Overridable, so a derived class can replace
		''' the lookup.
		''' </summary>
		Public Overridable Function LoadByPrimaryKey(
		    ByVal Codigo As String) As Boolean

		    ' The list maps SqlParameter objects to values. The parameter here comes from
		    ' Parameters.Codigo, a Char template of size 3, so the procedure receives the key as
		    ' fixed-length text.
		    Dim paramList As ListDictionary = New ListDictionary()
		    ' Each read of Parameters.Codigo builds a new SqlParameter, so this key object is
		    ' never shared with a command built elsewhere.
		    paramList.Add(_TBLCONSECUTIVOS.Parameters.Codigo, Codigo)


		    Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCONSECUTIVOSLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)


		End Function
		#End Region

		#Region "Properties"
		''' <summary>
		''' The typed accessors read and write the current row through base helpers keyed by column
		''' name. They are Overridable, and the s_ setters below assign through them, so an override
		''' here also runs when a value is set as a string.
		''' </summary>
		Public Overridable Property Codigo As String
			Get
				Return MyBase.GetString(ColumnNames.Codigo)
			End Get
			Set
				MyBase.SetString(ColumnNames.Codigo, Value)
			End Set
		End Property

		''' <summary>
		''' Integer column read through GetInteger. s_Documento checks IsColumnNull itself before
		''' converting, so its string form of a null is String.Empty.
		''' </summary>
		Public Overridable Property Documento As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Documento)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.Documento, Value)
			End Set
		End Property

		Public Overridable Property Descripcion As String
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set
				MyBase.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		Public Overridable Property Prefijo As String
			Get
				Return MyBase.GetString(ColumnNames.Prefijo)
			End Get
			Set
				MyBase.SetString(ColumnNames.Prefijo, Value)
			End Set
		End Property

		Public Overridable Property Inicial As String
			Get
				Return MyBase.GetString(ColumnNames.Inicial)
			End Get
			Set
				MyBase.SetString(ColumnNames.Inicial, Value)
			End Set
		End Property

		Public Overridable Property Resolucion As String
			Get
				Return MyBase.GetString(ColumnNames.Resolucion)
			End Get
			Set
				MyBase.SetString(ColumnNames.Resolucion, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime column. Its text form, for both reading and parsing, is handled by s_Fecha.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Desde As String
			Get
				Return MyBase.GetString(ColumnNames.Desde)
			End Get
			Set
				MyBase.SetString(ColumnNames.Desde, Value)
			End Set
		End Property

		Public Overridable Property Hasta As String
			Get
				Return MyBase.GetString(ColumnNames.Hasta)
			End Get
			Set
				MyBase.SetString(ColumnNames.Hasta, Value)
			End Set
		End Property

		Public Overridable Property Post As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Post)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.Post, Value)
			End Set
		End Property

		Public Overridable Property Sql As String
			Get
				Return MyBase.GetString(ColumnNames.Sql)
			End Get
			Set
				MyBase.SetString(ColumnNames.Sql, Value)
			End Set
		End Property

		''' <summary>
		''' Read-only because a timestamp value is generated by SQL Server. The insert and update
		''' commands bind this column as an output parameter and receive the new value after a save.
		''' </summary>
		Public Overridable ReadOnly Property Timestamp_column As Byte()
			Get
				Return MyBase.GetByteArray(ColumnNames.Timestamp_column)
			End Get
		End Property

		Public Overridable Property Bandera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Bandera)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.Bandera, Value)
			End Set
		End Property

		Public Overridable Property Formatoimpresion As String
			Get
				Return MyBase.GetString(ColumnNames.Formatoimpresion)
			End Get
			Set
				MyBase.SetString(ColumnNames.Formatoimpresion, Value)
			End Set
		End Property


		#End Region

		#Region "String Properties"

			''' <summary>
			''' String views of each column. A null column reads as String.Empty. Assigning
			''' String.Empty, or Nothing, which VB string equality treats as equal to String.Empty,
			''' sets the column to null.
			''' </summary>
			Public Overridable Property s_Codigo As String
				Get
					' The null check comes first, so the conversion helper below is only called on
					' a non-null value.
					If Me.IsColumnNull(ColumnNames.Codigo) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Codigo)
					End If
				End Get
				Set
					' This is exact text equality, so a string of spaces does not count as empty
					' and goes through the conversion branch.
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Codigo)
					Else
						' The converted value is assigned through the typed Codigo property rather
						' than written directly, so any override of that property also applies
						' here.
						Me.Codigo = MyBase.SetStringAsString(ColumnNames.Codigo, value)
					End If
				End Set
			End Property

			''' <summary>
			''' Integer column exposed as text: the getter converts through GetIntegerAsString, and
			''' the setter parses through SetIntegerAsString.
			''' </summary>
			Public Overridable Property s_Documento As String
				Get
					If Me.IsColumnNull(ColumnNames.Documento) Then
						Return String.Empty
					Else
						Return MyBase.GetIntegerAsString(ColumnNames.Documento)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Documento)
					Else
						' For example, assigning "15" passes the text to SetIntegerAsString, and
						' its integer result, 15, is stored through the Documento property.
						Me.Documento = MyBase.SetIntegerAsString(ColumnNames.Documento, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Descripcion As String
				Get
					If Me.IsColumnNull(ColumnNames.Descripcion) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Descripcion)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Descripcion)
					Else
						Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Prefijo As String
				Get
					If Me.IsColumnNull(ColumnNames.Prefijo) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Prefijo)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Prefijo)
					Else
						Me.Prefijo = MyBase.SetStringAsString(ColumnNames.Prefijo, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Inicial As String
				Get
					If Me.IsColumnNull(ColumnNames.Inicial) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Inicial)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Inicial)
					Else
						Me.Inicial = MyBase.SetStringAsString(ColumnNames.Inicial, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Resolucion As String
				Get
					If Me.IsColumnNull(ColumnNames.Resolucion) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Resolucion)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Resolucion)
					Else
						Me.Resolucion = MyBase.SetStringAsString(ColumnNames.Resolucion, value)
					End If
				End Set
			End Property

			''' <summary>
			''' Date column exposed as text. The exact text format for reading and parsing is
			''' decided by the base DateTime conversion helpers.
			''' </summary>
			Public Overridable Property s_Fecha As String
				Get
					If Me.IsColumnNull(ColumnNames.Fecha) Then
						Return String.Empty
					Else
						Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Fecha)
					Else
						' Setting "" clears the date to null without attempting to parse it. Any
						' other text goes through SetDateTimeAsString and then the typed Fecha
						' setter.
						Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Desde As String
				Get
					If Me.IsColumnNull(ColumnNames.Desde) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Desde)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Desde)
					Else
						Me.Desde = MyBase.SetStringAsString(ColumnNames.Desde, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Hasta As String
				Get
					If Me.IsColumnNull(ColumnNames.Hasta) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Hasta)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Hasta)
					Else
						Me.Hasta = MyBase.SetStringAsString(ColumnNames.Hasta, value)
					End If
				End Set
			End Property

			''' <summary>
			''' Same integer-to-text handling as s_Documento, applied to Post.
			''' </summary>
			Public Overridable Property s_Post As String
				Get
					If Me.IsColumnNull(ColumnNames.Post) Then
						Return String.Empty
					Else
						Return MyBase.GetIntegerAsString(ColumnNames.Post)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Post)
					Else
						Me.Post = MyBase.SetIntegerAsString(ColumnNames.Post, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Sql As String
				Get
					If Me.IsColumnNull(ColumnNames.Sql) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Sql)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Sql)
					Else
						Me.Sql = MyBase.SetStringAsString(ColumnNames.Sql, value)
					End If
				End Set
			End Property

			''' <summary>
			''' Bandera follows the same integer pattern: null reads as "", "" writes null, and
			''' other text is parsed and stored through the typed property.
			''' </summary>
			Public Overridable Property s_Bandera As String
				Get
					If Me.IsColumnNull(ColumnNames.Bandera) Then
						Return String.Empty
					Else
						Return MyBase.GetIntegerAsString(ColumnNames.Bandera)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Bandera)
					Else
						Me.Bandera = MyBase.SetIntegerAsString(ColumnNames.Bandera, value)
					End If
				End Set
			End Property

			''' <summary>
			''' Plain string column: apart from the null and empty mapping, the text passes through
			''' SetStringAsString to the typed property.
			''' </summary>
			Public Overridable Property s_Formatoimpresion As String
				Get
					If Me.IsColumnNull(ColumnNames.Formatoimpresion) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Formatoimpresion)
					End If
				End Get
				Set
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Formatoimpresion)
					Else
						Me.Formatoimpresion = MyBase.SetStringAsString(ColumnNames.Formatoimpresion, value)
					End If
				End Set
			End Property


		#End Region

		#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter template on every read. This matters because an
	''' ADO.NET SqlParameter can belong to only one parameter collection at a time, and
	''' CreateParameters adds these templates to each new command.
	''' </summary>
	Protected Class Parameters

			Public Shared ReadOnly Property Codigo As SqlParameter
				Get
					' Char of size 3 is a fixed-length type. The same template serves
					' LoadByPrimaryKey, the delete command and the Codigo conditions and
					' aggregates.
					Return New SqlParameter("@Codigo", SqlDbType.Char, 3)
				End Get
			End Property

			Public Shared ReadOnly Property Documento As SqlParameter
				Get
					' For fixed-size types such as Int, SqlParameter ignores the size argument, so
					' 0 here sets no limit.
					Return New SqlParameter("@Documento", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Descripcion As SqlParameter
				Get
					' Another fixed-length Char column, 30 characters wide, unlike the VarChar
					' columns that follow.
					Return New SqlParameter("@Descripcion", SqlDbType.Char, 30)
				End Get
			End Property

			Public Shared ReadOnly Property Prefijo As SqlParameter
				Get
					' VarChar sizes are maximum lengths: 4 here, 8 for Inicial, Desde and Hasta,
					' and 10 for Resolucion.
					Return New SqlParameter("@Prefijo", SqlDbType.VarChar, 4)
				End Get
			End Property

			Public Shared ReadOnly Property Inicial As SqlParameter
				Get
					Return New SqlParameter("@Inicial", SqlDbType.VarChar, 8)
				End Get
			End Property

			Public Shared ReadOnly Property Resolucion As SqlParameter
				Get
					Return New SqlParameter("@Resolucion", SqlDbType.VarChar, 10)
				End Get
			End Property

			Public Shared ReadOnly Property Fecha As SqlParameter
				Get
					' DateTime is a fixed-size type, so, as with the Int parameters, its size of 0
					' is not used.
					Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Desde As SqlParameter
				Get
					Return New SqlParameter("@Desde", SqlDbType.VarChar, 8)
				End Get
			End Property

			Public Shared ReadOnly Property Hasta As SqlParameter
				Get
					Return New SqlParameter("@Hasta", SqlDbType.VarChar, 8)
				End Get
			End Property

			Public Shared ReadOnly Property Post As SqlParameter
				Get
					Return New SqlParameter("@Post", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Sql As SqlParameter
				Get
					' 2147483647 is Int32.MaxValue, the largest size a SqlParameter can take. It
					' is used here for the Text column.
					Return New SqlParameter("@Sql", SqlDbType.Text, 2147483647)
				End Get
			End Property

			Public Shared ReadOnly Property Timestamp_column As SqlParameter
				Get
					' Size 8 matches the 8-byte value that SQL Server's timestamp type holds. The
					' insert and update commands change this parameter's direction after it is
					' added.
					Return New SqlParameter("@Timestamp_column", SqlDbType.Timestamp, 8)
				End Get
			End Property

			Public Shared ReadOnly Property Bandera As SqlParameter
				Get
					Return New SqlParameter("@Bandera", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Formatoimpresion As SqlParameter
				Get
					' The largest VarChar size among these columns: 4000 characters.
					Return New SqlParameter("@Formatoimpresion", SqlDbType.VarChar, 4000)
				End Get
			End Property

	End Class
		#End Region

		#Region "ColumnNames"
	Public Class ColumnNames

		    Public Const Codigo As String = "codigo"
		    Public Const Documento As String = "documento"
		    Public Const Descripcion As String = "descripcion"
		    Public Const Prefijo As String = "prefijo"
		    Public Const Inicial As String = "inicial"
		    Public Const Resolucion As String = "resolucion"
		    Public Const Fecha As String = "fecha"
		    Public Const Desde As String = "desde"
		    Public Const Hasta As String = "hasta"
		    Public Const Post As String = "post"
		    Public Const Sql As String = "sql"
		    Public Const Timestamp_column As String = "timestamp_column"
		    Public Const Bandera As String = "bandera"
		    Public Const Formatoimpresion As String = "formatoimpresion"


		''' <summary>
		''' Filled on the first ToPropertyName call and shared by all callers. It is separate from
		''' the private table of the same name in PropertyNames.
		''' </summary>
		Private Shared ht As Hashtable = Nothing

		''' <summary>
		''' Maps a column name to its property name, for example "codigo" to "Codigo". Hashtable
		''' keys are case-sensitive by default, so "Codigo" or any unknown name finds no entry.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String
			' The table is filled once, lazily. After that, each call is a single lookup.
			If ht Is Nothing Then
				ht = New Hashtable

					ht(Codigo) = _TBLCONSECUTIVOS.PropertyNames.Codigo
					ht(Documento) = _TBLCONSECUTIVOS.PropertyNames.Documento
					ht(Descripcion) = _TBLCONSECUTIVOS.PropertyNames.Descripcion
					ht(Prefijo) = _TBLCONSECUTIVOS.PropertyNames.Prefijo
					ht(Inicial) = _TBLCONSECUTIVOS.PropertyNames.Inicial
					ht(Resolucion) = _TBLCONSECUTIVOS.PropertyNames.Resolucion
					ht(Fecha) = _TBLCONSECUTIVOS.PropertyNames.Fecha
					ht(Desde) = _TBLCONSECUTIVOS.PropertyNames.Desde
					ht(Hasta) = _TBLCONSECUTIVOS.PropertyNames.Hasta
					ht(Post) = _TBLCONSECUTIVOS.PropertyNames.Post
					ht(Sql) = _TBLCONSECUTIVOS.PropertyNames.Sql
					ht(Timestamp_column) = _TBLCONSECUTIVOS.PropertyNames.Timestamp_column
					ht(Bandera) = _TBLCONSECUTIVOS.PropertyNames.Bandera
					ht(Formatoimpresion) = _TBLCONSECUTIVOS.PropertyNames.Formatoimpresion

			End If
			' A missing key yields Nothing from the Hashtable indexer, and CType of Nothing to
			' String stays Nothing instead of throwing.
			Return CType(ht(columnName), String)
		End Function

	End Class
		#End Region

		#Region "PropertyNames"
	''' <summary>
	''' Names spelled exactly like the typed properties. ToColumnName is the inverse of
	''' ColumnNames.ToPropertyName, for example "Fecha" to "fecha".
	''' </summary>
	Public Class PropertyNames

		    Public Const Codigo As String = "Codigo"
		    Public Const Documento As String = "Documento"
		    Public Const Descripcion As String = "Descripcion"
		    Public Const Prefijo As String = "Prefijo"
		    Public Const Inicial As String = "Inicial"
		    Public Const Resolucion As String = "Resolucion"
		    Public Const Fecha As String = "Fecha"
		    Public Const Desde As String = "Desde"
		    Public Const Hasta As String = "Hasta"
		    Public Const Post As String = "Post"
		    Public Const Sql As String = "Sql"
		    Public Const Timestamp_column As String = "Timestamp_column"
		    Public Const Bandera As String = "Bandera"
		    Public Const Formatoimpresion As String = "Formatoimpresion"

		''' <summary>
		''' Lazily filled lookup from property name to column name, private to this class.
		''' </summary>
		Private Shared ht As Hashtable = Nothing

		Public Shared Function ToColumnName(ByVal propertyName As String) As String
			If ht Is Nothing Then
				ht = New Hashtable

					ht(Codigo) = _TBLCONSECUTIVOS.ColumnNames.Codigo
					ht(Documento) = _TBLCONSECUTIVOS.ColumnNames.Documento
					ht(Descripcion) = _TBLCONSECUTIVOS.ColumnNames.Descripcion
					ht(Prefijo) = _TBLCONSECUTIVOS.ColumnNames.Prefijo
					ht(Inicial) = _TBLCONSECUTIVOS.ColumnNames.Inicial
					ht(Resolucion) = _TBLCONSECUTIVOS.ColumnNames.Resolucion
					ht(Fecha) = _TBLCONSECUTIVOS.ColumnNames.Fecha
					ht(Desde) = _TBLCONSECUTIVOS.ColumnNames.Desde
					ht(Hasta) = _TBLCONSECUTIVOS.ColumnNames.Hasta
					ht(Post) = _TBLCONSECUTIVOS.ColumnNames.Post
					ht(Sql) = _TBLCONSECUTIVOS.ColumnNames.Sql
					ht(Timestamp_column) = _TBLCONSECUTIVOS.ColumnNames.Timestamp_column
					ht(Bandera) = _TBLCONSECUTIVOS.ColumnNames.Bandera
					ht(Formatoimpresion) = _TBLCONSECUTIVOS.ColumnNames.Formatoimpresion

			End If
			' Misses behave as in ToPropertyName: an unknown or differently cased name returns
			' Nothing.
			Return CType(ht(propertyName), String)
		End Function

	End Class
		#End Region

		#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, for code that selects a string accessor by name.
	''' </summary>
	Public Class StringPropertyNames

		    Public Const Codigo As String = "s_Codigo"
		    Public Const Documento As String = "s_Documento"
		    Public Const Descripcion As String = "s_Descripcion"
		    Public Const Prefijo As String = "s_Prefijo"
		    Public Const Inicial As String = "s_Inicial"
		    Public Const Resolucion As String = "s_Resolucion"
		    Public Const Fecha As String = "s_Fecha"
		    Public Const Desde As String = "s_Desde"
		    Public Const Hasta As String = "s_Hasta"
		    Public Const Post As String = "s_Post"
		    Public Const Sql As String = "s_Sql"
		    Public Const Timestamp_column As String = "s_Timestamp_column"
		    Public Const Bandera As String = "s_Bandera"
		    Public Const Formatoimpresion As String = "s_Formatoimpresion"

	End Class
		#End Region

		''' <summary>
		''' Builds the insert command. Every column is first bound as an input parameter through
		''' CreateParameters, then the timestamp parameter is switched to Output so the value the
		''' procedure sets is read back.
		''' </summary>
		Protected Overrides Function GetInsertCommand() As IDbCommand
		    Dim cmd As SqlCommand = New SqlCommand
		        cmd.CommandType = CommandType.StoredProcedure
		        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCONSECUTIVOSInsert]"

		    Dim p As SqlParameter
		    CreateParameters(cmd)

		    ' Finds the parameter by name. Parameters.Timestamp_column builds a throwaway template
		    ' here only to supply the name "@Timestamp_column".
		    p = cmd.Parameters(Parameters.Timestamp_column.ParameterName)
		    ' As an Output parameter, the row's timestamp is not sent in. Only what the procedure
		    ' sets comes back, and a new row has no earlier value to send.
		    p.Direction = ParameterDirection.Output

		    Return cmd

		End Function

		''' <summary>
		''' Builds the update command with the same column bindings as the insert, but the timestamp
		''' travels in both directions.
		''' </summary>
		Protected Overrides Function GetUpdateCommand() As IDbCommand
		    Dim cmd As SqlCommand = New SqlCommand

	    cmd.CommandType = CommandType.StoredProcedure
	    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCONSECUTIVOSUpdate]"

		    Dim p As SqlParameter
		    CreateParameters(cmd)

		    p = cmd.Parameters(Parameters.Timestamp_column.ParameterName)
		    ' InputOutput sends the row's current timestamp into the update procedure and takes
		    ' the returned value back. That way the row holds the value written by this save.
		    p.Direction = ParameterDirection.InputOutput
		    Return cmd

		End Function

		''' <summary>
		''' The delete command binds only the key column. The other columns, including the
		''' timestamp, are not passed to the delete procedure.
		''' </summary>
		Protected Overrides Function GetDeleteCommand() As IDbCommand
		    Dim cmd As SqlCommand = New SqlCommand
		    cmd.CommandType = CommandType.StoredProcedure
		    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCONSECUTIVOSDelete]"

		    Dim p As SqlParameter
		    ' The key parameter is a fresh Char template, bound to the codigo column in the same
		    ' way as in CreateParameters.
		    p = cmd.Parameters.Add(Parameters.Codigo)
		    p.SourceColumn = ColumnNames.Codigo
		    p.SourceVersion = DataRowVersion.Current

		    Return cmd

		End Function

		''' <summary>
		''' Adds one input parameter per column, fourteen in all. Each is tied through SourceColumn
		''' to its DataTable column and reads that row's Current value. Because CommandType is
		''' StoredProcedure, SqlClient matches these to procedure parameters by name, so the order
		''' of the blocks does not matter.
		''' </summary>
		Private Sub CreateParameters(ByVal cmd As SqlCommand)

		    Dim p As SqlParameter
		    ' Each block adds a freshly built template, sets its source column and selects the
		    ' Current row version. A new column needs a Parameters entry, a ColumnNames constant
		    ' and a block here.
		    p = cmd.Parameters.Add(Parameters.Codigo)
		    p.SourceColumn = ColumnNames.Codigo
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Documento)
		    p.SourceColumn = ColumnNames.Documento
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Descripcion)
		    p.SourceColumn = ColumnNames.Descripcion
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Prefijo)
		    p.SourceColumn = ColumnNames.Prefijo
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Inicial)
		    p.SourceColumn = ColumnNames.Inicial
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Resolucion)
		    p.SourceColumn = ColumnNames.Resolucion
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Fecha)
		    p.SourceColumn = ColumnNames.Fecha
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Desde)
		    p.SourceColumn = ColumnNames.Desde
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Hasta)
		    p.SourceColumn = ColumnNames.Hasta
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Post)
		    p.SourceColumn = ColumnNames.Post
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Sql)
		    p.SourceColumn = ColumnNames.Sql
		    p.SourceVersion = DataRowVersion.Current

		    ' Added as Input like the rest. GetInsertCommand and GetUpdateCommand then look it up
		    ' by name and change its direction, so it must be added here for that lookup to find
		    ' it.
		    p = cmd.Parameters.Add(Parameters.Timestamp_column)
		    p.SourceColumn = ColumnNames.Timestamp_column
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Bandera)
		    p.SourceColumn = ColumnNames.Bandera
		    p.SourceVersion = DataRowVersion.Current

		    p = cmd.Parameters.Add(Parameters.Formatoimpresion)
		    p.SourceColumn = ColumnNames.Formatoimpresion
		    p.SourceVersion = DataRowVersion.Current

		End Sub

End Class
