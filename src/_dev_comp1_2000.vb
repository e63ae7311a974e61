' Maps the dev_comp1_2000 table to an entity for SQL Server, built on SqlClientEntity. Typed and
' s_ string properties read and write columns of the current row. Loads and inserts, updates and
' deletes all run stored procedures whose names join the SchemaStoredProcedure prefix to a fixed
' name. Filters and aggregates come from the lazily created Where and Aggregate clauses: on first
' read, a column property asks its tear-off helper to create a parameter, register it with the
' entity's Query, and cache it. The query lists and those caches are shared state that must be
' cleared together, as the two Reset methods and FlushData do. Nested classes supply the SQL
' parameter definitions and the mappings between column and property names.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' MustInherit, so it is used through a subclass. Every member reaches row data and the Query
''' through the base entity, either directly or, for the clause classes, through the BusinessEntity
''' handed to their constructors.
''' </summary>
Public MustInherit Class _dev_comp1_2000
	Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on this table's columns for the entity given to its constructor.
    ''' Each column property hands out one WhereParameter and caches it until WhereClauseReset, so
    ''' reading Where.Nit twice returns the same object and registers it with the query once.
    ''' TearOff gives a new parameter on every read.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike WhereClause's cached properties, every read here creates a new WhereParameter,
		''' adds it to the entity's Query and returns it. Reading TearOff.Fecha twice therefore puts
		''' two separate Fecha conditions into the query. It reaches the entity through the owning
		''' clause's private _entity field, which a nested class is allowed to read.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' WhereClause.TearOff passes its own instance. That clause must already hold its
			''' entity, because every property below dereferences _clause._entity.Query.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

	
			''' <summary>
			''' Pairs the column name from ColumnNames with a new SqlParameter from
			''' Parameters.Numero (Char, size 12) and fixes the operand to Equal. The
			''' AddWhereParemeter call runs inside the getter, so merely reading this property
			''' changes the query held by the entity.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same three steps for Mes: build with a Char parameter of size 6, register with the
			''' query, return the new object.
			''' </summary>
			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Espera is bound through an Int parameter, matching the Integer typed property of the
			''' entity.
			''' </summary>
			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Fecha uses a DateTime parameter. As created, the condition is an equality, so it
			''' matches on the stored date and time as a whole.
			''' </summary>
			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Nit is compared through a Char parameter of size 20, the widest Char column in
			''' Parameters.
			''' </summary>
			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Bodega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodega, Parameters.Bodega, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Valor uses a Decimal parameter created with size 0. The same holds for the other
			''' decimal columns below, from Iva to BASEIVA.
			''' </summary>
			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Iva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retefuente() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retefuente, Parameters.Retefuente, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Codigoretencion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Compra is one of the two columns bound as VarChar rather than Char, both with size
			''' 12.
			''' </summary>
			Public ReadOnly Property Compra() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Compra, Parameters.Compra, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retencionica() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retencionica, Parameters.Retencionica, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anticipoiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' From FECHACREACION on, the column name constants are upper case, so the name passed
			''' to the WhereParameter is upper case as well.
			''' </summary>
			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RETENCIONIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BASEIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BASEIVA, Parameters.BASEIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NUM_DOC_ESPERA is the second VarChar column, also of size 12.
			''' </summary>
			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Last tear-off property; together with the earlier ones it covers all 23 columns
			''' listed in ColumnNames.
			''' </summary>
			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once by the constructor and read by every property to reach
			''' _clause._entity.Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Lazy cache over the tear-off. The first read creates and registers the parameter, and
		''' later reads return that same object without touching the query. Example: reading
		''' Where.Numero three times adds one parameter, while reading Where.TearOff.Numero three
		''' times adds three.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Mes() As WhereParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
			End Get
		End Property

		''' <summary>
		''' The test is on Nothing only, so once a parameter is cached it is returned even if the
		''' query has been flushed by other code. WhereClauseReset clears both sides together.
		''' </summary>
		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		''' <summary>
		''' The cache lives in this WhereClause instance. FlushData on the entity drops the whole
		''' clause, so the Where property then builds a new one whose cache fields all start as
		''' Nothing.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		Public ReadOnly Property Factura() As WhereParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
			End Get
		End Property

		Public ReadOnly Property Bodega() As WhereParameter 
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
			End Get
		End Property

		''' <summary>
		''' Valor's cached parameter is the same object that was added to the query, so later
		''' changes made to it through the returned reference apply to the filter already
		''' registered.
		''' </summary>
		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Iva() As WhereParameter 
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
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

		Public ReadOnly Property Retefuente() As WhereParameter 
			Get
				If _Retefuente_W Is Nothing Then
					_Retefuente_W = TearOff.Retefuente
				End If
				Return _Retefuente_W
			End Get
		End Property

		Public ReadOnly Property Codigoretencion() As WhereParameter 
			Get
				If _Codigoretencion_W Is Nothing Then
					_Codigoretencion_W = TearOff.Codigoretencion
				End If
				Return _Codigoretencion_W
			End Get
		End Property

		Public ReadOnly Property Compra() As WhereParameter 
			Get
				If _Compra_W Is Nothing Then
					_Compra_W = TearOff.Compra
				End If
				Return _Compra_W
			End Get
		End Property

		Public ReadOnly Property Retencionica() As WhereParameter 
			Get
				If _Retencionica_W Is Nothing Then
					_Retencionica_W = TearOff.Retencionica
				End If
				Return _Retencionica_W
			End Get
		End Property

		Public ReadOnly Property Anticipoiva() As WhereParameter 
			Get
				If _Anticipoiva_W Is Nothing Then
					_Anticipoiva_W = TearOff.Anticipoiva
				End If
				Return _Anticipoiva_W
			End Get
		End Property

		''' <summary>
		''' Same lazy pattern for FECHACREACION; its cache field follows the upper-case naming of
		''' the column constant.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As WhereParameter 
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONIVA() As WhereParameter 
			Get
				If _RETENCIONIVA_W Is Nothing Then
					_RETENCIONIVA_W = TearOff.RETENCIONIVA
				End If
				Return _RETENCIONIVA_W
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As WhereParameter 
			Get
				If _BASEIVA_W Is Nothing Then
					_BASEIVA_W = TearOff.BASEIVA
				End If
				Return _BASEIVA_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
			Get
				If _NUM_DOC_ESPERA_W Is Nothing Then
					_NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
				End If
				Return _NUM_DOC_ESPERA_W
			End Get
		End Property

		''' <summary>
		''' As with the other cached properties, after WhereClauseReset the next read goes through
		''' TearOff again and registers a fresh parameter.
		''' </summary>
		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, Nothing until the matching property is first read, and reset
		''' to Nothing by WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Retefuente_W As WhereParameter = Nothing
		Private _Codigoretencion_W As WhereParameter = Nothing
		Private _Compra_W As WhereParameter = Nothing
		Private _Retencionica_W As WhereParameter = Nothing
		Private _Anticipoiva_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _RETENCIONIVA_W As WhereParameter = Nothing
		Private _BASEIVA_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing


			''' <summary>
			''' Both halves are needed. Clearing only these fields would leave the earlier
			''' conditions registered with the query. Flushing only the query would leave the
			''' properties returning cached parameters that are never added again, because a cached
			''' read skips TearOff.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Espera_W = Nothing
			_Anulado_W = Nothing
			_Fecha_W = Nothing
			_Nit_W = Nothing
			_Factura_W = Nothing
			_Bodega_W = Nothing
			_Valor_W = Nothing
			_Iva_W = Nothing
			_Descuento_W = Nothing
			_Retefuente_W = Nothing
			_Codigoretencion_W = Nothing
			_Compra_W = Nothing
			_Retencionica_W = Nothing
			_Anticipoiva_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_RETENCIONIVA_W = Nothing
			_BASEIVA_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
				' Flushed after the cache fields are cleared. The _tearOff object is kept, since
				' it holds only the clause reference and no per-column parameters.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' Created on first use and shared by every cached property. A single instance per clause
		''' suffices because each of its reads builds a new parameter anyway.
		''' </summary>
		Private _tearOff As TearOffWhereParameter = Nothing
			''' <summary>
			''' Lazily creates the helper bound to this clause; repeated reads return the same
			''' helper object.
			''' </summary>
			Public ReadOnly Property TearOff As TearOffWhereParameter
				Get
					If _tearOff Is Nothing Then
						_tearOff = new TearOffWhereParameter(Me)
					End If

					Return _tearOff
				End Get
			End Property


		''' <summary>
		''' The entity whose Query receives every parameter built by this clause;
		''' _dev_comp1_2000.Where passes Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Read by the nested tear-off class through _clause._entity, and by WhereClauseReset to
		''' flush the query's where list.
		''' </summary>
		Private _entity As BusinessEntity
    End Class    

	''' <summary>
	''' Mirrors WhereClause for aggregates. Each column property caches one AggregateParameter
	''' obtained from its tear-off, and AggregateClauseReset clears those caches together with the
	''' query's aggregate list. The AggregateParameter is built from the column name and
	''' SqlParameter only, with no operand.
	''' </summary>
	Public Class AggregateClause

	
		''' <summary>
		''' First read calls TearOff.Numero, which registers the parameter with the query; later
		''' reads return the cached object with no further registration.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Mes() As AggregateParameter
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
			End Get
		End Property

		Public ReadOnly Property Espera() As AggregateParameter
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		''' <summary>
		''' Fecha's aggregate parameter is built from the DateTime definition in Parameters, like
		''' its where counterpart.
		''' </summary>
		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		Public ReadOnly Property Factura() As AggregateParameter
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
			End Get
		End Property

		Public ReadOnly Property Bodega() As AggregateParameter
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
			End Get
		End Property

		''' <summary>
		''' Valor is cached the same way; reading Aggregate.TearOff.Valor instead would register
		''' another Valor aggregate on each read.
		''' </summary>
		Public ReadOnly Property Valor() As AggregateParameter
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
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

		Public ReadOnly Property Retefuente() As AggregateParameter
			Get
				If _Retefuente_W Is Nothing Then
					_Retefuente_W = TearOff.Retefuente
				End If
				Return _Retefuente_W
			End Get
		End Property

		Public ReadOnly Property Codigoretencion() As AggregateParameter
			Get
				If _Codigoretencion_W Is Nothing Then
					_Codigoretencion_W = TearOff.Codigoretencion
				End If
				Return _Codigoretencion_W
			End Get
		End Property

		Public ReadOnly Property Compra() As AggregateParameter
			Get
				If _Compra_W Is Nothing Then
					_Compra_W = TearOff.Compra
				End If
				Return _Compra_W
			End Get
		End Property

		Public ReadOnly Property Retencionica() As AggregateParameter
			Get
				If _Retencionica_W Is Nothing Then
					_Retencionica_W = TearOff.Retencionica
				End If
				Return _Retencionica_W
			End Get
		End Property

		Public ReadOnly Property Anticipoiva() As AggregateParameter
			Get
				If _Anticipoiva_W Is Nothing Then
					_Anticipoiva_W = TearOff.Anticipoiva
				End If
				Return _Anticipoiva_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As AggregateParameter
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONIVA() As AggregateParameter
			Get
				If _RETENCIONIVA_W Is Nothing Then
					_RETENCIONIVA_W = TearOff.RETENCIONIVA
				End If
				Return _RETENCIONIVA_W
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As AggregateParameter
			Get
				If _BASEIVA_W Is Nothing Then
					_BASEIVA_W = TearOff.BASEIVA
				End If
				Return _BASEIVA_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
			Get
				If _NUM_DOC_ESPERA_W Is Nothing Then
					_NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
				End If
				Return _NUM_DOC_ESPERA_W
			End Get
		End Property

		''' <summary>
		''' Last cached aggregate property; after AggregateClauseReset it goes through TearOff again
		''' on its next read.
		''' </summary>
		Public ReadOnly Property ZONA() As AggregateParameter
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' Cache slots, one per column, kept separate from WhereClause's fields of the same names,
		''' so where and aggregate state never share objects.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Retefuente_W As AggregateParameter = Nothing
		Private _Codigoretencion_W As AggregateParameter = Nothing
		Private _Compra_W As AggregateParameter = Nothing
		Private _Retencionica_W As AggregateParameter = Nothing
		Private _Anticipoiva_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _RETENCIONIVA_W As AggregateParameter = Nothing
		Private _BASEIVA_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cache field and then flushes the query's aggregate list, for the same
		''' reason as WhereClauseReset: either step alone leaves the cache and the query out of
		''' step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Espera_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Factura_W = Nothing
		_Bodega_W = Nothing
		_Valor_W = Nothing
		_Iva_W = Nothing
		_Descuento_W = Nothing
		_Retefuente_W = Nothing
		_Codigoretencion_W = Nothing
		_Compra_W = Nothing
		_Retencionica_W = Nothing
		_Anticipoiva_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_RETENCIONIVA_W = Nothing
		_BASEIVA_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
			' Only aggregate parameters are flushed here; where conditions on the same entity stay
			' in place.
			Me._entity.Query.FlushAggregateParameters()

		End Sub

		''' <summary>
		''' Created on first read of TearOff and kept across AggregateClauseReset, since it carries
		''' no per-column state.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter = Nothing

		''' <summary>
		''' Lazily creates the helper bound to this clause, so every cached property shares one
		''' helper.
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
		''' Each property read builds a new AggregateParameter, adds it to the entity's Query
		''' through AddAggregateParameter and returns it. The local variable is named where, but it
		''' holds an aggregate parameter.
		''' </summary>
		Public Class TearOffAggregateParameter


			''' <summary>
			''' The SqlParameter comes from Parameters.Numero (Char, size 12), so where and
			''' aggregate parameters for a column share the same SQL name and type.
			''' </summary>
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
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

			''' <summary>
			''' Fecha aggregate, bound through a DateTime parameter of size 0.
			''' </summary>
			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Factura() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Bodega() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodega, Parameters.Bodega)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					' Valor aggregate, bound through a Decimal parameter; registration happens as
					' a side effect of reading the property.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Iva() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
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

			Public ReadOnly Property Retefuente() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retefuente, Parameters.Retefuente)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Codigoretencion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Compra() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Compra, Parameters.Compra)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retencionica() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retencionica, Parameters.Retencionica)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anticipoiva() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TRASLADO_PYG aggregate, bound through an Int parameter like Espera and Anulado.
			''' </summary>
			Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RETENCIONIVA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BASEIVA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BASEIVA, Parameters.BASEIVA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Final tear-off property, covering the ZONA column with its Char parameter of size 3.
			''' </summary>
			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Declared after the properties that use it; member order does not matter in VB. The
			''' constructor sets it before any property can be read.
			''' </summary>
			Private _clause as AggregateClause

			''' <summary>
			''' AggregateClause.TearOff passes its own instance, and that clause's _entity must
			''' already be set.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		End Class

		''' <summary>
		''' Receives the entity whose Query collects the aggregate parameters;
		''' _dev_comp1_2000.Aggregate passes Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Read by the tear-off helper through _clause._entity, and by AggregateClauseReset to
		''' flush the aggregates.
		''' </summary>
		Private _entity As BusinessEntity

	End Class	

