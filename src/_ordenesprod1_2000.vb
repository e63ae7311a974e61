' Maps the ordenesprod1_2000 table onto a MyGeneration dOOdads SqlClientEntity. Typed and
' string-form properties read and write the current row's columns, and stored procedures load rows
' by key or all at once. Insert, update and delete commands are built from the same column list.
' The Where and Aggregate builders each hold a reference back to this entity and push
' WhereParameter or AggregateParameter objects into its Query. Nested name classes keep column,
' property and string-property names in step, Parameters supplies a fresh SqlParameter per column,
' and FlushData drops both builders so the next access starts new ones.
#Region "Namespaces"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Base entity for the table; being MustInherit it is used only through a subclass. Every column
''' property is Overridable. Each s_ string setter assigns through Me.&lt;column&gt; instead of
''' writing the column directly, so an override of a typed property also sees values set through its
''' string twin. Renaming a column means editing ColumnNames, PropertyNames, StringPropertyNames,
''' Parameters, both builders and CreateParameters together.
''' </summary>
Public MustInherit Class _ordenesprod1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Points the base entity at the table name for both its query source and its mapping. Nothing
	''' else is set up here: the Where and Aggregate builders and the shared name lookup tables are
	''' all created lazily on first use.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ordenesprod1_2000"
		Me.MappingName = "ordenesprod1_2000"
	End Sub

#Region "Where Clause"
	''' <summary>
	''' Builds WHERE conditions for this entity and offers two paths per column. The property on
	''' this class hands back one cached WhereParameter per column for the life of the clause. The
	''' same-named property on TearOff registers a brand-new parameter on every read. Use the cached
	''' form for a single condition per column, and the tear-off form when one column needs several,
	''' such as a lower and an upper bound.
	''' </summary>
	Public Class WhereClause

		''' <summary>
		''' Keeps the owning entity so that both the cached properties and the tear-off getters can
		''' reach its Query; the entity passed is the one whose Where property created this clause.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Creates the tear-off helper on first read and reuses it afterwards. The helper holds no
		''' per-column state, so one instance per clause serves every read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Each getter builds a WhereParameter from the column's name constant and a fresh
		''' SqlParameter from Parameters, adds it to the entity's Query and returns it for the
		''' caller to configure. Nothing is cached, so two reads of Fecha register two separate
		''' conditions on fecha, for example one for the start and one for the end of a date range.
		''' </summary>
		Public Class TearOffWhereParameter

			''' <summary>
			''' Stores the parent clause. The getters reach the entity through the clause's private
			''' _entity field, which is visible here because this class is nested inside
			''' WhereClause.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Pairs the lower-case column name numero with the @Numero Char(12) parameter.
					' The WhereParameter is added to the query before the caller has touched it,
					' so any value or operator is set on an object that is already registered.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					' Fecha maps to a DateTime parameter. Reading this getter twice is the way to
					' put two conditions on the same date column, because the cached Fecha
					' property on WhereClause would return the first object again.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Despacho() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Despacho, Parameters.Despacho)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Vendedor() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Iva() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DEPARTAMENTO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DEPARTAMENTO, Parameters.DEPARTAMENTO)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FORMAPAG() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FORMAPAG, Parameters.FORMAPAG)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property SITIOENT() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.SITIOENT, Parameters.SITIOENT)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property TASACAMBIO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONDOS() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONDOS, Parameters.OBSERVACIONDOS)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONTRES() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONTRES, Parameters.OBSERVACIONTRES)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONCUAT() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONCUAT, Parameters.OBSERVACIONCUAT)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONE() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONE, Parameters.OBSERVACIONE)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property TERMINADA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.TERMINADA, Parameters.TERMINADA)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FACTURADA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FACTURADA, Parameters.FACTURADA)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			''' <summary>
			''' Back-reference to the WhereClause that created this helper; set once in the
			''' constructor and never changed.
			''' </summary>
			Private _clause As WhereClause
		End Class
#End Region

		''' <summary>
		''' On the first read this delegates to TearOff.Numero, which registers a new
		''' WhereParameter, and caches the result. Every later read returns that same object and
		''' adds nothing to the query. Example: setting a value through Where.Numero and then
		''' reading Where.Numero again touches one parameter, not two.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter
			Get
				If Me._Numero_W Is Nothing Then
					Me._Numero_W = TearOff.Numero
				End If
				Return Me._Numero_W
			End Get
		End Property

		Public ReadOnly Property Mes() As WhereParameter
			Get
				If Me._Mes_W Is Nothing Then
					Me._Mes_W = TearOff.Mes
				End If
				Return Me._Mes_W
			End Get
		End Property

		''' <summary>
		''' Mixing paths is allowed: Where.Fecha gives one cached condition, and each extra read of
		''' Where.TearOff.Fecha adds another condition on the same column alongside it.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter
			Get
				If Me._Fecha_W Is Nothing Then
					Me._Fecha_W = TearOff.Fecha
				End If
				Return Me._Fecha_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As WhereParameter
			Get
				If Me._Anulado_W Is Nothing Then
					Me._Anulado_W = TearOff.Anulado
				End If
				Return Me._Anulado_W
			End Get
		End Property

		Public ReadOnly Property Espera() As WhereParameter
			Get
				If Me._Espera_W Is Nothing Then
					Me._Espera_W = TearOff.Espera
				End If
				Return Me._Espera_W
			End Get
		End Property

		Public ReadOnly Property Despacho() As WhereParameter
			Get
				If Me._Despacho_W Is Nothing Then
					Me._Despacho_W = TearOff.Despacho
				End If
				Return Me._Despacho_W
			End Get
		End Property

		Public ReadOnly Property Nit() As WhereParameter
			Get
				If Me._Nit_W Is Nothing Then
					Me._Nit_W = TearOff.Nit
				End If
				Return Me._Nit_W
			End Get
		End Property

		Public ReadOnly Property Vendedor() As WhereParameter
			Get
				If Me._Vendedor_W Is Nothing Then
					Me._Vendedor_W = TearOff.Vendedor
				End If
				Return Me._Vendedor_W
			End Get
		End Property

		Public ReadOnly Property Iva() As WhereParameter
			Get
				If Me._Iva_W Is Nothing Then
					Me._Iva_W = TearOff.Iva
				End If
				Return Me._Iva_W
			End Get
		End Property

		Public ReadOnly Property Valor() As WhereParameter
			Get
				If Me._Valor_W Is Nothing Then
					Me._Valor_W = TearOff.Valor
				End If
				Return Me._Valor_W
			End Get
		End Property

		Public ReadOnly Property Descuento() As WhereParameter
			Get
				If Me._Descuento_W Is Nothing Then
					Me._Descuento_W = TearOff.Descuento
				End If
				Return Me._Descuento_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As WhereParameter
			Get
				If Me._FECHACREACION_W Is Nothing Then
					Me._FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return Me._FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
			Get
				If Me._CLAVEUSUARIO_W Is Nothing Then
					Me._CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return Me._CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property DEPARTAMENTO() As WhereParameter
			Get
				If Me._DEPARTAMENTO_W Is Nothing Then
					Me._DEPARTAMENTO_W = TearOff.DEPARTAMENTO
				End If
				Return Me._DEPARTAMENTO_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As WhereParameter
			Get
				If Me._OBSERVACIONES_W Is Nothing Then
					Me._OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return Me._OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As WhereParameter
			Get
				If Me._DOCUMENTO_W Is Nothing Then
					Me._DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return Me._DOCUMENTO_W
			End Get
		End Property

		Public ReadOnly Property FORMAPAG() As WhereParameter
			Get
				If Me._FORMAPAG_W Is Nothing Then
					Me._FORMAPAG_W = TearOff.FORMAPAG
				End If
				Return Me._FORMAPAG_W
			End Get
		End Property

		Public ReadOnly Property SITIOENT() As WhereParameter
			Get
				If Me._SITIOENT_W Is Nothing Then
					Me._SITIOENT_W = TearOff.SITIOENT
				End If
				Return Me._SITIOENT_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As WhereParameter
			Get
				If Me._TASACAMBIO_W Is Nothing Then
					Me._TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return Me._TASACAMBIO_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONDOS() As WhereParameter
			Get
				If Me._OBSERVACIONDOS_W Is Nothing Then
					Me._OBSERVACIONDOS_W = TearOff.OBSERVACIONDOS
				End If
				Return Me._OBSERVACIONDOS_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONTRES() As WhereParameter
			Get
				If Me._OBSERVACIONTRES_W Is Nothing Then
					Me._OBSERVACIONTRES_W = TearOff.OBSERVACIONTRES
				End If
				Return Me._OBSERVACIONTRES_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONCUAT() As WhereParameter
			Get
				If Me._OBSERVACIONCUAT_W Is Nothing Then
					Me._OBSERVACIONCUAT_W = TearOff.OBSERVACIONCUAT
				End If
				Return Me._OBSERVACIONCUAT_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONE() As WhereParameter
			Get
				If Me._OBSERVACIONE_W Is Nothing Then
					Me._OBSERVACIONE_W = TearOff.OBSERVACIONE
				End If
				Return Me._OBSERVACIONE_W
			End Get
		End Property

		Public ReadOnly Property ZONA() As WhereParameter
			Get
				If Me._ZONA_W Is Nothing Then
					Me._ZONA_W = TearOff.ZONA
				End If
				Return Me._ZONA_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As WhereParameter
			Get
				If Me._BODEGA_W Is Nothing Then
					Me._BODEGA_W = TearOff.BODEGA
				End If
				Return Me._BODEGA_W
			End Get
		End Property

		Public ReadOnly Property TERMINADA() As WhereParameter
			Get
				If Me._TERMINADA_W Is Nothing Then
					Me._TERMINADA_W = TearOff.TERMINADA
				End If
				Return Me._TERMINADA_W
			End Get
		End Property

		Public ReadOnly Property FACTURADA() As WhereParameter
			Get
				If Me._FACTURADA_W Is Nothing Then
					Me._FACTURADA_W = TearOff.FACTURADA
				End If
				Return Me._FACTURADA_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means the cached property for that column has not
		''' been read since the clause was created or last reset. Conditions added through TearOff
		''' never land in these fields.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Despacho_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Vendedor_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _DEPARTAMENTO_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing
		Private _FORMAPAG_W As WhereParameter = Nothing
		Private _SITIOENT_W As WhereParameter = Nothing
		Private _TASACAMBIO_W As WhereParameter = Nothing
		Private _OBSERVACIONDOS_W As WhereParameter = Nothing
		Private _OBSERVACIONTRES_W As WhereParameter = Nothing
		Private _OBSERVACIONCUAT_W As WhereParameter = Nothing
		Private _OBSERVACIONE_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _TERMINADA_W As WhereParameter = Nothing
		Private _FACTURADA_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached WhereParameter and then flushes the where parameters held by the
		''' entity's query, and both steps are needed. If only the query were flushed, a later read
		''' of a cached property would return its old object and skip AddWhereParemeter, so that
		''' condition would not be registered again. If only the caches were cleared, the previous
		''' conditions would stay in the query.
		''' </summary>
		Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Fecha_W = Nothing
			_Anulado_W = Nothing
			_Espera_W = Nothing
			_Despacho_W = Nothing
			_Nit_W = Nothing
			_Vendedor_W = Nothing
			_Iva_W = Nothing
			_Valor_W = Nothing
			_Descuento_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_DEPARTAMENTO_W = Nothing
			_OBSERVACIONES_W = Nothing
			_DOCUMENTO_W = Nothing
			_FORMAPAG_W = Nothing
			_SITIOENT_W = Nothing
			_TASACAMBIO_W = Nothing
			_OBSERVACIONDOS_W = Nothing
			_OBSERVACIONTRES_W = Nothing
			_OBSERVACIONCUAT_W = Nothing
			_OBSERVACIONE_W = Nothing
			_ZONA_W = Nothing
			_BODEGA_W = Nothing
			_TERMINADA_W = Nothing
			_FACTURADA_W = Nothing
			' The flush goes through the entity's Query, so it also reaches tear-off conditions,
			' which were never cached here and cannot be reached any other way from this class.
			Me._entity.Query.FlushWhereParameters()

		End Sub

		''' <summary>
		''' Owning entity, the source of the Query that every condition is added to; it is never
		''' replaced after construction.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Lazily created tear-off helper; stays Nothing until TearOff is first read.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
	End Class

	''' <summary>
	''' Creates the clause on first read, passing this entity, and returns the same clause
	''' afterwards, so conditions accumulate across reads until WhereClauseReset or FlushData.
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
	''' Nothing until Where is first read. FlushData sets it back to Nothing so the next read builds
	''' a fresh clause with empty caches.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region

