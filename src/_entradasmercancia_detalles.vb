' Maps rows of the entradasmercancia_detalles table onto a dOOdads SqlClientEntity. Each of the 16
' columns gets a typed property, a string property that turns empty text into a database null, and
' entries in the name tables that link column, property and parameter names. LoadAll and
' LoadByPrimaryKey read rows through stored procedures via the base LoadFromSql. The overridden
' GetInsertCommand, GetUpdateCommand and GetDeleteCommand supply stored-procedure commands whose
' parameters take their values from the current row. Filters and aggregates are built through the
' lazily created Where and Aggregate objects, which register parameters on the entity's Query, and
' FlushData drops both objects.
#Region "Namespace Imports"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' MustInherit, so callers work with a subclass. All column knowledge for the table lives here,
''' keyed by the constants in ColumnNames, and any new column needs matching entries in every
''' section below.
''' </summary>
Public MustInherit Class _entradasmercancia_detalles
	Inherits SqlClientEntity

	''' <summary>
	''' Gives the base class the same table name for both QuerySource and MappingName, so queries
	''' and row mapping refer to one table.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "entradasmercancia_detalles"
		Me.MappingName = "entradasmercancia_detalles"
	End Sub

	''' <summary>
	''' Only delegates to the base class; it exists as a point a subclass can override in turn.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Dropping both cached clause objects before the base flush makes the next Where or Aggregate
	''' access create a fresh clause with empty per-column caches. Without this step the old clause
	''' would keep handing out parameter objects created before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds the filter for this entity. Each per-column property returns one cached
    ''' WhereParameter, created on first use through TearOff. The parameter is registered on the
    ''' entity's Query at that moment, so merely reading a property adds a condition on that column.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties on WhereClause, every property read here creates a new
		''' WhereParameter and registers it. Reading TearOff.Valor twice therefore adds two separate
		''' conditions on valor, which is the way to filter one column more than once.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' Receives the owning clause so that every property can reach the clause's entity and
			''' its Query.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Valor is a decimal column, so the parameter carries SqlDbType.Decimal; setting its
			''' value and operator on the returned object configures the condition already on the
			''' query.
			''' </summary>
			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tarifaiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numeropedido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeropedido, Parameters.Numeropedido)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numeroentrada() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeroentrada, Parameters.Numeroentrada)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SERIE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' This is the last column; every property in this nested class follows the same
			''' create-register-return steps, and a new column needs one more such property.
			''' </summary>
			Public ReadOnly Property ROLLO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ROLLO, Parameters.ROLLO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference to the owning clause, used to read its private _entity field; nested
			''' classes in VB may access the container's private members.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read creates and registers the Id condition through TearOff, and later reads
		''' return that same object until WhereClauseReset. Repeated settings through Where.Id
		''' therefore change one condition instead of adding more.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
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

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		''' <summary>
		''' Same caching as Id: one Cantidad condition per clause, no matter how often the property
		''' is read.
		''' </summary>
		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Descuento() As WhereParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As WhereParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Numeropedido() As WhereParameter 
			Get
				If _Numeropedido_W Is Nothing Then
					_Numeropedido_W = TearOff.Numeropedido
				End If
				Return _Numeropedido_W
			End Get
		End Property

		Public ReadOnly Property Numeroentrada() As WhereParameter 
			Get
				If _Numeroentrada_W Is Nothing Then
					_Numeroentrada_W = TearOff.Numeroentrada
				End If
				Return _Numeroentrada_W
			End Get
		End Property

		Public ReadOnly Property Ccostos() As WhereParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		''' <summary>
		''' ENSAMBLADO is an Int column; its cached condition behaves like every other cached
		''' property here.
		''' </summary>
		Public ReadOnly Property ENSAMBLADO() As WhereParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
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

		''' <summary>
		''' Last cached property; for a second condition on ROLLO, call TearOff.ROLLO directly.
		''' </summary>
		Public ReadOnly Property ROLLO() As WhereParameter 
			Get
				If _ROLLO_W Is Nothing Then
					_ROLLO_W = TearOff.ROLLO
				End If
				Return _ROLLO_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. A slot holds Nothing when no condition on that column has
		''' been created through the cached properties since construction or the last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Tarifaiva_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Numeropedido_W As WhereParameter = Nothing
		Private _Numeroentrada_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing
		Private _SERIE_W As WhereParameter = Nothing
		Private _ROLLO_W As WhereParameter = Nothing

		''' <summary>
		''' The caches are cleared and the Query's where parameters are flushed together. Clearing
		''' only the caches would leave the old conditions in the query, and flushing only the query
		''' would leave cached objects that the query no longer holds.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Anulado_W = Nothing
		_Numeropedido_W = Nothing
		_Numeroentrada_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_ENSAMBLADO_W = Nothing
		_SERIE_W = Nothing
		_ROLLO_W = Nothing
				' Runs after the caches are cleared, so the next read of any cached property
				' creates a new parameter and registers it on the emptied list.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter. It is set once by the constructor,
		''' which the outer Where property calls with Me.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use and reused for the life of the clause. It keeps no per-column
		''' state, so sharing it does not interfere with the caches.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class	

    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Parameters go to the entity's Query through
    ''' AddAggregateParameter, and AggregateClauseReset flushes them with FlushAggregateParameters.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read creates and registers a new AggregateParameter. Two reads of TearOff.Cantidad
		''' add two aggregate entries on cantidad, and each can be configured separately.
		''' </summary>
		Public class TearOffAggregateParameter

			''' <summary>
			''' Holds the owning AggregateClause so that each property can reach its entity's Query.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				' The local is called where, but it holds an aggregate parameter and is added to
				' the aggregate list, not to the filter.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Referencia() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descripcion() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Valor() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' Cantidad and the other decimal columns pair with SqlDbType.Decimal parameters here just
		''' as in the where tear-off.
		''' </summary>
		Public ReadOnly Property Cantidad() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descuento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Numeropedido() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeropedido, Parameters.Numeropedido)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Numeroentrada() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeroentrada, Parameters.Numeroentrada)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Ccostos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property SERIE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' Last aggregate tear-off; a new column needs one here as well as in
		''' TearOffWhereParameter.
		''' </summary>
		Public ReadOnly Property ROLLO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ROLLO, Parameters.ROLLO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' Back-reference used to reach the clause's private _entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' First read registers an Id aggregate through TearOff; later reads return the same object
		''' until AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As AggregateParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		''' <summary>
		''' Returns the single cached Cantidad aggregate. Use TearOff.Cantidad to add a second one.
		''' </summary>
		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Descuento() As AggregateParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As AggregateParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Numeropedido() As AggregateParameter 
			Get
				If _Numeropedido_W Is Nothing Then
					_Numeropedido_W = TearOff.Numeropedido
				End If
				Return _Numeropedido_W
			End Get
		End Property

		Public ReadOnly Property Numeroentrada() As AggregateParameter 
			Get
				If _Numeroentrada_W Is Nothing Then
					_Numeroentrada_W = TearOff.Numeroentrada
				End If
				Return _Numeroentrada_W
			End Get
		End Property

		Public ReadOnly Property Ccostos() As AggregateParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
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

		Public ReadOnly Property SERIE() As AggregateParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
			End Get
		End Property

		''' <summary>
		''' Last cached aggregate property, with the same lazy creation as the others.
		''' </summary>
		Public ReadOnly Property ROLLO() As AggregateParameter 
			Get
				If _ROLLO_W Is Nothing Then
					_ROLLO_W = TearOff.ROLLO
				End If
				Return _ROLLO_W
			End Get
		End Property

		''' <summary>
		''' Aggregate cache slots, separate from the where caches, so resetting one clause never
		''' touches the other.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Tarifaiva_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Numeropedido_W As AggregateParameter = Nothing
		Private _Numeroentrada_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing
		Private _SERIE_W As AggregateParameter = Nothing
		Private _ROLLO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cached aggregate and then empties the Query's aggregate list, keeping both
		''' in step for the same reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Anulado_W = Nothing
		_Numeropedido_W = Nothing
		_Numeroentrada_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_ENSAMBLADO_W = Nothing
		_SERIE_W = Nothing
		_ROLLO_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Set once by the constructor. The outer Aggregate property passes Me, so the parameters
		''' land on this entity's Query.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Lazily created helper, shared by all cached aggregate properties of this clause.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class	

