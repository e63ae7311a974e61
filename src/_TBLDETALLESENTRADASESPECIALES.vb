' Maps the TBLDETALLESENTRADASESPECIALES table onto a dOOdads SqlClientEntity, exposing its
' fifteen columns as typed properties and as string properties that read a null column as an empty
' string. Rows are read through LoadAll and LoadByPrimaryKey, which call stored procedures. The
' Where and Aggregate clauses let callers register per-column parameters with the entity's Query.
' Saves use insert, update and delete stored-procedure commands whose parameters are bound to row
' columns by name. The clause objects stay cached on the entity until FlushData discards them, and
' the column-to-property name maps are Shared across all instances.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work with a derived class. Every member reads or writes the
''' single table named in the constructor, and the nested classes supply the column names, SQL
''' parameters and filter builders that those members share.
''' </summary>
Public MustInherit Class _TBLDETALLESENTRADASESPECIALES
	Inherits SqlClientEntity

	''' <summary>
	''' Sets both base-class names to the same table name. Nothing else is set up here, because the
	''' Where and Aggregate clauses are created only when first read.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLDETALLESENTRADASESPECIALES"
		Me.MappingName = "TBLDETALLESENTRADASESPECIALES"
	End Sub

	''' <summary>
	''' Adds nothing to the base behaviour. A derived class that overrides it again should still
	''' call MyBase.AddNew.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Both cached clause objects are dropped before the base flush, so the next read of Where or
	''' Aggregate builds a fresh clause with empty per-column slots. If they were kept, their cached
	''' properties would keep handing back the old parameter objects instead of registering new
	''' ones.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

		#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters for the entity's dynamic query. The first read of a column property
    ''' registers a WhereParameter with the owning entity's Query and stores it. Later reads return
    ''' that same object, and the caller then works with the returned object.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and kept for the life of this clause. The tear-off holds no
        ''' per-column state, so one instance is enough, and WhereClauseReset leaves it in place.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        #Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, every read of a property here builds and
		''' registers a brand-new WhereParameter. Reading the same column twice therefore adds two
		''' separate conditions on it, for example when VALOR must be tested twice in one query.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					' Pairs the column name with a fresh SqlParameter from Parameters (@NUMERO,
					' VarChar 12) and starts with the Equal operand. The parameter is added to the
					' query's list before it is returned, so it is there even if the caller does
					' nothing more with it. The other properties in this class differ only in
					' column and parameter.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ID() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DESCRIPCION() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property SERIE() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ROLLO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ROLLO, Parameters.ROLLO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACION() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FACTURA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FACTURA, Parameters.FACTURA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the owning clause's entity and, through it, the Query
			''' that collects the parameters.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Caches the tear-off result. The first read registers one WhereParameter for NUMERO and
		''' stores it, and every later read returns the stored object without registering again.
		''' Example: reading Where.NUMERO twice leaves one NUMERO condition, while reading
		''' TearOff.NUMERO twice leaves two. The other column properties below follow the same
		''' pattern, each with its own field.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property ID() As WhereParameter 
			Get
				If _ID_W Is Nothing Then
					_ID_W = TearOff.ID
				End If
				Return _ID_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As WhereParameter 
			Get
				If _ANULADO_W Is Nothing Then
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As WhereParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As WhereParameter 
			Get
				If _DESCRIPCION_W Is Nothing Then
					_DESCRIPCION_W = TearOff.DESCRIPCION
				End If
				Return _DESCRIPCION_W
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As WhereParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As WhereParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As WhereParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As WhereParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
			End Get
		End Property

		Public ReadOnly Property SERIE() As WhereParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
			End Get
		End Property

		Public ReadOnly Property ROLLO() As WhereParameter 
			Get
				If _ROLLO_W Is Nothing Then
					_ROLLO_W = TearOff.ROLLO
				End If
				Return _ROLLO_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As WhereParameter 
			Get
				If _OBSERVACION_W Is Nothing Then
					_OBSERVACION_W = TearOff.OBSERVACION
				End If
				Return _OBSERVACION_W
			End Get
		End Property

		Public ReadOnly Property FACTURA() As WhereParameter 
			Get
				If _FACTURA_W Is Nothing Then
					_FACTURA_W = TearOff.FACTURA
				End If
				Return _FACTURA_W
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As WhereParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Each is filled on the first read of its matching property and
		''' cleared only by WhereClauseReset or by FlushData discarding the whole clause.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _ID_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _DESCRIPCION_W As WhereParameter = Nothing
		Private _CANTIDAD_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _TARIFAIVA_W As WhereParameter = Nothing
		Private _SERIE_W As WhereParameter = Nothing
		Private _ROLLO_W As WhereParameter = Nothing
		Private _OBSERVACION_W As WhereParameter = Nothing
		Private _FACTURA_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached slot and then empties the query's where list, so both sides agree
		''' afterwards. Without the slot reset, later reads would return objects that are no longer
		''' in the query. Without the flush, old conditions would stay active while new reads
		''' registered duplicates beside them.
		''' </summary>
		Public Sub WhereClauseReset()

			_NUMERO_W = Nothing
			_ID_W = Nothing
			_ANULADO_W = Nothing
			_REFERENCIA_W = Nothing
			_DESCRIPCION_W = Nothing
			_CANTIDAD_W = Nothing
			_CCOSTOS_W = Nothing
			_VALOR_W = Nothing
			_TARIFAIVA_W = Nothing
			_SERIE_W = Nothing
			_ROLLO_W = Nothing
			_OBSERVACION_W = Nothing
			_FACTURA_W = Nothing
			_ENSAMBLADO_W = Nothing
			_DESCUENTO_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives the registered parameters. It is set once in the
		''' constructor and never replaced.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Creates one WhereClause per entity on first read, bound to Me. The same clause is returned
    ''' until FlushData sets the field back to Nothing.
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
    ''' Mirrors WhereClause for aggregate expressions. Column properties register AggregateParameter
    ''' objects with the entity's Query instead of where conditions, keeping the same split between
    ''' cached properties and uncached tear-off reads.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Built on first use and kept for the life of this clause. AggregateClauseReset does not
        ''' clear it, because it stores nothing per column.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        #Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read creates and registers a new AggregateParameter, so reading a column twice here
		''' puts two separate aggregate entries for that column into the query.
		''' </summary>
		Public Class TearOffAggregateParameter

		Public Sub New(ByVal clause As AggregateClause)
			Me._clause = clause
		End Sub

		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				' No operand is passed, unlike the where tear-offs. The parameter carries only the
				' column name and a fresh @NUMERO SqlParameter, and it is registered with the
				' query before the caller sees it.
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property ID() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property SERIE() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property ROLLO() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ROLLO, Parameters.ROLLO)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property FACTURA() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.FACTURA, Parameters.FACTURA)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Same caching as in WhereClause. The first read registers one aggregate entry for NUMERO
		''' and later reads return it, so Aggregate.NUMERO read three times still yields one entry.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property ID() As AggregateParameter 
			Get
				If _ID_W Is Nothing Then
					_ID_W = TearOff.ID
				End If
				Return _ID_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter 
			Get
				If _ANULADO_W Is Nothing Then
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As AggregateParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As AggregateParameter 
			Get
				If _DESCRIPCION_W Is Nothing Then
					_DESCRIPCION_W = TearOff.DESCRIPCION
				End If
				Return _DESCRIPCION_W
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
			End Get
		End Property

		Public ReadOnly Property SERIE() As AggregateParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
			End Get
		End Property

		Public ReadOnly Property ROLLO() As AggregateParameter 
			Get
				If _ROLLO_W Is Nothing Then
					_ROLLO_W = TearOff.ROLLO
				End If
				Return _ROLLO_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter 
			Get
				If _OBSERVACION_W Is Nothing Then
					_OBSERVACION_W = TearOff.OBSERVACION
				End If
				Return _OBSERVACION_W
			End Get
		End Property

		Public ReadOnly Property FACTURA() As AggregateParameter 
			Get
				If _FACTURA_W Is Nothing Then
					_FACTURA_W = TearOff.FACTURA
				End If
				Return _FACTURA_W
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		''' <summary>
		''' Despite the _W suffix shared with the where clause, these slots hold AggregateParameter
		''' objects. They are cleared by AggregateClauseReset or dropped along with the clause in
		''' FlushData.
		''' </summary>
		Private _NUMERO_W As AggregateParameter = Nothing
		Private _ID_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _DESCRIPCION_W As AggregateParameter = Nothing
		Private _CANTIDAD_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _TARIFAIVA_W As AggregateParameter = Nothing
		Private _SERIE_W As AggregateParameter = Nothing
		Private _ROLLO_W As AggregateParameter = Nothing
		Private _OBSERVACION_W As AggregateParameter = Nothing
		Private _FACTURA_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing
		Private _DESCUENTO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregate slots and then flushes the query's aggregate list, keeping
		''' the two in step just as WhereClauseReset does for filters. The where list is left
		''' untouched.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_ID_W = Nothing
		_ANULADO_W = Nothing
		_REFERENCIA_W = Nothing
		_DESCRIPCION_W = Nothing
		_CANTIDAD_W = Nothing
		_CCOSTOS_W = Nothing
		_VALOR_W = Nothing
		_TARIFAIVA_W = Nothing
		_SERIE_W = Nothing
		_ROLLO_W = Nothing
		_OBSERVACION_W = Nothing
		_FACTURA_W = Nothing
		_ENSAMBLADO_W = Nothing
		_DESCUENTO_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class

    ''' <summary>
    ''' Creates one AggregateClause per entity on first read and reuses it until FlushData discards
    ''' it. The where and aggregate clauses are independent objects that share only the entity's
    ''' Query.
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
	''' Runs the LoadAll stored procedure with no parameter list and returns the Boolean from the
	''' base loader. The procedure name is built by placing whatever SchemaStoredProcedure holds
	''' inside square brackets ahead of the fixed procedure name, so changing that prefix changes
	''' which procedure runs.
	''' </summary>
	Public Function LoadAll() As Boolean
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESENTRADASESPECIALESLoadAll]", Nothing, CommandType.StoredProcedure)
	End Function

	''' <summary>
	''' Overridable, so a derived class can replace the lookup. Builds a one-entry parameter list
	''' for the given key and runs the LoadByPrimaryKey procedure, and the Boolean comes straight
	''' from LoadFromSql.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal ID As Int32) As Boolean

		' The key is the SqlParameter from Parameters.ID (@ID, Int) and the value is the ID to
		' look up. A new parameter object is created on each call, so no two loads share one.
		Dim parameterList As ListDictionary = New ListDictionary()
		parameterList.Add(_TBLDETALLESENTRADASESPECIALES.Parameters.ID, ID)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESENTRADASESPECIALESLoadByPrimaryKey]", parameterList, CommandType.StoredProcedure)
	End Function

	#Region "Parameters"
	''' <summary>
	''' Protected factory of SqlParameter objects, one per column, each with its @-prefixed name,
	''' SQL type and size. Every property returns a new instance on each read. This matters because
	''' an SqlParameter can belong to only one command's parameter collection at a time, so insert,
	''' update, delete and the tear-offs can all draw from here without clashing.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' Size is the declared character length of the parameter. Here 12 for NUMERO, and
				' likewise 40 for DESCRIPCION and 20 for CCOSTOS below.
				Return New SqlParameter("@NUMERO", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ID As SqlParameter
			Get
				' Size 0 on the Int and Decimal parameters leaves the size to the provider, since
				' those types are fixed width.
				Return New SqlParameter("@ID", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property REFERENCIA As SqlParameter
			Get
				' Declared as fixed-length Char rather than VarChar, as are SERIE, OBSERVACION and
				' FACTURA, each with its own length.
				Return New SqlParameter("@REFERENCIA", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCRIPCION As SqlParameter
			Get
				Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property CANTIDAD As SqlParameter
			Get
				' No precision or scale is set here for any Decimal parameter (CANTIDAD, VALOR,
				' TARIFAIVA, DESCUENTO). Only the name and type are fixed.
				Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TARIFAIVA As SqlParameter
			Get
				Return New SqlParameter("@TARIFAIVA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property SERIE As SqlParameter
			Get
				Return New SqlParameter("@SERIE", SqlDbType.Char, 10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ROLLO As SqlParameter
			Get
				Return New SqlParameter("@ROLLO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACION As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACION", SqlDbType.Char, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property FACTURA As SqlParameter
			Get
				Return New SqlParameter("@FACTURA", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names, used as keys into the row by every getter and setter and as
	''' SourceColumn on command parameters. Each column name here equals its property name, yet the
	''' maps below still let callers translate explicitly between the two.
	''' </summary>
	Public class ColumnNames
		
        Public Const NUMERO As String = "NUMERO"
        Public Const ID As String = "ID"
        Public Const ANULADO As String = "ANULADO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const VALOR As String = "VALOR"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const SERIE As String = "SERIE"
        Public Const ROLLO As String = "ROLLO"
        Public Const OBSERVACION As String = "OBSERVACION"
        Public Const FACTURA As String = "FACTURA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const DESCUENTO As String = "DESCUENTO"

		''' <summary>
		''' Translates a column name into the matching property name through a Shared Hashtable
		''' filled on the first call. Lookups are exact and case-sensitive: "VALOR" yields "VALOR",
		''' while "valor" or an unknown name finds no entry and comes back as Nothing. A Nothing
		''' argument makes the Hashtable indexer throw ArgumentNullException.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' Filled only once; because the field is Shared, every later call from any instance
			' reuses the same table.
			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(NUMERO) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.NUMERO
				ht(ID) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.ID
				ht(ANULADO) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.ANULADO
				ht(REFERENCIA) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.REFERENCIA
				ht(DESCRIPCION) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.DESCRIPCION
				ht(CANTIDAD) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.CANTIDAD
				ht(CCOSTOS) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.CCOSTOS
				ht(VALOR) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.VALOR
				ht(TARIFAIVA) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.TARIFAIVA
				ht(SERIE) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.SERIE
				ht(ROLLO) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.ROLLO
				ht(OBSERVACION) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.OBSERVACION
				ht(FACTURA) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.FACTURA
				ht(ENSAMBLADO) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.ENSAMBLADO
				ht(DESCUENTO) = _TBLDETALLESENTRADASESPECIALES.PropertyNames.DESCUENTO

			End If
			
			Return CStr(ht(columnName))

		End Function

		''' <summary>
		''' Shared map that stays Nothing until the first call to ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	

	#Region "PropertyNames"
	''' <summary>
	''' Property names as used in code. The reverse map below translates them back into column
	''' names.
	''' </summary>
	Public class PropertyNames
		
        Public Const NUMERO As String = "NUMERO"
        Public Const ID As String = "ID"
        Public Const ANULADO As String = "ANULADO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const VALOR As String = "VALOR"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const SERIE As String = "SERIE"
        Public Const ROLLO As String = "ROLLO"
        Public Const OBSERVACION As String = "OBSERVACION"
        Public Const FACTURA As String = "FACTURA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const DESCUENTO As String = "DESCUENTO"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, with its own Shared Hashtable filled on first
		''' call. The same exact-match rule applies: "DESCUENTO" returns "DESCUENTO", and a name not
		''' listed returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(NUMERO) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.NUMERO
				ht(ID) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.ID
				ht(ANULADO) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.ANULADO
				ht(REFERENCIA) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.REFERENCIA
				ht(DESCRIPCION) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.DESCRIPCION
				ht(CANTIDAD) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.CANTIDAD
				ht(CCOSTOS) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.CCOSTOS
				ht(VALOR) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.VALOR
				ht(TARIFAIVA) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.TARIFAIVA
				ht(SERIE) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.SERIE
				ht(ROLLO) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.ROLLO
				ht(OBSERVACION) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.OBSERVACION
				ht(FACTURA) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.FACTURA
				ht(ENSAMBLADO) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.ENSAMBLADO
				ht(DESCUENTO) = _TBLDETALLESENTRADASESPECIALES.ColumnNames.DESCUENTO

			End If
			
			Return CStr(ht(propertyName))

		End Function

		Shared Private ht As Hashtable = Nothing
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each formed by adding an s_ prefix to the property name,
	''' for code that refers to the text form of a column by name.
	''' </summary>
	Public class StringPropertyNames
		
        Public Const NUMERO As String = "s_NUMERO"
        Public Const ID As String = "s_ID"
        Public Const ANULADO As String = "s_ANULADO"
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const DESCRIPCION As String = "s_DESCRIPCION"
        Public Const CANTIDAD As String = "s_CANTIDAD"
        Public Const CCOSTOS As String = "s_CCOSTOS"
        Public Const VALOR As String = "s_VALOR"
        Public Const TARIFAIVA As String = "s_TARIFAIVA"
        Public Const SERIE As String = "s_SERIE"
        Public Const ROLLO As String = "s_ROLLO"
        Public Const OBSERVACION As String = "s_OBSERVACION"
        Public Const FACTURA As String = "s_FACTURA"
        Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
        Public Const DESCUENTO As String = "s_DESCUENTO"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row through base helpers keyed by
		''' ColumnNames, so renaming a column means changing only the constant. Each is Overridable,
		''' and the s_ setters assign through these properties, so an override here also sees values
		''' set as text.
		''' </summary>
		Public Overridable Property NUMERO As String
			Get
				Return MyBase.GetString(ColumnNames.NUMERO)
			End Get
			Set
				MyBase.SetString(ColumnNames.NUMERO, Value)
			End Set
		End Property

		Public Overridable Property ID As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ID)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.ID, Value)
			End Set
		End Property

		Public Overridable Property ANULADO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		Public Overridable Property REFERENCIA As String
			Get
				Return MyBase.GetString(ColumnNames.REFERENCIA)
			End Get
			Set
				MyBase.SetString(ColumnNames.REFERENCIA, Value)
			End Set
		End Property

		Public Overridable Property DESCRIPCION As String
			Get
				Return MyBase.GetString(ColumnNames.DESCRIPCION)
			End Get
			Set
				MyBase.SetString(ColumnNames.DESCRIPCION, Value)
			End Set
		End Property

		''' <summary>
		''' CANTIDAD, VALOR, TARIFAIVA and DESCUENTO go through the Decimal helpers, matching the
		''' Decimal parameters used when saving.
		''' </summary>
		Public Overridable Property CANTIDAD As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
			End Get
			Set
				MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
			End Set
		End Property

		Public Overridable Property CCOSTOS As String
			Get
				Return MyBase.GetString(ColumnNames.CCOSTOS)
			End Get
			Set
				MyBase.SetString(ColumnNames.CCOSTOS, Value)
			End Set
		End Property

		Public Overridable Property VALOR As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		Public Overridable Property TARIFAIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
			End Get
			Set
				MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
			End Set
		End Property

		Public Overridable Property SERIE As String
			Get
				Return MyBase.GetString(ColumnNames.SERIE)
			End Get
			Set
				MyBase.SetString(ColumnNames.SERIE, Value)
			End Set
		End Property

		Public Overridable Property ROLLO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ROLLO)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.ROLLO, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACION As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACION)
			End Get
			Set
				MyBase.SetString(ColumnNames.OBSERVACION, Value)
			End Set
		End Property

		Public Overridable Property FACTURA As String
			Get
				Return MyBase.GetString(ColumnNames.FACTURA)
			End Get
			Set
				MyBase.SetString(ColumnNames.FACTURA, Value)
			End Set
		End Property

		Public Overridable Property ENSAMBLADO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
		End Property

		Public Overridable Property DESCUENTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String form of NUMERO. A null column reads as String.Empty, and writing an empty string
		''' stores a null rather than an empty value, so a null passes through this property
		''' unchanged in both directions.
		''' </summary>
		Public Overridable Property s_NUMERO As String
			Get
				If Me.IsColumnNull(ColumnNames.NUMERO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMERO)
				End If
			End Get
			Set
				' In Visual Basic a Nothing string compares equal to String.Empty, so assigning
				' Nothing also nulls the column. Example: s_NUMERO = "" and s_NUMERO = Nothing
				' both call SetColumnNull, while "A1" goes on to the typed setter. Every s_ setter
				' below uses the same test.
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NUMERO)
				Else
					' The value returned by the base helper for the given text is assigned through
					' the typed property rather than written to the row directly.
					Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer columns follow the same null rule. s_ID = "" nulls ID, while s_ID = "42" hands
		''' the text to SetIntegerAsString and stores the Int32 it returns.
		''' </summary>
		Public Overridable Property s_ID As String
			Get
				If Me.IsColumnNull(ColumnNames.ID) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ID)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ID)
				Else
					Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ANULADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ANULADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ANULADO)
				Else
					Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_REFERENCIA As String
			Get
				If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.REFERENCIA)
				Else
					Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCRIPCION As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCRIPCION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DESCRIPCION)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DESCRIPCION)
				Else
					Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text goes through GetDecimalAsString and SetDecimalAsString. An empty string
		''' nulls CANTIDAD instead of storing zero, so clearing the text leaves a null, not 0.
		''' </summary>
		Public Overridable Property s_CANTIDAD As String
			Get
				If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CANTIDAD)
				Else
					Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CCOSTOS As String
			Get
				If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CCOSTOS)
				Else
					Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VALOR As String
			Get
				If Me.IsColumnNull(ColumnNames.VALOR) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.VALOR)
				Else
					Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TARIFAIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.TARIFAIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TARIFAIVA)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.TARIFAIVA)
				Else
					Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_SERIE As String
			Get
				If Me.IsColumnNull(ColumnNames.SERIE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SERIE)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.SERIE)
				Else
					Me.SERIE = MyBase.SetStringAsString(ColumnNames.SERIE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ROLLO As String
			Get
				If Me.IsColumnNull(ColumnNames.ROLLO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ROLLO)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ROLLO)
				Else
					Me.ROLLO = MyBase.SetIntegerAsString(ColumnNames.ROLLO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACION As String
			Get
				If Me.IsColumnNull(ColumnNames.OBSERVACION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACION)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.OBSERVACION)
				Else
					Me.OBSERVACION = MyBase.SetStringAsString(ColumnNames.OBSERVACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FACTURA As String
			Get
				If Me.IsColumnNull(ColumnNames.FACTURA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FACTURA)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.FACTURA)
				Else
					Me.FACTURA = MyBase.SetStringAsString(ColumnNames.FACTURA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ENSAMBLADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCUENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property


	#End Region  	

	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESENTRADASESPECIALESInsert]"
        
		' Must run before the lookup below, because @ID exists in the collection only once
		' CreateParameters has added it.
		CreateParameters(cmd)
        
		Dim p As SqlParameter
		' The lookup uses the name of a freshly created Parameters.ID, which is "@ID". Indexing
		' the collection by a name it does not contain throws, so this line depends on the call
		' above.
		p = cmd.Parameters(Parameters.ID.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd
   
	End Function
	
 	''' <summary>
 	''' Update sends all fifteen columns as input parameters, ID included, so the procedure receives
 	''' the key alongside the new values. None of them is an output.
 	''' </summary>
 	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESENTRADASESPECIALESUpdate]"
        
		CreateParameters(cmd)
        
		Return cmd
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESENTRADASESPECIALESDelete]"

		Dim p As SqlParameter
		' Add returns the parameter it was given, which lets the same object be configured on the
		' next lines.
		p = cmd.Parameters.Add(Parameters.ID)
		p.SourceColumn = ColumnNames.ID
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	End Function
	
	''' <summary>
	''' Shared by insert and update. Each parameter comes new from Parameters, is tied to the column
	''' of the same name through SourceColumn, and uses DataRowVersion.Current, so each value is
	''' taken from the current data of the row being saved. Parameter names must match the stored
	''' procedure's names. Adding a column means adding one more block here as well as entries in
	''' Parameters and ColumnNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ID)
		p.SourceColumn = ColumnNames.ID
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCRIPCION)
		p.SourceColumn = ColumnNames.DESCRIPCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CANTIDAD)
		p.SourceColumn = ColumnNames.CANTIDAD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TARIFAIVA)
		p.SourceColumn = ColumnNames.TARIFAIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SERIE)
		p.SourceColumn = ColumnNames.SERIE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ROLLO)
		p.SourceColumn = ColumnNames.ROLLO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACION)
		p.SourceColumn = ColumnNames.OBSERVACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FACTURA)
		p.SourceColumn = ColumnNames.FACTURA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
End Class