#Region "Aggregate Clause"
	''' <summary>
	''' Mirrors WhereClause for aggregates. Each column offers a cached AggregateParameter through
	''' this class and an always-new one through TearOff, and every parameter created is added to
	''' the entity's Query with AddAggregateParameter. Use the tear-off form when one column must
	''' appear in more than one aggregate entry.
	''' </summary>
	Public Class AggregateClause

		''' <summary>
		''' Keeps the entity whose Query collects the aggregate parameters; the Aggregate property
		''' passes Me here.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Builds the aggregate tear-off helper once per clause and reuses it. The helper keeps
		''' only its back-reference, so one instance serves every read.
		''' </summary>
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
		''' Each getter creates an AggregateParameter from the column name constant and a new
		''' SqlParameter, registers it on the Query and returns it. Nothing is cached, so reading
		''' Valor three times adds three aggregate entries for valor.
		''' </summary>
		Public Class TearOffAggregateParameter

			''' <summary>
			''' Remembers the AggregateClause so the getters can use its private _entity field,
			''' which is reachable because this class is nested inside it.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Mes() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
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

			Public ReadOnly Property Anulado() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Despacho() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Despacho, Parameters.Despacho)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Nit() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Vendedor() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Iva() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					' Valor is one of the four Decimal columns, along with Iva, Descuento and
					' TASACAMBIO. The parameter type comes from Parameters, not from the aggregate
					' object.
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property Descuento() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property DEPARTAMENTO() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DEPARTAMENTO, Parameters.DEPARTAMENTO)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property FORMAPAG() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.FORMAPAG, Parameters.FORMAPAG)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property SITIOENT() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.SITIOENT, Parameters.SITIOENT)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property TASACAMBIO() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONDOS() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONDOS, Parameters.OBSERVACIONDOS)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONTRES() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONTRES, Parameters.OBSERVACIONTRES)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONCUAT() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONCUAT, Parameters.OBSERVACIONCUAT)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONE() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONE, Parameters.OBSERVACIONE)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property TERMINADA() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.TERMINADA, Parameters.TERMINADA)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property FACTURADA() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.FACTURADA, Parameters.FACTURADA)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			''' <summary>
			''' Back-reference set once by the constructor and used by every getter to reach the
			''' entity's Query.
			''' </summary>
			Private _clause As AggregateClause
		End Class