#End Region	

#Region "Where Clause"
    ''' <summary>
    ''' Bracketed because Where is a VB keyword. The clause is created with Me on first access and
    ''' kept until FlushData sets the field back to Nothing.
    ''' </summary>
    Public ReadOnly Property [Where]() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

	''' <summary>
	''' Nothing until the first Where access and again after FlushData.
	''' </summary>
	Private _whereClause as WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same lazy creation as Where; FlushData also resets this field.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

	''' <summary>
	''' Nothing until the first Aggregate access and again after FlushData.
	''' </summary>
	Private _aggregateClause as AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Builds the insert command. The procedure name is the base's SchemaStoredProcedure prefix
	''' followed by proc_entradasmercancia_detallesInsert, wrapped in square brackets, and every
	''' column is passed.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_entradasmercancia_detallesInsert]" 

		' CreateParameters adds @Id as an input like the others. It is then looked up by name and
		' switched to Output, so the procedure can hand back the id it assigns, and the
		' SourceColumn mapping of "id" is where that value belongs in the row.
		Me.CreateParameters(cmd)
		' Parameters.Id builds a new SqlParameter here only to read its name, "@Id"; the lookup
		' returns the instance CreateParameters added.
		Dim p As SqlParameter = cmd.Parameters(_entradasmercancia_detalles.Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Update sends all 16 columns, including id, as inputs taken from the row's Current version,
	''' so the procedure receives the edited values together with the key that identifies the row.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
        
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_entradasmercancia_detallesUpdate]" 

		Me.CreateParameters(cmd)
		
		Return cmd		
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_entradasmercancia_detallesDelete]" 

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order, each bound by SourceColumn to the matching
	''' column and reading the row's Current version. The names come from Parameters and must match
	''' the procedures' parameter names. Insert and update share this list, so a column added here
	''' reaches both.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		' Valor, Cantidad, Descuento and Tarifaiva are the four decimal columns; their parameters
		' come from Parameters with size 0.
		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tarifaiva)
		p.SourceColumn = ColumnNames.Tarifaiva
		p.SourceVersion = DataRowVersion.Current

		' Anulado, ENSAMBLADO and ROLLO are the Int columns besides id; all three are mapped the
		' same way as the others.
		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numeropedido)
		p.SourceColumn = ColumnNames.Numeropedido
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numeroentrada)
		p.SourceColumn = ColumnNames.Numeroentrada
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SERIE)
		p.SourceColumn = ColumnNames.SERIE
		p.SourceVersion = DataRowVersion.Current

		' Last of the 16 parameters; the list ends with the same column as ColumnNames.
		p = cmd.Parameters.Add(Parameters.ROLLO)
		p.SourceColumn = ColumnNames.ROLLO
		p.SourceVersion = DataRowVersion.Current


	End Sub	

	''' <summary>
	''' paramList stays Nothing because the procedure takes no arguments. The Boolean returned is
	''' whatever LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean 	

    	Dim paramList As ListDictionary = Nothing
		
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_detallesLoadAll]", paramList, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Fetches one row by key. It is Overridable, so a subclass can replace how a single row is
	''' loaded.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Int32) As Boolean

		Dim paramList As ListDictionary = New ListDictionary
		' The ListDictionary is keyed by a new @Id SqlParameter, and the id value is its entry. A
		' second Add with the same SqlParameter instance would fail, but each call here builds a
		' fresh list.
		paramList.Add(_entradasmercancia_detalles.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_detallesLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property builds a new SqlParameter on each call rather than caching one. An ADO.NET
	''' SqlParameter can belong to only one parameter collection at a time, so the insert, update
	''' and delete commands and each query condition need their own instances. The size argument
	''' matters only for the Char and VarChar entries; Int and Decimal pass 0.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Int with size 0; the same parameter type is used for Anulado, ENSAMBLADO and
				' ROLLO.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Fixed-length Char of 12 characters; Numeropedido and Numeroentrada use the same
				' type and size.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				' Char of 20 characters, the same length as the VarChar Ccostos but fixed-length.
				Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				' VarChar of up to 40 characters; for string parameters the size counts
				' characters.
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Decimal with size 0, like the other three decimal parameters.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Tarifaiva As SqlParameter
			Get
				Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numeropedido As SqlParameter
			Get
				Return New SqlParameter("@Numeropedido", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numeroentrada As SqlParameter
			Get
				Return New SqlParameter("@Numeroentrada", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				' Ccostos is VarChar(20), the only variable-length column besides Descripcion and
				' SERIE.
				Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				' Char of 15 characters, the only string column of that length.
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property SERIE As SqlParameter
			Get
				' VarChar of 50 characters, the longest string parameter here.
				Return New SqlParameter("@SERIE", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property ROLLO As SqlParameter
			Get
				Return New SqlParameter("@ROLLO", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column names as they appear in the table. These strings index the row data in every typed
	''' property and serve as the SourceColumn of each command parameter. Most are lower case, while
	''' the last four are upper case.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Valor As String = "valor"
		Public Const Cantidad As String = "cantidad"
		Public Const Descuento As String = "descuento"
		Public Const Tarifaiva As String = "tarifaiva"
		Public Const Anulado As String = "anulado"
		Public Const Numeropedido As String = "numeropedido"
		Public Const Numeroentrada As String = "numeroentrada"
		Public Const Ccostos As String = "ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const SERIE As String = "SERIE"
		Public Const ROLLO As String = "ROLLO"

		''' <summary>
		''' Builds a shared column-to-property Hashtable on the first call and reuses it afterwards.
		''' The default Hashtable compares keys case-sensitively, so ToPropertyName("numeropedido")
		''' returns "Numeropedido" while "NUMEROPEDIDO" finds no entry. A missing key yields Nothing
		''' from the table, and CStr passes it on as Nothing rather than throwing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only once; after that the check skips straight to the lookup.
			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _entradasmercancia_detalles.PropertyNames.Id
				ht(Numero) = _entradasmercancia_detalles.PropertyNames.Numero
				ht(Referencia) = _entradasmercancia_detalles.PropertyNames.Referencia
				ht(Descripcion) = _entradasmercancia_detalles.PropertyNames.Descripcion
				ht(Valor) = _entradasmercancia_detalles.PropertyNames.Valor
				ht(Cantidad) = _entradasmercancia_detalles.PropertyNames.Cantidad
				ht(Descuento) = _entradasmercancia_detalles.PropertyNames.Descuento
				ht(Tarifaiva) = _entradasmercancia_detalles.PropertyNames.Tarifaiva
				ht(Anulado) = _entradasmercancia_detalles.PropertyNames.Anulado
				ht(Numeropedido) = _entradasmercancia_detalles.PropertyNames.Numeropedido
				ht(Numeroentrada) = _entradasmercancia_detalles.PropertyNames.Numeroentrada
				ht(Ccostos) = _entradasmercancia_detalles.PropertyNames.Ccostos
				' For the upper-case columns the key and value are the same text, so
				' ToPropertyName("UNIDADMEDIDA") returns "UNIDADMEDIDA".
				ht(UNIDADMEDIDA) = _entradasmercancia_detalles.PropertyNames.UNIDADMEDIDA
				ht(ENSAMBLADO) = _entradasmercancia_detalles.PropertyNames.ENSAMBLADO
				ht(SERIE) = _entradasmercancia_detalles.PropertyNames.SERIE
				ht(ROLLO) = _entradasmercancia_detalles.PropertyNames.ROLLO

			End If

			Return CStr(ht(columnName))
			
		End Function
		
		''' <summary>
		''' Shared across all instances and subclasses, and Nothing until the first ToPropertyName
		''' call.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties. For the lower-case columns they differ from ColumnNames only
	''' in the capital first letter; for UNIDADMEDIDA, ENSAMBLADO, SERIE and ROLLO they are
	''' identical.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Descuento As String = "Descuento"
		Public Const Tarifaiva As String = "Tarifaiva"
		Public Const Anulado As String = "Anulado"
		Public Const Numeropedido As String = "Numeropedido"
		Public Const Numeroentrada As String = "Numeroentrada"
		Public Const Ccostos As String = "Ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const SERIE As String = "SERIE"
		Public Const ROLLO As String = "ROLLO"

		''' <summary>
		''' The reverse of ToPropertyName, with the same lazy fill and case-sensitive lookup. For
		''' example, "Tarifaiva" maps to "tarifaiva", and "tarifaiva" finds nothing and returns
		''' Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _entradasmercancia_detalles.ColumnNames.Id
				ht(Numero) = _entradasmercancia_detalles.ColumnNames.Numero
				ht(Referencia) = _entradasmercancia_detalles.ColumnNames.Referencia
				ht(Descripcion) = _entradasmercancia_detalles.ColumnNames.Descripcion
				ht(Valor) = _entradasmercancia_detalles.ColumnNames.Valor
				ht(Cantidad) = _entradasmercancia_detalles.ColumnNames.Cantidad
				ht(Descuento) = _entradasmercancia_detalles.ColumnNames.Descuento
				ht(Tarifaiva) = _entradasmercancia_detalles.ColumnNames.Tarifaiva
				ht(Anulado) = _entradasmercancia_detalles.ColumnNames.Anulado
				ht(Numeropedido) = _entradasmercancia_detalles.ColumnNames.Numeropedido
				ht(Numeroentrada) = _entradasmercancia_detalles.ColumnNames.Numeroentrada
				ht(Ccostos) = _entradasmercancia_detalles.ColumnNames.Ccostos
				ht(UNIDADMEDIDA) = _entradasmercancia_detalles.ColumnNames.UNIDADMEDIDA
				ht(ENSAMBLADO) = _entradasmercancia_detalles.ColumnNames.ENSAMBLADO
				ht(SERIE) = _entradasmercancia_detalles.ColumnNames.SERIE
				ht(ROLLO) = _entradasmercancia_detalles.ColumnNames.ROLLO

			End If

			Return CStr(ht(propertyName))
			
		End Function
		
		''' <summary>
		''' A table separate from ColumnNames.ht; each class fills its own on first use.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
	End Class
	#End Region	

	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties, each being "s_" plus the typed property name. No lookup
	''' function exists for these, so they are plain constants.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Valor As String = "s_Valor"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Descuento As String = "s_Descuento"
		Public Const Tarifaiva As String = "s_Tarifaiva"
		Public Const Anulado As String = "s_Anulado"
		Public Const Numeropedido As String = "s_Numeropedido"
		Public Const Numeroentrada As String = "s_Numeroentrada"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
		Public Const SERIE As String = "s_SERIE"
		Public Const ROLLO As String = "s_ROLLO"
	
	End Class
	#End Region		

	#Region "Properties" 
		
		''' <summary>
		''' Each typed accessor reads and writes the row's column through the base helper for its
		''' type, keyed by column name. The type follows Parameters: Int32 for Int, String for Char
		''' and VarChar, and Decimal for Decimal columns.
		''' </summary>
		Public Overridable Property Id As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Int32)
				' On insert, the Output @Id parameter is mapped to this same column, so the id the
				' procedure returns is meant to end up where this setter writes.
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Referencia As String
			Get
				Return MyBase.GetString(ColumnNames.Referencia)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Referencia, Value)
			End Set
		End Property

		Public Overridable Property Descripcion As String
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal accessor; the three other decimal columns below use GetDecimal and SetDecimal
		''' the same way.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property Descuento As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Descuento)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Descuento, Value)
			End Set
		End Property

		Public Overridable Property Tarifaiva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
			End Set
		End Property

		''' <summary>
		''' Int32 accessor over an Int column, read through GetInteger like Id, ENSAMBLADO and
		''' ROLLO.
		''' </summary>
		Public Overridable Property Anulado As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Numeropedido As String
			Get
				Return MyBase.GetString(ColumnNames.Numeropedido)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numeropedido, Value)
			End Set
		End Property

		Public Overridable Property Numeroentrada As String
			Get
				Return MyBase.GetString(ColumnNames.Numeroentrada)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numeroentrada, Value)
			End Set
		End Property

		Public Overridable Property Ccostos As String
			Get
				Return MyBase.GetString(ColumnNames.Ccostos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ccostos, Value)
			End Set
		End Property

		Public Overridable Property UNIDADMEDIDA As String
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
		End Property

		Public Overridable Property ENSAMBLADO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
		End Property

		Public Overridable Property SERIE As String
			Get
				Return MyBase.GetString(ColumnNames.SERIE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SERIE, Value)
			End Set
		End Property

		''' <summary>
		''' Last typed accessor, matching the last entry in ColumnNames and Parameters.
		''' </summary>
		Public Overridable Property ROLLO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ROLLO)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ROLLO, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Text views of the columns. The getter returns String.Empty for a database null, so a
		''' null and an empty string read alike. The setter nulls the column on empty input, and
		''' because VB's = treats Nothing as equal to an empty string, assigning Nothing nulls it
		''' too.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' Non-empty text is converted by SetIntegerAsString, and the Int32 it returns
					' is then assigned through the Id property instead of being stored directly,
					' so an override of Id in a subclass also sees values set as text.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For string columns the round trip still differs from the typed property: setting
		''' s_Numero to "" stores a database null, whereas Numero = "" hands the empty string to
		''' SetString.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Referencia As String
			Get
				If Me.IsColumnNull(ColumnNames.Referencia) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Referencia)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Referencia)
				Else
					Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The null check runs first, so GetDecimalAsString and SetDecimalAsString only ever see a
		''' non-null column or non-empty text.
		''' </summary>
		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					' The converted Decimal is assigned through Valor, keeping any subclass
					' override of Valor in the path.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cantidad As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Cantidad)
				Else
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descuento As String
			Get
				If Me.IsColumnNull(ColumnNames.Descuento) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else
					Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Tarifaiva As String
			Get
				If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Tarifaiva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Tarifaiva)
				Else
					Me.Tarifaiva = MyBase.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer text view; its null handling matches s_Id.
		''' </summary>
		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Numeropedido As String
			Get
				If Me.IsColumnNull(ColumnNames.Numeropedido) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numeropedido)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Numeropedido)
				Else
					Me.Numeropedido = MyBase.SetStringAsString(ColumnNames.Numeropedido, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Numeroentrada As String
			Get
				If Me.IsColumnNull(ColumnNames.Numeroentrada) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numeroentrada)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Numeroentrada)
				Else
					Me.Numeroentrada = MyBase.SetStringAsString(ColumnNames.Numeroentrada, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text view over the VarChar(20) column, with the same empty-to-null rule.
		''' </summary>
		Public Overridable Property s_Ccostos As String
			Get
				If Me.IsColumnNull(ColumnNames.Ccostos) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Ccostos)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Ccostos)
				Else
					Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_UNIDADMEDIDA As String
			Get
				If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
				Else
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer text view of ENSAMBLADO; empty text or Nothing clears the column.
		''' </summary>
		Public Overridable Property s_ENSAMBLADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.SERIE)
				Else
					Me.SERIE = MyBase.SetStringAsString(ColumnNames.SERIE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last text view. As with the others, a read after setting "" returns String.Empty because
		''' the column is then null.
		''' </summary>
		Public Overridable Property s_ROLLO As String
			Get
				If Me.IsColumnNull(ColumnNames.ROLLO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ROLLO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.ROLLO)
				Else
					Me.ROLLO = MyBase.SetIntegerAsString(ColumnNames.ROLLO, Value)
				End If
			End Set
		End Property


	#End Region  	

End Class