#End Region	

    ''' <summary>
    ''' QuerySource and MappingName are both set to the table name. The stored procedure names used
    ''' below embed the same name as a fixed part.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "dev_comp1_2000"
        Me.MappingName = "dev_comp1_2000"
    End Sub

	'=================================================================
	'  	Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		' Forwards to the base AddNew with no added steps, so no column gets a default value here.
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The two clause fields are cleared before the base flush. The next read of Where or Aggregate
	''' then builds a new clause with empty caches, so no parameter cached before the flush is
	''' handed out again.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	#Region "LoadAll - LoadByPrimaryKey - StoredProcedures"

	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	
		' Nothing is passed on as the parameter list, so no arguments are sent with the LoadAll
		' procedure.
		Dim parameters As ListDictionary = Nothing

    	' The schema prefix sits inside the square brackets, directly before the fixed procedure
    	' name. The Boolean from LoadFromSql is returned unchanged.
    	Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_dev_comp1_2000LoadAll]", parameters, CommandType.StoredProcedure)
        
	End Function


	'=================================================================
	'  	Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		' The dictionary key is a new SqlParameter from Parameters.Numero (name @Numero, Char,
		' size 12) and the value is the caller's string. The SQL name, type and size thus come
		' from Parameters, and only the value comes from the caller.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_dev_comp1_2000.Parameters.Numero, Numero)
		

		' Same bracketed name pattern as LoadAll; the method returns whatever LoadFromSql reports
		' for the keyed load.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_dev_comp1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region
	
	#Region "Properties"
		
		''' <summary>
		''' Each typed property reads and writes the current row's column by its ColumnNames
		''' constant, through the base Get and Set helper for its type. They are Overridable, and
		''' the s_ setters assign through them, so an override here also sees values written as
		''' text.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Mes As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' Integer in .NET, matched by an Int SqlParameter in Parameters. Anulado and TRASLADO_PYG
		''' follow the same pairing.
		''' </summary>
		Public Overridable Property Espera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Espera, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime pair: GetDateTime and SetDateTime here, SqlDbType.DateTime in Parameters;
		''' FECHACREACION is handled the same way.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Nit As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		Public Overridable Property Factura As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
			End Set
		End Property

		Public Overridable Property Bodega As String
			Get
				Return MyBase.GetString(ColumnNames.Bodega)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Bodega, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal pair: GetDecimal and SetDecimal here, SqlDbType.Decimal in Parameters. The same
		''' pairing covers Iva, Descuento, Retefuente, Retencionica, Anticipoiva, RETENCIONIVA and
		''' BASEIVA.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Iva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Iva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Iva, Value)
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

		Public Overridable Property Retefuente As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Retefuente)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Retefuente, Value)
			End Set
		End Property

		Public Overridable Property Codigoretencion As String
			Get
				Return MyBase.GetString(ColumnNames.Codigoretencion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Codigoretencion, Value)
			End Set
		End Property

		''' <summary>
		''' Compra is a String here and VarChar in Parameters, while most other string columns are
		''' bound as Char.
		''' </summary>
		Public Overridable Property Compra As String
			Get
				Return MyBase.GetString(ColumnNames.Compra)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Compra, Value)
			End Set
		End Property

		Public Overridable Property Retencionica As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Retencionica)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Retencionica, Value)
			End Set
		End Property

		Public Overridable Property Anticipoiva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Anticipoiva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Anticipoiva, Value)
			End Set
		End Property

		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_PYG As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		Public Overridable Property RETENCIONIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETENCIONIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETENCIONIVA, Value)
			End Set
		End Property

		Public Overridable Property BASEIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.BASEIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.BASEIVA, Value)
			End Set
		End Property

		Public Overridable Property NUM_DOC_ESPERA As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		''' <summary>
		''' Last typed property; the 23 typed properties match the 23 ColumnNames constants one for
		''' one.
		''' </summary>
		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property


	#End Region  

	#Region "String Properties"

		''' <summary>
		''' Text view of the column. A null column reads as String.Empty, and String.Empty written
		''' back sets the column to null, so an empty string can never be stored through this
		''' property. Non-empty text passes through SetStringAsString and then the Overridable
		''' Numero setter.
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
				' VB's = on strings treats Nothing as equal to String.Empty, so assigning Nothing
				' also sets the column to null rather than reaching the conversion call.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text is converted to an Integer by SetIntegerAsString and stored through Espera, and
		''' reads use GetIntegerAsString. Example: s_Espera = "" makes the column null, and a later
		''' read returns String.Empty rather than "0".
		''' </summary>
		Public Overridable Property s_Espera As String
			Get
				If Me.IsColumnNull(ColumnNames.Espera) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Espera)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					' The converted value is assigned to the typed Espera property, not written
					' straight to the row, so both routes share the same setter.
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Reads format the DateTime through GetDateTimeAsString, and writes parse the text through
		''' SetDateTimeAsString before assigning Fecha. An empty string still means null, never a
		''' default date.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Nit As String
			Get
				If Me.IsColumnNull(ColumnNames.Nit) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nit)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Factura As String
			Get
				If Me.IsColumnNull(ColumnNames.Factura) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Factura)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Factura)
				Else
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Bodega As String
			Get
				If Me.IsColumnNull(ColumnNames.Bodega) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Bodega)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Bodega)
				Else
					Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view: GetDecimalAsString for reads, SetDecimalAsString for writes, with
		''' String.Empty meaning a null Valor in both directions.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Iva As String
			Get
				If Me.IsColumnNull(ColumnNames.Iva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Iva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Iva)
				Else
					Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else
					Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Retefuente As String
			Get
				If Me.IsColumnNull(ColumnNames.Retefuente) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Retefuente)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Retefuente)
				Else
					Me.Retefuente = MyBase.SetDecimalAsString(ColumnNames.Retefuente, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Codigoretencion As String
			Get
				If Me.IsColumnNull(ColumnNames.Codigoretencion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Codigoretencion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Codigoretencion)
				Else
					Me.Codigoretencion = MyBase.SetStringAsString(ColumnNames.Codigoretencion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Compra As String
			Get
				If Me.IsColumnNull(ColumnNames.Compra) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Compra)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Compra)
				Else
					Me.Compra = MyBase.SetStringAsString(ColumnNames.Compra, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Retencionica As String
			Get
				If Me.IsColumnNull(ColumnNames.Retencionica) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Retencionica)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Retencionica)
				Else
					Me.Retencionica = MyBase.SetDecimalAsString(ColumnNames.Retencionica, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anticipoiva As String
			Get
				If Me.IsColumnNull(ColumnNames.Anticipoiva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Anticipoiva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anticipoiva)
				Else
					Me.Anticipoiva = MyBase.SetDecimalAsString(ColumnNames.Anticipoiva, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FECHACREACION As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLAVEUSUARIO As String
			Get
				If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' TRASLADO_PYG is an Integer column, so its text goes through the integer helpers, as for
		''' Espera and Anulado.
		''' </summary>
		Public Overridable Property s_TRASLADO_PYG As String
			Get
				If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETENCIONIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.RETENCIONIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETENCIONIVA)
				Else
					Me.RETENCIONIVA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_BASEIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.BASEIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.BASEIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BASEIVA)
				Else
					Me.BASEIVA = MyBase.SetDecimalAsString(ColumnNames.BASEIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUM_DOC_ESPERA As String
			Get
				If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last string property; each s_ property has a matching name in StringPropertyNames.
		''' </summary>
		Public Overridable Property s_ZONA As String
			Get
				If Me.IsColumnNull(ColumnNames.ZONA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first read and bound to Me. FlushData resets the field, so a clause reference
    ''' obtained before a flush is no longer the one this property returns.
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
	''' Nothing until Where is first read, and set back to Nothing by FlushData.
	''' </summary>
	Private _whereClause as WhereClause
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Lazy like Where. The aggregate clause is separate, so resetting one clause leaves the
    ''' other's parameters in the query.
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
	''' Nothing until Aggregate is first read, and set back to Nothing by FlushData.
	''' </summary>
	Private _aggregateClause as AggregateClause
#End Region	

	''' <summary>
	''' Returns a stored-procedure command that has not been run, carrying all 23 column parameters,
	''' each mapped to its source column. No connection or transaction is set here.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd as SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_dev_comp1_2000Insert]"
        
		' Create the parameters
		Me.CreateParameters(cmd)

		Return cmd
	
	End Function
	
	''' <summary>
	''' Uses the same full parameter set as insert, so the update procedure receives every column,
	''' Numero included, rather than only the changed ones.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd as SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_dev_comp1_2000Update]"

		' Create the parameters
		Me.CreateParameters(cmd)

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Only Numero is sent, so it is the sole value the delete procedure receives to find the row.
	''' It is bound to the row's Current version, like the parameters in CreateParameters.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd as SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_dev_comp1_2000Delete]"

		' A single parameter is built inline here instead of calling CreateParameters, so the
		' delete command does not carry the other 22 columns.
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' Each Parameters property returns a new SqlParameter, and that matters because an ADO.NET
	''' parameter can belong to only one command's collection. SourceColumn and SourceVersion let a
	''' data adapter copy each row's current values into the parameters when the command runs.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Parameters are matched by their @ names when a stored procedure is called, so the order
		' of these Add calls only fixes their position in the collection.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Retefuente)
		p.SourceColumn = ColumnNames.Retefuente
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Codigoretencion)
		p.SourceColumn = ColumnNames.Codigoretencion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Compra)
		p.SourceColumn = ColumnNames.Compra
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Retencionica)
		p.SourceColumn = ColumnNames.Retencionica
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anticipoiva)
		p.SourceColumn = ColumnNames.Anticipoiva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETENCIONIVA)
		p.SourceColumn = ColumnNames.RETENCIONIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BASEIVA)
		p.SourceColumn = ColumnNames.BASEIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		' ZONA closes the list, so each column in ColumnNames has exactly one parameter on insert
		' and update commands.
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current


	End Sub	