#End Region

		''' <summary>
		''' The first read goes through TearOff.Numero, which adds an AggregateParameter to the
		''' query, and caches it. Later reads return the cached object without adding anything. The
		''' cache field keeps the _W suffix used by the where clause even though it holds an
		''' aggregate parameter.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				If Me._Numero_W Is Nothing Then
					Me._Numero_W = TearOff.Numero
				End If
				Return Me._Numero_W
			End Get
		End Property

		Public ReadOnly Property Mes() As AggregateParameter
			Get
				If Me._Mes_W Is Nothing Then
					Me._Mes_W = TearOff.Mes
				End If
				Return Me._Mes_W
			End Get
		End Property

		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				If Me._Fecha_W Is Nothing Then
					Me._Fecha_W = TearOff.Fecha
				End If
				Return Me._Fecha_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				If Me._Anulado_W Is Nothing Then
					Me._Anulado_W = TearOff.Anulado
				End If
				Return Me._Anulado_W
			End Get
		End Property

		Public ReadOnly Property Espera() As AggregateParameter
			Get
				If Me._Espera_W Is Nothing Then
					Me._Espera_W = TearOff.Espera
				End If
				Return Me._Espera_W
			End Get
		End Property

		Public ReadOnly Property Despacho() As AggregateParameter
			Get
				If Me._Despacho_W Is Nothing Then
					Me._Despacho_W = TearOff.Despacho
				End If
				Return Me._Despacho_W
			End Get
		End Property

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				If Me._Nit_W Is Nothing Then
					Me._Nit_W = TearOff.Nit
				End If
				Return Me._Nit_W
			End Get
		End Property

		Public ReadOnly Property Vendedor() As AggregateParameter
			Get
				If Me._Vendedor_W Is Nothing Then
					Me._Vendedor_W = TearOff.Vendedor
				End If
				Return Me._Vendedor_W
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter
			Get
				If Me._Iva_W Is Nothing Then
					Me._Iva_W = TearOff.Iva
				End If
				Return Me._Iva_W
			End Get
		End Property

		''' <summary>
		''' Where.Valor and Aggregate.Valor are independent: each clause has its own cache, so using
		''' a column in both a condition and an aggregate registers one parameter in each list.
		''' </summary>
		Public ReadOnly Property Valor() As AggregateParameter
			Get
				If Me._Valor_W Is Nothing Then
					Me._Valor_W = TearOff.Valor
				End If
				Return Me._Valor_W
			End Get
		End Property

		Public ReadOnly Property Descuento() As AggregateParameter
			Get
				If Me._Descuento_W Is Nothing Then
					Me._Descuento_W = TearOff.Descuento
				End If
				Return Me._Descuento_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As AggregateParameter
			Get
				If Me._FECHACREACION_W Is Nothing Then
					Me._FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return Me._FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
			Get
				If Me._CLAVEUSUARIO_W Is Nothing Then
					Me._CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return Me._CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property DEPARTAMENTO() As AggregateParameter
			Get
				If Me._DEPARTAMENTO_W Is Nothing Then
					Me._DEPARTAMENTO_W = TearOff.DEPARTAMENTO
				End If
				Return Me._DEPARTAMENTO_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter
			Get
				If Me._OBSERVACIONES_W Is Nothing Then
					Me._OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return Me._OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter
			Get
				If Me._DOCUMENTO_W Is Nothing Then
					Me._DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return Me._DOCUMENTO_W
			End Get
		End Property

		Public ReadOnly Property FORMAPAG() As AggregateParameter
			Get
				If Me._FORMAPAG_W Is Nothing Then
					Me._FORMAPAG_W = TearOff.FORMAPAG
				End If
				Return Me._FORMAPAG_W
			End Get
		End Property

		Public ReadOnly Property SITIOENT() As AggregateParameter
			Get
				If Me._SITIOENT_W Is Nothing Then
					Me._SITIOENT_W = TearOff.SITIOENT
				End If
				Return Me._SITIOENT_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter
			Get
				If Me._TASACAMBIO_W Is Nothing Then
					Me._TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return Me._TASACAMBIO_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONDOS() As AggregateParameter
			Get
				If Me._OBSERVACIONDOS_W Is Nothing Then
					Me._OBSERVACIONDOS_W = TearOff.OBSERVACIONDOS
				End If
				Return Me._OBSERVACIONDOS_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONTRES() As AggregateParameter
			Get
				If Me._OBSERVACIONTRES_W Is Nothing Then
					Me._OBSERVACIONTRES_W = TearOff.OBSERVACIONTRES
				End If
				Return Me._OBSERVACIONTRES_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONCUAT() As AggregateParameter
			Get
				If Me._OBSERVACIONCUAT_W Is Nothing Then
					Me._OBSERVACIONCUAT_W = TearOff.OBSERVACIONCUAT
				End If
				Return Me._OBSERVACIONCUAT_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONE() As AggregateParameter
			Get
				If Me._OBSERVACIONE_W Is Nothing Then
					Me._OBSERVACIONE_W = TearOff.OBSERVACIONE
				End If
				Return Me._OBSERVACIONE_W
			End Get
		End Property

		Public ReadOnly Property ZONA() As AggregateParameter
			Get
				If Me._ZONA_W Is Nothing Then
					Me._ZONA_W = TearOff.ZONA
				End If
				Return Me._ZONA_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter
			Get
				If Me._BODEGA_W Is Nothing Then
					Me._BODEGA_W = TearOff.BODEGA
				End If
				Return Me._BODEGA_W
			End Get
		End Property

		Public ReadOnly Property TERMINADA() As AggregateParameter
			Get
				If Me._TERMINADA_W Is Nothing Then
					Me._TERMINADA_W = TearOff.TERMINADA
				End If
				Return Me._TERMINADA_W
			End Get
		End Property

		Public ReadOnly Property FACTURADA() As AggregateParameter
			Get
				If Me._FACTURADA_W Is Nothing Then
					Me._FACTURADA_W = TearOff.FACTURADA
				End If
				Return Me._FACTURADA_W
			End Get
		End Property

		''' <summary>
		''' Per-column aggregate caches. Nothing means not yet read since construction or the last
		''' AggregateClauseReset. Tear-off aggregates are not stored here.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Despacho_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Vendedor_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _DEPARTAMENTO_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing
		Private _FORMAPAG_W As AggregateParameter = Nothing
		Private _SITIOENT_W As AggregateParameter = Nothing
		Private _TASACAMBIO_W As AggregateParameter = Nothing
		Private _OBSERVACIONDOS_W As AggregateParameter = Nothing
		Private _OBSERVACIONTRES_W As AggregateParameter = Nothing
		Private _OBSERVACIONCUAT_W As AggregateParameter = Nothing
		Private _OBSERVACIONE_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _TERMINADA_W As AggregateParameter = Nothing
		Private _FACTURADA_W As AggregateParameter = Nothing

		''' <summary>
		''' Nulls every cached AggregateParameter, then flushes the query's aggregate list. Clearing
		''' the caches matters: a cached property that still held its old object would return it
		''' without calling AddAggregateParameter, leaving it out of the query after the flush.
		''' </summary>
		Public Sub AggregateClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Fecha_W = Nothing
			_Anulado_W = Nothing
			_Espera_W = Nothing
			_Despacho_W = Nothing
			_Nit_W = Nothing
			_Vendedor_W = Nothing
			_Iva_W = Nothing
			_Valor_W = Nothing
			_Descuento_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_DEPARTAMENTO_W = Nothing
			_OBSERVACIONES_W = Nothing
			_DOCUMENTO_W = Nothing
			_FORMAPAG_W = Nothing
			_SITIOENT_W = Nothing
			_TASACAMBIO_W = Nothing
			_OBSERVACIONDOS_W = Nothing
			_OBSERVACIONTRES_W = Nothing
			_OBSERVACIONCUAT_W = Nothing
			_OBSERVACIONE_W = Nothing
			_ZONA_W = Nothing
			_BODEGA_W = Nothing
			_TERMINADA_W = Nothing
			_FACTURADA_W = Nothing
			' This flush also covers tear-off aggregates, which the clause has no other handle on.
			Me._entity.Query.FlushAggregateParameters()

		End Sub

		''' <summary>
		''' Entity whose Query receives every aggregate parameter; fixed for the clause's lifetime.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class

	''' <summary>
	''' Lazily created per entity and reused, so aggregates accumulate across reads until
	''' AggregateClauseReset or FlushData.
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
	''' Reset to Nothing by FlushData, after which Aggregate builds a new clause.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing
#End Region

	''' <summary>
	''' Defers entirely to the base class; declared here so subclasses have an override point on
	''' this type.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Drops both builder objects before the base flush, so Where and Aggregate cannot return
	''' cached WhereParameter or AggregateParameter references from before the flush. The next read
	''' of either property builds a new clause with empty caches. A clause a caller kept in a
	''' variable still points at this entity.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Loads rows through the LoadAll stored procedure and returns the base class's result. The
	''' schema prefix comes from SchemaStoredProcedure, and the prefix and procedure name share one
	''' pair of square brackets.
	''' </summary>
	Public Function LoadAll() As Boolean
		' No parameters are sent; the list is passed as Nothing rather than as an empty
		' ListDictionary.
		Dim params As ListDictionary = Nothing
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprod1_2000LoadAll]", params)
	End Function

	''' <summary>
	''' Loads the row whose numero matches, through the LoadByPrimaryKey procedure. Numero is the
	''' only key column, matching the single parameter of the delete command. The key travels as
	''' Char(12), the size declared in Parameters.Numero.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean
		Dim params As ListDictionary = New ListDictionary()
		' The dictionary key is a new SqlParameter named @Numero and the dictionary value is the
		' argument, so the base call receives parameter and value as a pair.
		params.Add(_ordenesprod1_2000.Parameters.Numero, Numero)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprod1_2000LoadByPrimaryKey]", params)
	End Function

