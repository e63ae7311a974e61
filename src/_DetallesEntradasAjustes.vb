' Maps rows of DetallesEntradasAjustes onto a MyGeneration dOOdads SqlClientEntity, exposing its
' sixteen columns both as typed properties and as string properties. Loads run stored procedures
' through LoadFromSql, and saves run the insert, update and delete commands built at the end of
' the class. Those commands take their SqlParameter definitions from the nested Parameters class
' and bind them to the column names in ColumnNames. Filters and aggregates are built by reading
' properties of the lazily created Where and Aggregate objects, which register parameters with the
' entity's Query until a reset or FlushData discards them.
#Region "Imports statements"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Abstract base for the entity, so callers use a derived class; every column property is
''' Overridable so a subclass can wrap reads and writes, and the string properties route their
''' writes back through those typed properties.
''' </summary>
Public MustInherit Class _DetallesEntradasAjustes
	Inherits SqlClientEntity

	''' <summary>
	''' Both names are set before any load or save, because the base entity uses them to know which
	''' table or view the queries and the DataTable refer to.
	''' </summary>
	Public Sub New()
		' QuerySource and MappingName hold the same literal here; changing one without the other
		' would make dynamic queries and saved rows point at different objects.
		Me.QuerySource = "DetallesEntradasAjustes"
		Me.MappingName = "DetallesEntradasAjustes"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity, one property per column; it holds no
    ''' conditions itself, only cached references to parameters already handed to the entity's
    ''' Query.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Hands out a fresh WhereParameter on every property read, so the same column can be
		''' filtered more than once, for example two conditions on SALDO forming a range.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Each read adds a new equality condition on NUMERO to the Query; reading it twice
			''' adds two conditions, not one.
			''' </summary>
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					' The operand starts as Equal; the caller can change it and the value on the
					' returned object before the query runs, since the object is not copied here.
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					' Registration happens at read time, so merely touching the property is enough
					' for the condition to take part in the query.
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			''' <summary>
			''' Same pattern for ID: a new parameter typed as SQL Int, registered immediately.
			''' </summary>
			Public ReadOnly Property ID() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property DESCRIPCION() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property SALDO() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.SALDO, Parameters.SALDO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			''' <summary>
			''' VALOR conditions use the Decimal parameter definition from the Parameters class.
			''' </summary>
			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property SERIE() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property ROLLO() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.ROLLO, Parameters.ROLLO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property OBSERVACION() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property FACTURA() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.FACTURA, Parameters.FACTURA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property

			''' <summary>
			''' DESCUENTO is the last column; a new column would need a matching property here, in
			''' the cached list below, in the reset, and in both aggregate classes.
			''' </summary>
			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim parametro As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(parametro)
					Return parametro
				End Get
			End Property


			''' <summary>
			''' Back reference to the owning clause, used only to reach the entity's Query; it is
			''' set once in the constructor and never replaced.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Cached variant: the first read creates and registers one parameter through TearOff,
		''' later reads return that same object, so repeated reads of Where.NUMERO add only one
		''' condition.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				' Nothing means either never read or cleared by WhereClauseReset; in both cases a
				' new parameter is created and registered.
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		''' <summary>
		''' As with NUMERO, the cache makes Where.ID idempotent: two reads yield one registered
		''' condition.
		''' </summary>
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

		Public ReadOnly Property SALDO() As WhereParameter 
			Get
				If _SALDO_W Is Nothing Then
					_SALDO_W = TearOff.SALDO
				End If
				Return _SALDO_W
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

		''' <summary>
		''' The cache for DESCUENTO follows the same rule; mixing Where.DESCUENTO with
		''' TearOff.DESCUENTO registers separate conditions.
		''' </summary>
		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, all starting as Nothing; WhereClauseReset must clear each of
		''' them or a stale parameter would be returned after the Query was flushed.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _ID_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _DESCRIPCION_W As WhereParameter = Nothing
		Private _SALDO_W As WhereParameter = Nothing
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
			''' Returns the clause to its initial state: clears every cached parameter and then
			''' empties the Query's where list, so the next read of a column property registers
			''' afresh.
			''' </summary>
			Public Sub WhereClauseReset()

			_NUMERO_W = Nothing
			_ID_W = Nothing
			_ANULADO_W = Nothing
			_REFERENCIA_W = Nothing
			_DESCRIPCION_W = Nothing
			_SALDO_W = Nothing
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
				' Flushing comes after the caches are cleared; clearing only the caches would
				' leave the old conditions in the Query, and flushing only the Query would leave
				' the cache returning parameters that are no longer registered.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' The tear-off object itself is stateless apart from its clause reference, so it is kept
		''' across resets.
		''' </summary>
		Private _tearOff As TearOffWhereParameter = Nothing 
		''' <summary>
		''' Lazily creates the single TearOffWhereParameter for this clause; callers use it directly
		''' when they need several conditions on one column.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' The entity is typed as BusinessEntity, the dOOdads base, so only its Query member is
		''' used here.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity) 
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Shared by the cached properties and the tear-off; it is the only path to the Query this
		''' clause writes into.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' Created on first use and reused afterwards, so conditions added through separate reads of
	''' Where all land in the same clause and Query until FlushData drops it.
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
	''' Nothing until Where is first read and again after FlushData.
	''' </summary>
	Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Counterpart of WhereClause for aggregate columns: same caching, tear-off and reset scheme,
    ''' but producing AggregateParameter objects registered with the Query's aggregate list.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' Kept so the tear-off can reach the entity's Query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity	= entity
		End Sub
		
	
		''' <summary>
		''' First read registers one aggregate on NUMERO through the tear-off and caches it; later
		''' reads return the cached object without adding another.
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

		Public ReadOnly Property SALDO() As AggregateParameter 
			Get
				If _SALDO_W Is Nothing Then
					_SALDO_W = TearOff.SALDO
				End If
				Return _SALDO_W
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
			''' Per-column caches for aggregates, separate from the where caches, so resetting one
			''' clause does not touch the other.
			''' </summary>
			Private _NUMERO_W As AggregateParameter = Nothing
			Private _ID_W As AggregateParameter = Nothing
			Private _ANULADO_W As AggregateParameter = Nothing
			Private _REFERENCIA_W As AggregateParameter = Nothing
			Private _DESCRIPCION_W As AggregateParameter = Nothing
			Private _SALDO_W As AggregateParameter = Nothing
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
			''' Clears all aggregate caches and then the Query's aggregate list, the same two-step
			''' order as WhereClauseReset and for the same reason.
			''' </summary>
			Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_ID_W = Nothing
		_ANULADO_W = Nothing
		_REFERENCIA_W = Nothing
		_DESCRIPCION_W = Nothing
		_SALDO_W = Nothing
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
				' Affects only aggregate parameters; where conditions already registered stay in
				' the Query.
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Stays alive across AggregateClauseReset, since it holds nothing but the clause
		''' reference.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter = Nothing 
		''' <summary>
		''' Lazily created; reading a TearOff property always registers a new aggregate, which
		''' allows two aggregates on one column.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Produces a new AggregateParameter per property read and registers it at once with the
		''' entity's Query.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' Two reads of TearOff.NUMERO register two aggregates on NUMERO.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				' Unlike the where version there is no operand argument; the aggregate function is
				' left to whatever the caller sets on the returned object.
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property ID() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property SALDO() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.SALDO, Parameters.SALDO)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property SERIE() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property ROLLO() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.ROLLO, Parameters.ROLLO)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property FACTURA() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.FACTURA, Parameters.FACTURA)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter
			Get
				Dim parametro As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
				Me._clause._entity.Query.AddAggregateParameter(parametro)
				Return parametro
			End Get
		End Property


			''' <summary>
			''' Reached through the clause's private _entity, which the nested class may access.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Source of the Query used by the cached properties and the tear-off.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	
	
	''' <summary>
	''' Lazily creates one AggregateClause per entity and returns it until FlushData clears it.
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
	''' Defers entirely to the base, which adds a new row; no column defaults are set here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush, so the next read of Where or Aggregate
	''' builds a new clause with empty caches instead of returning parameters tied to the discarded
	''' state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	''' <summary>
	''' Loads all rows through the LoadAll stored procedure and returns the Boolean that LoadFromSql
	''' reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing rather than an empty dictionary: the procedure takes no arguments.
		Dim parametros As ListDictionary = Nothing
		
    
		' The procedure name is the schema prefix from SchemaStoredProcedure joined to the fixed
		' procedure name and wrapped in square brackets, with CommandType.StoredProcedure.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesEntradasAjustesLoadAll]", parametros, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads the single row whose ID matches, returning what LoadFromSql reports; Overridable so a
	''' subclass can add behaviour around the load.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal ID As Int32) As Boolean

		' Keys of this dictionary are SqlParameter objects, not names, and the values are the
		' arguments to pass.
		Dim parametros As ListDictionary = New ListDictionary()
		' Parameters.ID returns a new SqlParameter named @ID of SQL type Int, so the stored
		' procedure receives the argument under that name.
		parametros.Add(_DetallesEntradasAjustes.Parameters.ID, ID)

		' Same naming scheme as LoadAll, using the LoadByPrimaryKey procedure.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesEntradasAjustesLoadByPrimaryKey]", parametros, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property builds a new SqlParameter on each read; this matters because ADO.NET lets a
	''' SqlParameter belong to only one parameter collection, and the load, insert, update and
	''' delete paths each add their own.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' VarChar with size 20 for NUMERO; the same size should match the column and the
		''' procedures.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				Return New SqlParameter("@NUMERO", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Int parameters use size 0 because their storage size is fixed by the type.
		''' </summary>
		Public Shared ReadOnly Property ID As SqlParameter
			Get
				' The name @ID is what GetInsertCommand looks up to mark the key as an output
				' parameter.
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
				Return New SqlParameter("@REFERENCIA", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCRIPCION As SqlParameter
			Get
				Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property SALDO As SqlParameter
			Get
				' Decimal parameters are created with size 0 and no precision or scale set here.
				Return New SqlParameter("@SALDO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CANTIDAD As SqlParameter
			Get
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
				' OBSERVACION is fixed-length Char of 78, so stored values are padded by the
				' server to that width.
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
	''' Database column names as constants, used for every getter, setter and SourceColumn binding;
	''' ToPropertyName maps them to the entity's property names.
	''' </summary>
	Public class ColumnNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const ID As String = "ID"
		Public Const ANULADO As String = "ANULADO"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const DESCRIPCION As String = "DESCRIPCION"
		Public Const SALDO As String = "SALDO"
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
		''' Looks a column name up in a shared table built on the first call; for these sixteen
		''' columns the result equals the input, and an unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled once per process and reused by every later call.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(NUMERO) = _DetallesEntradasAjustes.PropertyNames.NUMERO
				ht(ID) = _DetallesEntradasAjustes.PropertyNames.ID
				ht(ANULADO) = _DetallesEntradasAjustes.PropertyNames.ANULADO
				ht(REFERENCIA) = _DetallesEntradasAjustes.PropertyNames.REFERENCIA
				ht(DESCRIPCION) = _DetallesEntradasAjustes.PropertyNames.DESCRIPCION
				ht(SALDO) = _DetallesEntradasAjustes.PropertyNames.SALDO
				ht(CANTIDAD) = _DetallesEntradasAjustes.PropertyNames.CANTIDAD
				ht(CCOSTOS) = _DetallesEntradasAjustes.PropertyNames.CCOSTOS
				ht(VALOR) = _DetallesEntradasAjustes.PropertyNames.VALOR
				ht(TARIFAIVA) = _DetallesEntradasAjustes.PropertyNames.TARIFAIVA
				ht(SERIE) = _DetallesEntradasAjustes.PropertyNames.SERIE
				ht(ROLLO) = _DetallesEntradasAjustes.PropertyNames.ROLLO
				ht(OBSERVACION) = _DetallesEntradasAjustes.PropertyNames.OBSERVACION
				ht(FACTURA) = _DetallesEntradasAjustes.PropertyNames.FACTURA
				ht(ENSAMBLADO) = _DetallesEntradasAjustes.PropertyNames.ENSAMBLADO
				ht(DESCUENTO) = _DetallesEntradasAjustes.PropertyNames.DESCUENTO

			End If
			
			' Hashtable returns Nothing for a missing key and the string comparison is
			' case-sensitive, so "numero" in lower case yields Nothing rather than "NUMERO".
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared across all instances; private to ColumnNames and distinct from the table in
		''' PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names of the entity as constants; ToColumnName maps back to database columns.
	''' </summary>
	Public class PropertyNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const ID As String = "ID"
		Public Const ANULADO As String = "ANULADO"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const DESCRIPCION As String = "DESCRIPCION"
		Public Const SALDO As String = "SALDO"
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
		''' Inverse of ColumnNames.ToPropertyName, built the same way on first call; for these
		''' columns property and column names are identical, so a known name maps to itself.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(NUMERO) = _DetallesEntradasAjustes.ColumnNames.NUMERO
				ht(ID) = _DetallesEntradasAjustes.ColumnNames.ID
				ht(ANULADO) = _DetallesEntradasAjustes.ColumnNames.ANULADO
				ht(REFERENCIA) = _DetallesEntradasAjustes.ColumnNames.REFERENCIA
				ht(DESCRIPCION) = _DetallesEntradasAjustes.ColumnNames.DESCRIPCION
				ht(SALDO) = _DetallesEntradasAjustes.ColumnNames.SALDO
				ht(CANTIDAD) = _DetallesEntradasAjustes.ColumnNames.CANTIDAD
				ht(CCOSTOS) = _DetallesEntradasAjustes.ColumnNames.CCOSTOS
				ht(VALOR) = _DetallesEntradasAjustes.ColumnNames.VALOR
				ht(TARIFAIVA) = _DetallesEntradasAjustes.ColumnNames.TARIFAIVA
				ht(SERIE) = _DetallesEntradasAjustes.ColumnNames.SERIE
				ht(ROLLO) = _DetallesEntradasAjustes.ColumnNames.ROLLO
				ht(OBSERVACION) = _DetallesEntradasAjustes.ColumnNames.OBSERVACION
				ht(FACTURA) = _DetallesEntradasAjustes.ColumnNames.FACTURA
				ht(ENSAMBLADO) = _DetallesEntradasAjustes.ColumnNames.ENSAMBLADO
				ht(DESCUENTO) = _DetallesEntradasAjustes.ColumnNames.DESCUENTO

			End If
			
			' An unknown or differently cased property name returns Nothing.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate lazily filled table owned by PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

	End Class	
	#End Region	

	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each the column name with an s_ prefix, for code that
	''' addresses those properties by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const NUMERO As String = "s_NUMERO"
		Public Const ID As String = "s_ID"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const REFERENCIA As String = "s_REFERENCIA"
		Public Const DESCRIPCION As String = "s_DESCRIPCION"
		Public Const SALDO As String = "s_SALDO"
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
		''' Reads and writes the NUMERO column of the current row through the base string accessors,
		''' keyed by the column name.
		''' </summary>
		Public Overridable Property NUMERO As String
			Get
				Return MyBase.GetString(ColumnNames.NUMERO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUMERO, Value)
			End Set
		End Property

		''' <summary>
		''' Integer accessors for the key column; the value is written to the current row and
		''' reaches the database only through the commands below.
		''' </summary>
		Public Overridable Property ID As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ID)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ID, Value)
			End Set
		End Property

		Public Overridable Property ANULADO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		Public Overridable Property REFERENCIA As String
			Get
				Return MyBase.GetString(ColumnNames.REFERENCIA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REFERENCIA, Value)
			End Set
		End Property

		Public Overridable Property DESCRIPCION As String
			Get
				Return MyBase.GetString(ColumnNames.DESCRIPCION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DESCRIPCION, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal accessors; the base converts the stored value to Decimal on read.
		''' </summary>
		Public Overridable Property SALDO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.SALDO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.SALDO, Value)
			End Set
		End Property

		Public Overridable Property CANTIDAD As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
			End Set
		End Property

		Public Overridable Property CCOSTOS As String
			Get
				Return MyBase.GetString(ColumnNames.CCOSTOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CCOSTOS, Value)
			End Set
		End Property

		Public Overridable Property VALOR As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		Public Overridable Property TARIFAIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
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

		Public Overridable Property ROLLO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ROLLO)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ROLLO, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACION As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACION, Value)
			End Set
		End Property

		Public Overridable Property FACTURA As String
			Get
				Return MyBase.GetString(ColumnNames.FACTURA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FACTURA, Value)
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

		Public Overridable Property DESCUENTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String view of NUMERO in which a database null reads as an empty string and an empty
		''' string writes a null, so text boxes can bind without null handling.
		''' </summary>
		Public Overridable Property s_NUMERO As String
			Get
				' Checked first so the null case never reaches the base string conversion.
				If Me.IsColumnNull(ColumnNames.NUMERO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMERO)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic the = operator treats Nothing as an empty string, so assigning
				' Nothing also stores a database null.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.NUMERO)
				Else
					' The converted value is assigned through the Overridable typed property
					' rather than written directly, so a subclass override of NUMERO still runs.
					Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For ID the string is converted to an integer before storage; "42" sets ID to 42, while
		''' "" makes the column null.
		''' </summary>
		Public Overridable Property s_ID As String
			Get
				If Me.IsColumnNull(ColumnNames.ID) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ID)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.ID)
				Else
					' SetIntegerAsString does the text conversion; whatever it returns becomes the
					' ID value through the typed property.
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.DESCRIPCION)
				Else
					Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal column exposed as text: null reads as "", "" writes null, and any other text
		''' goes through SetDecimalAsString before being stored via SALDO.
		''' </summary>
		Public Overridable Property s_SALDO As String
			Get
				If Me.IsColumnNull(ColumnNames.SALDO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.SALDO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.SALDO)
				Else
					Me.SALDO = MyBase.SetDecimalAsString(ColumnNames.SALDO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CANTIDAD As String
			Get
				If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last of the string properties; every one follows the same null-to-empty and
		''' empty-to-null mapping.
		''' </summary>
		Public Overridable Property s_DESCUENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property


	#End Region  	

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' Procedure name built the same way as in the loads.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesEntradasAjustesInsert]" 
		
		' All columns are bound to the row's current values, including ID.
		CreateParameters(cmd)

		Dim p As SqlParameter
		' Looked up by name: Parameters.ID builds a throwaway SqlParameter only to read "@ID",
		' which matches the parameter CreateParameters added.
		p = cmd.Parameters(Parameters.ID.ParameterName)
		' With SourceColumn set to ID, ADO.NET copies the returned output value into the row's ID
		' column after the insert runs.
		p.Direction = ParameterDirection.Output
	
		Return cmd
	   
	End Function
	
	''' <summary>
	''' Sends every column, ID included as an input, so the procedure receives the full current row.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesEntradasAjustesUpdate]"
			
		' Same parameter set as insert, but @ID keeps its default input direction.
		CreateParameters(cmd)
			
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	    
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesEntradasAjustesDelete]"
		
		Dim p As SqlParameter	
		' A fresh @ID parameter, since the one used for insert or update belongs to another
		' command's collection.
		p = cmd.Parameters.Add(Parameters.ID)
		p.SourceColumn = ColumnNames.ID
		' The Current version is used, so the key value read is the row's current ID.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column to the command, each bound to its column so the adapter fills
	''' values from the row being saved.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each call to a Parameters property yields a new instance, which lets insert and update
		' commands each own their parameters.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		' Current version means the value sent is the edited value, not the one originally loaded.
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

		p = cmd.Parameters.Add(Parameters.SALDO)
		p.SourceColumn = ColumnNames.SALDO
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

		' SqlClient passes stored procedure parameters by name, so each procedure must declare the
		' same @-names used here.
		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current


	End Sub	

End Class