#Region "Parameters"
	''' <summary>
	''' Protected, so it is reachable only from this class and its subclasses. Every getter builds a
	''' new instance, so callers never share a parameter object. Char and VarChar entries carry
	''' their column width (Nit Char 20, Bodega Char 3), while Int, DateTime and Decimal entries
	''' pass size 0.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Numero is the key used by LoadByPrimaryKey and GetDeleteCommand, bound as a
				' fixed-length Char of size 12.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				Return New SqlParameter("@Factura", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Decimal created with size 0 and without precision or scale set on it. The same
				' definition is used for all eight decimal columns.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Retefuente As SqlParameter
			Get
				Return New SqlParameter("@Retefuente", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Codigoretencion As SqlParameter
			Get
				Return New SqlParameter("@Codigoretencion", SqlDbType.Char, 2)
			End Get
		End Property

		''' <summary>
		''' VarChar rather than Char, the same size as Numero and Factura.
		''' </summary>
		Public Shared ReadOnly Property Compra As SqlParameter
			Get
				Return New SqlParameter("@Compra", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Retencionica As SqlParameter
			Get
				Return New SqlParameter("@Retencionica", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anticipoiva As SqlParameter
			Get
				Return New SqlParameter("@Anticipoiva", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property

		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property RETENCIONIVA As SqlParameter
			Get
				Return New SqlParameter("@RETENCIONIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property BASEIVA As SqlParameter
			Get
				Return New SqlParameter("@BASEIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' The other VarChar entry; ZONA below returns to Char.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property


	End Class
#End Region	

#Region "ColumnNames"
	''' <summary>
	''' The constants are the database column names. They serve as keys into the row, as
	''' SourceColumn values and in where and aggregate parameters. The first sixteen are lower case
	''' and the last seven upper case, and that case carries into the lookups below.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Espera As String = "espera"
		Public Const Anulado As String = "anulado"
		Public Const Fecha As String = "fecha"
		Public Const Nit As String = "nit"
		Public Const Factura As String = "factura"
		Public Const Bodega As String = "bodega"
		Public Const Valor As String = "valor"
		Public Const Iva As String = "iva"
		Public Const Descuento As String = "descuento"
		Public Const Retefuente As String = "retefuente"
		Public Const Codigoretencion As String = "codigoretencion"
		Public Const Compra As String = "compra"
		Public Const Retencionica As String = "retencionica"
		Public Const Anticipoiva As String = "anticipoiva"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const RETENCIONIVA As String = "RETENCIONIVA"
		Public Const BASEIVA As String = "BASEIVA"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Maps a column name to its property name through a shared Hashtable built on the first
		''' call. A default Hashtable compares keys exactly, so ToPropertyName("retefuente") gives
		''' "Retefuente", while "RETEFUENTE" finds no entry and the function returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled once and not changed afterwards, so every later call is a single
			' lookup.
			If ht Is Nothing Then

				ht = new Hashtable

				ht(Numero) = _dev_comp1_2000.PropertyNames.Numero
				ht(Mes) = _dev_comp1_2000.PropertyNames.Mes
				ht(Espera) = _dev_comp1_2000.PropertyNames.Espera
				ht(Anulado) = _dev_comp1_2000.PropertyNames.Anulado
				ht(Fecha) = _dev_comp1_2000.PropertyNames.Fecha
				ht(Nit) = _dev_comp1_2000.PropertyNames.Nit
				ht(Factura) = _dev_comp1_2000.PropertyNames.Factura
				ht(Bodega) = _dev_comp1_2000.PropertyNames.Bodega
				ht(Valor) = _dev_comp1_2000.PropertyNames.Valor
				ht(Iva) = _dev_comp1_2000.PropertyNames.Iva
				ht(Descuento) = _dev_comp1_2000.PropertyNames.Descuento
				ht(Retefuente) = _dev_comp1_2000.PropertyNames.Retefuente
				ht(Codigoretencion) = _dev_comp1_2000.PropertyNames.Codigoretencion
				ht(Compra) = _dev_comp1_2000.PropertyNames.Compra
				ht(Retencionica) = _dev_comp1_2000.PropertyNames.Retencionica
				ht(Anticipoiva) = _dev_comp1_2000.PropertyNames.Anticipoiva
				ht(FECHACREACION) = _dev_comp1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _dev_comp1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _dev_comp1_2000.PropertyNames.TRASLADO_PYG
				ht(RETENCIONIVA) = _dev_comp1_2000.PropertyNames.RETENCIONIVA
				ht(BASEIVA) = _dev_comp1_2000.PropertyNames.BASEIVA
				ht(NUM_DOC_ESPERA) = _dev_comp1_2000.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _dev_comp1_2000.PropertyNames.ZONA

			End If

			' A missing key yields Nothing from the Hashtable, and CType passes it through as a
			' Nothing string rather than throwing.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared across all instances and built on demand by ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
#End Region	
	
#Region "PropertyNames"
	''' <summary>
	''' The property names of the typed properties. Only the first sixteen differ from ColumnNames,
	''' and only by the case of their first letter.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Espera As String = "Espera"
		Public Const Anulado As String = "Anulado"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Factura As String = "Factura"
		Public Const Bodega As String = "Bodega"
		Public Const Valor As String = "Valor"
		Public Const Iva As String = "Iva"
		Public Const Descuento As String = "Descuento"
		Public Const Retefuente As String = "Retefuente"
		Public Const Codigoretencion As String = "Codigoretencion"
		Public Const Compra As String = "Compra"
		Public Const Retencionica As String = "Retencionica"
		Public Const Anticipoiva As String = "Anticipoiva"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const RETENCIONIVA As String = "RETENCIONIVA"
		Public Const BASEIVA As String = "BASEIVA"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, with its own lazily built table. Example:
		''' ToColumnName("Valor") returns "valor", ToColumnName("BASEIVA") returns "BASEIVA", and an
		''' unknown or differently cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable

				ht(Numero) = _dev_comp1_2000.ColumnNames.Numero
				ht(Mes) = _dev_comp1_2000.ColumnNames.Mes
				ht(Espera) = _dev_comp1_2000.ColumnNames.Espera
				ht(Anulado) = _dev_comp1_2000.ColumnNames.Anulado
				ht(Fecha) = _dev_comp1_2000.ColumnNames.Fecha
				ht(Nit) = _dev_comp1_2000.ColumnNames.Nit
				ht(Factura) = _dev_comp1_2000.ColumnNames.Factura
				ht(Bodega) = _dev_comp1_2000.ColumnNames.Bodega
				ht(Valor) = _dev_comp1_2000.ColumnNames.Valor
				ht(Iva) = _dev_comp1_2000.ColumnNames.Iva
				ht(Descuento) = _dev_comp1_2000.ColumnNames.Descuento
				ht(Retefuente) = _dev_comp1_2000.ColumnNames.Retefuente
				ht(Codigoretencion) = _dev_comp1_2000.ColumnNames.Codigoretencion
				ht(Compra) = _dev_comp1_2000.ColumnNames.Compra
				ht(Retencionica) = _dev_comp1_2000.ColumnNames.Retencionica
				ht(Anticipoiva) = _dev_comp1_2000.ColumnNames.Anticipoiva
				ht(FECHACREACION) = _dev_comp1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _dev_comp1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _dev_comp1_2000.ColumnNames.TRASLADO_PYG
				ht(RETENCIONIVA) = _dev_comp1_2000.ColumnNames.RETENCIONIVA
				ht(BASEIVA) = _dev_comp1_2000.ColumnNames.BASEIVA
				ht(NUM_DOC_ESPERA) = _dev_comp1_2000.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _dev_comp1_2000.ColumnNames.ZONA

			End If

			' Lookup with the same exact-match rule as ToPropertyName; a name not in the table
			' comes back as Nothing.
			Return CType(ht(propertyName), String)

		End Function

		''' <summary>
		''' Separate from ColumnNames' table of the same name, since each nested class has its own
		''' shared field.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		
	End Class
#End Region	
	
#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties, each being the PropertyNames value prefixed with "s_"; no
	''' lookup function is provided for them.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Espera As String = "s_Espera"
		Public Const Anulado As String = "s_Anulado"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Factura As String = "s_Factura"
		Public Const Bodega As String = "s_Bodega"
		Public Const Valor As String = "s_Valor"
		Public Const Iva As String = "s_Iva"
		Public Const Descuento As String = "s_Descuento"
		Public Const Retefuente As String = "s_Retefuente"
		Public Const Codigoretencion As String = "s_Codigoretencion"
		Public Const Compra As String = "s_Compra"
		Public Const Retencionica As String = "s_Retencionica"
		Public Const Anticipoiva As String = "s_Anticipoiva"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const RETENCIONIVA As String = "s_RETENCIONIVA"
		Public Const BASEIVA As String = "s_BASEIVA"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"

	End Class
#End Region		
	
End Class