#Region "Parameters"
	''' <summary>
	''' Builds one SqlParameter per column with the name, SqlDbType and size the stored procedures
	''' expect. Every getter returns a new object on each read because an ADO.NET SqlParameter can
	''' belong to only one parameter collection at a time. A shared instance added to two commands
	''' would throw. Protected, so only this class, its nested classes and subclasses use it.
	''' </summary>
	Protected Class Parameters

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char(12) is the fixed-length text key; the same size appears again for
				' DOCUMENTO.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				' The DateTime, Int and Decimal parameters pass 0 as size. Only the Char
				' parameters carry a length, ranging from 3 for ZONA and BODEGA to 80 for
				' OBSERVACIONES.
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Despacho As SqlParameter
			Get
				Return New SqlParameter("@Despacho", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				' Char sizes across the text columns: Nit 20, Vendedor 4, CLAVEUSUARIO 8,
				' DEPARTAMENTO 15, FORMAPAG and SITIOENT 30; all are read back through GetString.
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property

		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				' Iva, Valor, Descuento and TASACAMBIO use SqlDbType.Decimal with size 0, and
				' their typed properties read and write them as .NET Decimal values.
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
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

		Public Shared ReadOnly Property DEPARTAMENTO As SqlParameter
			Get
				Return New SqlParameter("@DEPARTAMENTO", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' OBSERVACIONES is Char(80), while the four later observation columns,
				' OBSERVACIONDOS through OBSERVACIONE, are Char(78).
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.Char, 80)
			End Get
		End Property

		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property FORMAPAG As SqlParameter
			Get
				Return New SqlParameter("@FORMAPAG", SqlDbType.Char, 30)
			End Get
		End Property

		Public Shared ReadOnly Property SITIOENT As SqlParameter
			Get
				Return New SqlParameter("@SITIOENT", SqlDbType.Char, 30)
			End Get
		End Property

		Public Shared ReadOnly Property TASACAMBIO As SqlParameter
			Get
				Return New SqlParameter("@TASACAMBIO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONDOS As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONDOS", SqlDbType.Char, 78)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONTRES As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONTRES", SqlDbType.Char, 78)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONCUAT As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONCUAT", SqlDbType.Char, 78)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONE As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONE", SqlDbType.Char, 78)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				' ZONA and BODEGA are the shortest parameters, at Char(3).
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property TERMINADA As SqlParameter
			Get
				' TERMINADA and FACTURADA are Int, like Anulado and Espera, and their typed
				' properties are Integer.
				Return New SqlParameter("@TERMINADA", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FACTURADA As SqlParameter
			Get
				Return New SqlParameter("@FACTURADA", SqlDbType.Int, 0)
			End Get
		End Property

	End Class
#End Region

#Region "ColumnNames"
	''' <summary>
	''' Database column names for the table; every builder, accessor and command refers to columns
	''' through these constants. The first eleven are lower case, numero through descuento, while
	''' the rest are upper case, so they do not always equal the property names.
	''' </summary>
	Public Class ColumnNames

		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Fecha As String = "fecha"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Despacho As String = "despacho"
		Public Const Nit As String = "nit"
		Public Const Vendedor As String = "vendedor"
		Public Const Iva As String = "iva"
		Public Const Valor As String = "valor"
		Public Const Descuento As String = "descuento"
		''' <summary>
		''' From FECHACREACION on, column and property names are identical upper-case text, so the
		''' two lookup maps return their input unchanged for these sixteen entries.
		''' </summary>
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const DEPARTAMENTO As String = "DEPARTAMENTO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const FORMAPAG As String = "FORMAPAG"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const OBSERVACIONDOS As String = "OBSERVACIONDOS"
		Public Const OBSERVACIONTRES As String = "OBSERVACIONTRES"
		Public Const OBSERVACIONCUAT As String = "OBSERVACIONCUAT"
		Public Const OBSERVACIONE As String = "OBSERVACIONE"
		Public Const ZONA As String = "ZONA"
		Public Const BODEGA As String = "BODEGA"
		Public Const TERMINADA As String = "TERMINADA"
		Public Const FACTURADA As String = "FACTURADA"

		''' <summary>
		''' Maps a column name to its property name using a table filled on the first call.
		''' Hashtable keys compare case-sensitively: ToPropertyName("numero") returns "Numero", but
		''' ToPropertyName("Numero") finds no entry. An unknown name yields Nothing, because the
		''' missing lookup returns Nothing and CType of Nothing to String stays Nothing.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String

			' The table is built only while still Nothing, so later calls reuse it; the fill is a
			' fixed set of 27 assignments.
			If ht Is Nothing Then

				ht = New Hashtable

				ht(Numero) = _ordenesprod1_2000.PropertyNames.Numero
				ht(Mes) = _ordenesprod1_2000.PropertyNames.Mes
				ht(Fecha) = _ordenesprod1_2000.PropertyNames.Fecha
				ht(Anulado) = _ordenesprod1_2000.PropertyNames.Anulado
				ht(Espera) = _ordenesprod1_2000.PropertyNames.Espera
				ht(Despacho) = _ordenesprod1_2000.PropertyNames.Despacho
				ht(Nit) = _ordenesprod1_2000.PropertyNames.Nit
				ht(Vendedor) = _ordenesprod1_2000.PropertyNames.Vendedor
				ht(Iva) = _ordenesprod1_2000.PropertyNames.Iva
				ht(Valor) = _ordenesprod1_2000.PropertyNames.Valor
				ht(Descuento) = _ordenesprod1_2000.PropertyNames.Descuento
				ht(FECHACREACION) = _ordenesprod1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _ordenesprod1_2000.PropertyNames.CLAVEUSUARIO
				ht(DEPARTAMENTO) = _ordenesprod1_2000.PropertyNames.DEPARTAMENTO
				ht(OBSERVACIONES) = _ordenesprod1_2000.PropertyNames.OBSERVACIONES
				ht(DOCUMENTO) = _ordenesprod1_2000.PropertyNames.DOCUMENTO
				ht(FORMAPAG) = _ordenesprod1_2000.PropertyNames.FORMAPAG
				ht(SITIOENT) = _ordenesprod1_2000.PropertyNames.SITIOENT
				ht(TASACAMBIO) = _ordenesprod1_2000.PropertyNames.TASACAMBIO
				ht(OBSERVACIONDOS) = _ordenesprod1_2000.PropertyNames.OBSERVACIONDOS
				ht(OBSERVACIONTRES) = _ordenesprod1_2000.PropertyNames.OBSERVACIONTRES
				ht(OBSERVACIONCUAT) = _ordenesprod1_2000.PropertyNames.OBSERVACIONCUAT
				ht(OBSERVACIONE) = _ordenesprod1_2000.PropertyNames.OBSERVACIONE
				ht(ZONA) = _ordenesprod1_2000.PropertyNames.ZONA
				ht(BODEGA) = _ordenesprod1_2000.PropertyNames.BODEGA
				ht(TERMINADA) = _ordenesprod1_2000.PropertyNames.TERMINADA
				ht(FACTURADA) = _ordenesprod1_2000.PropertyNames.FACTURADA

			End If

			' Unmatched names raise no exception here, so the caller must handle a Nothing result.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared column-to-property map, common to all instances and subclasses; filled once by
		''' ToPropertyName.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
	End Class
#End Region

#Region "PropertyNames"
	''' <summary>
	''' Property names exposed by the entity, each the same as its typed property's name. For the
	''' last sixteen columns these match ColumnNames exactly; for the first eleven only the
	''' capitalisation differs.
	''' </summary>
	Public Class PropertyNames

		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Fecha As String = "Fecha"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Despacho As String = "Despacho"
		Public Const Nit As String = "Nit"
		Public Const Vendedor As String = "Vendedor"
		Public Const Iva As String = "Iva"
		Public Const Valor As String = "Valor"
		Public Const Descuento As String = "Descuento"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const DEPARTAMENTO As String = "DEPARTAMENTO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const FORMAPAG As String = "FORMAPAG"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const OBSERVACIONDOS As String = "OBSERVACIONDOS"
		Public Const OBSERVACIONTRES As String = "OBSERVACIONTRES"
		Public Const OBSERVACIONCUAT As String = "OBSERVACIONCUAT"
		Public Const OBSERVACIONE As String = "OBSERVACIONE"
		Public Const ZONA As String = "ZONA"
		Public Const BODEGA As String = "BODEGA"
		Public Const TERMINADA As String = "TERMINADA"
		Public Const FACTURADA As String = "FACTURADA"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, filled lazily the same way. Example:
		''' ToColumnName("Mes") returns "mes" and ToColumnName("ZONA") returns "ZONA". A name that
		''' is not listed, or is listed with different case, returns Nothing.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(Numero) = _ordenesprod1_2000.ColumnNames.Numero
				ht(Mes) = _ordenesprod1_2000.ColumnNames.Mes
				ht(Fecha) = _ordenesprod1_2000.ColumnNames.Fecha
				ht(Anulado) = _ordenesprod1_2000.ColumnNames.Anulado
				ht(Espera) = _ordenesprod1_2000.ColumnNames.Espera
				ht(Despacho) = _ordenesprod1_2000.ColumnNames.Despacho
				ht(Nit) = _ordenesprod1_2000.ColumnNames.Nit
				ht(Vendedor) = _ordenesprod1_2000.ColumnNames.Vendedor
				ht(Iva) = _ordenesprod1_2000.ColumnNames.Iva
				ht(Valor) = _ordenesprod1_2000.ColumnNames.Valor
				ht(Descuento) = _ordenesprod1_2000.ColumnNames.Descuento
				ht(FECHACREACION) = _ordenesprod1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _ordenesprod1_2000.ColumnNames.CLAVEUSUARIO
				ht(DEPARTAMENTO) = _ordenesprod1_2000.ColumnNames.DEPARTAMENTO
				ht(OBSERVACIONES) = _ordenesprod1_2000.ColumnNames.OBSERVACIONES
				ht(DOCUMENTO) = _ordenesprod1_2000.ColumnNames.DOCUMENTO
				ht(FORMAPAG) = _ordenesprod1_2000.ColumnNames.FORMAPAG
				ht(SITIOENT) = _ordenesprod1_2000.ColumnNames.SITIOENT
				ht(TASACAMBIO) = _ordenesprod1_2000.ColumnNames.TASACAMBIO
				ht(OBSERVACIONDOS) = _ordenesprod1_2000.ColumnNames.OBSERVACIONDOS
				ht(OBSERVACIONTRES) = _ordenesprod1_2000.ColumnNames.OBSERVACIONTRES
				ht(OBSERVACIONCUAT) = _ordenesprod1_2000.ColumnNames.OBSERVACIONCUAT
				ht(OBSERVACIONE) = _ordenesprod1_2000.ColumnNames.OBSERVACIONE
				ht(ZONA) = _ordenesprod1_2000.ColumnNames.ZONA
				ht(BODEGA) = _ordenesprod1_2000.ColumnNames.BODEGA
				ht(TERMINADA) = _ordenesprod1_2000.ColumnNames.TERMINADA
				ht(FACTURADA) = _ordenesprod1_2000.ColumnNames.FACTURADA

			End If

			' CType turns the object from the Hashtable into a String; a missing key gives
			' Nothing.
			Return CType(ht(propertyName), String)

		End Function

		''' <summary>
		''' A separate shared map from the one in ColumnNames; each is filled only by its own
		''' class's function.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
	End Class
#End Region

#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties. Each is the typed property name with an s_ prefix, for
	''' example s_Numero and s_FECHACREACION, matching the properties in the String Properties
	''' region.
	''' </summary>
	Public Class StringPropertyNames

		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Fecha As String = "s_Fecha"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Despacho As String = "s_Despacho"
		Public Const Nit As String = "s_Nit"
		Public Const Vendedor As String = "s_Vendedor"
		Public Const Iva As String = "s_Iva"
		Public Const Valor As String = "s_Valor"
		Public Const Descuento As String = "s_Descuento"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const DEPARTAMENTO As String = "s_DEPARTAMENTO"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"
		Public Const FORMAPAG As String = "s_FORMAPAG"
		Public Const SITIOENT As String = "s_SITIOENT"
		Public Const TASACAMBIO As String = "s_TASACAMBIO"
		Public Const OBSERVACIONDOS As String = "s_OBSERVACIONDOS"
		Public Const OBSERVACIONTRES As String = "s_OBSERVACIONTRES"
		Public Const OBSERVACIONCUAT As String = "s_OBSERVACIONCUAT"
		Public Const OBSERVACIONE As String = "s_OBSERVACIONE"
		Public Const ZONA As String = "s_ZONA"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const TERMINADA As String = "s_TERMINADA"
		Public Const FACTURADA As String = "s_FACTURADA"
	End Class
#End Region

#Region "Properties"
	''' <summary>
	''' Each typed property reads and writes the current row's column by name through the base
	''' class's accessor for its .NET type: String for the Char columns, and DateTime, Integer or
	''' Decimal for the others. Being Overridable, these can be intercepted by a subclass, and the
	''' s_ setters call through them.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property Mes As String
		Get
			Return MyBase.GetString(ColumnNames.Mes)
		End Get
		Set
			MyBase.SetString(ColumnNames.Mes, Value)
		End Set
	End Property

	''' <summary>
	''' Fecha, Despacho and FECHACREACION are the three DateTime columns. Each has a string twin
	''' that converts through the base date helpers.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	''' <summary>
	''' Anulado, Espera, TERMINADA and FACTURADA are the four Integer columns, sent as
	''' SqlDbType.Int.
	''' </summary>
	Public Overridable Property Anulado As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Anulado, Value)
		End Set
	End Property

	Public Overridable Property Espera As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Espera)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Espera, Value)
		End Set
	End Property

	Public Overridable Property Despacho As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Despacho)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.Despacho, Value)
		End Set
	End Property

	Public Overridable Property Nit As String
		Get
			Return MyBase.GetString(ColumnNames.Nit)
		End Get
		Set
			MyBase.SetString(ColumnNames.Nit, Value)
		End Set
	End Property

	Public Overridable Property Vendedor As String
		Get
			Return MyBase.GetString(ColumnNames.Vendedor)
		End Get
		Set
			MyBase.SetString(ColumnNames.Vendedor, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal columns are Iva, Valor, Descuento and TASACAMBIO; all four use GetDecimal and
	''' SetDecimal.
	''' </summary>
	Public Overridable Property Iva As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Iva)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Iva, Value)
		End Set
	End Property

	Public Overridable Property Valor As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Valor)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Valor, Value)
		End Set
	End Property

	Public Overridable Property Descuento As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Descuento)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Descuento, Value)
		End Set
	End Property

	Public Overridable Property FECHACREACION As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
		End Set
	End Property

	Public Overridable Property CLAVEUSUARIO As String
		Get
			Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		Set
			MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
		End Set
	End Property

	Public Overridable Property DEPARTAMENTO As String
		Get
			Return MyBase.GetString(ColumnNames.DEPARTAMENTO)
		End Get
		Set
			MyBase.SetString(ColumnNames.DEPARTAMENTO, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONES As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set
			MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	Public Overridable Property DOCUMENTO As String
		Get
			Return MyBase.GetString(ColumnNames.DOCUMENTO)
		End Get
		Set
			MyBase.SetString(ColumnNames.DOCUMENTO, Value)
		End Set
	End Property

	Public Overridable Property FORMAPAG As String
		Get
			Return MyBase.GetString(ColumnNames.FORMAPAG)
		End Get
		Set
			MyBase.SetString(ColumnNames.FORMAPAG, Value)
		End Set
	End Property

	Public Overridable Property SITIOENT As String
		Get
			Return MyBase.GetString(ColumnNames.SITIOENT)
		End Get
		Set
			MyBase.SetString(ColumnNames.SITIOENT, Value)
		End Set
	End Property

	Public Overridable Property TASACAMBIO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.TASACAMBIO)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.TASACAMBIO, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONDOS As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONDOS)
		End Get
		Set
			MyBase.SetString(ColumnNames.OBSERVACIONDOS, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONTRES As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONTRES)
		End Get
		Set
			MyBase.SetString(ColumnNames.OBSERVACIONTRES, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONCUAT As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONCUAT)
		End Get
		Set
			MyBase.SetString(ColumnNames.OBSERVACIONCUAT, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONE As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONE)
		End Get
		Set
			MyBase.SetString(ColumnNames.OBSERVACIONE, Value)
		End Set
	End Property

	Public Overridable Property ZONA As String
		Get
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		Set
			MyBase.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	Public Overridable Property BODEGA As String
		Get
			Return MyBase.GetString(ColumnNames.BODEGA)
		End Get
		Set
			MyBase.SetString(ColumnNames.BODEGA, Value)
		End Set
	End Property

	Public Overridable Property TERMINADA As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.TERMINADA)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.TERMINADA, Value)
		End Set
	End Property

	Public Overridable Property FACTURADA As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.FACTURADA)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.FACTURADA, Value)
		End Set
	End Property

