' Maps the TBLSALIDASESPECIALES table onto a MyGeneration dOOdads SqlClientEntity, with typed and
' string-typed column properties, query helpers and stored-procedure commands. Column values pass
' through the base class's typed getters and setters, keyed by the ColumnNames constants. Filters
' and aggregates are built by reading properties on the lazily created Where and Aggregate
' objects; each read can register a parameter on the entity's Query, and FlushData or the reset
' methods undo that. Loading runs named stored procedures, while inserts, updates and deletes get
' SqlCommands whose parameters take their values from row columns through SourceColumn and
' SourceVersion. Name lookups between columns and properties use small hashtables that are filled
' on first use.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so it cannot be created directly; a derived class supplies the concrete
''' entity and can override the Overridable properties and LoadByPrimaryKey. The constructor only
''' sets the query source and mapping name, and everything else is reached through base-class
''' members such as Query, GetString, SetColumnNull and LoadFromSql.
''' </summary>
Public MustInherit Class _TBLSALIDASESPECIALES
	Inherits SqlClientEntity

	#Region "Standard Persistence"
	#Region "Where Clause"
    ''' <summary>
    ''' Query-building helper tied to one entity, reached through the entity's Where property. It
    ''' caches at most one WhereParameter per column, so repeated reads of the same property keep
    ''' changing a single condition instead of adding new ones.
    ''' </summary>
    Public Class WhereClause

		#Region "TearOff's"
		''' <summary>
		''' Uncached factory for where conditions. Every property read builds a new WhereParameter
		''' with the Equal operand and adds it to the entity's Query right away, so reading NUMERO
		''' twice registers two separate conditions on that column. That is the way to put more than
		''' one condition on a single column; the cached properties on WhereClause allow only one.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' Keeps the owning clause so the getters can reach its private _entity; a nested class
			''' may read its container's private fields.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					' Parameters.NUMERO returns a new SqlParameter on each call, so every
					' WhereParameter carries its own SqlParameter object and none is shared
					' between conditions.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, so merely reading this property
					' changes the query even if the caller never sets a value on the result. The
					' method name AddWhereParemeter is spelled the way the library spells it.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTADEBITO() As WhereParameter
				Get
					' The two account columns, CUENTADEBITO and CUENTACREDITO, use separate
					' parameter definitions and get separate conditions; both are VarChar with a
					' size of 20.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACREDITO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					' VALOR is a Decimal column, so the value later placed on this parameter
					' should be numeric for the condition to make sense on the server.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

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

			Public ReadOnly Property PLANPRODUCCION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PLANPRODUCCION, Parameters.PLANPRODUCCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PUESTOTRABAJO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PUESTOTRABAJO, Parameters.PUESTOTRABAJO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property IDORDENP() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.IDORDENP, Parameters.IDORDENP, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLIENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLIENTE, Parameters.CLIENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENDEDOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once in the constructor and never replaced, so every tear-off condition lands on
			''' the same entity's Query.
			''' </summary>
			Private _clause as WhereClause
		End Class

		#End Region	

		''' <summary>
		''' On first read, goes through TearOff, which registers a new condition, and caches it in
		''' _NUMERO_W. Later reads return that same object without registering again, so
		''' `Where.NUMERO.Value = "A"` followed by `Where.NUMERO.Value = "B"` leaves one condition
		''' holding "B". The cache stays filled until WhereClauseReset runs or FlushData drops this
		''' whole clause object.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As WhereParameter 
			Get
				If _MES_W Is Nothing Then
					_MES_W = TearOff.MES
				End If
				Return _MES_W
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

		''' <summary>
		''' Same caching as NUMERO. FECHA is a DateTime column, so one cached condition can test
		''' only one operand against it; a second test on the date needs TearOff.FECHA.
		''' </summary>
		Public ReadOnly Property FECHA() As WhereParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As WhereParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As WhereParameter 
			Get
				If _ESPERA_W Is Nothing Then
					_ESPERA_W = TearOff.ESPERA
				End If
				Return _ESPERA_W
			End Get
		End Property

		Public ReadOnly Property CUENTADEBITO() As WhereParameter 
			Get
				If _CUENTADEBITO_W Is Nothing Then
					_CUENTADEBITO_W = TearOff.CUENTADEBITO
				End If
				Return _CUENTADEBITO_W
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As WhereParameter 
			Get
				If _CUENTACREDITO_W Is Nothing Then
					_CUENTACREDITO_W = TearOff.CUENTACREDITO
				End If
				Return _CUENTACREDITO_W
			End Get
		End Property

		''' <summary>
		''' Cached like the others; because VALOR is numeric, the caller sets the operand on the
		''' returned parameter, and an Equal test on a Decimal matches only exact values.
		''' </summary>
		Public ReadOnly Property VALOR() As WhereParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
			End Get
		End Property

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

		Public ReadOnly Property PLANPRODUCCION() As WhereParameter 
			Get
				If _PLANPRODUCCION_W Is Nothing Then
					_PLANPRODUCCION_W = TearOff.PLANPRODUCCION
				End If
				Return _PLANPRODUCCION_W
			End Get
		End Property

		Public ReadOnly Property PUESTOTRABAJO() As WhereParameter 
			Get
				If _PUESTOTRABAJO_W Is Nothing Then
					_PUESTOTRABAJO_W = TearOff.PUESTOTRABAJO
				End If
				Return _PUESTOTRABAJO_W
			End Get
		End Property

		''' <summary>
		''' IDORDENP and NUM_DOC_ESPERA are stored as String on the entity, so conditions on them
		''' compare text even if the values look numeric.
		''' </summary>
		Public ReadOnly Property IDORDENP() As WhereParameter 
			Get
				If _IDORDENP_W Is Nothing Then
					_IDORDENP_W = TearOff.IDORDENP
				End If
				Return _IDORDENP_W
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

		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property CLIENTE() As WhereParameter 
			Get
				If _CLIENTE_W Is Nothing Then
					_CLIENTE_W = TearOff.CLIENTE
				End If
				Return _CLIENTE_W
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As WhereParameter 
			Get
				If _VENDEDOR_W Is Nothing Then
					_VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return _VENDEDOR_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As WhereParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means no cached condition exists for that column
		''' since creation or the last WhereClauseReset; a non-Nothing slot means the parameter is
		''' already in Query.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _MES_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _FECHA_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _ESPERA_W As WhereParameter = Nothing
		Private _CUENTADEBITO_W As WhereParameter = Nothing
		Private _CUENTACREDITO_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _PLANPRODUCCION_W As WhereParameter = Nothing
		Private _PUESTOTRABAJO_W As WhereParameter = Nothing
		Private _IDORDENP_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _CLIENTE_W As WhereParameter = Nothing
		Private _VENDEDOR_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing

		''' <summary>
		''' Both halves of the reset are needed. Clearing only the cache fields would leave the old
		''' conditions inside Query. Flushing only Query would leave cached objects that the
		''' properties would keep handing back without registering them again, so new values set on
		''' them would never reach the query.
		''' </summary>
		Public Sub WhereClauseReset()

		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_BODEGA_W = Nothing
		_ESPERA_W = Nothing
		_CUENTADEBITO_W = Nothing
		_CUENTACREDITO_W = Nothing
		_VALOR_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_PLANPRODUCCION_W = Nothing
		_PUESTOTRABAJO_W = Nothing
		_IDORDENP_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_CLIENTE_W = Nothing
		_VENDEDOR_W = Nothing
		_DOCUMENTO_W = Nothing
				' Runs after the cache is cleared, so the next property read starts from an empty
				' list of where parameters on the entity's Query.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity passed here is the one whose Query receives every parameter this clause and
		''' its tear-off create; the entity's Where property passes itself.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Built once per clause and reused. The tear-off object holds no per-column state, so
		''' sharing one instance does not make its conditions cached; only the WhereClause
		''' properties cache.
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
    ''' Backing reference for Query access. Both the cached properties and the tear-off go through
    ''' it, which keeps all conditions of one clause on one entity.
    ''' </summary>
    Private _entity As BusinessEntity
    Private _tearOff As TearOffWhereParameter
		End Class

	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Counterpart of WhereClause for aggregate columns, reached through the entity's Aggregate
    ''' property. Same structure: a tear-off that registers a new AggregateParameter on every read,
    ''' cached per-column properties, and a reset that clears the cache and flushes Query's
    ''' aggregate list.
    ''' </summary>
    Public Class AggregateClause

		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read creates and registers a new AggregateParameter without caching, so reading
		''' VALOR twice puts two aggregate entries for VALOR on the Query; that is the route for
		''' computing more than one aggregate over the same column.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				' Unlike the where version, no operand is given here; the AggregateParameter is
				' built only from the column name and a fresh SqlParameter, and anything else
				' about the aggregate is set by the caller on the returned object.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				' Registration is a side effect of reading the property, just as with where
				' conditions, so unused reads still add an aggregate to the query.
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property MES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FECHA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ESPERA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ESPERA, Parameters.ESPERA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CUENTADEBITO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				' VALOR and PLANPRODUCCION are the Decimal columns and ANULADO, ESPERA and
				' TRASLADO_PYG the Integer ones; the rest are text or dates, which matters when
				' choosing a numeric aggregate for a column.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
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

		Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PLANPRODUCCION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLANPRODUCCION, Parameters.PLANPRODUCCION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PUESTOTRABAJO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUESTOTRABAJO, Parameters.PUESTOTRABAJO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property IDORDENP() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IDORDENP, Parameters.IDORDENP)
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

		Public ReadOnly Property ZONA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CLIENTE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLIENTE, Parameters.CLIENTE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' Gives the tear-off access to the clause's private _entity, so its aggregates reach
			''' the same Query as the cached properties.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' First read registers through TearOff and caches the result; later reads reuse it, so
		''' configuring `Aggregate.NUMERO` twice changes one aggregate entry. The slot is cleared by
		''' AggregateClauseReset, and FlushData discards the whole clause.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As AggregateParameter 
			Get
				If _MES_W Is Nothing Then
					_MES_W = TearOff.MES
				End If
				Return _MES_W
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

		Public ReadOnly Property FECHA() As AggregateParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As AggregateParameter 
			Get
				If _ESPERA_W Is Nothing Then
					_ESPERA_W = TearOff.ESPERA
				End If
				Return _ESPERA_W
			End Get
		End Property

		Public ReadOnly Property CUENTADEBITO() As AggregateParameter 
			Get
				If _CUENTADEBITO_W Is Nothing Then
					_CUENTADEBITO_W = TearOff.CUENTADEBITO
				End If
				Return _CUENTADEBITO_W
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As AggregateParameter 
			Get
				If _CUENTACREDITO_W Is Nothing Then
					_CUENTACREDITO_W = TearOff.CUENTACREDITO
				End If
				Return _CUENTACREDITO_W
			End Get
		End Property

		''' <summary>
		''' Cached like the others; one cached aggregate per column, with further aggregates on
		''' VALOR available only through TearOff.VALOR.
		''' </summary>
		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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

		Public ReadOnly Property PLANPRODUCCION() As AggregateParameter 
			Get
				If _PLANPRODUCCION_W Is Nothing Then
					_PLANPRODUCCION_W = TearOff.PLANPRODUCCION
				End If
				Return _PLANPRODUCCION_W
			End Get
		End Property

		Public ReadOnly Property PUESTOTRABAJO() As AggregateParameter 
			Get
				If _PUESTOTRABAJO_W Is Nothing Then
					_PUESTOTRABAJO_W = TearOff.PUESTOTRABAJO
				End If
				Return _PUESTOTRABAJO_W
			End Get
		End Property

		Public ReadOnly Property IDORDENP() As AggregateParameter 
			Get
				If _IDORDENP_W Is Nothing Then
					_IDORDENP_W = TearOff.IDORDENP
				End If
				Return _IDORDENP_W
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

		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property CLIENTE() As AggregateParameter 
			Get
				If _CLIENTE_W Is Nothing Then
					_CLIENTE_W = TearOff.CLIENTE
				End If
				Return _CLIENTE_W
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As AggregateParameter 
			Get
				If _VENDEDOR_W Is Nothing Then
					_VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return _VENDEDOR_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
			End Get
		End Property

		''' <summary>
		''' Cache slots for the aggregate properties; Nothing means the column has no cached
		''' aggregate since creation or the last AggregateClauseReset.
		''' </summary>
		Private _NUMERO_W As AggregateParameter = Nothing
		Private _MES_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _FECHA_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _ESPERA_W As AggregateParameter = Nothing
		Private _CUENTADEBITO_W As AggregateParameter = Nothing
		Private _CUENTACREDITO_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _PLANPRODUCCION_W As AggregateParameter = Nothing
		Private _PUESTOTRABAJO_W As AggregateParameter = Nothing
		Private _IDORDENP_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _CLIENTE_W As AggregateParameter = Nothing
		Private _VENDEDOR_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cached aggregate and then flushes Query's aggregate list. As with where
		''' conditions, doing only one of the two steps would leave Query and the cache out of step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_BODEGA_W = Nothing
		_ESPERA_W = Nothing
		_CUENTADEBITO_W = Nothing
		_CUENTACREDITO_W = Nothing
		_VALOR_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_PLANPRODUCCION_W = Nothing
		_PUESTOTRABAJO_W = Nothing
		_IDORDENP_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_CLIENTE_W = Nothing
		_VENDEDOR_W = Nothing
		_DOCUMENTO_W = Nothing
				' Flush comes last so that no cached reference survives to a list it is no longer
				' part of.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' The entity given here is the target of every aggregate this clause or its tear-off
		''' registers.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' One shared tear-off per clause; sharing it does not cache anything, since its getters
		''' keep no state between reads.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class

	#End Region	
		
	''' <summary>
	''' Both the query source and the mapping name are set to the table name; dynamic queries and
	''' the table mapping therefore both refer to TBLSALIDASESPECIALES.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "TBLSALIDASESPECIALES"
		Me.MappingName = "TBLSALIDASESPECIALES"
	End Sub

	'=================================================================
	'  	Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		' Only delegates to the base class; it is here as an Overridable hook, so a derived class
		' can fill in defaults for new rows after the base call.
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops both clause objects so that the next access to Where or Aggregate builds new ones with
	''' empty caches. The order matters little for this class, but the base call runs last so
	''' base-class cleanup sees the clauses already released.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
		
	#End Region	
	
	#Region "Where Clause"
    ''' <summary>
    ''' Created on first access and then reused until FlushData sets it back to Nothing, so all
    ''' Where reads between flushes share one cache of conditions.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If Me._whereClause Is Nothing Then
                Me._whereClause = New WhereClause(Me)
            End If
	
            Return Me._whereClause
        End Get
    End Property
	
	#End Region	
	
	#Region "Aggregate Clause"
    ''' <summary>
    ''' Lazily created like Where and reset by FlushData; every aggregate read between flushes goes
    ''' through one AggregateClause.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If Me._aggregateClause Is Nothing Then
                Me._aggregateClause = New AggregateClause(Me)
            End If
	
            Return Me._aggregateClause
        End Get
    End Property
	
	#End Region	
    
	''' <summary>
	''' Nothing until first use; FlushData returns both fields to Nothing.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing
	
	#Region "Persistence Overrides"
	''' <summary>
	''' Passes Nothing for the parameter list because the load-all procedure takes no arguments. The
	''' procedure name is SchemaStoredProcedure followed by proc_TBLSALIDASESPECIALESLoadAll,
	''' wrapped as a whole in square brackets, and the Boolean comes straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
		Dim parameters As ListDictionary = Nothing
		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLSALIDASESPECIALESLoadAll]", parameters, CommandType.StoredProcedure)
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As String) As Boolean
		Dim parameters As ListDictionary = New ListDictionary()
		' The ListDictionary key is a freshly built SqlParameter that carries the name, type and
		' size, and the dictionary value is the key value itself; LoadFromSql receives both
		' together.
		parameters.Add(_TBLSALIDASESPECIALES.Parameters.NUMERO, NUMERO)
		
		' The procedure name is built the same way as in LoadAll, with the schema prefix inside
		' the brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLSALIDASESPECIALESLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
	End Function

	
	#End Region		
	
	#Region "Properties"
	''' <summary>
	''' Reads and writes the NUMERO column of the current row through the base class's string
	''' accessor. To test for or store a database null, use s_NUMERO, which turns null into an empty
	''' string and back.
	''' </summary>
	Public Overridable Property NUMERO As String
		Get
			Return MyBase.GetString(ColumnNames.NUMERO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.NUMERO, Value)
		End Set
	End Property

	Public Overridable Property MES As String
		Get
			Return MyBase.GetString(ColumnNames.MES)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.MES, Value)
		End Set
	End Property

	''' <summary>
	''' Integer column read through GetInteger; use s_ANULADO to find or set a null, since the
	''' Integer type cannot hold one.
	''' </summary>
	Public Overridable Property ANULADO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ANULADO)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.ANULADO, Value)
		End Set
	End Property

	''' <summary>
	''' DateTime column; a null date cannot be represented by this property, so null handling goes
	''' through s_FECHA.
	''' </summary>
	Public Overridable Property FECHA As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHA)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.FECHA, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONES As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	Public Overridable Property BODEGA As String
		Get
			Return MyBase.GetString(ColumnNames.BODEGA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.BODEGA, Value)
		End Set
	End Property

	Public Overridable Property ESPERA As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ESPERA)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.ESPERA, Value)
		End Set
	End Property

	Public Overridable Property CUENTADEBITO As String
		Get
			Return MyBase.GetString(ColumnNames.CUENTADEBITO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CUENTADEBITO, Value)
		End Set
	End Property

	Public Overridable Property CUENTACREDITO As String
		Get
			Return MyBase.GetString(ColumnNames.CUENTACREDITO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CUENTACREDITO, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column read and written through the base class's decimal accessors; s_VALOR is the
	''' null-aware string form.
	''' </summary>
	Public Overridable Property VALOR As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.VALOR)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.VALOR, Value)
		End Set
	End Property

	''' <summary>
	''' Second DateTime column, handled exactly like FECHA through GetDateTime and SetDateTime.
	''' </summary>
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

	''' <summary>
	''' Integer column like ANULADO and ESPERA, with s_TRASLADO_PYG as its null-aware twin.
	''' </summary>
	Public Overridable Property TRASLADO_PYG As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column like VALOR, with s_PLANPRODUCCION as its string form.
	''' </summary>
	Public Overridable Property PLANPRODUCCION As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PLANPRODUCCION)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PLANPRODUCCION, Value)
		End Set
	End Property

	Public Overridable Property PUESTOTRABAJO As String
		Get
			Return MyBase.GetString(ColumnNames.PUESTOTRABAJO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.PUESTOTRABAJO, Value)
		End Set
	End Property

	Public Overridable Property IDORDENP As String
		Get
			Return MyBase.GetString(ColumnNames.IDORDENP)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.IDORDENP, Value)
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

	Public Overridable Property ZONA As String
		Get
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	Public Overridable Property CLIENTE As String
		Get
			Return MyBase.GetString(ColumnNames.CLIENTE)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CLIENTE, Value)
		End Set
	End Property

	Public Overridable Property VENDEDOR As String
		Get
			Return MyBase.GetString(ColumnNames.VENDEDOR)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.VENDEDOR, Value)
		End Set
	End Property

	''' <summary>
	''' Last of the 21 typed properties; each one pairs with an s_ property, a Parameters entry and
	''' a ColumnNames constant of the same name, and all four must change together when a column is
	''' added.
	''' </summary>
	Public Overridable Property DOCUMENTO As String
		Get
			Return MyBase.GetString(ColumnNames.DOCUMENTO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.DOCUMENTO, Value)
		End Set
	End Property


	#End Region  	

	#Region "String Properties"


	''' <summary>
	''' String view of the column that also carries null. The getter returns an empty string for a
	''' database null and otherwise the base class's string form. The setter stores a database null
	''' for an empty string. Because VB compares a Nothing string as equal to String.Empty,
	''' assigning Nothing also stores null.
	''' </summary>
	Public Overridable Property s_NUMERO As String
		Get
			If Me.IsColumnNull(ColumnNames.NUMERO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NUMERO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.NUMERO)
			Else
				' For non-empty input, the base class's SetStringAsString result is assigned
				' through the typed NUMERO property, so any override of NUMERO in a derived class
				' still runs on string assignments.
				Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_MES As String
		Get
			If Me.IsColumnNull(ColumnNames.MES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.MES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.MES)
			Else
				Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Integer variant of the pattern. For example, `s_ANULADO = ""` stores a database null, while
	''' `s_ANULADO = "1"` passes "1" to SetIntegerAsString and assigns its result through the
	''' ANULADO property; reading back a null column gives "".
	''' </summary>
	Public Overridable Property s_ANULADO As String
		Get
			If Me.IsColumnNull(ColumnNames.ANULADO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ANULADO)
			Else
				Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' DateTime variant. The text form for reading and the parsing for writing both come from the
	''' base class's GetDateTimeAsString and SetDateTimeAsString, so the expected date format is
	''' whatever those methods use.
	''' </summary>
	Public Overridable Property s_FECHA As String
		Get
			If Me.IsColumnNull(ColumnNames.FECHA) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.FECHA)
			Else
				' Non-empty text goes through the base conversion and then through the FECHA
				' property, so a value that fails to parse fails there instead of being stored as
				' null.
				Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONES As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_BODEGA As String
		Get
			If Me.IsColumnNull(ColumnNames.BODEGA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.BODEGA)
			Else
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same integer conversion as s_ANULADO; only an empty string or Nothing maps to null, so text
	''' such as "0" is stored as the integer zero.
	''' </summary>
	Public Overridable Property s_ESPERA As String
		Get
			If Me.IsColumnNull(ColumnNames.ESPERA) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ESPERA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ESPERA)
			Else
				Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CUENTADEBITO As String
		Get
			If Me.IsColumnNull(ColumnNames.CUENTADEBITO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CUENTADEBITO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.CUENTADEBITO)
			Else
				Me.CUENTADEBITO = MyBase.SetStringAsString(ColumnNames.CUENTADEBITO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CUENTACREDITO As String
		Get
			If Me.IsColumnNull(ColumnNames.CUENTACREDITO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CUENTACREDITO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.CUENTACREDITO)
			Else
				Me.CUENTACREDITO = MyBase.SetStringAsString(ColumnNames.CUENTACREDITO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal variant. Empty text stores null; other text is converted by SetDecimalAsString and
	''' assigned through VALOR, so "0" and "" give different results: zero versus null.
	''' </summary>
	Public Overridable Property s_VALOR As String
		Get
			If Me.IsColumnNull(ColumnNames.VALOR) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VALOR)
			Else
				Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same DateTime pattern as s_FECHA, for the FECHACREACION column.
	''' </summary>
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

	''' <summary>
	''' Decimal variant for PLANPRODUCCION, following the same empty-to-null rule as s_VALOR.
	''' </summary>
	Public Overridable Property s_PLANPRODUCCION As String
		Get
			If Me.IsColumnNull(ColumnNames.PLANPRODUCCION) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PLANPRODUCCION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PLANPRODUCCION)
			Else
				Me.PLANPRODUCCION = MyBase.SetDecimalAsString(ColumnNames.PLANPRODUCCION, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PUESTOTRABAJO As String
		Get
			If Me.IsColumnNull(ColumnNames.PUESTOTRABAJO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PUESTOTRABAJO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PUESTOTRABAJO)
			Else
				Me.PUESTOTRABAJO = MyBase.SetStringAsString(ColumnNames.PUESTOTRABAJO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_IDORDENP As String
		Get
			If Me.IsColumnNull(ColumnNames.IDORDENP) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.IDORDENP)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.IDORDENP)
			Else
				Me.IDORDENP = MyBase.SetStringAsString(ColumnNames.IDORDENP, Value)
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

	Public Overridable Property s_CLIENTE As String
		Get
			If Me.IsColumnNull(ColumnNames.CLIENTE) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CLIENTE)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.CLIENTE)
			Else
				Me.CLIENTE = MyBase.SetStringAsString(ColumnNames.CLIENTE, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_VENDEDOR As String
		Get
			If Me.IsColumnNull(ColumnNames.VENDEDOR) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.VENDEDOR)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VENDEDOR)
			Else
				Me.VENDEDOR = MyBase.SetStringAsString(ColumnNames.VENDEDOR, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Last string property; like the others, an empty string and a database null are
	''' indistinguishable when read, since both come back as String.Empty.
	''' </summary>
	Public Overridable Property s_DOCUMENTO As String
		Get
			If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.DOCUMENTO)
			Else
				Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
			End If
		End Set
	End Property


	#End Region  	
	
	#Region "Protected Overrides"
	''' <summary>
	''' Builds the insert command without a connection or transaction; the base class supplies those
	''' when it runs the command. Parameters get their values from each row's current column values
	''' through SourceColumn and SourceVersion, so the command suits data-adapter style updates.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLSALIDASESPECIALESInsert]"
	
		' Insert and update share one parameter list, so the insert procedure must accept all 21
		' parameters, including NUMERO.
		CreateParameters(cmd)
		
		Return cmd 

	End Function
	
	''' <summary>
	''' Uses the same full parameter set as the insert, sending the current value of every column,
	''' including the NUMERO key. The update procedure therefore identifies the row by the NUMERO
	''' value it receives.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLSALIDASESPECIALESUpdate]"
		
		CreateParameters(cmd) 
		
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLSALIDASESPECIALESDelete]"
		
		Dim p As SqlParameter
		' Parameters.NUMERO returns a new SqlParameter each call; an ADO.NET parameter can sit in
		' only one command's collection, so building a fresh one here keeps commands from
		' clashing.
		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

  
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, 21 in all, each bound to its column by SourceColumn and
	''' reading the Current row version. With CommandType.StoredProcedure, SqlClient passes
	''' parameters by name, so the @ names in Parameters must match the procedure's parameter names.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		' Current version means the value as edited in the row is sent, not the value first
		' loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.FECHA)
		p.SourceColumn = ColumnNames.FECHA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.CUENTADEBITO)
		p.SourceColumn = ColumnNames.CUENTADEBITO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.CUENTACREDITO)
		p.SourceColumn = ColumnNames.CUENTACREDITO
		p.SourceVersion = DataRowVersion.Current

		' Decimal parameters are created without precision or scale here, so the value is sent as
		' it stands in the row.
		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.PLANPRODUCCION)
		p.SourceColumn = ColumnNames.PLANPRODUCCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.PUESTOTRABAJO)
		p.SourceColumn = ColumnNames.PUESTOTRABAJO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.IDORDENP)
		p.SourceColumn = ColumnNames.IDORDENP
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.CLIENTE)
		p.SourceColumn = ColumnNames.CLIENTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.VENDEDOR)
		p.SourceColumn = ColumnNames.VENDEDOR
		p.SourceVersion = DataRowVersion.Current

		' The list ends with DOCUMENTO; a new column needs its own three lines here, or insert and
		' update will never send it.
		p = cmd.Parameters.Add(_TBLSALIDASESPECIALES.Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current


	End Sub
	#End Region	
	
	#Region "Parameters"		
    ''' <summary>
    ''' Factory for the SQL parameters, with name, SqlDbType and size matching the table's columns.
    ''' Each getter returns a new SqlParameter, so where conditions, aggregates, load calls and
    ''' commands never share one parameter object. Protected, so only this class and derived classes
    ''' reach it.
    ''' </summary>
    Protected class Parameters 
		
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' The key parameter: VarChar with a size of 12, shared by LoadByPrimaryKey, the
				' delete command and the insert and update lists.
				Return New SqlParameter("@NUMERO", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property MES As SqlParameter
			Get
				' Char with a size of 6 is fixed-length, so shorter values of MES are padded to 6
				' characters on the server.
				Return New SqlParameter("@MES", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				' Size 0 for Int, DateTime and Decimal parameters, because these types have a
				' fixed size that the size argument does not control.
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 80)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				' BODEGA and ZONA are both Char with a size of 3, fixed-length text.
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CUENTADEBITO As SqlParameter
			Get
				Return New SqlParameter("@CUENTADEBITO", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property CUENTACREDITO As SqlParameter
			Get
				Return New SqlParameter("@CUENTACREDITO", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' CLAVEUSUARIO is Char with a size of 8, so it is padded on the server like the
				' other Char parameters.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property

		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PLANPRODUCCION As SqlParameter
			Get
				Return New SqlParameter("@PLANPRODUCCION", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PUESTOTRABAJO As SqlParameter
			Get
				Return New SqlParameter("@PUESTOTRABAJO", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property IDORDENP As SqlParameter
			Get
				' IDORDENP is Char with a size of 10, while NUM_DOC_ESPERA is VarChar with a size
				' of 12; the mix of Char and VarChar decides whether stored values come back
				' padded.
				Return New SqlParameter("@IDORDENP", SqlDbType.Char, 10)
			End Get
		End Property

		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property CLIENTE As SqlParameter
			Get
				Return New SqlParameter("@CLIENTE", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property VENDEDOR As SqlParameter
			Get
				' VENDEDOR is VarChar with a size of 4.
				Return New SqlParameter("@VENDEDOR", SqlDbType.VarChar, 4)
			End Get
		End Property

		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				' DOCUMENTO is Char with a size of 12, unlike NUMERO, which is VarChar with the
				' same size.
				Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names used as keys by every typed and string property, by the SourceColumn
	''' of each command parameter and by the where and aggregate parameters. They are Const, so
	''' their values are compiled into any code that uses them.
	''' </summary>
	Public class ColumnNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const CUENTADEBITO As String = "CUENTADEBITO"
		Public Const CUENTACREDITO As String = "CUENTACREDITO"
		Public Const VALOR As String = "VALOR"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const PLANPRODUCCION As String = "PLANPRODUCCION"
		Public Const PUESTOTRABAJO As String = "PUESTOTRABAJO"
		Public Const IDORDENP As String = "IDORDENP"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const CLIENTE As String = "CLIENTE"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' Lazily fills a shared Hashtable on first call, then looks up the name. Hashtable keys
		''' compare case-sensitively, so ToPropertyName("VALOR") returns "VALOR", while "valor" or
		''' any unknown name finds no entry and returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(NUMERO) = _TBLSALIDASESPECIALES.PropertyNames.NUMERO
				ht(MES) = _TBLSALIDASESPECIALES.PropertyNames.MES
				ht(ANULADO) = _TBLSALIDASESPECIALES.PropertyNames.ANULADO
				ht(FECHA) = _TBLSALIDASESPECIALES.PropertyNames.FECHA
				ht(OBSERVACIONES) = _TBLSALIDASESPECIALES.PropertyNames.OBSERVACIONES
				ht(BODEGA) = _TBLSALIDASESPECIALES.PropertyNames.BODEGA
				ht(ESPERA) = _TBLSALIDASESPECIALES.PropertyNames.ESPERA
				ht(CUENTADEBITO) = _TBLSALIDASESPECIALES.PropertyNames.CUENTADEBITO
				ht(CUENTACREDITO) = _TBLSALIDASESPECIALES.PropertyNames.CUENTACREDITO
				ht(VALOR) = _TBLSALIDASESPECIALES.PropertyNames.VALOR
				ht(FECHACREACION) = _TBLSALIDASESPECIALES.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLSALIDASESPECIALES.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _TBLSALIDASESPECIALES.PropertyNames.TRASLADO_PYG
				ht(PLANPRODUCCION) = _TBLSALIDASESPECIALES.PropertyNames.PLANPRODUCCION
				ht(PUESTOTRABAJO) = _TBLSALIDASESPECIALES.PropertyNames.PUESTOTRABAJO
				ht(IDORDENP) = _TBLSALIDASESPECIALES.PropertyNames.IDORDENP
				ht(NUM_DOC_ESPERA) = _TBLSALIDASESPECIALES.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLSALIDASESPECIALES.PropertyNames.ZONA
				ht(CLIENTE) = _TBLSALIDASESPECIALES.PropertyNames.CLIENTE
				ht(VENDEDOR) = _TBLSALIDASESPECIALES.PropertyNames.VENDEDOR
				ht(DOCUMENTO) = _TBLSALIDASESPECIALES.PropertyNames.DOCUMENTO

			End If
			
			' A missing key yields Nothing from the Hashtable, and CType turns that into a Nothing
			' string instead of throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by every instance and separate from the table inside PropertyNames. It is built
		''' once and then only read.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		
	End Class
	
    ''' <summary>
    ''' Property names for the typed properties; in this class they equal the column names, so the
    ''' two lookup tables map each name to itself.
    ''' </summary>
    Public class PropertyNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const CUENTADEBITO As String = "CUENTADEBITO"
		Public Const CUENTACREDITO As String = "CUENTACREDITO"
		Public Const VALOR As String = "VALOR"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const PLANPRODUCCION As String = "PLANPRODUCCION"
		Public Const PUESTOTRABAJO As String = "PUESTOTRABAJO"
		Public Const IDORDENP As String = "IDORDENP"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const CLIENTE As String = "CLIENTE"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' Reverse lookup of ToPropertyName, with its own lazily built shared Hashtable. Unknown or
		''' differently cased names return Nothing, and a new column must be added to both tables to
		''' stay reachable both ways.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(NUMERO) = _TBLSALIDASESPECIALES.ColumnNames.NUMERO
				ht(MES) = _TBLSALIDASESPECIALES.ColumnNames.MES
				ht(ANULADO) = _TBLSALIDASESPECIALES.ColumnNames.ANULADO
				ht(FECHA) = _TBLSALIDASESPECIALES.ColumnNames.FECHA
				ht(OBSERVACIONES) = _TBLSALIDASESPECIALES.ColumnNames.OBSERVACIONES
				ht(BODEGA) = _TBLSALIDASESPECIALES.ColumnNames.BODEGA
				ht(ESPERA) = _TBLSALIDASESPECIALES.ColumnNames.ESPERA
				ht(CUENTADEBITO) = _TBLSALIDASESPECIALES.ColumnNames.CUENTADEBITO
				ht(CUENTACREDITO) = _TBLSALIDASESPECIALES.ColumnNames.CUENTACREDITO
				ht(VALOR) = _TBLSALIDASESPECIALES.ColumnNames.VALOR
				ht(FECHACREACION) = _TBLSALIDASESPECIALES.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLSALIDASESPECIALES.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _TBLSALIDASESPECIALES.ColumnNames.TRASLADO_PYG
				ht(PLANPRODUCCION) = _TBLSALIDASESPECIALES.ColumnNames.PLANPRODUCCION
				ht(PUESTOTRABAJO) = _TBLSALIDASESPECIALES.ColumnNames.PUESTOTRABAJO
				ht(IDORDENP) = _TBLSALIDASESPECIALES.ColumnNames.IDORDENP
				ht(NUM_DOC_ESPERA) = _TBLSALIDASESPECIALES.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLSALIDASESPECIALES.ColumnNames.ZONA
				ht(CLIENTE) = _TBLSALIDASESPECIALES.ColumnNames.CLIENTE
				ht(VENDEDOR) = _TBLSALIDASESPECIALES.ColumnNames.VENDEDOR
				ht(DOCUMENTO) = _TBLSALIDASESPECIALES.ColumnNames.DOCUMENTO

			End If
			
			' Same Nothing-on-miss behaviour as ToPropertyName.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate shared table for the property-to-column direction, filled on the first call to
		''' ToColumnName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		
	End Class

    ''' <summary>
    ''' Names of the s_ string properties, each the typed property's name with an "s_" prefix. There
    ''' is no lookup method here, so the mapping exists only as these constants.
    ''' </summary>
    Public class StringPropertyNames
		
		Public Const NUMERO As String = "s_NUMERO"
		Public Const MES As String = "s_MES"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const FECHA As String = "s_FECHA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const CUENTADEBITO As String = "s_CUENTADEBITO"
		Public Const CUENTACREDITO As String = "s_CUENTACREDITO"
		Public Const VALOR As String = "s_VALOR"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const PLANPRODUCCION As String = "s_PLANPRODUCCION"
		Public Const PUESTOTRABAJO As String = "s_PUESTOTRABAJO"
		Public Const IDORDENP As String = "s_IDORDENP"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const CLIENTE As String = "s_CLIENTE"
		Public Const VENDEDOR As String = "s_VENDEDOR"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"

	End Class
	#End Region	
	
End Class