#End Region

#Region "String Properties"

	''' <summary>
	''' String view of Numero. Reading returns an empty string when the column is null, otherwise
	''' the base class's string form. Writing an empty string sets the column to null instead of
	''' storing text, so an empty-text Numero cannot be stored through this property.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set
			' VB string equality treats Nothing as equal to an empty string, so assigning Nothing
			' here also nulls the column rather than reaching SetStringAsString.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				' The base helper turns the text into the column's value, and the result is
				' assigned through Me.Numero instead of being stored directly. The write therefore
				' passes through the typed setter and any subclass override of it.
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Mes)
			Else
				Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same pattern for a DateTime column. GetDateTimeAsString formats the stored date when it is
	''' not null, and on write SetDateTimeAsString produces the DateTime that Me.Fecha then stores.
	''' How the text is parsed and formatted is left to the base class.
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Integer twin: an empty string clears Anulado to null, while any other text goes through
	''' SetIntegerAsString and then through the typed Anulado setter.
	''' </summary>
	Public Overridable Property s_Anulado As String
		Get
			If Me.IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Anulado)
			Else
				Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Espera As String
		Get
			If Me.IsColumnNull(ColumnNames.Espera) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Espera)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Espera)
			Else
				Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Despacho As String
		Get
			If Me.IsColumnNull(ColumnNames.Despacho) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Despacho)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Despacho)
			Else
				Me.Despacho = MyBase.SetDateTimeAsString(ColumnNames.Despacho, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' s_Nit follows s_Numero: null reads back as empty text, and empty text or Nothing writes
	''' null.
	''' </summary>
	Public Overridable Property s_Nit As String
		Get
			If Me.IsColumnNull(ColumnNames.Nit) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Nit)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Nit)
			Else
				Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Vendedor As String
		Get
			If Me.IsColumnNull(ColumnNames.Vendedor) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Vendedor)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Vendedor)
			Else
				Me.Vendedor = MyBase.SetStringAsString(ColumnNames.Vendedor, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal twin for Iva. A null Iva reads back as an empty string, and writing an empty string
	''' restores null, so null round-trips through this property.
	''' </summary>
	Public Overridable Property s_Iva As String
		Get
			If Me.IsColumnNull(ColumnNames.Iva) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Iva)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Iva)
			Else
				Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Valor As String
		Get
			If Me.IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Valor)
			Else
				Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Descuento)
			Else
				Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FECHACREACION)
			Else
				' Writes the creation date through the typed setter, just as s_Fecha and
				' s_Despacho do; clearing it takes an empty string or Nothing.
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_DEPARTAMENTO As String
		Get
			If Me.IsColumnNull(ColumnNames.DEPARTAMENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DEPARTAMENTO)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.DEPARTAMENTO)
			Else
				Me.DEPARTAMENTO = MyBase.SetStringAsString(ColumnNames.DEPARTAMENTO, Value)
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_DOCUMENTO As String
		Get
			If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.DOCUMENTO)
			Else
				Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_FORMAPAG As String
		Get
			If Me.IsColumnNull(ColumnNames.FORMAPAG) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.FORMAPAG)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FORMAPAG)
			Else
				Me.FORMAPAG = MyBase.SetStringAsString(ColumnNames.FORMAPAG, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_SITIOENT As String
		Get
			If Me.IsColumnNull(ColumnNames.SITIOENT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.SITIOENT)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.SITIOENT)
			Else
				Me.SITIOENT = MyBase.SetStringAsString(ColumnNames.SITIOENT, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TASACAMBIO As String
		Get
			If Me.IsColumnNull(ColumnNames.TASACAMBIO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TASACAMBIO)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.TASACAMBIO)
			Else
				Me.TASACAMBIO = MyBase.SetDecimalAsString(ColumnNames.TASACAMBIO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONDOS As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONDOS) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONDOS)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONDOS)
			Else
				Me.OBSERVACIONDOS = MyBase.SetStringAsString(ColumnNames.OBSERVACIONDOS, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONTRES As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONTRES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONTRES)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONTRES)
			Else
				Me.OBSERVACIONTRES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONTRES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONCUAT As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONCUAT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONCUAT)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONCUAT)
			Else
				Me.OBSERVACIONCUAT = MyBase.SetStringAsString(ColumnNames.OBSERVACIONCUAT, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONE As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONE) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONE)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONE)
			Else
				Me.OBSERVACIONE = MyBase.SetStringAsString(ColumnNames.OBSERVACIONE, Value)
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ZONA)
			Else
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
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
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.BODEGA)
			Else
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TERMINADA As String
		Get
			If Me.IsColumnNull(ColumnNames.TERMINADA) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.TERMINADA)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.TERMINADA)
			Else
				Me.TERMINADA = MyBase.SetIntegerAsString(ColumnNames.TERMINADA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Last of the string twins. This Integer column has the same null-to-empty mapping on read and
	''' empty-to-null mapping on write as the other three Integer columns.
	''' </summary>
	Public Overridable Property s_FACTURADA As String
		Get
			If Me.IsColumnNull(ColumnNames.FACTURADA) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.FACTURADA)
			End If
		End Get
		Set
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FACTURADA)
			Else
				Me.FACTURADA = MyBase.SetIntegerAsString(ColumnNames.FACTURADA, Value)
			End If
		End Set
	End Property

#End Region

	''' <summary>
	''' Builds the insert command for the base class: a stored-procedure SqlCommand named after the
	''' table's Insert procedure, carrying all 27 column parameters from CreateParameters. No
	''' connection or transaction is set here.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The schema prefix and procedure name are concatenated inside a single pair of square
		' brackets, the same way as the load and delete procedure names.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprod1_2000Insert]"

		CreateParameters(cmd)

		Return cmd

	End Function

	''' <summary>
	''' Update uses the same 27 parameters as insert, so the Update procedure receives every column,
	''' the key included. Which row it changes is decided inside that procedure, not here.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprod1_2000Update]"

		CreateParameters(cmd)

		Return cmd

	End Function

	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprod1_2000Delete]"
		Dim p As SqlParameter
		' The key parameter comes from Parameters.Numero, so the procedure's parameter is @Numero,
		' Char(12), as in LoadByPrimaryKey.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function

	''' <summary>
	''' Adds one parameter per column, in table order, to the given command. Each gets a fresh
	''' SqlParameter from Parameters, a SourceColumn naming the DataTable column to read, and
	''' SourceVersion Current, so ADO.NET takes the row's current values when it binds the command
	''' to a row. Stored-procedure parameters reach SQL Server by name, so the names, not this
	''' order, must match the procedures.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
		Dim p As SqlParameter
		' The key column is included here as an ordinary value for both insert and update.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Current rather than Original, so update sends the edited values of each column.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Despacho)
		p.SourceColumn = ColumnNames.Despacho
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vendedor)
		p.SourceColumn = ColumnNames.Vendedor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DEPARTAMENTO)
		p.SourceColumn = ColumnNames.DEPARTAMENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FORMAPAG)
		p.SourceColumn = ColumnNames.FORMAPAG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SITIOENT)
		p.SourceColumn = ColumnNames.SITIOENT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TASACAMBIO)
		p.SourceColumn = ColumnNames.TASACAMBIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONDOS)
		p.SourceColumn = ColumnNames.OBSERVACIONDOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONTRES)
		p.SourceColumn = ColumnNames.OBSERVACIONTRES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONCUAT)
		p.SourceColumn = ColumnNames.OBSERVACIONCUAT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONE)
		p.SourceColumn = ColumnNames.OBSERVACIONE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TERMINADA)
		p.SourceColumn = ColumnNames.TERMINADA
		p.SourceVersion = DataRowVersion.Current

		' FACTURADA is the twenty-seventh and last parameter. A column added to the table needs a
		' block here and a getter in Parameters, or the insert and update procedures will not
		' receive it.
		p = cmd.Parameters.Add(Parameters.FACTURADA)
		p.SourceColumn = ColumnNames.FACTURADA
		p.SourceVersion = DataRowVersion.Current

	End Sub

End Class
